' Saves the person-level compliance details edited on the Child Safe form and keeps track of which
' sections were edited. The change handlers on the Risk, Status and Review lists, the Procedure
' checklist and the event and comment grids ignore programmatic loading. Otherwise they set the
' shared change flag plus a section flag, using -1 as the set value, and refresh the tab strip.
' For each flagged section, Save_Record deletes the stored rows for the current compliance id and
' person and writes them again from the controls, adding audit rows and cloud messages where
' enabled. Compliance_tab_DrawItem colours each tab header whose page holds data. The toolbar
' Filters and Schedule buttons open their dialogs.
Imports TXTextControl

Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Imports MailBee
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports TXTextControl.DocumentServer.Text
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Chart
Imports Microsoft.VisualBasic.FileIO
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.Drawing.Imaging
Imports GrapeCity.ActiveReports.Extensibility.Printing
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Text
Imports GrapeCity.Core
Imports GrapeCity.ActiveReports.Export.Xml
Imports GrapeCity.ActiveReports.Export.Html
Imports GrapeCity.ActiveReports.Export.Word
Imports GrapeCity.ActiveReports.Export.Rtf
Imports GrapeCity.ActiveReports.Export.Image
Imports GrapeCity.ActiveReports.Export.Excel
Imports TXTextControl.DocumentServer
Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form

    Sub Save_Record(ByVal id As Integer)
        Dim string1 As String

        Dim count_status As Integer

        Dim next_id As Integer
        ' Nothing is saved unless the person id is at least 1 and a compliance id is current.
        ' Every section below uses the same replace pattern: query the rows for this compliance
        ' and person, delete them all, and add the current values again.
        If id >= 1 And current_compliance <> 0 Then

            'THIS SECTION WILL CREATE RECORD IF DOESNT EXISTS The OTHER forms (DECLARATION, RISK AND EVENTS) REQUIRE IT
            OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
            ' No matching row was found, so an empty link row is created first; per the note
            ' above, the other sections rely on it existing.
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("person_id", id)
                RowDataSE("compliance_id", current_compliance)
                UpdateRowSE()
                SaveSE()
                'Added record
                If Cloud_Active = -1 Then
                    ' Cloud messages are a one-character type code followed by fields joined with
                    ' "☺". For example, person 12 under compliance 3 sends "1☺12☺3".
                    Create_Cloud_CarePlus_Record_Update("1" & "☺" & id & "☺" & current_compliance)
                End If
            End If
            'RISK 2---------------------------------------------------------
            If Risk_Change = -1 Then
                Dim count_risk As Integer
                ' The value that is stored, audited and sent comes from ComboItemD for the Risk
                ' selection. Index 0 of the list is treated as no selection.
                count_risk = ComboItemD(Risk, -1)

                OpenSE("SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
                ' Deleting before adding means choosing index 0 clears the stored risk, because no
                ' replacement row is written.
                DeleteAllRowsSE()

                If Risk.SelectedIndex > 0 Then
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", id)
                    RowDataSE("risk_id", count_risk)
                    UpdateRowSE()
                End If
                ' SaveSE also commits the deletion when no new row was added.
                SaveSE()
                ' Key 45 is passed to get_unique_id, which supplies next_id. The audit row is
                ' written only when the call returns -1. The cloud message further down is sent
                ' either way and carries next_id as it stands at that point, which may come from
                ' an earlier section of this same call.
                If get_unique_id(next_id, 45) = -1 Then
                    ' A bare table name is opened here, not a filtered query, so the audit row is
                    ' appended to the table.
                    OpenSE("tbl_careplus_audit_risk")
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", id)
                    RowDataSE("risk_id", count_risk)
                    RowDataSE("user_name", user_name)
                    RowDataSE("audit_id", next_id)
                    RowDataSE("date1", Now)
                    UpdateRowSE()
                    SaveSE()
                End If
                If Cloud_Active = -1 Then

                    Dim last_change_today As String
                    ' Builds the date text as year#month#day with no zero padding, so a
                    ' single-digit month or day stays one character.
                    last_change_today = CType(Now, DateTime).Year & "#" & CType(Now, DateTime).Month & "#" & CType(Now, DateTime).Day
                    ' Message type 2 carries the person id, compliance id, risk value, user name,
                    ' audit id, date text and the raw Risk list index. The receiver can therefore
                    ' see index 0 as a cleared risk.
                    Create_Cloud_CarePlus_Record_Update("2" & "☺" & id & "☺" & current_compliance & "☺" & count_risk & "☺" & user_name & "☺" & next_id & "☺" & last_change_today & "☺" & CStr(Risk.SelectedIndex))

                End If
            End If
            '-------------------------------------------------------------status
            If Status_Change = -1 Then
                count_status = ComboItemD(Status, -1)

                ' Same replace-and-audit steps as Risk, for the Status list, with audit key 46 and
                ' cloud message type 3.
                OpenSE("SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
                DeleteAllRowsSE()

                If Status.SelectedIndex > 0 Then
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", id)
                    RowDataSE("status_id", count_status)
                    UpdateRowSE()
                End If
                SaveSE()
                ' If this call does not return -1, next_id keeps whatever value it held before,
                ' and that value is still sent in the type 3 message.
                If get_unique_id(next_id, 46) = -1 Then
                    OpenSE("tbl_careplus_audit_status")
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", id)
                    RowDataSE("Status_id", count_status)
                    RowDataSE("user_name", user_name)
                    RowDataSE("audit_id", next_id)
                    RowDataSE("date1", Now)
                    UpdateRowSE()
                    SaveSE()
                End If
                If Cloud_Active = -1 Then
                    Dim last_change_today As String
                    last_change_today = CType(Now, DateTime).Year & "#" & CType(Now, DateTime).Month & "#" & CType(Now, DateTime).Day
                    Create_Cloud_CarePlus_Record_Update("3" & "☺" & id & "☺" & current_compliance & "☺" & count_status & "☺" & user_name & "☺" & next_id & "☺" & last_change_today & "☺" & CStr(Status.SelectedIndex))
                End If

                '-------------------------------------------------------------Review
            End If
            If Review_change = -1 Then
                Dim count_reviews As Integer
                count_reviews = ComboItemD(Review, -1)

                ' Same steps again for the Review list, with audit key 47 and cloud message type
                ' 4.
                OpenSE("SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
                DeleteAllRowsSE()

                If Review.SelectedIndex > 0 Then
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", id)
                    RowDataSE("reviews_id", count_reviews)
                    UpdateRowSE()
                End If
                SaveSE()
                If get_unique_id(next_id, 47) = -1 Then
                    OpenSE("tbl_careplus_audit_review")
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", id)
                    RowDataSE("review_id", count_reviews)
                    RowDataSE("user_name", user_name)
                    RowDataSE("audit_id", next_id)
                    RowDataSE("date1", Now)
                    UpdateRowSE()
                    SaveSE()
                End If
                If Cloud_Active = -1 Then
                    Dim last_change_today As String
                    last_change_today = CType(Now, DateTime).Year & "#" & CType(Now, DateTime).Month & "#" & CType(Now, DateTime).Day
                    Create_Cloud_CarePlus_Record_Update("4" & "☺" & id & "☺" & current_compliance & "☺" & count_reviews & "☺" & user_name & "☺" & next_id & "☺" & last_change_today & "☺" & CStr(Review.SelectedIndex))

                End If
            End If
            '-------------------------------------------------------------Procedure
            If procedure_change = -1 Then

                Dim listitemcount As Integer

                ' Procedures can have several values. Each checked item in the checklist becomes
                ' its own stored row, and unchecked items leave none.
                OpenSE("SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
                DeleteAllRowsSE()

                Dim procedure_cloud_list As String
                procedure_cloud_list = ""
                ' The cloud list joins the stored values of the checked items with commas. For
                ' example, checked items with values 4 and 9 for person 12 under compliance 3 give
                ' "5☺12☺3☺4,9".
                For listitemcount = 0 To Procedure.Items.Count - 1
                    If Procedure.GetItemChecked(listitemcount) Then
                        AddRowSE()
                        RowDataSE("compliance_id", current_compliance)
                        RowDataSE("person_id", id)
                        RowDataSE("procedure_id", ListItemD(Procedure, listitemcount))
                        UpdateRowSE()
                        If Cloud_Active = -1 Then

                            If Len(procedure_cloud_list) = 0 Then
                                procedure_cloud_list = ListItemD(Procedure, listitemcount)
                            Else
                                procedure_cloud_list = procedure_cloud_list & "," & ListItemD(Procedure, listitemcount)
                            End If
                        End If
                    End If

                Next listitemcount
                If Cloud_Active = -1 Then

                    ' This message is sent even when nothing is checked, with an empty list, so
                    ' clearing every procedure is also sent. It is sent before SaveSE commits the
                    ' rows.
                    Create_Cloud_CarePlus_Record_Update("5" & "☺" & id & "☺" & current_compliance & "☺" & procedure_cloud_list)

                End If
                SaveSE()

            End If

            '-------------------------------------------------------------Event
            If event_change = -1 Then

                ' Any saved event edit raises the shared CarePlus_Scheduler_Reset flag.
                CarePlus_Scheduler_Reset = -1

                Dim walk As Integer
                Dim event_cloud_list_1 As String
                Dim event_cloud_list_2 As String

                OpenSE("SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
                DeleteAllRowsSE()
                event_cloud_list_1 = ""
                event_cloud_list_2 = ""

                For walk = 0 To CarePlus_event.Rows.Count - 1
                    ' A grid row is stored only if column 1 holds non-blank text that IsDate
                    ' accepts. Rows with missing or unparseable dates are dropped from both the
                    ' table and the cloud lists. Column 2 goes through Val, so text that is not a
                    ' number is stored as event id 0.
                    If Len(Trim(CarePlus_event.Rows(walk).Cells(1).Value)) > 0 And IsDate(CarePlus_event.Rows(walk).Cells(1).Value) Then
                        AddRowSE()
                        RowDataSE("compliance_id", current_compliance)
                        RowDataSE("person_id", id)
                        RowDataSE("event_id", Val(CarePlus_event.Rows(walk).Cells(2).Value))
                        RowDataSE("event_date", CDate(CarePlus_event.Rows(walk).Cells(1).Value))

                        UpdateRowSE()
                        If Cloud_Active = -1 Then

                            ' Converts the stored date to the same unpadded year#month#day text
                            ' used by the other cloud messages.
                            If Len(CarePlus_event.Rows(walk).Cells(1).Value) > 0 Then
                                Dim crazy As DateTime
                                crazy = CarePlus_event.Rows(walk).Cells(1).Value
                                string1 = crazy.Year & "#" & crazy.Month & "#" & crazy.Day
                            Else
                                string1 = ""
                            End If
                            ' The two lists grow in step, dates in list 1 and event ids in list 2,
                            ' so the nth entry of each describes the same grid row.
                            If Len(event_cloud_list_1) = 0 Then
                                event_cloud_list_1 = string1
                                event_cloud_list_2 = CarePlus_event.Rows(walk).Cells(2).Value
                            Else
                                event_cloud_list_1 = event_cloud_list_1 & "," & string1
                                event_cloud_list_2 = event_cloud_list_2 & "," & CarePlus_event.Rows(walk).Cells(2).Value
                            End If
                        End If
                    End If
                    ' This works out the date text for each grid row. The message itself goes once
                    ' after the loop with the full lists, and an empty grid sends empty lists.
                    If Cloud_Active = -1 Then

                        If Len(CarePlus_event.Rows(walk).Cells(1).Value) > 0 Then
                            Dim crazy As DateTime
                            crazy = CarePlus_event.Rows(walk).Cells(1).Value
                            string1 = crazy.Year & "#" & crazy.Month & "#" & crazy.Day
                        Else
                            string1 = ""
                        End If

                    End If
                Next walk
                If Cloud_Active = -1 Then
                    ' The type 6 message puts the event ids before the dates.
                    Create_Cloud_CarePlus_Record_Update("6" & "☺" & id & "☺" & current_compliance & "☺" & event_cloud_list_2 & "☺" & event_cloud_list_1)
                End If

                SaveSE()

            End If
            '-------------------------------------------------------------Com,vemt
            If comment_change = -1 Then

                Dim walk As Integer

                Dim comment_cloud_list_1 As String
                Dim comment_cloud_list_2 As String

                ' Comments follow the event pattern. Column 1 holds the text, and column 2 goes
                ' through Val to give comment_id.
                OpenSE("SELECT * FROM [tbl_careplus_store_comment] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
                DeleteAllRowsSE()

                comment_cloud_list_1 = ""
                comment_cloud_list_2 = ""
                For walk = 0 To CarePlus_comment.Rows.Count - 1
                    ' Only the text column is checked. A row with text but no id is still stored,
                    ' with comment_id 0.
                    If Len(Trim(CarePlus_comment.Rows(walk).Cells(1).Value)) > 0 Then
                        AddRowSE()
                        RowDataSE("compliance_id", current_compliance)
                        RowDataSE("person_id", id)
                        RowDataSE("comment_id", Val(CarePlus_comment.Rows(walk).Cells(2).Value))
                        RowDataSE("description", CarePlus_comment.Rows(walk).Cells(1).Value)
                        UpdateRowSE()

                        If Cloud_Active = -1 Then
                            ' Comment entries are joined with "▒" instead of a comma, so commas
                            ' typed in the comment text are not read as separators.
                            If Len(comment_cloud_list_1) = 0 Then
                                comment_cloud_list_1 = CarePlus_comment.Rows(walk).Cells(1).Value
                                comment_cloud_list_2 = CarePlus_comment.Rows(walk).Cells(2).Value
                            Else
                                comment_cloud_list_1 = comment_cloud_list_1 & "▒" & CarePlus_comment.Rows(walk).Cells(1).Value
                                comment_cloud_list_2 = comment_cloud_list_2 & "▒" & CarePlus_comment.Rows(walk).Cells(2).Value
                            End If

                        End If
                    End If

                Next walk

                ' Unlike the procedure and event sections, the rows are committed here before the
                ' cloud message is built.
                SaveSE()

                If Cloud_Active = -1 Then

                    Create_Cloud_CarePlus_Record_Update("7" & "☺" & id & "☺" & current_compliance & "☺" & comment_cloud_list_2 & "☺" & comment_cloud_list_1)
                End If

            End If

            ' A blank Notes box leaves no notes row. The cloud update is sent either way, with
            ' blank text when the notes are cleared.
            If Notes_Change = -1 Then

                OpenSE("SELECT * FROM [tbl_careplus_store_notes] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
                DeleteAllRowsSE()

                If Len(Trim(Notes.Text)) > 0 Then
                    AddRowSE()
                    ' The trimmed text is stored, so leading and trailing whitespace is not kept.
                    RowDataSE("Notes", Trim(Notes.Text))
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", id)
                    UpdateRowSE()

                End If
                If Cloud_Active = -1 Then
                    ' Notes go through their own cloud call with separate arguments, not a "☺"
                    ' message.
                    Create_Cloud_CarePlus_Notes_Update(id, current_compliance, Trim(Notes.Text))
                End If
                SaveSE()

            End If
        End If
    End Sub


    Private Sub Risk_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Risk.SelectedIndexChanged
        ' During a programmatic fill (loading_data -1) or before the form has finished loading
        ' (loaded 0), selection changes are not edits and must not mark the record as changed.
        If loading_data = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If

        change = -1
        Risk_Change = -1
        ' Refresh repaints the tab strip at once, so DrawItem can recolour the first tab for the
        ' new selection.
        Compliance_tab.Refresh()
    End Sub

    Private Sub Status_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status.SelectedIndexChanged
        If loading_data = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If

        change = -1
        Status_Change = -1
        Compliance_tab.Refresh()
    End Sub

    Private Sub Review_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Review.SelectedIndexChanged

        If loading_data = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If

        change = -1
        Review_change = -1
        Compliance_tab.Refresh()

    End Sub

    Private Sub Procedure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Procedure.Click

    End Sub

    ''' <summary>
    ''' When the checklist gains focus, the current row of each grid is deselected, so only one
    ''' control shows a highlighted selection.
    ''' </summary>
    Private Sub Procedure_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Procedure.GotFocus
        'Stop the listbobxes showing selections

        On Error Resume Next
        If CarePlus_event.Rows.Count > 0 Then
            If CarePlus_event.CurrentRow.Index > -1 Then
                CarePlus_event.Rows(CarePlus_event.CurrentRow.Index).Selected = False
            End If

        End If

        If CarePlus_comment.Rows.Count > 0 Then

            If CarePlus_comment.CurrentRow.Index > -1 Then
                CarePlus_comment.Rows(CarePlus_comment.CurrentRow.Index).Selected = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the checkbox changes, so GetItemChecked still reports the old state
    ''' for the clicked item. The loop therefore uses e.NewValue for that item and the current state
    ''' for every other item.
    ''' </summary>
    Private Sub Procedure_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Procedure.ItemCheck
        Dim walk As Integer
        Dim hit As Integer
        If loading_data = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If
        procedure_change = -1
        change = -1

        For walk = 0 To Procedure.Items.Count - 1
            If walk = e.Index Then
                If e.NewValue = CheckState.Checked Then
                    hit = -1
                    Exit For
                End If
            Else
                If Procedure.GetItemChecked(walk) Then
                    hit = -1
                    Exit For
                End If
            End If

        Next walk

        ' procedure_data_exists carries the coming state into the repaint: 2 means at least one
        ' item will be checked, and 1 means none. For example, unchecking the only checked item
        ' gives hit 0 and the value 1, so the tab is drawn plain even though CheckedItems still
        ' counts that item.
        If hit = -1 Then
            procedure_data_exists = 2
        Else
            procedure_data_exists = 1
        End If


        Compliance_tab.Refresh()
        ' Refresh has already painted synchronously, so the value is reset to 0. Later paints then
        ' go back to counting CheckedItems directly.
        procedure_data_exists = 0

    End Sub

    Private Sub CarePlus_event_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles CarePlus_event.CellBeginEdit
        ' Event edits are marked as soon as a cell enters edit mode, with no loading_data or
        ' loaded check.
        event_change = -1
        change = -1
    End Sub


    Private Sub CarePlus_event_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_event.CellContentClick

    End Sub

    Private Sub CarePlus_event_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_event.CellEndEdit

        If loading_data = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If

        ' Repaints after the edit so the first tab reflects any event date typed or cleared.
        Compliance_tab.Refresh()
    End Sub


    Private Sub CarePlus_event_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_event.CellValidated
        ' Validated runs only after Validating has allowed the cell. The converted text saved in
        ' Final_date then replaces what the user typed, and the one-shot flag is cleared.
        If Update_record = -1 Then
            CarePlus_event.Rows(e.RowIndex).Cells(1).Value = Final_date
            Update_record = 0
        End If
    End Sub

    Private Sub CarePlus_event_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles CarePlus_event.CellValidating
        Dim pass_string As String
        ' Only the date column (column 1) is checked, and only while it is being edited. Other
        ' columns and programmatic changes pass through.
        If CarePlus_event.CurrentCell.IsInEditMode Then
            If e.ColumnIndex = 1 Then
                pass_string = CarePlus_event.EditingControl.Text
                ' When date_Test returns 0 the text is rejected. Cancelling keeps focus in the
                ' cell, so CellValidated does not run and nothing is replaced.
                If date_Test(pass_string, 0) = 0 Then  'THIS WILL CONVERT THE DATE
                    e.Cancel = True
                    Test_Validating = -1
                Else
                    Update_record = -1

                    Final_date = pass_string
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox across cells. The key filter is therefore removed first
    ''' and added back only for the date column, which avoids attaching it twice and stops it
    ''' filtering other columns.
    ''' </summary>
    Private Sub CarePlus_event_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles CarePlus_event.EditingControlShowing
        Dim TXT As TextBox
        TXT = CType(e.Control, TextBox)
        RemoveHandler TXT.KeyPress, AddressOf Event_Filter_KeyPress
        If CarePlus_event.CurrentCell.ColumnIndex = 1 And Not e.Control Is Nothing Then
            AddHandler TXT.KeyPress, AddressOf Event_Filter_KeyPress

        End If
    End Sub

    ''' <summary>
    ''' The same handler serves the Event_Filter box and the grid's date cell editor. Date_Only
    ''' decides which keystrokes are allowed through.
    ''' </summary>
    Private Sub Event_Filter_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Event_Filter.KeyPress
        Date_Only(0, e)

    End Sub

    ''' <summary>
    ''' Comment edits are marked as soon as editing starts, with no loading checks.
    ''' </summary>
    Private Sub CarePlus_comment_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles CarePlus_comment.CellBeginEdit
        change = -1
        comment_change = -1
    End Sub


    Private Sub CarePlus_comment_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CarePlus_comment.CellEndEdit
        If loading_data = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If

        ' Repaints so the first tab reflects comment text being added or removed.
        Compliance_tab.Refresh()

    End Sub

    Private Sub Review_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Review.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Owner-draws each tab header. The fill is Current_Active_Tab_colour when the tab's page holds
    ''' data and the page background colour otherwise, with black centred title text in both cases.
    ''' </summary>
    Private Sub Compliance_tab_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles Compliance_tab.DrawItem
        Dim i As Integer
        i = 0
        Dim g As System.Drawing.Graphics = e.Graphics
        Dim t As TabPage = Compliance_tab.TabPages(e.Index)
        Dim br As Brush

        Dim sf As New StringFormat()
        ' The text area is moved down 2 pixels and made 2 pixels shorter, which lowers the centred
        ' title slightly inside the tab.
        Dim recf As New RectangleF(e.Bounds.X, e.Bounds.Y + 2, e.Bounds.Width, e.Bounds.Height - 2)
        sf.Alignment = StringAlignment.Center
        Dim strTitle As String = t.Text
        ' While Disable_Selection is -1, every tab is drawn plain and none of the data checks run.
        If Disable_Selection = -1 Then
            'set the colour of the text here
            br = New SolidBrush(TabPage1.BackColor)
            g.FillRectangle(br, e.Bounds)
            br.Dispose()
            br = New SolidBrush(Color.Black)
            g.DrawString(strTitle, Me.Compliance_tab.Font, br, recf, sf)
            br.Dispose()
            sf.Dispose()
            Exit Sub
        End If
        Select Case e.Index
            Case 0
                ' The first tab counts as having data if any of Risk, Status or Review is past
                ' index 0, any procedure is checked, or an event or comment row has text.
                If Risk.SelectedIndex > 0 Then
                    i = -1
                End If
                If Status.SelectedIndex > 0 Then
                    i = -1
                End If

                If Review.SelectedIndex > 0 Then
                    i = -1
                End If
                ' A nonzero procedure_data_exists is present only during the refresh made by
                ' Procedure_ItemCheck. In that case it replaces CheckedItems, which still holds
                ' the state from before the click.
                If procedure_data_exists > 0 Then
                    If procedure_data_exists = 2 Then
                        i = -1
                    End If
                Else
                    If Procedure.CheckedItems.Count > 0 Then
                        i = -1
                    End If
                End If

                ' The grids are scanned only when nothing has been found yet. A scan stops at the
                ' first row whose column 1 is not empty.
                If i = 0 Then
                    Dim walk As Integer

                    For walk = 0 To CarePlus_event.Rows.Count - 1
                        ' Any non-empty date text colours the tab here, even text that Save_Record
                        ' would skip because IsDate rejects it.
                        If Len(CarePlus_event.Rows(walk).Cells(1).Value) > 0 Then
                            i = -1
                            Exit For
                        End If
                    Next walk
                End If
                If i = 0 Then
                    Dim walk As Integer
                    For walk = 0 To CarePlus_comment.Rows.Count - 1
                        If Len(CarePlus_comment.Rows(walk).Cells(1).Value) > 0 Then
                            i = -1
                            Exit For
                        End If
                    Next walk
                End If

            Case 1

                If Len(Trim(Notes.Text)) > 0 Then
                    ' Besides choosing the colour, this case sets the shared Notes_Tab_Status to
                    ' -1 or 0 on each repaint of the notes tab.
                    Notes_Tab_Status = -1
                    i = -1
                Else
                    Notes_Tab_Status = 0
                End If

            Case 2
                ' Tabs 2 to 4 are coloured when their record list has any items, and tab 5 when
                ' Audit_Active is -1. Any other index is drawn plain.
                If Application_records.Items.Count > 0 Then
                    i = -1
                End If
            Case 3
                If referee_records.Items.Count > 0 Then
                    i = -1
                End If
            Case 4
                If incident_records.Items.Count > 0 Then
                    i = -1
                End If
            Case 5

                If Audit_Active = -1 Then
                    i = -1
                End If
        End Select

        If i = -1 Then
            'set the colour of the text here
            br = New SolidBrush(Color.FromName(Current_Active_Tab_colour))
            g.FillRectangle(br, e.Bounds)
            br.Dispose()
            br = New SolidBrush(Color.Black)
            g.DrawString(strTitle, Me.Compliance_tab.Font, br, recf, sf)
            br.Dispose()

        Else
            br = New SolidBrush(TabPage1.BackColor)
            g.FillRectangle(br, e.Bounds)
            br.Dispose()
            br = New SolidBrush(Color.Black)
            g.DrawString(strTitle, Me.Compliance_tab.Font, br, recf, sf)
            br.Dispose()
        End If
        sf.Dispose()
    End Sub

    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        ' The filter dialog is modal, so the flags below are read after it has closed.
        Format_Filters.ShowDialog()

        ' The button shows the active-filter icon if any of the three filter flags is nonzero.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        ' Format_Load_Now is cleared before the reload, so it triggers a reload only once. The
        ' reload uses the Load button's handler when Item_list is on entry 0 and the process
        ' button's handler otherwise.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0

            If Item_list.SelectedIndex = 0 Then
                ToolStripButton_Load_Click(sender, Dummy)
            Else
                ToolStripButton_process_Click(sender, Dummy)
            End If

        End If

    End Sub

    Private Sub ToolStripButton_Schedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Schedule.Click
        ' The scheduler opens only if Test_Validate does not return -1 and security_level(9) is
        ' nonzero. Otherwise a message titled Pc explains the refusal.
        If Test_Validate() = -1 Then
            Exit Sub
        End If
        If security_level(9) = 0 Then
            MsgBox("The security level you have does not allow you to Access Child Safe Scheduler", vbInformation, Pc)
            Exit Sub
        End If
        ChildSafe_Alerts_Configure.ShowDialog()
    End Sub
End Class
