' Fills and drives the dashboard's date-alert panel. Selecting a row in Date_Alert_Displays runs
' Alerts_Load_Date_People, which uses the row's source id to choose a birthday, individual-date or
' family-date query, limits it to a month-day window and loads the matching people into
' Alert_Names. The email, SMS, visitation and report buttons then act on Alert_Names. They pass
' their inputs to modal dialogs through shared variables such as PassA, pass1, Email_Mode,
' Sms_Mode and Datagridview_Global, which are set before ShowDialog is called. The GotFocus
' handlers for the date and CarePlus grids disable the booking, conflict and asset buttons and
' call Registry_focus on the other alert grids, while the loader and the button handlers send
' failures to err under a label that names the action.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds Alert_Names for the alert row chosen in Date_Alert_Displays. Cell 2 of that row
    ''' gives the source (1 birthday, 2 individual date, 3 family date) and cell 3 gives the id of
    ''' the date type. The row used is either the row at Dashboard_Alert_listItem or the current
    ''' row.
    ''' </summary>
    Public Sub Alerts_Load_Date_People()
        Try

            Dim Current_Date As String
            Dim Dte As Integer
            Dim older_days As Integer
            Dim Source_Id As Integer
            Dim Names_From As String
            Dim Alert_Date As String
            Dim Filters As String

            ' The CarePlus cover is hidden before any grid check, so it is hidden even when
            ' Date_Alert_Displays has no rows.
            CarePlus_Cover.Visible = False
            If Date_Alert_Displays.Rows.Count > 0 Then
                If Date_Alert_Displays.CurrentRow.Index > -1 Then

                    Current_Date = Todays_Date()
                    Filters = ""
                    ' Alert_Names is cleared only when a date-alert row is selected; otherwise its
                    ' old rows stay and decide the panel state below.
                    Alert_Names.Rows.Clear()
                    Try
                        ' When Dashboard_Alert_Active is -1, the row comes from
                        ' Dashboard_Alert_listItem rather than the current row. If that read
                        ' throws, for example because the index is out of range, the catch reads
                        ' the current row instead.
                        If Dashboard_Alert_Active = -1 Then
                            Source_Id = Date_Alert_Displays.Rows(Dashboard_Alert_listItem).Cells(2).Value
                            Dte = Date_Alert_Displays.Rows(Dashboard_Alert_listItem).Cells(3).Value
                        Else
                            Source_Id = Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Cells(2).Value
                            Dte = Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Cells(3).Value
                        End If
                    Catch ex As Exception
                        Source_Id = Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Cells(2).Value
                        Dte = Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Cells(3).Value
                    End Try


                    ' Any source id other than 1, 2 or 3 adds no rows, so Alert_Names stays empty
                    ' and the panel is disabled.
                    Select Case Source_Id

                        Case 1
                            OpenSV("Tbl_Alerts_Birthday")
                            ' The birthday case builds the names query only if the settings table
                            ' returned a row, because the days value is read from row 0.
                            If MaxRowSV > -1 Then
                                Dim First_name As String
                                ' The days value from the settings row is passed to
                                ' Get_Alert_Dates, which sets Sort_Date_From and Sort_Date_To from
                                ' it and today's date.
                                older_days = ViewSV("days", 0)
                                Create_Alert_Filters(Filters)
                                Get_Alert_Dates(older_days, Current_Date, Sort_Date_From, Sort_Date_To)
                                ' Dates are compared as month*100+day, so March 5 becomes 305.
                                ' When From is below To, the window lies inside one year and both
                                ' bounds must hold (AND). Otherwise it spans the new year, so
                                ' either bound is enough (OR). For example, From 1220 and To 105
                                ' matches Dec 20 to Dec 31 and Jan 1 to Jan 5.
                                If Val(Sort_Date_From) < Sort_Date_To Then
                                    Names_From = "SELECT * From [Qry_Alert_BirthDate] Where ([birthdate] is not null) AND (((month([birthdate])*100)+ day([birthdate]))>=" & Sort_Date_From & " AND ((month([birthdate])*100)+ day([birthdate]))<=" & Sort_Date_To & ")" & Filters & ";"
                                Else
                                    Names_From = "SELECT * From [Qry_Alert_BirthDate] Where ([birthdate] is not null) AND (((month([birthdate])*100)+ day([birthdate]))>=" & Sort_Date_From & " OR ((month([birthdate])*100)+ day([birthdate]))<=" & Sort_Date_To & ")" & Filters & ";"
                                End If
                                ' The names query reuses the SV result set, replacing the settings
                                ' row that was read above.
                                OpenSV(Names_From)

                                For i = 0 To MaxRowSV
                                    First_name = ViewSV("surname", i)
                                    ' First_name is filled from the surname column, and that
                                    ' surname is used both in the display name and in the last
                                    ' hidden column.
                                    Alert_Date = Date_Short_Time(ViewSV("Birthdate", i))

                                    Try
                                        ' Only a formatted date longer than 6 characters whose
                                        ' last four characters are "1800" has those four replaced
                                        ' with "XXXX". Shorter or empty strings are left
                                        ' unchanged, and any error here is ignored so the row is
                                        ' still added.
                                        If Len(Alert_Date) > 6 Then
                                            If Right1(Alert_Date, 4) = "1800" Then
                                                Alert_Date = Left1(Alert_Date, Len(Alert_Date) - 4) & "XXXX"
                                            End If
                                        End If
                                    Catch ex As Exception

                                    End Try


                                    ' Columns: display text (surname, space, Name), formatted
                                    ' date, Surname_id, Person_id, surname. Later handlers read
                                    ' Surname_id from cell 2.
                                    Alert_Names.Rows.Add(First_name & " " & ViewSV("Name", i), Alert_Date, ViewSV("Surname_id", i), ViewSV("Person_id", i), First_name)

                                Next
                            End If

                        Case 2

                            ' Unlike the birthday case, this reads the settings row for the
                            ' selected in_date_id with no row-count check before reading days from
                            ' row 0.
                            OpenSV("SELECT * From [Tbl_Alerts_In_Date] WHERE [in_date_id] = " & Dte & ";")
                            Dim First_name As String
                            older_days = ViewSV("days", 0)
                            Create_Alert_Filters(Filters)
                            Get_Alert_Dates(older_days, Current_Date, Sort_Date_From, Sort_Date_To)
                            ' The same month-day window logic as the birthday case, applied to
                            ' in_Date and limited to the selected in_date_id.
                            If Val(Sort_Date_From) < Sort_Date_To Then
                                Names_From = "SELECT * From [Qry_Alert_Individual_Date] Where ([in_date_id]=" & Dte & ") AND ([in_Date] is not null) AND (((month([in_Date])*100)+ day([in_Date]))>=" & Sort_Date_From & " AND ((month([in_Date])*100)+ day([in_Date]))<=" & Sort_Date_To & ")" & Filters & ";"
                            Else
                                Names_From = "SELECT * From [Qry_Alert_Individual_Date] Where ([in_date_id]=" & Dte & ") AND ([in_Date] is not null) AND (((month([in_Date])*100)+ day([in_Date]))>=" & Sort_Date_From & " OR ((month([in_Date])*100)+ day([in_Date]))<=" & Sort_Date_To & ")" & Filters & ";"
                            End If
                            ' The names go into the second result set (SV2), so the loop below
                            ' reads MaxRowSV2 and ViewSV2.
                            OpenSV2(Names_From)

                            For i = 0 To MaxRowSV2
                                First_name = ViewSV2("surname", i)
                                Alert_Date = Date_Short_Time(ViewSV2("in_date", i))

                                Try
                                    If Len(Alert_Date) > 6 Then
                                        If Right1(Alert_Date, 4) = "1800" Then
                                            Alert_Date = Left1(Alert_Date, Len(Alert_Date) - 4) & "XXXX"
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                                Alert_Names.Rows.Add(First_name & " " & ViewSV2("Name", i), Alert_Date, ViewSV2("Surname_id", i), ViewSV2("Person_id", i), First_name)

                            Next

                        Case 3

                            ' The family-date case follows the individual-date case, but uses the
                            ' family tables, Family_date_id and the family_date column.
                            OpenSV("SELECT * From [Tbl_Alerts_Family_Date] WHERE [Family_date_id] = " & Dte & ";")
                            Dim First_name As String
                            older_days = ViewSV("days", 0)
                            Create_Alert_Filters(Filters)
                            Get_Alert_Dates(older_days, Current_Date, Sort_Date_From, Sort_Date_To)
                            If Val(Sort_Date_From) < Sort_Date_To Then
                                Names_From = "SELECT * From [Qry_Alert_Family_Date] Where ([Family_date_id]=" & Dte & ") AND ([Family_date] is not null) AND (((month([Family_date])*100)+ day([Family_date]))>=" & Sort_Date_From & " AND ((month([Family_date])*100)+ day([Family_date]))<=" & Sort_Date_To & ")" & Filters & ";"
                            Else
                                Names_From = "SELECT * From [Qry_Alert_Family_Date] Where ([Family_date_id]=" & Dte & ") AND ([Family_date] is not null) AND (((month([Family_date])*100)+ day([Family_date]))>=" & Sort_Date_From & " OR ((month([Family_date])*100)+ day([Family_date]))<=" & Sort_Date_To & ")" & Filters & ";"
                            End If
                            OpenSV2(Names_From)

                            For i = 0 To MaxRowSV2
                                First_name = ViewSV2("surname", i)
                                Alert_Date = Date_Short_Time(ViewSV2("family_date", i))

                                Try
                                    If Len(Alert_Date) > 6 Then
                                        If Right1(Alert_Date, 4) = "1800" Then
                                            Alert_Date = Left1(Alert_Date, Len(Alert_Date) - 4) & "XXXX"
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                                Alert_Names.Rows.Add(First_name & " " & ViewSV2("Name", i), Alert_Date, ViewSV2("Surname_id", i), ViewSV2("Person_id", i), First_name)

                            Next
                    End Select
                End If
            End If

            ' The action panel is enabled only when at least one person is listed, whether the
            ' grid was just filled or left from an earlier load.
            If Alert_Names.Rows.Count > 0 Then
                Alert_panel.Enabled = True
            Else
                Alert_panel.Enabled = False
            End If
        Catch ex As Exception
            Dim strError As String = ""
            err("Load Dashboard Date Alerts", ex, strError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' A double-click with a current row runs the same path as the report button.
    ''' </summary>
    Private Sub Alert_Names_DoubleClick(sender As Object, e As EventArgs) Handles Alert_Names.DoubleClick
        If Alert_Names.Rows.Count > 0 Then
            If Alert_Names.CurrentRow.Index > -1 Then
                btn_group_report.PerformClick()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A click anywhere on the date-alert grid reloads the people list for whichever row is now
    ''' current.
    ''' </summary>
    Private Sub Date_Alert_Displays_Click(sender As Object, e As EventArgs) Handles Date_Alert_Displays.Click
        Alerts_Load_Date_People()
    End Sub
    Private Sub Date_Alert_Displays_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Date_Alert_Displays.CellContentClick

    End Sub
    ''' <summary>
    ''' This runs only while form_active is non-zero. Then the booking, conflict and asset buttons
    ''' are disabled, Registry_focus is called for each of the other four grids, and the current
    ''' date-alert row is marked as selected so the email and SMS handlers can find it.
    ''' </summary>
    Private Sub Date_Alert_Displays_GotFocus(sender As Object, e As EventArgs) Handles Date_Alert_Displays.GotFocus
        If form_active <> 0 Then
            btn_Open_Booking.Enabled = False
            Btn_Conflict.Enabled = False
            Registry_focus(CarePlus_Alert_Displays)
            Registry_focus(Conflict_Grid)
            Registry_focus(Reminder_Grid)
            Registry_focus(Asset_Alert_Display)
            Try

                If Date_Alert_Displays.Rows.Count > 0 Then
                    Alert_panel.Enabled = True
                    Btn_Conflict.Enabled = False
                    btn_Open_Booking.Enabled = False
                    Btn_Asset.Enabled = False
                    If Date_Alert_Displays.CurrentRow.Index > -1 Then
                        Date_Alert_Displays.Rows(Date_Alert_Displays.CurrentRow.Index).Selected = True
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' A click on the CarePlus grid loads its alert list through Alerts_Load_Care_Plus.
    ''' </summary>
    Private Sub CarePlus_Alert_Displays_Click(sender As Object, e As EventArgs) Handles CarePlus_Alert_Displays.Click
        Alerts_Load_Care_Plus()
    End Sub
    ''' <summary>
    ''' This mirrors the date-grid focus handler, with Date_Alert_Displays among the grids passed to
    ''' Registry_focus instead of this one.
    ''' </summary>
    Private Sub CarePlus_Alert_Displays_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Alert_Displays.GotFocus
        If form_active <> 0 Then
            btn_Open_Booking.Enabled = False
            Btn_Conflict.Enabled = False
            Registry_focus(Date_Alert_Displays)
            Registry_focus(Conflict_Grid)
            Registry_focus(Reminder_Grid)
            Registry_focus(Asset_Alert_Display)

            Try

                If CarePlus_Alert_Displays.Rows.Count > 0 Then
                    Alert_panel.Enabled = True
                    Btn_Conflict.Enabled = False
                    btn_Open_Booking.Enabled = False
                    Btn_Asset.Enabled = False
                    If CarePlus_Alert_Displays.CurrentRow.Index > -1 Then
                        CarePlus_Alert_Displays.Rows(CarePlus_Alert_Displays.CurrentRow.Index).Selected = True
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Opens the flexible email dialog for the people in Alert_Names. The handler exits early if
    ''' Secure_Test(11) returns a positive value or if Alert_Names has no current row.
    ''' </summary>
    Private Sub btn_group_email_Click(sender As Object, e As EventArgs) Handles btn_group_email.Click
        Try
            If Secure_Test(11) > 0 Then Exit Sub
            If Alert_Names.CurrentRow Is Nothing OrElse Alert_Names.CurrentRow.Index = -1 Then
                MsgBox("No people exist in this group for sending an email to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Acute_Email starts at 0. It becomes -1 only when a selected CarePlus row supplies
            ' PassA, and in that case the date-alert grid is not checked.
            Dim Acute_Email As Integer
            For i = 0 To CarePlus_Alert_Displays.Rows.Count - 1
                If CarePlus_Alert_Displays.Rows(i).Selected = True Then
                    PassA = CarePlus_Alert_Displays.Rows(i).Cells(0).Value
                    Acute_Email = -1
                    Exit For
                End If
            Next
            If Acute_Email = 0 Then
                ' When no CarePlus row is selected, PassA comes from cell 0 of the first selected
                ' date-alert row. If neither grid has a selected row, PassA keeps whatever value
                ' it held before.
                For i = 0 To Date_Alert_Displays.Rows.Count - 1
                    If Date_Alert_Displays.Rows(i).Selected = True Then
                        PassA = Date_Alert_Displays.Rows(i).Cells(0).Value
                        Exit For
                    End If
                Next
            End If
            ' These shared values are read by the email dialog, so they must be assigned before
            ' ShowDialog. Mode 12 and the Alert_Names grid tell it what to send to.
            pass1 = 0
            Email_Mode = 12
            Datagridview_Global = Alert_Names
            Call B_Flexible_Email_Control.ShowDialog()
        Catch ex As Exception
            Dim strError As String = ""
            err("Alert Email", ex, strError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' The SMS counterpart of the email handler. It uses Secure_Test(10), the same way of choosing
    ''' PassA, Sms_Mode 10 and the flexible SMS dialog.
    ''' </summary>
    Private Sub btn_group_sms_Click(sender As Object, e As EventArgs) Handles btn_group_sms.Click
        Try
            If Secure_Test(10) > 0 Then Exit Sub
            If Alert_Names.CurrentRow Is Nothing OrElse Alert_Names.CurrentRow.Index = -1 Then
                MsgBox("No people exist in this group for sending an SMS to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Dim Acute_sms As Integer
            For i = 0 To CarePlus_Alert_Displays.Rows.Count - 1
                If CarePlus_Alert_Displays.Rows(i).Selected = True Then
                    PassA = CarePlus_Alert_Displays.Rows(i).Cells(0).Value
                    Acute_sms = -1
                    Exit For
                End If
            Next
            If Acute_sms = 0 Then
                For i = 0 To Date_Alert_Displays.Rows.Count - 1
                    If Date_Alert_Displays.Rows(i).Selected = True Then
                        PassA = Date_Alert_Displays.Rows(i).Cells(0).Value
                        Exit For
                    End If
                Next
            End If
            pass1 = 0
            Sms_Mode = 10
            Datagridview_Global = Alert_Names
            Call B_Flexible_Sms_Control.ShowDialog()
        Catch ex As Exception
            Dim strError As String = ""
            err("Alert SMS", ex, strError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a visitation request for the family of the current Alert_Names row. It is blocked by
    ''' Secure_Test(47), by a missing current row, or by any of the three lock checks returning -1.
    ''' </summary>
    Private Sub Btn_Family_Visitation_Click(sender As Object, e As EventArgs) Handles Btn_Family_Visitation.Click
        Try
            If Secure_Test(47) > 0 Then Exit Sub
            If Alert_Names.CurrentRow Is Nothing OrElse Alert_Names.CurrentRow.Index = -1 Then
                MsgBox("Please select the person you wish to add a visitation request.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Network_Check_Lock_area(1) = -1 Then Exit Sub
            If Network_Lock_Area(2) = -1 Then Exit Sub
            If visitation_setup_lock_check() = -1 Then Exit Sub
            Dim Surname_id As Integer
            Dim Family_Surname As String
            Dim passB As String
            Dim Acute As Integer
            ' Cell 2 holds the Surname_id stored when Alert_Names was filled.
            Surname_id = Alert_Names.Rows(Alert_Names.CurrentRow.Index).Cells(2).Value()
            OpenSV("SELECT * FROM [qry_Pastoral_address_book_include_decease] where surname_id=" & Surname_id & ";")
            passB = ""
            Family_Surname = ""
            Acute = 0
            ' The first row gives the family surname. The first letter of each living member's
            ' name (decease = 0) is joined with " & ". For example, surname Smith with living John
            ' and Mary and a deceased Tom gives "Smith J & M". If the first row is deceased, the
            ' next living member starts the list.
            For i = 0 To MaxRowSV
                If Acute = 0 Then
                    Family_Surname = ViewSV("surname", i)
                    If ViewSV("decease", i) = 0 Then
                        passB = Left1(ViewSV("name", i), 1)
                    End If
                    Acute = -1
                Else
                    If ViewSV("decease", i) = 0 Then
                        If Len(passB) > 0 Then
                            passB = passB & " & " & Left1(ViewSV("name", i), 1)
                        Else
                            passB = Left1(ViewSV("name", i), 1)
                        End If
                    End If
                End If
            Next i
            ' The visitation dialog receives the surname id in pass1 and the built label in PassA.
            pass1 = Surname_id
            PassA = Family_Surname & " " & passB
            Call Pastoral_Visitation_Request.ShowDialog()
        Catch ex As Exception
            Dim strError As String = ""
            err("Dashboard Alert visitation Event", ex, strError, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the report table from Alert_Names. If Make_Master_Table_Dashboard_Alerts returns
    ''' True, no report is shown. Otherwise the default report format flag is set to -1 and the
    ''' report tree dialog is opened.
    ''' </summary>
    Private Sub btn_group_report_Click(sender As Object, e As EventArgs) Handles btn_group_report.Click
        Try
            If Make_Master_Table_Dashboard_Alerts(Alert_Names) = True Then Exit Sub

            Default_Report_Format = -1
            Call Floating_Tree_Control.ShowDialog()
        Catch ex As Exception
            Dim strError As String = ""
            err("Alert Report", ex, strError, 0)
        End Try
    End Sub
End Class
