' Handles record entry on the finance form: deleting or re-dating a saved finance date, opening
' its notes, and typing per-person amounts into the Records grid. Amounts are typed either into
' the grid cells or into the Enter_amount box. The box writes them back to the row under the
' cursor (Next_Person mode) or to the row whose P.I.N. matches Enter_PIN (PIN_Entry mode).
' Display_Edit_Information then mirrors the current row into the boxes and recomputes the total.
' Date changes go to tbl_finance_date through the OpenSE/SaveSE helpers and are then reported to
' the cloud modules; on a network, deletion first inserts a lock row in tbl_finance_locked and
' removes it afterwards.
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.SectionDocument
Imports GrapeCity.ActiveReports.Export.Excel
Imports GrapeCity.ActiveReports.Export.Html

Partial Public Class Finance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected finance date after confirmation. The database row is removed before the
    ''' list item, so if saving throws, the item stays listed and the outer handler reports the
    ''' error.
    ''' </summary>
    Private Sub btn_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Delete.Click

        Dim Lock_Taken As Boolean = False
        Try
            Dim ans As Integer
            If Old_Record.SelectedIndex = -1 Then
                MsgBox("Please choose a record to delete", vbInformation, Pc)
                Exit Sub
            End If
            ans = MsgBox("Please confirm that you wish to remove this record", vbQuestion + vbYesNo, Pc)
            If ans = vbNo Then
                Exit Sub
            End If

            ' Inserting a lock row for the project acts as the lock. Any exception while adding or
            ' saving it is taken to mean another user holds the project, and the delete stops
            ' before any data is touched.
            If Network = True Then
                Try
                    OpenSE("tbl_finance_locked")
                    AddRowSE()
                    RowDataSE("finance_locked", ComboItemD(Project, -1))
                    UpdateRowSE()
                    SaveSE()
                    ' Set only after the lock row is saved, so the outer handler knows whether
                    ' this call owns the lock.
                    Lock_Taken = True
                Catch ex As Exception

                    MsgBox("Unable to delete this date as another user is editing this Finance Project.", vbInformation, Pc)
                    Exit Sub

                End Try
            End If

            ' The cloud key comes from the selected item's description: the short date is put
            ' through DB_Date_Format and each '/' becomes '_', so a result like a/b/c becomes
            ' a_b_c.
            Dim Acloud_date As String = DB_Date_Format(Date_Short_Time(ListDesc(Old_Record, -1)))
            Cloud_Date = Acloud_date.Replace("/", "_")

            ' The filter matches both the date id and the project id, and only the first matching
            ' row is deleted. With no match nothing is deleted, but the save and the cloud notice
            ' still follow.
            OpenSE("SELECT * FROM [tbl_finance_date] WHERE [finance_date_id]=" & ListItemD(Old_Record, Old_Record.SelectedIndex) & " AND [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

            If MaxRowSE > -1 Then
                DeleteRowSE(0)
            End If
            SaveSE()

            ' The change notice is sent whether or not the cloud is active; the cloud delete
            ' itself only when it is.
            Cloud_Create_Records_Module.Inform_Cloud_Aware_Has_changed()
            If Cloud_Active = True Then
                Cloud_Finance.Create_Cloud_Finance_Delete(Cloud_Date, ComboItemD(Project, Project.SelectedIndex))
            End If

            ' The lock is released here on the normal path. If an exception reaches the outer
            ' handler after the lock was taken, this block is skipped and the handler releases it.
            If Network = True Then
                OpenSE("SELECT * FROM [tbl_finance_locked] WHERE [finance_locked]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                If MaxRowSE > -1 Then
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                Lock_Taken = False
            End If

            Close_Preflight_Windows()
            Old_Record.Items.RemoveAt(Old_Record.SelectedIndex)
        Catch ex As Exception

            ' The lock is released only if this call took it, so a failure here never removes a
            ' lock held by another user.
            If Lock_Taken Then Unlock_network()
            err("Delete Finance Date", ex, "", 0)

        End Try


    End Sub

    ''' <summary>
    ''' Changes the selected record's date through the Common_Edit_Date dialog. PassA carries the
    ''' current text into the dialog and the chosen date back out, and pass1 = -1 after the dialog
    ''' means the user cancelled.
    ''' </summary>
    Private Sub btn_edit_date_Click(sender As System.Object, e As System.EventArgs) Handles btn_edit_date.Click
        Dim Cloud_Old_Date As String = ""
        Dim Cloud_New_Date As String = ""

        If Old_Record.Items.Count = 0 Then
            MsgBox("Unable to load any dates as none exist", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If Old_Record.SelectedIndex = -1 Then
            MsgBox("Please select which date that you wish to edit", vbInformation, Pc)
            Exit Sub
        End If


        PassA = Old_Record.SelectedItem.ToString

        Dim Acloud_old_date As String
        ' The old cloud key is captured before the dialog, while the list selection still
        ' describes the old date.
        If Cloud_Active = True Then
            Acloud_old_date = DB_Date_Format(Date_Short_Time(ListDesc(Old_Record, -1)))
            Cloud_Old_Date = Acloud_old_date.Replace("/", "_")
        End If


        Common_Edit_Date.ShowDialog()

        If pass1 = -1 Then
            Exit Sub
        End If


        Dim NewDate As String = Date_Short_Time(PassA)
        If Cloud_Active = True Then
            Dim OldDate As String = Date_Short_Time(ListDesc(Old_Record, -1))
            Dim Acloud_new_date As String = DB_Date_Format(NewDate)
            ' Unlike the old key, the new cloud key carries an "_A" prefix.
            Cloud_New_Date = "_A" & (Acloud_new_date.Replace("/", "_"))
        End If

        Dim X As Integer
        ' Every item is compared, including the one being edited, so keeping the unchanged date is
        ' also rejected.
        For X = 0 To Old_Record.Items.Count - 1
            If ListDesc(Old_Record, X) = NewDate Then
                X = MsgBox("Unable to change to this date as it already exists, please choose a date which has not been used yet.", vbInformation, Pc)
                Exit Sub
            End If
        Next

        ' Only the finance_date column of the matching row changes. If no row matches, nothing is
        ' saved, but the cloud edit is still sent.
        OpenSE("SELECT * FROM [tbl_finance_date] WHERE [finance_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND [finance_date_id] = " & ListItemD(Old_Record, Old_Record.SelectedIndex) & " ;")

        If MaxRowSE > -1 Then
            EditSE("finance_date", 0, NewDate)
            SaveSE()
        End If

        Cloud_Create_Records_Module.Inform_Cloud_Aware_Has_changed()
        If Cloud_Active = True Then
            Cloud_Finance.Create_Cloud_Finance_Edit_Date(Cloud_Old_Date, Cloud_New_Date, ComboItemD(Project, Project.SelectedIndex))
        End If

        Close_Preflight_Windows()
        ' Re-running the view handler reloads the list so it shows the new date.
        View_Record_CheckedChanged(sender, Dummy)

    End Sub

    ''' <summary>
    ''' Deletes every lock row for the selected project. Errors are swallowed so it can run from an
    ''' error handler without raising a second exception.
    ''' </summary>
    Public Sub Unlock_network()
        If Network = True Then
            Try
                OpenSE("SELECT * FROM [tbl_finance_locked] WHERE [finance_locked]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                DeleteAllRowsSE()
                SaveSE()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' A double-click behaves exactly like the Load button.
    ''' </summary>
    Private Sub Old_Record_DoubleClick(sender As Object, e As System.EventArgs) Handles Old_Record.DoubleClick
        ToolStripButton_Load_Click(sender, Dummy)
    End Sub

    Private Sub Btn_Date_Notes_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Date_Notes.Click

        ' pass1 to pass3 are the inputs Common_Edit_Notes reads, so they must be set before
        ' ShowDialog. Test_Notes_Active runs after the dialog closes so it sees any notes saved
        ' there.
        pass1 = 1
        pass2 = Current_Date_id
        pass3 = ComboItemD(Project, Project.SelectedIndex)

        Common_Edit_Notes.ShowDialog()
        Test_Notes_Active()

    End Sub

    Private Sub Records_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Records.CellBeginEdit
        ' Ignored while loaded = 0, so filling the grid during load does not count as an edit.
        If loaded = 0 Then
            Exit Sub
        End If

        ' Both flags are set to -1 (True) to mark an edit in progress and a pending change.
        edit_active = -1
        change = -1

        ' The cell shows formatted currency, so it is stripped for editing. The first character is
        ' always dropped, then a trailing ".00": "$45.00" becomes "45.00", then "45", while
        ' "$45.50" stays "45.50".
        Dim amount As String = Records.Rows(e.RowIndex).Cells(2).Value

        If Len(amount) > 0 Then
            amount = Right1(amount, Len(amount) - 1)
            Try
                If Right1(amount, 3) = ".00" Then
                    amount = Left1(amount, Len(amount) - 3)
                End If
            Catch ex As Exception

            End Try

            Records.Rows(e.RowIndex).Cells(2).Value = amount

            Enter_amount.Text = amount

        Else
            Records.Rows(e.RowIndex).Cells(2).Value = ""
            Enter_amount.Text = ""

        End If
    End Sub

    Private Sub Records_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Records.CellEndEdit
        edit_active = 0

        ' Val reads only the leading number, so "120abc" counts as 120. A value above 99999 blanks
        ' the cell instead of keeping it.
        If Val(Records.Rows(e.RowIndex).Cells(2).Value) > 99999 Then
            MsgBox("Please enter an amount under $99,999", vbInformation, Pc)
            Records.Rows(e.RowIndex).Cells(2).Value = ""
            Exit Sub
        End If

        If Val(Records.Rows(e.RowIndex).Cells(2).Value) > 0 Then
            ' Positive values are reformatted as currency with regional decimals and no digit
            ' grouping; zero, negative or non-numeric input becomes blank. Grouping is off because
            ' Val stops at a comma: "1,234.00" would read back as 1, while "1234.00" reads as
            ' 1234.
            Records.Rows(e.RowIndex).Cells(2).Value = FormatCurrency(Val(Records.Rows(e.RowIndex).Cells(2).Value), -1, vbUseDefault, vbTrue, vbFalse)
        Else : Records.Rows(e.RowIndex).Cells(2).Value = ""
        End If
        Display_Edit_Information()
    End Sub

    Private Sub Records_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Records.EditingControlShowing
        ' The grid reuses one editing TextBox across cells. The handler is therefore always
        ' removed first and re-added only for the amount column, so at most one numeric filter is
        ' attached and none on other columns.
        Dim numberTextBox As TextBox = e.Control
        RemoveHandler numberTextBox.KeyPress, AddressOf Date_Filter_KeyPress
        If Records.CurrentCell.ColumnIndex = 2 And Not e.Control Is Nothing Then
            AddHandler numberTextBox.KeyPress, AddressOf Date_Filter_KeyPress
        End If
    End Sub

    Private Sub Records_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Records.SelectionChanged

        Try

            ' Exceptions, for example when there is no current row, are swallowed so a selection
            ' change never interrupts entry.
            Display_Edit_Information()

            If P_I_N_Access_Only = False And Disable_portrait_display = False Then
                ' Cells 3 and 4 hold the family and patient ids for the portrait; Val turns an
                ' empty cell into 0.
                Dim famid As Integer = Val(Records.Rows(Records.CurrentRow.Index).Cells(3).Value)
                Dim patid As Integer = Val(Records.Rows(Records.CurrentRow.Index).Cells(4).Value)

                load_portrait_Image(family_portrait, Portrait_background, patid, famid)
            End If

        Catch ex As Exception

        End Try


    End Sub

    Public Sub Display_Edit_Information()
        ' Cell 1 holds the P.I.N. shown in Enter_PIN.
        Enter_PIN.Text = Records.Rows(Records.CurrentRow.Index).Cells(1).Value

        Dim temp As String = Records.Rows(Records.CurrentRow.Index).Cells(2).Value
        Dim charac As Integer
        Dim Total As Single

        If Len(temp) > 0 Then


            ' The leading character is dropped when its code is 36, 128 or 163, or lies outside 43
            ' to 58 ('+' through ':'). A currency sign is removed, but a leading digit, '-' or '.'
            ' stays.
            charac = Asc(Left1(temp, 1))
            If charac = 128 Or charac = 36 Or charac = 163 Then
                temp = Right1(temp, Len(temp) - 1)
            ElseIf charac < 43 Or charac > 58 Then
                temp = Right1(temp, Len(temp) - 1)
            End If
            Try
                If Right1(temp, 3) = ".00" Then
                    temp = Left1(temp, Len(temp) - 3)
                End If
            Catch ex As Exception

            End Try

            Enter_amount.Text = temp

            ' The caret goes to the end so typing appends to the amount.
            Enter_amount.SelectionStart = Len(temp)

        Else

            Enter_amount.Text = ""

        End If

        Dim x As Integer
        ' The total is rebuilt from every row on each call, with the same leading-character
        ' stripping. Val then reads "12.50" as 12.5 and a blank cell as 0.
        For x = 0 To Records.Rows.Count - 1
            temp = Records.Rows(x).Cells(2).Value
            If Len(temp) > 0 Then


                charac = Asc(Left1(temp, 1))
                If charac = 128 Or charac = 36 Or charac = 163 Then
                    temp = Right1(temp, Len(temp) - 1)
                ElseIf charac < 43 Or charac > 58 Then
                    temp = Right1(temp, Len(temp) - 1)
                End If

            End If
            Total = Total + Val(temp)
        Next

        Total_Label.Text = "Total received for " & c_date & " = " & FormatCurrency(Total, -1, vbUseDefault, vbTrue, vbFalse)

    End Sub


    Private Sub Enter_PIN_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Enter_PIN.KeyDown

        ' remove enter key
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress keeps the Enter key from reaching the box; Enter just moves on to
            ' the amount.
            e.SuppressKeyPress = True
            Enter_amount.Focus()
        End If

    End Sub

    Private Sub Enter_PIN_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Enter_PIN.KeyPress
        ' Same filter as the amount box, but called with 0 as its second argument where the amount
        ' box passes True.
        Numbers_Only(e, 0)
    End Sub

    Private Sub Enter_amount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Enter_amount.KeyDown
        ' With On Error Resume Next, any failing statement, for example when CurrentRow is
        ' Nothing, is skipped and execution continues.
        On Error Resume Next
        If e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            ' On the last row the Down arrow does nothing in either mode.
            If Records.CurrentRow.Index < Records.RowCount - 1 Then

                If Val(Enter_amount.Text) > 99999 Then
                    MsgBox("Please enter an amount under $99,999", vbInformation, Pc)
                    Exit Sub
                End If

                If Next_Person.Checked = True Then
                    If Val(Enter_amount.Text) = 0 Then
                        Records.Rows(Records.CurrentRow.Index).Cells(2).Value = ""
                    Else : Records.Rows(Records.CurrentRow.Index).Cells(2).Value = FormatCurrency(Val(Enter_amount.Text), -1, vbUseDefault, vbTrue, vbFalse)
                    End If

                    set_Row(Records, Records.CurrentRow.Index + 1)
                    Display_Edit_Information()
                Else
                    Dim x As Integer
                    Dim Success As Integer
                    For x = 0 To Records.RowCount - 1
                        ' In PIN mode the first row whose cell 1 equals the typed P.I.N. gets the
                        ' amount, and the next row is selected. Focus returns to Enter_PIN for the
                        ' next person; an empty P.I.N. is read as 0.
                        If Records.Rows(x).Cells(1).Value = Val(Enter_PIN.Text) Then
                            If Val(Enter_amount.Text) = 0 Then
                                Records.Rows(x).Cells(2).Value = ""
                            Else : Records.Rows(x).Cells(2).Value = FormatCurrency(Val(Enter_amount.Text), -1, vbUseDefault, vbTrue, vbFalse)
                            End If
                            set_Row(Records, x + 1)

                            Enter_PIN.Focus()
                            Success = -1
                            Exit For
                        End If
                    Next
                    Enter_PIN.Text = ""
                    Enter_amount.Text = ""
                    ' Success stays 0 when no row matched, and 0 compares equal to False (-1
                    ' equals True).
                    If Success = False Then
                        Enter_PIN.Focus()
                        MsgBox("Unable to find the P.I.N. number entered", vbInformation, Pc)
                        Exit Sub
                    End If
                End If
            End If
        End If

        If e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True

            If Records.CurrentRow.Index > -1 Then

                If Val(Enter_amount.Text) > 99999 Then
                    MsgBox("Please enter an amount under $99,999", vbInformation, Pc)
                    Exit Sub
                End If

                If Next_Person.Checked = True Then
                    If Val(Enter_amount.Text) = 0 Then
                        Records.Rows(Records.CurrentRow.Index).Cells(2).Value = ""
                    Else : Records.Rows(Records.CurrentRow.Index).Cells(2).Value = FormatCurrency(Val(Enter_amount.Text), -1, vbUseDefault, vbTrue, vbFalse)
                    End If
                    ' In Next_Person mode, Up stores the amount and moves to the row above.
                    If Records.CurrentRow.Index > -1 Then
                        set_Row(Records, Records.CurrentRow.Index - 1)
                        Display_Edit_Information()
                    End If

                Else
                    Dim x As Integer
                    Dim Success As Integer
                    For x = 0 To Records.RowCount - 1
                        If Records.Rows(x).Cells(1).Value = Val(Enter_PIN.Text) Then
                            If Val(Enter_amount.Text) = 0 Then
                                Records.Rows(x).Cells(2).Value = ""
                            Else : Records.Rows(x).Cells(2).Value = FormatCurrency(Val(Enter_amount.Text), -1, vbUseDefault, vbTrue, vbFalse)
                            End If
                            ' In PIN mode, Up selects the row above the matched row.
                            set_Row(Records, x - 1)

                            Enter_PIN.Focus()
                            Success = -1
                            Exit For
                        End If
                    Next
                    Enter_PIN.Text = ""
                    Enter_amount.Text = ""
                    If Success = False Then
                        Enter_PIN.Focus()
                        MsgBox("Unable to find the P.I.N. number entered", vbInformation, Pc)
                    End If
                End If

            End If
        End If

    End Sub

    Private Sub Enter_amount_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Enter_amount.KeyPress
        On Error Resume Next
        Numbers_Only(e, True)
        ' The change flag is set for '.', backspace, ',' and digits (codes 46, 8, 44 and 48 to
        ' 57), the keys that alter an amount.
        If Asc(e.KeyChar) = 46 Then change = -1
        If Asc(e.KeyChar) = 8 Then change = -1
        If Asc(e.KeyChar) = 44 Then change = -1
        If Asc(e.KeyChar) > 47 And Asc(e.KeyChar) < 58 Then change = -1

        ' Enter (13) stores like Down, with two differences. In Next_Person mode the amount is
        ' written even on the last row and only the move is skipped. In PIN mode the matched row
        ' itself stays selected.
        If Asc(e.KeyChar) = 13 Then
            If Val(Enter_amount.Text) > 99999 Then
                MsgBox("Please enter an amount under $99,999", vbInformation, Pc)
                Exit Sub
            End If

            If Next_Person.Checked = True Then
                If Val(Enter_amount.Text) = 0 Then
                    Records.Rows(Records.CurrentRow.Index).Cells(2).Value = ""
                Else : Records.Rows(Records.CurrentRow.Index).Cells(2).Value = FormatCurrency(Val(Enter_amount.Text), -1, vbUseDefault, vbTrue, vbFalse)
                End If
                If Records.CurrentRow.Index < Records.RowCount - 1 Then
                    set_Row(Records, Records.CurrentRow.Index + 1)
                    Display_Edit_Information()
                End If

            Else
                Dim x As Integer
                Dim Success As Integer
                For x = 0 To Records.RowCount - 1
                    If Records.Rows(x).Cells(1).Value = Val(Enter_PIN.Text) Then
                        If Val(Enter_amount.Text) = 0 Then
                            Records.Rows(x).Cells(2).Value = ""
                        Else : Records.Rows(x).Cells(2).Value = FormatCurrency(Val(Enter_amount.Text), -1, vbUseDefault, vbTrue, vbFalse)
                        End If
                        set_Row(Records, x)

                        Enter_PIN.Focus()
                        Success = -1
                        Exit For
                    End If
                Next
                Enter_PIN.Text = ""
                Enter_amount.Text = ""
                If Success = False Then
                    Enter_PIN.Focus()
                    MsgBox("Unable to find the P.I.N. number entered", vbInformation, Pc)
                End If
            End If

        End If

    End Sub

    Private Sub Next_Person_CheckedChanged(sender As Object, e As System.EventArgs) Handles Next_Person.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        ' In Next_Person mode the row comes from the cursor, so the P.I.N. box is disabled.
        Enter_PIN.Enabled = False
        Display_Edit_Information()
        Enter_amount.Focus()

    End Sub

    Private Sub PIN_Entry_CheckedChanged(sender As Object, e As System.EventArgs) Handles PIN_Entry.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        ' PIN_Entry mode clears both boxes so the next P.I.N. starts empty.
        Enter_PIN.Enabled = True
        Enter_PIN.Text = ""
        Enter_amount.Text = ""
        Enter_PIN.Focus()

    End Sub

    ''' <summary>
    ''' This filter is also attached to the grid's amount editing control, so grid cells accept the
    ''' same keys as Enter_amount.
    ''' </summary>
    Private Sub Date_Filter_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Filter.KeyPress
        Numbers_Only(e, True)
    End Sub


End Class
