' Saves one person's compliance record from this form and tracks which parts of it the user has
' edited. The control event handlers set a per-section flag (Risk_Change, Status_Change,
' Review_change, procedure_change, event_change, comment_change, Notes_Change) plus the shared
' change flag. Save_Record later rewrites only the flagged sections, each for the
' current_compliance and person pair. When Cloud_Active is -1, each section also queues a cloud
' update: a "☺"-joined string whose first field is a section number from 1 to 7, or a separate
' call for notes. Date entry in the event grid depends on CellValidating running before
' CellValidated, with the two handlers sharing Update_record and Final_date.
Partial Public Class Teacher_Child_Safe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each flagged section is replaced in full: its rows for the pair are deleted, the current
    ''' control values are inserted, and SaveSE commits them. Every SaveSE sits in an empty Catch,
    ''' so a failed write raises nothing to the caller, and the later sections still run.
    ''' </summary>
    Sub Save_Record(ByVal id As Integer)
        Dim dtTime As String
        Dim audit_id As Integer
        ' A non-positive id or a zero current_compliance leaves nothing to key rows on, so the
        ' method returns before touching any table.
        If id < 1 Or current_compliance = 0 Then Exit Sub
        DB_Family_Edit_Single.OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        ' A MaxRowSE of -1 after the query is taken to mean no link row exists yet for this pair,
        ' so one is created. An existing row is left unchanged.
        If Startup_Shutdown.MaxRowSE = -1 Then
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("person_id", id)
            DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
            DB_Family_Edit_Single.UpdateRowSE()
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
            If Startup_Shutdown.Cloud_Active = -1 Then
                ' Code 1 is queued only when the link row was just created, and carries just the
                ' person and compliance ids.
                Cloud_CarePlus.Create_Cloud_CarePlus_Record_Update("1☺" & id & "☺" & current_compliance)
            End If
        End If

        ' Risk_Change is set by Risk_SelectedIndexChanged. Index 0 is treated as no risk: the
        ' delete clears any stored risk and no new row is added, but an audit row and a cloud
        ' update are still produced.
        If Risk_Change = -1 Then
            Dim Risk_id As Integer
            ' The value stored as risk_id and written to the audit row comes from ComboItemD on
            ' the Risk combo, not from SelectedIndex.
            Risk_id = Common_Combobox.ComboItemD(Risk, -1)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            If Risk.SelectedIndex > 0 Then

                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                DB_Family_Edit_Single.RowDataSE("person_id", id)
                DB_Family_Edit_Single.RowDataSE("risk_id", Risk_id)
                DB_Family_Edit_Single.UpdateRowSE()
            End If
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
            ' The audit table is appended to, never cleared, so it keeps every change. The row is
            ' written only when get_unique_id returns -1, using the audit_id value left after that
            ' call.
            If DB_Unique_ID.get_unique_id(audit_id, 45) = -1 Then
                ' Here OpenSE is given a bare table name instead of a SELECT, and the result is
                ' used only to append one new row.
                DB_Family_Edit_Single.OpenSE("tbl_careplus_audit_risk")
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                DB_Family_Edit_Single.RowDataSE("person_id", id)
                DB_Family_Edit_Single.RowDataSE("risk_id", Risk_id)
                DB_Family_Edit_Single.RowDataSE("user_name", user_name)
                DB_Family_Edit_Single.RowDataSE("audit_id", audit_id)
                DB_Family_Edit_Single.RowDataSE("date1", Now)
                DB_Family_Edit_Single.UpdateRowSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            If Startup_Shutdown.Cloud_Active = -1 Then
                ' Dates are sent as year#month#day without zero padding, so month 3 and day 5 end
                ' in "#3#5".
                dtTime = Now.Year & "#" & Now.Month & "#" & Now.Day
                ' The last field is the raw SelectedIndex, so the receiver can tell a cleared
                ' selection (0) from a real one even though Risk_id is also sent.
                Cloud_CarePlus.Create_Cloud_CarePlus_Record_Update("2☺" & id & "☺" & current_compliance & "☺" & Risk_id & "☺" & user_name & "☺" & audit_id & "☺" & dtTime & "☺" & Risk.SelectedIndex)
            End If
        End If

        ' Status follows the same delete, insert, audit and cloud pattern as risk, with cloud code
        ' 3 and audit key 46.
        If Status_Change = -1 Then
            Dim Status_id As Integer
            Status_id = Common_Combobox.ComboItemD(Status, -1)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            If Status.SelectedIndex > 0 Then

                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                DB_Family_Edit_Single.RowDataSE("person_id", id)
                DB_Family_Edit_Single.RowDataSE("status_id", Status_id)
                DB_Family_Edit_Single.UpdateRowSE()
            End If
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
            If DB_Unique_ID.get_unique_id(audit_id, 46) = -1 Then
                DB_Family_Edit_Single.OpenSE("tbl_careplus_audit_status")
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                DB_Family_Edit_Single.RowDataSE("person_id", id)
                DB_Family_Edit_Single.RowDataSE("Status_id", Status_id)
                DB_Family_Edit_Single.RowDataSE("user_name", user_name)
                DB_Family_Edit_Single.RowDataSE("audit_id", audit_id)
                DB_Family_Edit_Single.RowDataSE("date1", Now)
                DB_Family_Edit_Single.UpdateRowSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            If Startup_Shutdown.Cloud_Active = -1 Then
                dtTime = Now.Year & "#" & Now.Month & "#" & Now.Day
                Cloud_CarePlus.Create_Cloud_CarePlus_Record_Update("3☺" & id & "☺" & current_compliance & "☺" & Status_id & "☺" & user_name & "☺" & audit_id & "☺" & dtTime & "☺" & Status.SelectedIndex)
            End If
        End If

        ' Reviews follow the same pattern with code 4. The store column is "reviews_id" while the
        ' audit column is "review_id", so renaming either means checking both tables.
        If Review_change = -1 Then
            Dim Review_id As Integer
            Review_id = Common_Combobox.ComboItemD(Review, -1)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            If Review.SelectedIndex > 0 Then

                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                DB_Family_Edit_Single.RowDataSE("person_id", id)
                DB_Family_Edit_Single.RowDataSE("reviews_id", Review_id)
                DB_Family_Edit_Single.UpdateRowSE()
            End If
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
            If DB_Unique_ID.get_unique_id(audit_id, 47) = -1 Then
                DB_Family_Edit_Single.OpenSE("tbl_careplus_audit_review")
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                DB_Family_Edit_Single.RowDataSE("person_id", id)
                DB_Family_Edit_Single.RowDataSE("review_id", Review_id)
                DB_Family_Edit_Single.RowDataSE("user_name", user_name)
                DB_Family_Edit_Single.RowDataSE("audit_id", audit_id)
                DB_Family_Edit_Single.RowDataSE("date1", Now)
                DB_Family_Edit_Single.UpdateRowSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
            End If
            If Startup_Shutdown.Cloud_Active = -1 Then
                dtTime = Now.Year & "#" & Now.Month & "#" & Now.Day
                Cloud_CarePlus.Create_Cloud_CarePlus_Record_Update("4☺" & id & "☺" & current_compliance & "☺" & Review_id & "☺" & user_name & "☺" & audit_id & "☺" & dtTime & "☺" & Review.SelectedIndex)
            End If
        End If

        ' One row is written for each checked item in the Procedure list. If nothing is checked,
        ' the delete alone clears every stored procedure for the pair.
        If procedure_change = -1 Then

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            Dim data As String
            data = ""
            For count = 0 To Procedure.Items.Count - 1
                If Procedure.GetItemChecked(count) Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                    DB_Family_Edit_Single.RowDataSE("person_id", id)
                    DB_Family_Edit_Single.RowDataSE("procedure_id", CommonClass.ListItemD(Procedure, count))

                    DB_Family_Edit_Single.UpdateRowSE()
                    If Startup_Shutdown.Cloud_Active = -1 Then
                        ' The ids are comma-joined in list order. For example, items 0 and 2
                        ' checked with ids 4 and 9 give "4,9", and no checked items give an empty
                        ' field.
                        If Len(data) = 0 Then
                            data = CommonClass.ListItemD(Procedure, count)
                        Else
                            data = data & "," & CommonClass.ListItemD(Procedure, count)
                        End If
                    End If
                End If
            Next count
            If Startup_Shutdown.Cloud_Active = -1 Then
                ' Unlike the other sections, the cloud update here is queued before SaveSE runs.
                Cloud_CarePlus.Create_Cloud_CarePlus_Record_Update("5☺" & id & "☺" & current_compliance & "☺" & data)
            End If
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
        End If

        If event_change = -1 Then
            ' Any saved change to the event grid sets CarePlus_Scheduler_Reset, whatever the rows
            ' contain.
            CarePlus_Scheduler_Reset = -1
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            Dim data As String
            Dim data1 As String
            data = ""
            data1 = ""
            For count = 0 To CarePlus_event.Rows.Count - 1
                ' A row is saved only if column 1 has non-blank text that IsDate accepts. Other
                ' rows are silently dropped. Column 2 goes through Val, so non-numeric text
                ' becomes event_id 0.
                If Len(Trim(CarePlus_event.Rows.Item(count).Cells(1).Value)) > 0 And IsDate(CarePlus_event.Rows.Item(count).Cells(1).Value) Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                    DB_Family_Edit_Single.RowDataSE("person_id", id)
                    DB_Family_Edit_Single.RowDataSE("event_id", Val(CarePlus_event.Rows.Item(count).Cells(2).Value))
                    DB_Family_Edit_Single.RowDataSE("event_date", CDate(CarePlus_event.Rows.Item(count).Cells(1).Value))
                    DB_Family_Edit_Single.UpdateRowSE()
                    If Startup_Shutdown.Cloud_Active = -1 Then
                        If Len(CarePlus_event.Rows.Item(count).Cells(1).Value) > 0 Then
                            Dim dtTime1 As Date
                            dtTime1 = CarePlus_event.Rows.Item(count).Cells(1).Value
                            dtTime = dtTime1.Year & "#" & dtTime1.Month & "#" & dtTime1.Day
                        Else
                            dtTime = ""
                        End If
                        ' data and data1 are parallel comma lists of dates and event ids in grid
                        ' order. Two saved rows with ids 3 and 8 give data1 "3,8" and two
                        ' year#month#day entries in data.
                        If Len(data) = 0 Then
                            data = dtTime
                            data1 = CarePlus_event.Rows.Item(count).Cells(2).Value
                        Else
                            data = data & "," & dtTime
                            data1 = data1 & "," & CarePlus_event.Rows.Item(count).Cells(2).Value
                        End If
                    End If
                End If

                If Startup_Shutdown.Cloud_Active = -1 Then
                    Dim dtTime1 As Date
                    If Len(CarePlus_event.Rows.Item(count).Cells(1).Value) > 0 Then
                        dtTime1 = CarePlus_event.Rows.Item(count).Cells(1).Value
                        dtTime = dtTime1.Year & "#" & dtTime1.Month & "#" & dtTime1.Day
                    Else
                        dtTime = ""
                    End If
                End If
            Next count
            If Startup_Shutdown.Cloud_Active = -1 Then
                ' Code 6 carries the id list before the date list. The receiver matches them by
                ' position.
                Cloud_CarePlus.Create_Cloud_CarePlus_Record_Update("6☺" & id & "☺" & current_compliance & "☺" & data1 & "☺" & data)
            End If

            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
        End If

        ' Comments are replaced like the other sections. A row counts only if column 1 has
        ' non-blank text, and comment_id comes from column 2 through Val.
        If comment_change = -1 Then
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_store_comment] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            Dim data As String
            Dim data1 As String
            data = ""
            data1 = ""
            For count = 0 To CarePlus_comment.Rows.Count - 1
                If Len(Trim(CarePlus_comment.Rows.Item(count).Cells(1).Value)) > 0 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                    DB_Family_Edit_Single.RowDataSE("person_id", id)
                    DB_Family_Edit_Single.RowDataSE("comment_id", Val(CarePlus_comment.Rows.Item(count).Cells(2).Value))
                    ' The blank test trims the text, but the stored description keeps its original
                    ' surrounding spaces.
                    DB_Family_Edit_Single.RowDataSE("description", CarePlus_comment.Rows.Item(count).Cells(1).Value)
                    DB_Family_Edit_Single.UpdateRowSE()
                    If Startup_Shutdown.Cloud_Active = -1 Then
                        If Len(data) = 0 Then
                            data = CarePlus_comment.Rows.Item(count).Cells(1).Value
                            data1 = CarePlus_comment.Rows.Item(count).Cells(2).Value
                        Else
                            ' Comment texts and ids are joined with "▒" rather than a comma, so
                            ' commas inside a comment do not split it on the receiving side.
                            data = data & "▒" & CarePlus_comment.Rows.Item(count).Cells(1).Value
                            data1 = data1 & "▒" & CarePlus_comment.Rows.Item(count).Cells(2).Value
                        End If
                    End If

                End If
            Next count
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try

            If Startup_Shutdown.Cloud_Active = -1 Then
                ' Code 7 is sent after SaveSE, with the id list before the text list.
                Cloud_CarePlus.Create_Cloud_CarePlus_Record_Update("7☺" & id & "☺" & current_compliance & "☺" & data1 & "☺" & data)
            End If
        End If

        If Notes_Change = -1 Then

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_careplus_store_notes] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            ' Notes are stored trimmed. Whitespace-only text leaves no row and sends blank notes
            ' to the cloud.
            If Len(Trim(Notes.Text)) > 0 Then
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Notes", Trim(Notes.Text))
                DB_Family_Edit_Single.RowDataSE("compliance_id", current_compliance)
                DB_Family_Edit_Single.RowDataSE("person_id", id)
                DB_Family_Edit_Single.UpdateRowSE()

            End If
            If Startup_Shutdown.Cloud_Active = -1 Then
                ' Notes go through their own cloud call with separate arguments, not a "☺" string.
                Cloud_CarePlus.Create_Cloud_CarePlus_Notes_Update(id, current_compliance, Trim(Notes.Text))
            End If
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' loaded = 0 (form not ready) and loading_data = -1 (controls being filled from stored data)
    ''' stop programmatic selection changes from marking the record as edited.
    ''' </summary>
    Private Sub Risk_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Risk.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        If loading_data = -1 Then Exit Sub
        change = -1
        Risk_Change = -1
        ' Compliance_tab.Refresh repaints the tab right away, so its drawing is redone after the
        ' flags change.
        Compliance_tab.Refresh()
    End Sub


    Private Sub Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Status.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        If loading_data = -1 Then Exit Sub
        change = -1
        Status_Change = -1
        Compliance_tab.Refresh()
    End Sub

    Private Sub Review_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Review.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        If loading_data = -1 Then Exit Sub
        change = -1
        Review_change = -1
        Compliance_tab.Refresh()
    End Sub


    ''' <summary>
    ''' CurrentRow can be Nothing when a grid has rows but no current cell. On Error Resume Next
    ''' lets the handler move past that and still clear the other grid.
    ''' </summary>
    Private Sub Procedure_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Procedure.GotFocus
        On Error Resume Next
        If CarePlus_event.Rows.Count > 0 Then
            If CarePlus_event.CurrentRow.Index > -1 Then
                CarePlus_event.Rows.Item(CarePlus_event.CurrentRow.Index).Selected = False
            End If
        End If
        If CarePlus_comment.Rows.Count > 0 Then
            If CarePlus_comment.CurrentRow.Index > -1 Then
                CarePlus_comment.Rows.Item(CarePlus_comment.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the item's state changes, so the item being toggled is judged by
    ''' e.NewValue and every other item by GetItemChecked.
    ''' </summary>
    Private Sub Procedure_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Procedure.ItemCheck
        If loaded = 0 Then Exit Sub
        If loading_data = -1 Then Exit Sub
        Dim value As Integer
        procedure_change = -1
        change = -1
        For count = 0 To Procedure.Items.Count - 1
            If count = e.Index Then
                If e.NewValue = CheckState.Checked Then
                    value = -1
                    Exit For
                End If
            Else
                If Procedure.GetItemChecked(count) = True Then
                    value = -1
                    Exit For
                End If
            End If
        Next count
        ' procedure_data_exists is 2 if any item will end up checked and 1 if none will. For
        ' example, unchecking the only checked item gives 1.
        If value = -1 Then
            procedure_data_exists = 2
        Else
            procedure_data_exists = 1
        End If
        ' Refresh repaints synchronously, so code run during that repaint sees the 1 or 2.
        ' procedure_data_exists is back to 0 once this handler returns.
        Compliance_tab.Refresh()
        procedure_data_exists = 0
    End Sub

    Private Sub Procedure_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Procedure.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Unlike the combo handlers, this has no loaded or loading_data check. Starting any edit marks
    ''' the events as changed, even if no value is altered.
    ''' </summary>
    Private Sub CarePlus_event_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles CarePlus_event.CellBeginEdit
        event_change = -1
        change = -1
    End Sub
    Private Sub CarePlus_event_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_event.CellContentClick

    End Sub

    ''' <summary>
    ''' The repaint is left until the edit ends, so it reflects the committed cell value.
    ''' </summary>
    Private Sub CarePlus_event_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_event.CellEndEdit
        If loaded = 0 Then Exit Sub
        If loading_data = -1 Then Exit Sub
        Compliance_tab.Refresh()
    End Sub

    Private Sub CarePlus_event_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles CarePlus_event.CellValidated
        If Update_record = -1 Then
            ' Final_date was captured in CellValidating from the editor text. Writing it back here
            ' puts the accepted date text into column 1 of the row just validated.
            CarePlus_event.Rows(e.RowIndex).Cells(1).Value = Final_date
            Update_record = 0
        End If
    End Sub

    Private Sub CarePlus_event_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles CarePlus_event.CellValidating
        Dim strEntered As String
        ' Only the date column (1) is checked, and only while it is being edited, so cells set
        ' from code are not checked here.
        If CarePlus_event.CurrentCell.IsInEditMode = True AndAlso e.ColumnIndex = 1 Then
            strEntered = CarePlus_event.EditingControl.Text
            ' A date_Test result of 0 cancels validation, which keeps the user in the cell until
            ' the text passes.
            If Common_Dates.date_Test(strEntered, 0) = 0 Then
                e.Cancel = True
                Test_Validating = -1
                Exit Sub
            End If
            ' On success, Update_record and Final_date hand the text to CellValidated, which runs
            ' next and clears the flag.
            Update_record = -1
            Final_date = strEntered
        End If

    End Sub

    Private Sub CarePlus_event_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles CarePlus_event.EditingControlShowing
        ' The cast requires the editing control to be a TextBox for every column that can be
        ' edited.
        Dim tb As TextBox = CType(e.Control, TextBox)
        ' The grid can reuse the same editing TextBox, so the handler is removed first to avoid
        ' stacking. It is then re-added only for the date column, so other columns get no key
        ' filtering.
        RemoveHandler tb.KeyPress, AddressOf Event_Filter_KeyPress
        If CarePlus_event.CurrentCell.ColumnIndex = 1 And Not e.Control Is Nothing Then
            AddHandler tb.KeyPress, AddressOf Event_Filter_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' This handler serves both the Event_Filter control and the grid's date editor. Each keystroke
    ''' is passed to Date_Only with control type 0, which works through the event arguments.
    ''' </summary>
    Private Sub Event_Filter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Event_Filter.KeyPress
        Dim Control_type As Integer
        Control_type = 0
        Common_Dates.Date_Only(Control_type, e)
    End Sub

    ''' <summary>
    ''' Focusing the event grid clears the Procedure selection and the comment grid's row highlight,
    ''' so only one of the three lists shows a selection.
    ''' </summary>
    Private Sub CarePlus_event_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CarePlus_event.GotFocus
        On Error Resume Next
        Procedure.SelectedIndex = -1
        If CarePlus_comment.Rows.Count > 0 Then
            If CarePlus_comment.CurrentRow.Index > -1 Then
                CarePlus_comment.Rows.Item(CarePlus_comment.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like the event grid, this has no loading checks, so starting a cell edit marks the comments
    ''' as changed.
    ''' </summary>
    Private Sub CarePlus_comment_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles CarePlus_comment.CellBeginEdit
        change = -1
        comment_change = -1
    End Sub
    Private Sub CarePlus_comment_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_comment.CellContentClick

    End Sub

    Private Sub CarePlus_comment_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_comment.CellEndEdit
        If loaded = 0 Then Exit Sub
        If loading_data = -1 Then Exit Sub
        Compliance_tab.Refresh()
    End Sub

    ''' <summary>
    ''' This handler has no loaded or loading_data check, so text set from code also sets
    ''' Notes_Change and change.
    ''' </summary>
    Private Sub Notes_TextChanged(sender As Object, e As EventArgs) Handles Notes.TextChanged
        Notes_Change = -1
        change = -1
        ' The tab is repainted only when the text crosses between empty and non-empty relative to
        ' Notes_Tab_Status. For example, the first character typed while the status is 0 triggers
        ' one repaint, and later keystrokes do not.
        If Len(Notes.Text) > 0 And Notes_Tab_Status = 0 Then
            Compliance_tab.Refresh()
        End If
        If Len(Notes.Text) = 0 And Notes_Tab_Status = -1 Then
            Compliance_tab.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a record runs the same code as clicking the Edit Application button.
    ''' </summary>
    Private Sub Application_records_DoubleClick(sender As Object, e As EventArgs) Handles Application_records.DoubleClick
        btn_Edit_Application.PerformClick()
    End Sub

End Class
