' A Windows form that emails roster reminders. The user ticks roster projects, then duties, and
' the people rostered on those duties are listed in two grids: Send_Email for people with a usable
' address, ticked for sending, and No_Email for people without one. Project and duty ticks become
' SQL fragments held in project_id and Duty_build, which load_People joins into one query, and
' Find_Email_Members picks each person's address. Before any reload Remember_People records who
' the user untagged, and Redo_people_Tagged clears those ticks again afterwards. Create_Emails
' checks the SMTP settings read at form load, puts the message into shared globals and opens the
' creation dialog, after which the emails either wait in the queue folder or the queue is launched
' to send them.
Imports MailBee
Imports MailBee.SmtpMail
Imports MailBee.Mime
Imports MailBee.ImapMail
Imports System.IO
Imports System.ComponentModel
''' <summary>
''' Most flags in this form are Integers where -1 means on, because VB converts True to -1;
''' comparing such a field with True therefore matches only -1.
''' </summary>
Public Class Email_Duty_Participants
    Dim text_tab_loaded As Integer
    Dim family_group As Integer
    Dim Table1 As New DataTable

    Dim saved_name As String
    Dim by_pass_reset As Integer
    Dim loaded_record As Integer

    ''' <summary>
    ''' Mail server settings. Load_In_Server_Details fills them in the load handler, which is the
    ''' only place in the form that sets them. They are passed in the same order to
    ''' Activate_Email_Queue, and Create_Emails checks them before any email is built.
    ''' </summary>
    Dim Smtp_server As String
    Dim Server_Authentication As Integer
    Dim Mail_User_Name As String
    Dim Mail_Password As String
    Dim mail_Authentication As Integer
    Dim Mail_Option As Integer
    Dim Auto_Port_SSL As Integer
    Dim SSL_Mode As Integer
    Dim SSL_Option As Integer
    Dim Port As Integer
    Dim Chunking As Integer
    Dim Email_Address As String
    Dim Email_Name As String
    Dim Email_Delay As Integer
    Dim Email_Delay_Email As String
    Dim Email_delay_Time As String
    Dim Email_Restriction As Integer
    Dim Email_Restriction_Amount As Integer
    ''' <summary>
    ''' 1 when the queue should start sending as soon as it opens, after Create and Send; 0 when the
    ''' user opens the queue from the toolbar.
    ''' </summary>
    Dim Auto_Start_Send As Integer

    Dim trackingForm As Object = New email_Tracking_Control()
    Dim mem_family_group As Integer
    Dim mem_email_mode As Integer
    Dim Original_caption As String
    Dim exit_program As Integer
    ''' <summary>
    ''' WHERE fragment for the ticked projects, e.g. " ([roster_project_id]=3 OR
    ''' [roster_project_id]=7)", or empty when no project is ticked; load_People and
    ''' load_filters_data depend on it being non-empty.
    ''' </summary>
    Dim project_id As String
    ''' <summary>
    ''' AND fragment for the ticked duties, appended straight after project_id in the participant
    ''' query of load_People.
    ''' </summary>
    Dim Duty_build As String
    ''' <summary>
    ''' 0 when the sendable grid last had focus, 1 when the no-email grid did.
    ''' </summary>
    Dim Grid_view As Integer


    ''' <summary>
    ''' Person IDs the user had untagged before a reload; only positions 0 to pos_tagged_memory - 1
    ''' are meaningful.
    ''' </summary>
    Dim People_memory() As Integer
    Dim pos_tagged_memory As Integer
    ''' <summary>
    ''' -1 after the user changes tags by hand, so the next Remember_People takes a new snapshot;
    ''' reset to 0 once the snapshot is taken.
    ''' </summary>
    Dim Roster_memory_change As Integer
    ''' <summary>
    ''' Set to -1 while Remember_People runs, so a reentrant call returns at once.
    ''' </summary>
    Dim memory_active As Integer

    Public Sub New()
        ' Scaling is set up around InitializeComponent: one call runs before the designer controls
        ' are created and one after.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Prepares the form: it clears the CC recipients, sets up the signature label, editor and
    ''' fonts, and refreshes the queue and tracking icons. It then disables the grids until a duty
    ''' is chosen, reads the mail settings into the fields and fills the project list.
    ''' </summary>
    Private Sub SMS_Reminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' CC_Email_DataTable is not a field of this form and is read again after the CC dialog
            ' closes; clearing and resetting it here starts each session with no CC recipients.
            CC_Email_DataTable.Columns.Clear()

            CC_Email_DataTable.Reset()

            Find_Email_Signature_Document(Signature_Label)

            Current_loaded_Short_Roster_name = ""

            ' The MailBee licence key is set before any MailBee object, such as the Smtp built in
            ' the save handler, is used.
            Global.MailBee.Global.LicenseKey = Mailbee_license

            LoadHelp(Me)
            Spelling_Setup(Email_Text, Speller_Switch, -1)
            Change_To_Arial_10_Font(Project)
            Change_To_Arial_10_Font(Duty)
            Change_To_Arial_10_Font(Send_Email)
            Change_To_Arial_10_Font(No_Email)

            ' The queue button shows at once whether queued or failed emails are waiting.
            Check_for_Queue_files()

            ' Tracking records are loaded before Check_for_tag reads the shared tracking grid to
            ' choose its icon.
            email_Tracking_Control.load_Records()
            Check_for_tag()
            ' The grids and the editor start disabled and are turned on only when load_People
            ' finds people.
            Turn_Grid_off()
            Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)

            OpenSV("Qry_roster_load_project")
            ' MaxRowSV is used as an inclusive upper bound, so the loop visits every row of the
            ' query; each project is listed by name with its ID kept as the item data.
            For Mrow As Integer = 0 To MaxRowSV
                ListBuild(Project, ViewSV("roster_project", Mrow), ViewSV("roster_project_id", Mrow))
            Next

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder Load", ex, msg, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Reapplies the user's untagging after the grid was rebuilt. For each remembered person ID,
    ''' the first row whose column 3 holds that ID has its tick cleared; rows of people not
    ''' remembered keep the tick that load_People gave them.
    ''' </summary>
    Public Sub Redo_people_Tagged()
        Dim rowi As Integer
        ' Does nothing until Remember_People has stored at least one ID.
        For pos = 0 To pos_tagged_memory - 1

            For rowi = 0 To Send_Email.Rows.Count - 1
                ' Parses as (People_memory(pos) = value) = True, which holds exactly when the IDs
                ' match.
                If People_memory(pos) = Send_Email.Item(3, rowi).Value = True Then
                    Send_Email.Item(0, rowi).Value = False
                    Exit For
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Snapshots the IDs of untagged Send_Email rows before the grid is rebuilt, but only when the
    ''' user has changed tags since the last snapshot. Otherwise the earlier snapshot is kept, so it
    ''' survives several reloads in a row.
    ''' </summary>
    Public Sub Remember_People()

        If memory_active <> -1 Then
            memory_active = -1
            If Roster_memory_change = -1 Then
                Roster_memory_change = 0

                ' Sized for every row in case all of them are untagged; pos_tagged_memory counts
                ' the slots actually used.
                ReDim People_memory(Send_Email.Rows.Count - 1)
                pos_tagged_memory = 0
                ' E.g. rows with IDs 12, 15 and 40 where only 15 is unticked leave
                ' People_memory(0) = 15 and pos_tagged_memory = 1.
                For rowi = 0 To Send_Email.Rows.Count - 1
                    If Send_Email.Item(0, rowi).Value = False Then
                        People_memory(pos_tagged_memory) = Send_Email.Item(3, rowi).Value
                        pos_tagged_memory = pos_tagged_memory + 1
                    End If
                Next
            End If
            memory_active = 0
        End If
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Tag)
    End Sub

    ''' <summary>
    ''' The attachment, CC and tracking forms are used as shared default instances; disposing them
    ''' on close means the next use of this form gets fresh ones without the choices made this time.
    ''' </summary>
    Private Sub SMS_Reminder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Sms_Tracking_Control.Dispose()
        Email_Attachments.Dispose()

        Email_CC_Control.Dispose()

        Dispose()
    End Sub


    Private Sub SMS_Reminder_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' Sets the queue button icon. It shows active when the to-send folder or, if that is empty,
    ''' the error folder holds at least one .Qml file; the error folder is counted only when the
    ''' first count is zero, since any single file is enough.
    ''' </summary>
    Public Sub Check_for_Queue_files()
        Dim count As Integer
        count = 0

        count = CountFiles(Email_To_Send_Path, "*.Qml")

        If count = 0 Then
            count = CountFiles(Email_Error_Send_Path, "*.Qml")
        End If

        If count > 0 Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If
    End Sub

    ''' <summary>
    ''' Tags may change inside the tracking dialog, so the icon is refreshed after it closes.
    ''' </summary>
    Private Sub ToolStripButton1_tracking_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_tracking.Click
        email_Tracking_Control.ShowDialog()
        Check_for_tag()
    End Sub
    ''' <summary>
    ''' Shows the tracking icon as active when any row of the shared tracking grid has its first
    ''' cell ticked; sms stays 0 when none is ticked.
    ''' </summary>
    Sub Check_for_tag()

        Dim found As Integer = 0
        Dim sms As Integer

        For row = 0 To Tracking_Datagridview_Global.Rows.Count - 1

            If Tracking_Datagridview_Global.Rows(row).Cells(0).Value = True Then
                sms = True


                found = found + 1
            End If

        Next
        If sms = True Then
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_active
        Else
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_None
        End If

    End Sub

    ''' <summary>
    ''' Warns when no SMTP server is set up, with a different message in cloud mode. The form stays
    ''' open, so text can still be written and saved.
    ''' </summary>
    Private Sub SMS_Reminder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' loaded_record becomes -1, so the warning appears only the first time the form is
            ' shown.
            If loaded_record = 0 Then
                loaded_record = -1

                If Len(Smtp_server) = 0 Then

                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails as the setup of emails has not been completed." + Carriage_R_D + _
                    "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." + Carriage_R_D + _
                    "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" + Carriage_R_D + _
                    "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, pc)
                    End If

                End If

            End If

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder Shown", ex, msg, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the duty highlight keeps only one of the two lists visibly selected.
    ''' </summary>
    Private Sub Project_GotFocus(sender As Object, e As EventArgs) Handles Project.GotFocus
        Duty.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Rebuilds the duty list for the set of ticked projects and keeps the duty ticks that still
    ''' exist. ItemCheck fires before the item's state changes, so the state of the item being
    ''' changed is read from e.NewValue and the others are read from the list.
    ''' </summary>
    Private Sub Project_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Project.ItemCheck
        Try
            ' Skipped while a saved roster is being loaded into the lists.
            If Loading_New_Roster_data = TRUE Then Exit Sub

            ' Snapshots who was untagged before the duty list, and with it the people grid, is
            ' rebuilt.
            Remember_People()


            ' Descriptions of ticked duties, kept so they can be re-ticked after Duty is refilled;
            ' they are matched by text because the list items are recreated.
            Dim current_members(Duty.Items.Count) As String
            Dim order = 0
            Dim loaded = 0
            For rowi = 0 To Duty.Items.Count - 1
                If Duty.GetItemChecked(rowi) = True Then
                    current_members(order) = ListDesc(Duty, rowi)
                    order = order + 1
                    loaded = -1
                End If
            Next


            Duty.Items.Clear()


            project_id = ""
            Dim count = 0

            ' Builds an OR list of project IDs; e.g. with projects 3 and 7 ticked the string
            ' becomes "[roster_project_id]=3 OR [roster_project_id]=7 OR ".
            For rowi = 0 To Project.Items.Count - 1

                If rowi = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        count = count + 1
                        project_id = project_id + "[roster_project_id]=" & ListItemD(Project, rowi) & " OR "

                    End If


                Else

                    If Project.GetItemChecked(rowi) = True Then
                        count = count + 1
                        project_id = project_id + "[roster_project_id]=" & ListItemD(Project, rowi) & " OR "

                    End If
                End If

            Next
            Dim found As Integer = -1
            If Len(project_id) > 0 Then
                ' Dropping the last four characters removes the trailing " OR ", giving "
                ' ([roster_project_id]=3 OR [roster_project_id]=7)".
                project_id = Left1(project_id, Len(project_id) - 4)

                project_id = " (" + project_id + ")"
            End If

            ' With no project ticked, the duty list stays empty.
            If Len(project_id) > 0 Then

                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " + (project_id) + ";")


                ' The project table is opened as the second data set so each duty's project name
                ' can be looked up by project ID.
                OpenSV2("tbl_roster_project")


                For Mrow As Integer = 0 To MaxRowSV

                    If found = -1 Then
                        Dim roster_pro As Integer
                        roster_pro = ViewSV("roster_project_id", Mrow)

                        ' Each duty is listed as "project \ duty" so that duties with the same
                        ' name in different projects can be told apart; a duty whose project row
                        ' is not found is not listed.
                        Dim Project_Row = LRow2("Roster_project_id =" + roster_pro.ToString)
                        If Project_Row.length > 0 Then

                            Dim project_name As String
                            project_name = Vrow(Project_Row(0)("roster_project"))
                            ListBuild(Duty, project_name + " \ " & Duty_Fix(ViewSV("duty", Mrow)), ViewSV("duty_id", Mrow))
                        End If

                    Else
                        ListBuild(Duty, Duty_Fix(ViewSV("duty", Mrow)), ViewSV("duty_id", Mrow))
                    End If

                Next
            End If

            ' The duty list and its select-all and clear buttons are enabled only while at least
            ' one project is ticked, again reading e.NewValue for the item being changed.
            Dim turn_on As Integer = 0

            For rowi = 0 To Project.Items.Count - 1


                If rowi = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        turn_on = -1
                        Exit For
                    End If

                Else
                    If Project.GetItemChecked(rowi) = True Then
                        turn_on = -1
                        Exit For
                    End If

                End If
            Next
            If turn_on = -1 Then
                If Duty_label.Enabled = False Then
                    Duty_label.Enabled = True
                    Duty.Enabled = True

                    Button2.Enabled = True
                    button1.Enabled = True
                End If

            Else
                If Duty_label.Enabled = True Then
                    Duty_label.Enabled = False
                    Duty.Enabled = False

                    Button2.Enabled = False
                    button1.Enabled = False
                End If
            End If

            ' The grid goes off first; each re-tick below fires Duty_ItemCheck, which reloads the
            ' people for the duties restored so far.
            Turn_Grid_off()
            turn_on = 0
            ' Restores the earlier duty ticks; a duty no longer offered under the ticked projects
            ' is simply not re-ticked.
            For roww = 0 To order - 1
                For rowi = 0 To Duty.Items.Count - 1

                    If ListDesc(Duty, rowi) = current_members(roww) Then
                        Duty.SetItemChecked(rowi, True)
                        turn_on = -1
                    End If

                Next
            Next

            ' Clears the ticks of the people remembered before the rebuild.
            Redo_people_Tagged()

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Load Setup", ex, msg, 0)
        End Try
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
    End Sub

    Private Sub Order_GotFocus(sender As Object, e As EventArgs) Handles Duty.GotFocus
        Project.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Rebuilds the duty filter from the ticked duties, taking the state of the item being changed
    ''' from e.NewValue. It then reloads the people, or turns the grid off when no duty will be
    ''' ticked.
    ''' </summary>
    Private Sub Duty_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Duty.ItemCheck
        Try
            Remember_People()

            Dim turn_on As Integer = 0


            Dim count = 0
            Duty_build = ""

            For rowi = 0 To Duty.Items.Count - 1

                If rowi = e.Index Then
                    If e.NewValue = CheckState.Checked Then

                        count = count + 1
                        ' E.g. duties 5 and 9 ticked give " AND ([Duty_id]=5 OR [Duty_id]=9)"
                        ' after the trailing " OR " is trimmed below.
                        Duty_build = Duty_build + "[Duty_id]=" & ListItemD(Duty, rowi) & " OR "
                        turn_on = -1


                    End If


                Else
                    If Duty.GetItemChecked(rowi) = True Then
                        count = count + 1

                        Duty_build = Duty_build + "[Duty_id]=" & ListItemD(Duty, rowi) & " OR "
                        turn_on = -1

                    End If

                End If
            Next
            If Len(Duty_build) > 0 Then
                Duty_build = Left1(Duty_build, Len(Duty_build) - 4)

                Duty_build = " AND (" + Duty_build + ")"
            End If

            ' With no ticked duty there is no people query, so the grid and editor are cleared and
            ' disabled.
            If Not turn_on = -1 Then
                Turn_Grid_off()
            Else

                load_People()

            End If
            Redo_people_Tagged()

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Duty Check", ex, msg, 0)
        End Try
    End Sub

    Private Sub Order_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Duty.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Fills the two people grids from the participants of the ticked projects and duties, sorted
    ''' by surname, first name, position and ID. People outside an active filter are skipped and
    ''' each person gets at most one row. The row goes to Send_Email, ticked, when
    ''' Find_Email_Members returns an address, otherwise to No_Email.
    ''' </summary>
    Public Sub load_People()

        Try
            CursorBusy()

            Dim Details As String = ""
            Dim typ As String = ""
            OpenSV("Qry_Email_Main_Menu_Group")

            Dim Sort2 As String
            Sort2 = " ORDER BY [Surname], [primary_name], [Position1], [Person_id]"

            ' The query is project_id followed directly by Duty_build, e.g. "
            ' ([roster_project_id]=3) AND ([Duty_id]=5) ORDER BY ...", so project_id must be
            ' non-empty whenever this runs.
            OpenSV2("SELECT * FROM [qry_roster_participation_Reminder] WHERE " + project_id + (Duty_build) + Sort2 + ";")


            Send_Email.Rows.Clear()
            No_Email.Rows.Clear()
            Dim count = 0

            For Mrow As Integer = 0 To MaxRowSV2

                Dim Person_ID As Integer
                Person_ID = ViewSV2("Person_id", Mrow)



                ' With any filter active, a participant is kept only if their ID appears in column
                ' 3 of Master_Table, which the filter progress dialog fills; the table is searched
                ' row by row for each participant.
                If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then
                    Dim found As Integer

                    found = 0
                    For rowi = 0 To Master_Table.Rows.Count - 1


                        If Val(Master_Table.Rows(rowi)(3)) = Person_ID Then
                            found = True

                            Exit For
                        End If
                    Next
                    If found = 0 Then
                        ' Jumps to the end of the loop body to skip this participant.
                        GoTo 110
                    End If

                End If

                Dim Surname_ID As Integer
                Surname_ID = ViewSV2("Surname_id", Mrow)

                Dim proj As String = ViewSV2("Roster_project", Mrow) & " \ " & Duty_Fix(ViewSV2("Duty", Mrow))


                Dim email_addr As String
                email_addr = ""

                ' A person rostered on several chosen duties comes back in several query rows;
                ' only the first creates a grid row, and later ones are folded into the existing
                ' row in whichever grid holds it.
                Dim not_present = 0
                For rowi = 0 To Send_Email.Rows.Count - 1
                    If Send_Email.Rows(rowi).Cells(3).Value = Person_ID Then
                        Send_Email.Rows(rowi).Cells(5).Value = Send_Email.Rows(rowi).Cells(5).Value & ";" & email_addr

                        not_present = True


                    End If
                Next

                If not_present = 0 Then
                    For rowi = 0 To No_Email.Rows.Count - 1
                        If No_Email.Rows(rowi).Cells(2).Value = Person_ID Then

                            No_Email.Rows(rowi).Cells(3).Value = No_Email.Rows(rowi).Cells(3).Value & ";" & email_addr

                            not_present = True

                        End If
                    Next


                End If


                If not_present = 0 Then

                    Dim Given As String

                    Given = Given_Name("QRY_1", Mrow, Dtset_S_V2)

                    Dim Surname As String

                    Surname = Roster_Surname3(Mrow)

                    Dim sms_Mobile As String


                    ' Returns the address and sets typ and Details by reference; an empty result
                    ' sends the person to No_Email.
                    sms_Mobile = Find_Email_Members(Person_ID, typ, Details)


                    If Len(sms_Mobile) > 0 Then

                        count = count + 1

                        ' Column order is tick, surname, given name, person ID, surname ID,
                        ' email_addr, address, address type, family description, "project \ duty";
                        ' Redo_people_Tagged, Remember_People and the tag buttons rely on columns
                        ' 0, 1 and 3.
                        Send_Email.Rows.Add(True, Surname, Given, Person_ID, Surname_ID, email_addr, sms_Mobile, typ, Details, proj)

                    Else

                        No_Email.Rows.Add(Surname, Given, Person_ID, email_addr)
                    End If


                End If
110:
                Continue For

            Next

            ' If either grid has rows, the whole editing area is enabled; otherwise it stays off
            ' and the message mentions filters when one could explain the empty result.
            If Send_Email.Rows.Count > 0 Or No_Email.Rows.Count > 0 Then
                turn_grid_on()
            Else
                Turn_Grid_off()
                If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then
                    MsgBox("Nobody has been rostered on for the selected Event\Duty\Date" + Carriage_R_D + "Please note you have some filters in place which will be restricting the available people", MsgBoxStyle.Information, pc)

                Else
                    MsgBox("Nobody has been rostered on for the selected Event\Duty\Date", MsgBoxStyle.Information, pc)

                End If
            End If
            ' Removes the highlight the grid puts on its current row, so neither grid starts with
            ' a selected row.
            If No_Email.Rows.Count > 0 Then
                No_Email.Rows(No_Email.CurrentRow.Index).Selected = False
            End If
            CursorFree()

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Load People", ex, msg, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Picks one address for a person by trying personal, then family, then business email,
    ''' stopping at the first non-empty one. Unless Hidden_Email is checked, an address whose hidden
    ''' flag is non-zero is passed over; when it is checked, the hidden flags are ignored. E.g.
    ''' personal hidden, family empty and business visible gives the business address with typ
    ''' "Business Email".
    ''' </summary>
    Function Find_Email_Members(id As Integer, ByRef typ As String, ByRef descr As String) As String
        Try


            descr = ""
            Dim email_personal As String = ""

            ' Looks the person up by ID; with no matching row all three steps are skipped and the
            ' result is empty.
            Dim Personrow = LRow("person_ID =" + id.ToString)
            If Personrow.length > 0 Then

                If Not Hidden_Email.Checked Then

                    If Srow(Personrow, "Email_hidden") = 0 Then
                        ' typ is set even when the stored address turns out to be empty, which the
                        ' check at the end undoes.
                        email_personal = Srow(Personrow, "Personal_email")
                        typ = "Personal Email"

                    End If

                Else
                    email_personal = Srow(Personrow, "Personal_email")
                    typ = "Personal Email"

                End If


                If Len(email_personal) = 0 Then
                    Dim descr2 As String
                    If Not Hidden_Email.Checked Then
                        If Srow(Personrow, "Family_email_hidden") = 0 Then
                            email_personal = Srow(Personrow, "Family_email")
                            ' descr changes only when the family description is non-empty, so a
                            ' caller's initial value survives otherwise; it is cleared on entry
                            ' for that reason.
                            descr2 = Srow(Personrow, "family_email_description")
                            If Len(descr2) > 0 Then
                                descr = descr2
                            End If
                            typ = "Family Email"

                        End If

                    Else
                        email_personal = Srow(Personrow, "Family_email")
                        descr2 = Srow(Personrow, "family_email_description")
                        If Len(descr2) > 0 Then
                            descr = descr2
                        End If
                        typ = "Family Email"

                    End If
                End If
                If Len(email_personal) = 0 Then
                    If Not Hidden_Email.Checked Then
                        If Srow(Personrow, "Bussiness_email_hidden") = 0 Then
                            email_personal = Srow(Personrow, "Business_email")
                            typ = "Business Email"
                        End If
                    Else
                        email_personal = Srow(Personrow, "Business_email")
                        typ = "Business Email"
                    End If

                End If
            End If

            ' Clears typ when no address was found, so a person without an address never carries
            ' an address type.
            If Len(email_personal) = 0 Then
                typ = ""
            End If

            Find_Email_Members = email_personal

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Find Email Address", ex, msg, 0)
            ' Any error yields no address, so the person ends up in No_Email.
            Find_Email_Members = ""
        End Try
    End Function

    Private Sub No_Mobile_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles No_Email.CellContentClick

    End Sub


    ''' <summary>
    ''' Clears both grids and disables them, together with the tagging buttons, editor and toolbar
    ''' actions. Send_Email.EnableHeadersVisualStyles serves as the on/off flag: the work runs only
    ''' when it is True and leaves it False, so repeated calls do nothing and turn_grid_on can tell
    ''' the state.
    ''' </summary>
    Sub Turn_Grid_off()
        Try


            If Send_Email.EnableHeadersVisualStyles = True Then


                Send_Email.Rows.Clear()
                Send_Email.EnableHeadersVisualStyles = False
                Send_Email.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Send_Email.ClearSelection()
                For rowi = 0 To Send_Email.Rows.Count - 1
                    Send_Email.Rows(rowi).DefaultCellStyle.ForeColor = Color.LightGray
                Next rowi
                Send_Email.Enabled = False
                No_Email.Rows.Clear()
                No_Email.EnableHeadersVisualStyles = False
                No_Email.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                No_Email.ClearSelection()
                For rowi = 0 To No_Email.Rows.Count - 1
                    No_Email.Rows(rowi).DefaultCellStyle.ForeColor = Color.LightGray
                Next rowi
                No_Email.Enabled = False

                Label2.Enabled = False
                Label5.Enabled = False
                btn_tag.Enabled = False
                btn_untag.Enabled = False


                ReadReceipt.Enabled = False
                ToolStripButton1.Enabled = False

                Email_Text.Enabled = False
                btn_Given.Enabled = False
                btn_Surname.Enabled = False

                ToolStripDropDownButton1.Enabled = False
                ToolStripButton1_tracking.Enabled = False
                ToolStripDropDownButton2.Enabled = False

                ToolStripButton1_Save.Enabled = False

                ToolStripButton_Queue.Enabled = False

                Label1.Enabled = False
                ' The editor text is greyed as well as disabled, to match the grids.
                Email_Text.ForeColor = Color.LightGray

                Email_Button_Bar.Enabled = False

            End If
        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Turn Grid Off", ex, msg, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Undoes Turn_Grid_off when the grid is off: it restores black text and enables the controls,
    ''' leaving the rows as load_People filled them. Focus then moves to the editor so the user can
    ''' start typing the message.
    ''' </summary>
    Public Sub turn_grid_on()

        Try
            If Not Send_Email.EnableHeadersVisualStyles = True Then



                Send_Email.EnableHeadersVisualStyles = True

                For rowi = 0 To Send_Email.Rows.Count - 1
                    Send_Email.Rows(rowi).DefaultCellStyle.ForeColor = Color.Black
                Next rowi
                No_Email.EnableHeadersVisualStyles = True

                For rowi = 0 To No_Email.Rows.Count - 1
                    No_Email.Rows(rowi).DefaultCellStyle.ForeColor = Color.Black
                Next rowi

                Send_Email.Enabled = True
                No_Email.Enabled = True

                Label2.Enabled = True
                Label5.Enabled = True
                btn_tag.Enabled = True
                btn_untag.Enabled = True


                ReadReceipt.Enabled = True
                ToolStripButton1.Enabled = True

                Email_Text.Enabled = True
                btn_Given.Enabled = True
                btn_Surname.Enabled = True

                ToolStripDropDownButton1.Enabled = True
                ToolStripButton1_tracking.Enabled = True
                ToolStripDropDownButton2.Enabled = True

                ToolStripButton1_Save.Enabled = True

                ToolStripButton_Queue.Enabled = True

                Email_Text.ForeColor = Color.Black

                Label1.Enabled = True



                Email_Button_Bar.Enabled = True
                Email_Text.Focus()

            End If
        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Turn Grid On", ex, msg, 0)
        End Try

    End Sub

    Private Sub btn_Given_Click(sender As Object, e As EventArgs) Handles btn_Given.Click
        ' Replaces the current selection in the editor with the literal placeholder [Given], which
        ' stays in the saved message text.
        Email_Text.Selection.Text = "[Given]"
        Email_Text.Focus()
    End Sub

    Private Sub btn_Surname_Click(sender As Object, e As EventArgs) Handles btn_Surname.Click
        Email_Text.Selection.Text = "[Surname]"
        Email_Text.Focus()
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Toggles the tick in column 0 when its cell is clicked and marks the tags as changed by the
    ''' user, so the next Remember_People snapshots them.
    ''' </summary>
    Private Sub Send_SMS_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Send_Email.CellContentClick
        Try
            If Send_Email.CurrentCell.ColumnIndex = 0 Then

                ' CurrentRow.Index is -1 when there is no current row, in which case nothing is
                ' toggled.
                If Send_Email.CurrentRow.Index > -1 Then
                    If Send_Email.Item(0, Send_Email.CurrentRow.Index).Value = False Then
                        Send_Email.Item(0, Send_Email.CurrentRow.Index).Value = True

                    Else
                        Send_Email.Item(0, Send_Email.CurrentRow.Index).Value = False

                    End If
                End If
            End If
            Roster_memory_change = -1

        Catch ex As Exception

            Dim msg As String = ""
            err("Email Reminder Menu Contact Cell Clicked", ex, msg, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Only one grid shows a selected row at a time; Grid_view records which grid the user is
    ''' working in.
    ''' </summary>
    Private Sub Send_SMS_GotFocus(sender As Object, e As EventArgs) Handles Send_Email.GotFocus
        Grid_view = 0
        If No_Email.Rows.Count > 0 Then
            No_Email.Rows(No_Email.CurrentRow.Index).Selected = False
        End If
    End Sub

    Private Sub Send_SMS_SelectionChanged(sender As Object, e As EventArgs) Handles Send_Email.SelectionChanged
    End Sub

    Private Sub No_Mobile_DoubleClick(sender As Object, e As EventArgs) Handles No_Email.DoubleClick

    End Sub

    Private Sub No_Mobile_GotFocus(sender As Object, e As EventArgs) Handles No_Email.GotFocus
        Grid_view = 1
        If Send_Email.Rows.Count > 0 Then
            Send_Email.Rows(Send_Email.CurrentRow.Index).Selected = False
        End If
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Email_Text.Click
    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        ' The switch button passes 1, where the load handler passes -1.
        Spelling_Setup(Email_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()

        ' Spelling is checked again because the user dictionary may have been edited.
        Redo_spelling_check(Email_Text)
    End Sub

    ''' <summary>
    ''' Opening the queue from the toolbar does not start sending automatically.
    ''' </summary>
    Private Sub ToolStripButton_Queue_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Queue.Click
        Auto_Start_Send = 0
        launch_Queue()
    End Sub
    ''' <summary>
    ''' Opens the queue with the stored server settings, then starts Timer1 to watch for the queue
    ''' to finish.
    ''' </summary>
    Private Sub launch_Queue()
        Activate_Email_Queue(Auto_Start_Send, Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)
        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Polls for the queue's marker file Queue_Active.Dat; once it is gone, the queue icon is
    ''' refreshed and polling stops. While Timer1 runs, Create_and_Send treats the queue as active.
    ''' </summary>
    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick
        If Not File.Exists(Email_Data_Path + "Queue_Active.Dat") Then
            Check_for_Queue_files()
            Timer1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' When the queue still looks active the user is warned, but the emails are created anyway and
    ''' join that queue.
    ''' </summary>
    Private Sub Create_and_Send_Click(sender As Object, e As EventArgs) Handles Create_and_Send.Click
        If Timer1.Enabled = True Then
            MsgBox("Currently the 'Email Queue' program is active." + Carriage_R_D + _
                   "If you want to send an email directly to the internet now then please shut down the Email Queue program first, if you don't shut it down the emails you are about to create will be added to the Email Queue waiting to be sent, to see them after creating them please press the Re Load option in the Email Queue program." + Carriage_R_D + _
                   "If the Email Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", MsgBoxStyle.Information, pc)
        End If
        Create_Emails(1)


    End Sub

    Private Sub Create_only_Click(sender As Object, e As EventArgs) Handles Create_only.Click
        Create_Emails(2)
    End Sub
    ''' <summary>
    ''' Builds the emails for the ticked people. typ 1 then launches the queue with auto start so
    ''' they are sent, while typ 2 leaves them in the queue folder. Checks run in this order:
    ''' server, user name and password when server authentication is on, port unless chosen
    ''' automatically, sender address, sender name, a ticked recipient, subject. The first failure
    ''' shows a message and returns with nothing created.
    ''' </summary>
    Private Sub Create_Emails(typ As Integer)
        Try


            If Len(Smtp_server) = 0 Then

                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." + Carriage_R_D + _
"Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, pc)

                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." + Carriage_R_D + _
                    "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" + Carriage_R_D + _
                    "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, pc)
                End If
                Exit Sub

            End If

            Dim username_found As Integer = 0
            ' Server_Authentication is an Integer, so it equals True only when it holds -1.
            If Server_Authentication = True Then
                If Len(Mail_User_Name) = 0 Then
                    username_found = True

                End If
                If Len(Mail_Password) = 0 Then
                    username_found = True

                End If
                If username_found = True Then


                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." + Carriage_R_D + _
"The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, pc)

                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Username' or 'Password has not been entered in the Cloud Guest Configuration setup area for Cloud." + Carriage_R_D + _
"This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, pc)
                    End If
                    Exit Sub
                End If

            End If


            ' A port of 0 is accepted only when Auto_Port_SSL is on.
            If Auto_Port_SSL = False AndAlso Port = 0 Then

                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." + Carriage_R_D + _
"The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, pc)

                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Port' number has not been entered in the Cloud Guest Configuration setup area." + Carriage_R_D + _
     "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, pc)
                End If
                Exit Sub

            End If


            If Len(Email_Address) = 0 Then

                If Cloud_Active = 0 Then

                    MsgBox("Unable to create any emails because the 'Email Address' has not been entered in the email setup area. This is the return email address people get in the emails sent from Pastoral Care." + Carriage_R_D + _
"The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." + Carriage_R_D + _
"Alternatively an email address can be setup in the security area of Pastoral Care so that a user who logs in can have their own personal email address attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Address' has not been entered in the Cloud Guest Configuration setup area. This is the return email address people get in the emails sent from Pastoral Care." + Carriage_R_D + _
     "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configuration'", MsgBoxStyle.Information, pc)
                End If
                Exit Sub

            End If

            If Len(Email_Name) = 0 Then
                If Cloud_Active = 0 Then

                    MsgBox("Unable to create any emails because the 'Email Name' has not been entered in the email setup area. This is the name of the person sending a email so the people who receive emails know who it is from." + Carriage_R_D + _
"The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." + Carriage_R_D + _
"Alternatively a person can setup their own name in the security area of Pastoral Care so that a user who logs in can have their own name attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, pc)

                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Name' has not been entered in the Cloud Guest Configuration setup area. This is the name of the person sending a email so the people who receive emails know who it is from." + Carriage_R_D + _
"The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option.", MsgBoxStyle.Information, pc)

                End If
                Exit Sub

            End If


            Dim edit As Integer = 0
            ' Stops at the first ticked row; ticks, not rows, decide who receives the email.
            For rowi = 0 To Send_Email.RowCount - 1
                If Send_Email.Item(0, rowi).Value = True Then
                    edit = True
                    Exit For
                End If

            Next

            If edit = 0 Then
                MsgBox("Currently nobody has been selected to receive this email.", MsgBoxStyle.Information, pc)
                Exit Sub
            End If

            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, pc)
                Subject.Focus()
                Exit Sub
            End If

            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, pc)
                Subject.Focus()
                Exit Sub
            End If


            ' The message details go into shared globals that the creation dialog reads;
            ' CInt(True) is -1, so a checked read receipt is stored as -1.
            Email_Read_Receipt = CInt(ReadReceipt.Checked)

            Email_Subject = Trim(Subject.Text)

            Email_Priority = 1

            Create_Method = 0


            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""

            ' The same editor content is kept in both HTML and plain text forms for the email.
            Email_Text.Save(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)

            Email_Text.Save(Email_Message_Plain_text_Memory, TXTextControl.StringStreamType.PlainText)

            ' When a default signature is set, it is appended to both forms.
            If Len(Default_Signature) > 0 Then

                Dim HTML_add As String = ""
                Dim Plain_add As String = ""
                Get_Signature_Documents(HTML_add, Plain_add, -1)
                Email_Message_Memory += HTML_add
                Email_Message_Plain_text_Memory += Plain_add
            End If

            CommonSub.Korean_Conversion(Email_Message_Memory)

            ' The creation dialog reads the recipients from Datagridview_Global, so it must point
            ' at Send_Email before the dialog opens.
            Datagridview_Global = Send_Email

            pass13 = 0
            pass14 = 0

            ' If Email_Sender_Setup returns True, creation stops before any email is made.
            If Email_Sender_Setup() = True Then

                Exit Sub
            End If


            CursorBusy()

            ' pass10 stays 0 when the dialog finishes; any other value means the user cancelled
            ' part way.
            pass10 = 0
            Email_Reminder_Create.ShowDialog()

            If pass10 = 0 Then

                If typ = 1 Then
                    ' Auto start makes the queue begin sending as soon as it opens.
                    Auto_Start_Send = 1

                    launch_Queue()
                End If

                If typ = 2 Then
                    Check_for_Queue_files()
                    ' On a network setup the message adds that the queued emails are stored on
                    ' this computer only.
                    If Network = 0 Then
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + _
"To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, pc)

                    Else
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + _
           "To dispatch them press the 'Queue' button." + Carriage_R_D + _
           "PLEASE NOTE - The emails created reside on this local computer, not on the network server, to access these emails waiting to be sent they must be accessed from this computer only", MsgBoxStyle.Information, pc)

                    End If
                End If
            Else
                ' Emails made before the cancel stay queued, so the queue icon is refreshed here
                ' too.
                Check_for_Queue_files()
                MsgBox("Email creation has been canceled." + Carriage_R_D + "The emails created up to the point of cancellation are now sitting in the email 'Queue'", MsgBoxStyle.Information, pc)
            End If

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Reminder Email Create", ex, msg, 0)
        End Try

    End Sub

    Private Sub Hidden_Email_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Email.CheckedChanged
        ' CInt of the header style flag is -1 while the grid is on and 0 while it is off.
        Dim loaded As Integer = CInt(Send_Email.EnableHeadersVisualStyles)
        ' Whether hidden addresses are used changes who has an address, so a loaded grid is
        ' rebuilt with the user's untagging remembered and reapplied; nothing happens while the
        ' grid is off.
        If loaded <> 0 Then


            Remember_People()
            load_People()
            Redo_people_Tagged()
        End If
    End Sub

    ''' <summary>
    ''' After the filter dialog, the icon shows whether any of the three filter kinds is active,
    ''' then people are reloaded under the new filters.
    ''' </summary>
    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click

        Format_Filters.ShowDialog()


        If Format_Filter_Active = FALSE And Format_Filter_Tagging_Active = FALSE And Format_Filter_More_Active = FALSE Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        If Format_Load_Now = TRUE Then
            Format_Load_Now = FALSE

        End If

        load_filters_data()
    End Sub

    ''' <summary>
    ''' Rebuilds Master_Table through the progress dialog when a filter is active. Cancelling turns
    ''' the filter off, disposes the filter forms that are open so their choices are dropped, and
    ''' returns without reloading; an empty result only warns. People are reloaded only when a
    ''' project is ticked, since the load_People query needs project_id.
    ''' </summary>
    Sub load_filters_data()
        If Format_Filter_Active = True Or Format_Filter_Tagging_Active = True Or Format_Filter_More_Active = True Then

            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()
            If cancel_operation = True Then
                ToolStripButton_Filters.Image = My.Resources.Filter_None
                Format_Filter_Active = False

                If Format_data_on = True Then
                    Format_Filters_Data.Dispose()
                    Format_data_on = 0
                End If
                If Format_more_on = True Then
                    Format_Filters_More.Dispose()
                    Format_more_on = 0
                End If

                If Format_filters_on = True Then
                    Format_Filters.Dispose()
                    Format_filters_on = 0
                End If

                If Format_tagging_on = True Then
                    Format_Filters_Tagging.Dispose()
                    Format_tagging_on = 0
                End If
                Exit Sub
            Else
                If Master_Table.Rows.Count = 0 Then
                    MsgBox("No people found based on the Filters selection", MsgBoxStyle.Information, pc)

                End If
            End If

        End If


        If Len(project_id) > 0 Then
            load_People()
        End If
    End Sub


    ''' <summary>
    ''' Saves the current project and duty choices through Save_Load_Rosters. It then writes the
    ''' subject and HTML body as a MailBee message to the .Erc file named by PassA under Email_Path,
    ''' which ToolStripButton2_Load reads back.
    ''' </summary>
    Private Sub ToolStripButton1_Save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Save.Click
        Dim Sendasfamily As Integer = CInt(Hidden_Email.Checked)

        Dim Email_Mode As Integer = 0
        Save_Load_Rosters.Save_Rosters_ShotForm(Project, Duty, Sendasfamily, Email_Mode)

        Try

            Dim Smpt As New SmtpMail.Smtp


            ' Email_Current_Edit_Path without its last character becomes the folder MailBee uses
            ' for related files referenced from the HTML.
            Dim dirname As String = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)

            Smpt.Message.Builder.RelatedFilesFolder = dirname

            Dim Email_Message As String = ""

            Email_Text.Save(Email_Message, TXTextControl.StringStreamType.HTMLFormat)

            CommonSub.Korean_Conversion(Email_Message)

            Smpt.Message.Subject = Trim(Subject.Text)

            Smpt.BodyHtmlText = Email_Message

            ' Any existing file is deleted first, so the saved message replaces it.
            If System.IO.File.Exists(Email_Path + PassA + ".Erc") Then
                Kill(Email_Path + PassA + ".Erc")

            End If
            Smpt.Message.SaveMessage(Email_Path + PassA + ".Erc")

        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Save", ex, msg, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Loads the saved message into the editor and subject, or clears both when no saved file
    ''' exists. Unchecking Hidden_Email first fires its CheckedChanged handler, which reloads the
    ''' people when the grid is on.
    ''' </summary>
    Private Sub ToolStripButton2_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_Load.Click
        Hidden_Email.Checked = 0


        Try


            If System.IO.File.Exists(Email_Path + PassA + ".Erc") Then


                Dim Path As String = Email_Path + PassA + ".Erc"

                Dim email_subject As String = ""
                Dim shared_path As String = Email_Current_Edit_Path

                ' Load_In_Email fills the editor and returns the subject by reference; shared_path
                ' is the same related-files folder the save handler uses.
                Load_In_Email(Email_Text, Path, email_subject, shared_path, 0)

                Me.Subject.Text = email_subject

                ' Saving is re-enabled after a load even if the grid is off.
                ToolStripButton1_Save.Enabled = True

            Else
                Subject.Text = ""

                Email_Text.Text = ""

            End If


        Catch ex As Exception

            Dim msg As String = ""
            err("Roster Email Reminder - Load", ex, msg, 0)

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Menu items follow what the editor can do right now: Cut uses CanCopy because both need a
    ''' selection, and the Undo and Redo labels show the name of the action they would undo or redo.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        Context_Cut.Enabled = Email_Text.CanCopy
        Context_Copy.Enabled = Email_Text.CanCopy
        Context_Paste.Enabled = Email_Text.CanPaste
        Context_Undo.Enabled = Email_Text.CanUndo
        Context_Redo.Enabled = Email_Text.CanRedo

        ' Search is offered only when there is text to search.
        If Len(Email_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If
        Context_Undo.Text = "Undo " + Email_Text.UndoActionName
        Context_Redo.Text = "Redo " + Email_Text.RedoActionName
    End Sub

    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click
        Email_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click
        Email_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click
        Email_Text.Focus()
        Email_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(sender As Object, e As EventArgs) Handles Context_Undo.Click
        Email_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As Object, e As EventArgs) Handles Context_Redo.Click
        Email_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As Object, e As EventArgs) Handles Context_Search.Click
        Email_Text.Find()
    End Sub

    Private Sub Context_Colour_Click(sender As Object, e As EventArgs) Handles Context_Colour.Click
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()

    End Sub

    Private Sub Context_Background_Click(sender As Object, e As EventArgs) Handles Context_Background.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub


    ''' <summary>
    ''' Whenever an image is added, every editor image not placed as a character is switched to
    ''' inline placement, made sizeable, and given RTF save mode and export filter index 2. Each
    ''' image has its own Try, so a failure on one image does not stop the rest.
    ''' </summary>
    Private Sub Email_Text_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageCreated

        For Each a_image As TXTextControl.Image In Email_Text.Images

            Try

                If a_image.InsertionMode.ToString <> "AsCharacter" Then

                    a_image.SaveMode = TXTextControl.ImageSaveMode.RTF


                    a_image.Sizeable = True

                    a_image.ExportFilterIndex = 2

                    a_image.InsertionMode = TXTextControl.ImageInsertionMode.AsCharacter

                End If
            Catch ex As Exception

            End Try


        Next

    End Sub

    ''' <summary>
    ''' Shows the name of the chosen default signature under the editor, or nothing when none is
    ''' set; Create_Emails appends that signature.
    ''' </summary>
    Private Sub ToolStripButton_Sign_Off_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Signature.Click
        Set_Dafault.ShowDialog()

        If Len(Default_Signature) > 0 Then
            Signature_Label.Text = "Signature = " + Default_Signature
        Else
            Signature_Label.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Each SetItemChecked fires Duty_ItemCheck, so the people grid is reloaded once per duty.
    ''' </summary>
    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Button2.Click
        For rowi = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(rowi, True)
        Next
    End Sub

    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles button1.Click
        For rowi = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(rowi, False)
        Next
    End Sub

    ''' <summary>
    ''' Ticks each row with a non-empty surname and marks the tags as changed by the user, so
    ''' Remember_People records the new state.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btn_tag.Click


        For rowi = 0 To Send_Email.RowCount - 1
            If Len(Send_Email.Item(1, rowi).Value) > 0 Then
                Send_Email.Item(0, rowi).Value = True
            End If

        Next
        Roster_memory_change = -1

    End Sub

    ''' <summary>
    ''' Unticks every row; with Roster_memory_change set, the next reload keeps everyone untagged.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For rowi = 0 To Send_Email.RowCount - 1

            Send_Email.Item(0, rowi).Value = False
        Next
        Roster_memory_change = -1
    End Sub

    ''' <summary>
    ''' After the dialog closes, the icon shows whether any attachment is listed.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Email_Attachments.ShowDialog()
        If Email_Attachments.Attachment_list.Items.Count = 0 Then
            ToolStripButton1.Image = My.Resources.Attachment_none
        Else
            ToolStripButton1.Image = My.Resources.Attachment_active
        End If

    End Sub

    ''' <summary>
    ''' After the dialog closes, the icon shows whether the shared CC table has any rows.
    ''' </summary>
    Private Sub ToolStripButton_CC_Click(sender As Object, e As EventArgs) Handles ToolStripButton_CC.Click
        Email_CC_Control.ShowDialog()

        If CC_Email_DataTable.Rows.Count = 0 Then
            ToolStripButton_CC.Image = My.Resources.CC_Non_Active

        Else
            ToolStripButton_CC.Image = My.Resources.CC_Active

        End If
    End Sub
End Class
