''' <summary>
''' Email Personal Roster: the events, duties and date range pick the rostered people who have an
''' email address. Each ticked person gets the message with his own roster attached: Create asks
''' Email_Roster_Options for the roster layout, builds the roster grid (Pre_Flight_Create_Roster) and
''' hands the people on to Email_Roster_Create through Datagridview_Global.
''' </summary>
Public Class Email_Roster
    Dim project_id As String
    Dim Duty_build As String

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Roster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Tells Pre_Flight_Create_Roster that the roster is built for an email.
            Email_Roster_Active = -1
            CC_Email_DataTable.Columns.Clear()
            CC_Email_DataTable.Reset()
            MailBee.Global.LicenseKey = Mailbee_license
            LoadHelp(Me)
            OpenSV("Qry_roster_load_project")
            For ff = 0 To MaxRowSV
                ListBuild(Project, ViewSV("roster_project", ff), ViewSV("roster_project_id", ff))
            Next
        Catch ex As Exception
            err("Email Personal Roster Load", ex, "", 0)
        End Try
    End Sub

    Private Sub Email_Roster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Email_Roster_Active = 0
    End Sub

    Private Sub Email_Roster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the box changes, so the clicked event is read from e.NewValue. The
    ''' duties and dates of the checked events are listed again, and the people are cleared.
    ''' </summary>
    Private Sub Project_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Project.ItemCheck
        Try
            project_id = ""
            For r = 0 To Project.Items.Count - 1
                If (r = e.Index AndAlso e.NewValue = CheckState.Checked) OrElse (r <> e.Index AndAlso Project.GetItemChecked(r)) Then
                    project_id = project_id + "[roster_project_id]=" & ListItemD(Project, r) & " OR "
                End If
            Next
            Duty.Items.Clear()
            start.Items.Clear()
            Finish.Items.Clear()
            Send_Email.Rows.Clear()
            Duty_build = ""
            If Len(project_id) = 0 Then Exit Sub
            project_id = " (" + Left1(project_id, Len(project_id) - 4) + ")"
            OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & project_id & ";")
            OpenSV2("tbl_roster_project")
            For yy = 0 To MaxRowSV
                Dim entry As Object = LRow2("Roster_project_id =" & ViewSV("roster_project_id", yy))
                If entry.length > 0 Then
                    ListBuild(Duty, Vrow(entry(0)("roster_project")) + " \ " & Roster_Module.Duty_Fix(ViewSV("duty", yy)), ViewSV("duty_id", yy))
                End If
            Next
            ' start and Finish get the same list, newest first.
            OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & project_id & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
            For yy = 0 To MaxRowSV
                Dim entrya As String = Date_Short_Time(ViewSV("Date1", yy))
                If Len(entrya) > 0 Then
                    start.Items.Add(entrya)
                    Finish.Items.Add(entrya)
                End If
            Next
        Catch ex As Exception
            err("Email Personal Roster - Event Check", ex, "", 0)
        End Try
    End Sub

    Private Sub Duty_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Duty.ItemCheck
        Duty_build = ""
        For r = 0 To Duty.Items.Count - 1
            If (r = e.Index AndAlso e.NewValue = CheckState.Checked) OrElse (r <> e.Index AndAlso Duty.GetItemChecked(r)) Then
                Duty_build = Duty_build + "[Duty_id]=" & ListItemD(Duty, r) & " OR "
            End If
        Next
        If Len(Duty_build) > 0 Then Duty_build = " AND (" + Left1(Duty_build, Len(Duty_build) - 4) + ")"
        load_People()
    End Sub

    Private Sub start_SelectedIndexChanged(sender As Object, e As EventArgs) Handles start.SelectedIndexChanged, Finish.SelectedIndexChanged
        load_People()
    End Sub

    ''' <summary>
    ''' One ticked row per rostered person with an email address between the two dates, columns as
    ''' Email_Roster_Create reads them: tick, surname, given name, person id, surname id, roster
    ''' details, email, email type, family description. Nothing is listed until a duty and both
    ''' dates are chosen.
    ''' </summary>
    Public Sub load_People()
        Try
            Send_Email.Rows.Clear()
            If Len(Duty_build) = 0 Or start.SelectedIndex = -1 Or Finish.SelectedIndex = -1 Then Exit Sub
            ' The lists run newest first, so the higher index is the earlier date.
            Dim date_a As String = DB_Date_Format(start.Items(Math.Max(start.SelectedIndex, Finish.SelectedIndex)).ToString)
            Dim date_b As String = DB_Date_Format(start.Items(Math.Min(start.SelectedIndex, Finish.SelectedIndex)).ToString)
            OpenSV("Qry_Email_Main_Menu_Group")
            OpenSV2("SELECT * FROM [qry_roster_participation_Reminder] WHERE " + project_id + Duty_build + " AND ([Date1] BETWEEN #" & date_a & "# AND #" & date_b & "#) ORDER BY [Surname], [primary_name], [Position1], [Person_id], [Date1];")
            For yy = 0 To MaxRowSV2
                Dim person_id As Integer = ViewSV2("Person_id", yy)
                Dim detail As String = Date_Short_Time(ViewSV2("Date1", yy)) & " " & ViewSV2("Roster_project", yy) & " \ " & Roster_Module.Duty_Fix(ViewSV2("Duty", yy))
                Dim found As Integer = 0
                For gg = 0 To Send_Email.Rows.Count - 1
                    If Send_Email.Rows(gg).Cells(3).Value = person_id Then
                        Send_Email.Rows(gg).Cells(5).Value = Send_Email.Rows(gg).Cells(5).Value & "; " & detail
                        found = -1
                    End If
                Next
                If found = 0 Then
                    Dim typ As String = ""
                    Dim descr As String = ""
                    Dim email As String = Find_Email(person_id, typ, descr)
                    If Len(email) > 0 Then
                        Send_Email.Rows.Add(True, Roster_Surname3(yy), Given_Name("QRY_1", yy, Dtset_S_V2), person_id, ViewSV2("Surname_id", yy), detail, email, typ, descr)
                    End If
                End If
            Next
        Catch ex As Exception
            err("Email Personal Roster - Load People", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Personal, then family, then business address; an address marked hidden is passed over.
    ''' </summary>
    Function Find_Email(ByVal id As Integer, ByRef typ As String, ByRef descr As String) As String
        Dim entry As Object = LRow("person_ID =" & id)
        If entry.length = 0 Then Return ""
        If Srow(entry, "Email_hidden") = 0 AndAlso Len(Srow(entry, "Personal_email")) > 0 Then
            typ = "Personal Email"
            Return Srow(entry, "Personal_email")
        End If
        If Srow(entry, "Family_email_hidden") = 0 AndAlso Len(Srow(entry, "Family_email")) > 0 Then
            typ = "Family Email"
            descr = Srow(entry, "family_email_description")
            Return Srow(entry, "Family_email")
        End If
        If Srow(entry, "Bussiness_email_hidden") = 0 AndAlso Len(Srow(entry, "Business_email")) > 0 Then
            typ = "Business Email"
            Return Srow(entry, "Business_email")
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Checks the choices, asks Email_Roster_Options for the roster layout, builds the roster of
    ''' the ticked people and creates one queued email each with Email_Roster_Create.
    ''' </summary>
    Private Sub btn_Create_Click(sender As Object, e As EventArgs) Handles btn_Create.Click
        Try
            Dim tagged As Integer = 0
            For rrr = 0 To Send_Email.RowCount - 1
                If Send_Email(0, rrr).Value = True Then tagged = tagged + 1
            Next
            If tagged = 0 Then
                MsgBox("Currently nobody has been selected to receive this email.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If

            pass2 = 0
            Email_Roster_Options.ShowDialog()
            If pass1 = -1 Then Exit Sub

            ' The roster settings as Pre_Flight_Roster_Personal sets them, one person a row.
            Setup_master_table(0)
            For rrr = 0 To Send_Email.RowCount - 1
                If Send_Email(0, rrr).Value = True Then
                    Master_Table.Rows.Add(Send_Email(1, rrr).Value, Send_Email(2, rrr).Value, Send_Email(4, rrr).Value, Send_Email(3, rrr).Value, 0)
                End If
            Next
            Roster_Start_Date = ListDesc(start, -1)
            Roster_Finish_Date = ListDesc(Finish, -1)
            Roster_Output_Project = project_id
            Roster_Project_Report.Items.Clear()
            For r = 0 To Project.Items.Count - 1
                If Project.GetItemChecked(r) Then ListBuild(Roster_Project_Report, ListDesc(Project, r), ListItemD(Project, r))
            Next
            ReDim Roster_Duty_Selected(Duty.CheckedItems.Count - 1)
            Dim pos_a As Integer = 0
            For r = 0 To Duty.Items.Count - 1
                If Duty.GetItemChecked(r) Then
                    Roster_Duty_Selected(pos_a) = ListItemD(Duty, r)
                    pos_a = pos_a + 1
                End If
            Next
            Roster_Personal_Individual_Format = -1
            Roster_email_format = -1
            Pre_Flight_Create_Roster.Dispose()
            Pre_Flight_Create_Roster.ShowDialog()
            If Roster_No_Records = -1 Then Exit Sub

            Email_Read_Receipt = CInt(ReadReceipt.Checked)
            Email_Subject = Trim(Subject.Text)
            Email_Priority = 1
            Create_Method = 0
            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""
            Email_Text.Save(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)
            Email_Text.Save(Email_Message_Plain_text_Memory, TXTextControl.StringStreamType.PlainText)
            Korean_Conversion(Email_Message_Memory)
            Datagridview_Global = Send_Email
            pass13 = 0
            pass14 = 0
            If Email_Sender_Setup() = -1 Then Exit Sub
            CursorBusy()
            pass10 = 0
            Email_Roster_Create.ShowDialog()
            CursorFree()
            If pass10 = 0 Then
                MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status.", MsgBoxStyle.Information, Pc)
            Else
                MsgBox("Email creation has been canceled." & Carriage_R_D &
                       "The emails created up to the point of cancellation are now sitting in the email 'Queue'", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            err("Email Personal Roster Create", ex, "", 0)
        End Try
    End Sub

End Class
