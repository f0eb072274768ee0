''' <summary>
''' Shows one person's library activity for the current library_id. Items on loan are split into
''' current and overdue grids, reserved items are listed with their notification dates and status,
''' and a tickable loan history is shown. The person comes from pass1 at Load and the heading from
''' PassA and PassB, so a caller sets these shared values before showing the form. Data is read in
''' Shown through OpenSV queries and load_History, which runs again after btn_remove deletes ticked
''' history rows. history_count follows ticks in the history grid and drives btn_remove, and
''' btn_report runs an options dialog and then a Report_Viewer, handing the person over through
''' pass1.
''' </summary>
Public Class Library_Individual_Audit
    ''' <summary>
    ''' Person id captured from pass1 at Load, kept here because btn_report overwrites pass1.
    ''' </summary>
    Dim current_id As Integer
    ''' <summary>
    ''' Number of ticked rows in Individual_History, kept by the cell click handler and reset
    ''' whenever load_History reloads the grid.
    ''' </summary>
    Dim history_count As Integer
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Library_Individual_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The report options form shown from btn_report is disposed along with this form.
        Library_Individual_Audit_Report.Dispose()
        Dispose()
    End Sub

    Private Sub Library_Individual_History_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, CStr(Tag))
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Library_Individual_History_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Help_Setup.LoadHelp(Me)
        current_id = pass1
        Change_To_Arial_10_Font(Individual_History)
        Change_To_Arial_10_Font(Loan_Grid)
        Change_To_Arial_10_Font(over_due_grid)
        Change_To_Arial_10_Font(Reserved)
        Audit_label.Text = "Audit for " & PassA & " " & PassB
    End Sub

    Private Sub Library_Individual_History_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim current_date As Object = Now.Day
            ' Today's date becomes a whole OLE Automation day number, so it can be compared with
            ' each due date as an integer without the time of day.
            Dim current_The_Date As Integer = CInt(DateSerial(Year(Now), Month(Now), CInt(current_date)).ToOADate)
            OpenSV("SELECT * FROM [qry_library_on_loan] where [library_id] = " & library_id & " AND [Person_id]=" & current_id & ";")
            For loop_form As Integer = 0 To MaxRowSV
                Dim asset_id As String = CStr(ViewSV("asset_id", loop_form))
                Dim ISBN As String = CStr(ViewSV("ISBN", loop_form))
                Dim loan_date As String = Date_Short_Time(CStr(ViewSV("Loan_date", loop_form)))
                Dim loan_days As Integer = CInt(ViewSV("loan_days", loop_form))
                ' The due date is the loan date plus loan_days: a loan on the 1st with 14 days is
                ' due on the 15th.
                Dim return_date As Date = DateAdd("d", loan_days, loan_date)
                Dim Return_show As String = Date_Short_Time(CStr(return_date))
                Dim title As String = CStr(ViewSV("title", loop_form))
                current_date = return_date.Day()
                Dim The_Date As Integer = CInt(DateSerial(Year(return_date), Month(return_date), CInt(current_date)).ToOADate)
                ' Only a due date strictly before today counts as overdue. With a due date of the
                ' 15th, the item stays in Loan_Grid on the 15th and moves to over_due_grid from
                ' the 16th.
                If current_The_Date > The_Date Then
                    over_due_grid.Rows.Add(asset_id, ISBN, loan_date, Return_show, title)
                Else
                    Loan_Grid.Rows.Add(asset_id, ISBN, loan_date, Return_show, title)
                End If
            Next
            OpenSV("SELECT * FROM [qry_library_reserved_load] where [library_id] = " & library_id & " AND [Person_id]=" & current_id & ";")
            For loop_form As Integer = 0 To MaxRowSV
                Dim asset_id As String = CStr(ViewSV("asset_id", loop_form))
                Dim ISBN As String = CStr(ViewSV("ISBN", loop_form))
                Dim Title As String = CStr(ViewSV("title", loop_form))
                Dim email As String = Date_Short_Time(CStr(ViewSV("email_sent", loop_form)))
                Dim sms As String = Date_Short_Time(CStr(ViewSV("sms_sent", loop_form)))
                Dim phone As String = Date_Short_Time(CStr(ViewSV("phone_call", loop_form)))
                ' Each notification column shows its date, or No when Date_Short_Time returns
                ' nothing for it.
                If Len(email) > 0 Then
                    email = email
                Else
                    email = "No"
                End If
                If Len(sms) > 0 Then
                    sms = sms
                Else
                    sms = "No"
                End If
                If Len(phone) > 0 Then
                    phone = phone
                Else
                    phone = "No"
                End If
                Dim Status_text As String = ""
                ' Status codes 1 to 6 map to text, and any other value leaves the status cell
                ' blank.
                Select Case ViewSV("status", loop_form)
                    Case 1
                        Status_text = "On Shelf"
                    Case 2
                        Status_text = "On Loan"
                    Case 3
                        Status_text = "On Hold"
                    Case 4
                        Status_text = "In Repair"
                    Case 5
                        Status_text = "Lost"
                    Case 6
                        Status_text = "Archived"
                End Select
                Reserved.Rows.Add(asset_id, ISBN, Status_text, email, sms, phone, Title)
            Next
            ' History is loaded last, and the four CurrentCell resets then leave no grid with a
            ' highlighted cell.
            load_History()
            Individual_History.CurrentCell = Nothing
            Loan_Grid.CurrentCell = Nothing
            over_due_grid.CurrentCell = Nothing
            Reserved.CurrentCell = Nothing
        Catch ex As Exception
            ' A failure in any of the three loads is reported through err, and rows already added
            ' to the grids stay in place.
            err("Library Individual Audit Load", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        Try
            Dim count, history_max As Integer
            Dim mg As Integer
            ' This first pass only checks whether any row is ticked: count stays 0 unless a ticked
            ' row sets it to -1.
            For history_max = 0 To Individual_History.Rows.Count - 1
                If Individual_History.Item(0, history_max).Value = True Then
                    count = -1 : Exit For
                End If
            Next
            If count = 0 Then MsgBox("Please select which records that you wish to remove", MsgBoxStyle.Information, Pc) : Exit Sub
            mg = MsgBox("Please confirm that you wish to remove the records that have been tagged", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            If mg = vbNo Then Exit Sub
            Dim cloud_dummy As String = ""
            For history_max = 0 To Individual_History.Rows.Count - 1
                If Individual_History.Item(0, history_max).Value = True Then
                    ' Column 7 holds the dummy_key that load_History stored in the row, which is
                    ' used to find and delete the matching tbl_library_history record.
                    Dim dummy_key As Integer = CInt(Val(Individual_History.Item(7, history_max).Value))
                    OpenSE("SELECT * FROM [tbl_library_history] WHERE [dummy_key]=" & dummy_key & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                    ' With Cloud_Active, deleted keys are collected into one #-separated list, so
                    ' keys 12 and 15 give 12#15.
                    If Cloud_Active = True Then
                        If Len(cloud_dummy) = 0 Then
                            cloud_dummy = dummy_key
                        Else
                            cloud_dummy = cloud_dummy & "#" & dummy_key
                        End If
                    End If
                End If
            Next
            If Cloud_Active = True Then
                If Len(cloud_dummy) > 0 Then
                    Convert_Date_For_Cloud(Now)
                    ' The key list is sent once after all deletions, prefixed with 10 and a Chr(1)
                    ' separator.
                    Create_Cloud_Library("10" & Chr(1) & cloud_dummy)
                End If
            End If
            ' Reloading clears every tick and resets history_count, so btn_remove is disabled to
            ' match.
            load_History()
            btn_remove.Enabled = False
            mg = MsgBox("All items selected have been removed", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            err("Library Audit History Remove", ex, "", 0)
        End Try
    End Sub
    Sub load_History()
        ' The grid and history_count are cleared together so the tick count always matches the
        ' rows shown.
        Individual_History.Rows.Clear()
        history_count = 0
        OpenSV("SELECT * FROM [qry_library_asset_history] where [library_id] = " & library_id & " AND [person_id]=" & current_id & ";")
        For loop_form As Integer = 0 To MaxRowSV
            Dim asset_id As Integer = CInt(ViewSV("asset_id", loop_form))
            Dim ISBN As String = CStr(ViewSV("ISBN", loop_form))
            Dim loan_borrow As String = Date_Short_Time(CStr(ViewSV("Loan_date", loop_form)))
            Dim loan_return As String = Date_Short_Time(CStr(ViewSV("Loan_return", loop_form)))
            Dim title As String = CStr(ViewSV("Title", loop_form))
            Dim loan_period As String
            ' The loan period counts both end days and stays blank unless both dates are present:
            ' borrowed on the 3rd and returned on the 5th gives 2 + 1 = 3.
            If Len(loan_borrow) > 0 And Len(loan_return) > 0 Then
                Dim date1 As Date = CDate(ViewSV("Loan_date", loop_form))
                Dim date2 As Date = CDate(ViewSV("Loan_return", loop_form))
                Dim days_diff As Long = DateDiff(DateInterval.Day, date1, date2) + 1
                loan_period = CStr(days_diff)
            Else
                loan_period = ""
            End If
            Dim dummy_key As Integer = CInt(ViewSV("dummy_key", loop_form))
            ' In the row layout, column 0 is the tick box and column 7 is the dummy_key, and
            ' btn_remove reads both back.
            Individual_History.Rows.Add(False, asset_id, ISBN, loan_borrow, loan_return, loan_period, title, dummy_key)
        Next
        ' The report can only be started when the person has at least one history row.
        If Individual_History.Rows.Count > 0 Then
            btn_report.Enabled = True
        Else
            btn_report.Enabled = False
        End If
    End Sub
    Private Sub Individual_History_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Individual_History.CellContentClick
        If Individual_History.Rows.Count > 0 Then
            ' The tick box in column 0 is toggled in code, and history_count follows each change
            ' so btn_remove is enabled only while at least one row is ticked.
            If Individual_History.CurrentCell.ColumnIndex = 0 Then
                If Individual_History.CurrentRow.Index > -1 Then
                    If Individual_History.Item(0, Individual_History.CurrentRow.Index).Value = False Then
                        Individual_History.Item(0, Individual_History.CurrentRow.Index).Value = True
                        history_count += 1
                    Else
                        Individual_History.Item(0, Individual_History.CurrentRow.Index).Value = False
                        history_count -= 1
                    End If
                    If history_count > 0 Then
                        btn_remove.Enabled = True
                    Else
                        btn_remove.Enabled = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(CStr(Tag))
    End Sub

    Private Sub btn_report_Click(sender As Object, e As EventArgs) Handles btn_report.Click
        Try
            ' pass1 is cleared before the options dialog, and a value of -1 left there after the
            ' dialog closes stops the report.
            pass1 = 0
            Library_Individual_Audit_Report.ShowDialog()
            If pass1 = -1 Then Exit Sub
            CursorBusy()
            Basic_Report_Viewer = 0
            Report_Preview_button_show = True
            Format_Family_Mode = 0
            Selected_report_To_run = 1000
            ' pass1 is set back to this person's id, alongside the other shared values, before
            ' Report_Viewer is shown.
            pass1 = current_id
            Report_Mode_Operation = 7
            Dim Display_Report As New Report_Viewer
            Display_Report.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            Display_Report.Dispose()
        Catch ex As Exception
            err("Library Individual History Report", ex, "", 0)
        End Try
    End Sub

End Class
