Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports MailBee

Public Class Email_Reminder
    ' Modules such as roster and SMS Reminder need to store their text as it goes with a job otherwise there is no word for word record
    ' of what was sent out at that point in time
    Dim text_tab_loaded As Integer
    Dim family_group As Integer
    Dim Table1 As New DataTable
    Dim saved_name As String
    Dim by_pass_reset As Integer
    'Mail Setting area
    Dim loaded_record As Integer
    Dim Smtp_server As String
    Dim Server_Authentication As Integer
    Dim Mail_User_Name As String
    Dim Mail_Password As String
    Dim mail_Authentication As Integer
    'Check box if you want read receipts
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
    Dim Auto_Start_Send As Integer
    Dim trackingForm = New email_Tracking_Control
    Dim mem_family_group As Integer
    Dim mem_email_mode As Integer
    Dim Original_caption As String
    Dim exit_program As Integer
    Dim project_id As String
    Dim Duty_build As String
    '0 is grid, 1 is non grid view
    Dim Grid_view As Integer
    ' Used in remember people
    Dim People_memory() As Integer
    Dim pos_tagged_memory As Integer
    Dim Roster_memory_change As Integer
    Dim memory_active As Integer
    '  USED TO VERIFY IF THE PERSON ARRAY IS CURRENTLY COMPLETE OR IF IT NEEDS TO BE UPDATED


#Region "Setup"
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls and Scale_Mode_Rescale_Set
    ''' runs after. These three calls keep that order.
    ''' </summary>
    Public Sub New()
        'This call is used to scale forms
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        'This call is used to scale forms
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub SMS_Reminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The CC table is emptied on each load, so CC entries from an earlier use of the form
            ' are not applied here.
            CC_Email_DataTable.Columns.Clear()
            CC_Email_DataTable.Reset()
            Find_Email_Signature_Document(Signature_Label)
            ' BELOW IS USED TO PREVENT AN ERRORS WHERE THE PREVIOUS ROSTER HAS BEEN VIEW IN THIS SECTION
            Current_loaded_Short_Roster_name = ""
            'Configure the MailBee.NET runtime license
            MailBee.Global.LicenseKey = Mailbee_license
            LoadHelp(Me)
            Spelling_Setup(Email_Text, Speller_Switch, -1)
            Common_Scaling.Change_To_Arial_10_Font(Project)
            Common_Scaling.Change_To_Arial_10_Font(Duty)
            Common_Scaling.Change_To_Arial_10_Font(Send_Email)
            Common_Scaling.Change_To_Arial_10_Font(No_Email)
            Check_for_Queue_files()
            '' Loads and checks for items in the tracking
            email_Tracking_Control.load_Records()
            Check_for_tag()
            Turn_Grid_off()
            ' USED TO GET THE DELAY TIME INFORMATION IN THIS ROUTINE
            Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication,
                Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)

            ' Events are listed with their id as item data. ListItemD reads that id back when
            ' building the WHERE clauses.
            OpenSV("Qry_roster_load_project")
            For ff = 0 To MaxRowSV
                ListBuild(Project, ViewSV("roster_project", ff), ViewSV("roster_project_id", ff))
                ' dont tag the first group or any others when first used - can be toggled by user
            Next
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder Load", ex, tag, 0)
        End Try
    End Sub
    Public Sub Redo_people_Tagged()
        For tt = 0 To pos_tagged_memory - 1
            For kk = 0 To Send_Email.Rows.Count - 1
                ' Each remembered entry clears the send tick (column 0) on the first row this test
                ' matches, then moves on to the next entry. Rows with no match are left as
                ' load_People added them, which is ticked.
                If People_memory(tt) = Send_Email.Item(3, kk).Value = True Then
                    Send_Email.Item(0, kk).Value = False
                    Exit For
                End If
            Next
        Next
    End Sub
    Public Sub Remember_People()
        ' If there is no need to remember then don't use code to remember what previous selections were
        If memory_active = -1 Then
            Exit Sub
        End If
        ' If memory active = 0 then no need to store 
        memory_active = -1
        ' The snapshot is rebuilt only after the send ticks have changed. Cell clicks and the tag
        ' and untag buttons set Roster_memory_change to -1. A new query alone leaves the old
        ' snapshot in place, so unticked people stay unticked across event, duty and date changes.
        If Roster_memory_change = -1 Then
            ' Use this to than after storing the information you know if the array is up to date
            ' so if you switch between roster and SMS module you dont need to update this array
            Roster_memory_change = 0
            ' The array is sized for the case where every row is unticked. pos_tagged_memory
            ' counts the slots actually used. With an empty grid this gives a zero-length array
            ' and a count of 0.
            ReDim People_memory(Send_Email.Rows.Count - 1)
            pos_tagged_memory = 0
            For yy = 0 To Send_Email.Rows.Count - 1
                ' Only unticked rows are stored, as their person id from column 3. Ticked is the
                ' default for a fresh load, so the exceptions are all that need restoring.
                If Send_Email.Item(0, yy).Value = False Then
                    People_memory(pos_tagged_memory) = Send_Email.Item(3, yy).Value
                    pos_tagged_memory = pos_tagged_memory + 1
                End If
            Next
        End If
        ' Clearing the flag lets the next check or date change take a snapshot again.
        memory_active = 0
    End Sub
    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub email_Reminder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles me.FormClosing
        ' These are shared default form instances. Disposing them means the next access creates a
        ' fresh form, so attachments and CC choices start empty next time.
        email_Tracking_Control.Dispose()
        Email_Attachments.Dispose()
        Email_CC_Control.Dispose()
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono's ShowDialog fails on a dialog disposed while it closes
    End Sub
    Private Sub SMS_Reminder_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub Check_for_Queue_files()
        Dim count As Integer = 0
        ' Count for any files in the folder
        count = CountFiles(Email_To_Send_Path, "*.Qml")
        'Now count the 'Errored' folder
        If count = 0 Then
            ' The error folder is only counted when the send folder is empty. One positive count
            ' is enough to show the queue as active.
            count = CountFiles(Email_Error_Send_Path, "*.Qml")
        End If
        ' If count files is greater than zero then there is something to send
        If count > 0 Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If
    End Sub
    Private Sub ToolStripButton1_tracking_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_tracking.Click
        email_Tracking_Control.ShowDialog()
        'Store in this routine - then test if there are any inactive ones remaining so you can set up the images
        Check_for_tag()
    End Sub
    Public Sub Check_for_tag()
        Dim Total_count As Integer = 0
        Dim active_count As Integer = 0
        ' The tracking icon shows active if any row of the shared tracking grid has column 0
        ' ticked.
        For r = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            If Tracking_Datagridview_Global.Rows(r).Cells(0).Value = True Then
                active_count = -1
                Total_count = Total_count + 1
            End If
        Next
        If active_count = -1 Then
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_active
        Else
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_None
        End If
    End Sub
    Private Sub SMS_Reminder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' loaded_record limits the setup warning to the first Shown of this form instance.
            If loaded_record = 0 Then
                loaded_record = -1
                ' CHECK THAT EMAIL CONFIGURATION HAS BEEN DONE?
                If Len(Smtp_server) = 0 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D & _
                               "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D & _
                           "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D & _
                                "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder Shown", ex, tag, 0)
        End Try
    End Sub
    Private Sub Project_GotFocus(sender As Object, e As EventArgs) Handles Project.GotFocus
        Duty.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the box changes state. The item being clicked is therefore read from
    ''' e.NewValue, and every other item from GetItemChecked. The same split appears in the second
    ''' loop below.
    ''' </summary>
    Private Sub Project_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Project.ItemCheck
        Try
            ' While this global flag is -1, check changes made by code during a roster load are
            ' ignored. The lists are filled without running a query for every item.
            If Loading_New_Roster_data = -1 Then
                Exit Sub
            End If
            ' Records the current status before making any changes to memory
            Remember_People()
            ' Checked duties are remembered by their display text, and the selected date by its
            ' text. Both lists are about to be rebuilt from the new event selection, and their
            ' indexes will not survive the rebuild.
            Dim memory_list(Duty.Items.Count) As String
            Dim memory_pos As Integer = 0
            Dim memor_tag As Integer = 0
            Dim memor_tag_order As String = ""
            For r = 0 To Duty.Items.Count - 1
                If Duty.GetItemChecked(r) = True Then
                    memory_list(memory_pos) = ListDesc(Duty, r)
                    memory_pos = memory_pos + 1
                    memor_tag = -1
                End If
            Next
            ' The date is remembered only when at least one duty was checked. Without a duty there
            ' is no people list for the date to drive.
            If memor_tag = -1 Then
                memor_tag_order = ListDesc(start, -1)
            End If
            start.Items.Clear()
            Duty.Items.Clear()
            project_id = ""
            Dim current_tag As Integer = 0
            For r = 0 To Project.Items.Count - 1
                'Test against NewValue of tag where it is being tested for the first time
                If r = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        current_tag = current_tag + 1
                        project_id = project_id + "[roster_project_id]=" & ListItemD(Project, r) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(r) = True Then
                        current_tag = current_tag + 1
                        project_id = project_id + "[roster_project_id]=" & ListItemD(Project, r) & " OR "
                    End If
                End If
            Next
            Dim first_pass As Integer = -1
            If Len(project_id) > 0 Then
                ' This trims the trailing " OR " (4 characters) and wraps the result. For example
                ' "[roster_project_id]=5 OR [roster_project_id]=9 OR " becomes "
                ' ([roster_project_id]=5 OR [roster_project_id]=9)". The result is reused as the
                ' WHERE clause for duties, dates and people.
                project_id = Left1(project_id, Len(project_id) - 4)
                project_id = " (" + project_id + ")"
            End If
            If Len(project_id) > 0 Then
                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & project_id & ";")
                OpenSV2("tbl_roster_project")
                For yy = 0 To MaxRowSV
                    ' first_pass is never changed in this method, so every duty is listed as
                    ' "event \ duty". A duty whose event id has no row in tbl_roster_project is
                    ' not listed at all.
                    If first_pass = -1 Then
                        Dim value As Integer = ViewSV("roster_project_id", yy)
                        Dim entry As Object = LRow2("Roster_project_id =" & value)
                        If entry.length > 0 Then
                            Dim prefix As String = Vrow(entry(0)("roster_project"))
                            ListBuild(Duty, prefix + " \ " & Roster_Module.Duty_Fix(ViewSV("duty", yy)), ViewSV("duty_id", yy))
                        End If
                    Else
                        ListBuild(Duty, Roster_Module.Duty_Fix(ViewSV("duty", yy)), ViewSV("duty_id", yy))
                    End If
                Next
                ' Hunt for the dates
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & project_id & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                Dim entrya As String
                ' Dates come back newest first. Any value Date_Short_Time turns into an empty
                ' string is left out of the list.
                For yy = 0 To MaxRowSV
                    entrya = Date_Short_Time(ViewSV("Date1", yy))
                    If Len(entrya) > 0 Then
                        start.Items.Add(entrya)
                    End If
                Next
            End If
            ' This pass only asks whether any event is still checked after this click. That
            ' decides whether the duty list and its select buttons can be used.
            current_tag = 0
            For rrr = 0 To Project.Items.Count - 1
                If rrr = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        current_tag = -1
                        Exit For
                    End If
                Else
                    If Project.GetItemChecked(rrr) = True Then
                        current_tag = -1
                        Exit For
                    End If
                End If
            Next
            If current_tag = -1 Then
                If Duty_label.Enabled = False Then
                    Duty_label.Enabled = True
                    Duty.Enabled = True
                    Unselect.Enabled = True
                    Select_All.Enabled = True
                End If
            Else
                If Duty_label.Enabled = True Then
                    Duty_label.Enabled = False
                    Duty.Enabled = False
                    Unselect.Enabled = False
                    Select_All.Enabled = False
                End If
            End If
            ' The date list and both grids are switched off after every event change. They come
            ' back on only through the duty checks restored below.
            date_label.Enabled = False
            start.Enabled = False
            Turn_Grid_off()
            ' Reset the tag items
            current_tag = 0
            ' Calling SetItemChecked raises Duty_ItemCheck for each restored duty. Those calls
            ' rebuild Duty_build and turn the date list back on.
            For gg = 0 To memory_pos - 1
                For jjj = 0 To Duty.Items.Count - 1
                    If ListDesc(Duty, jjj) = memory_list(gg) Then
                        Duty.SetItemChecked(jjj, True)
                        current_tag = -1
                    End If
                Next
            Next
            ' Selecting the remembered date raises start_SelectedIndexChanged, which reloads the
            ' people for it.
            If current_tag = -1 Then
                If Len(memor_tag_order) > 0 Then
                    For jjj = 0 To start.Items.Count - 1
                        If memor_tag_order = start.Items(jjj).ToString Then
                            start.SelectedIndex = jjj
                            Exit For
                        End If
                    Next
                End If
            End If
            Redo_people_Tagged()
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Load Setup", ex, tag, 0)
        End Try
    End Sub
    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged

    End Sub
    Private Sub Order_GotFocus(sender As Object, e As EventArgs) Handles Duty.GotFocus
        Project.SelectedIndex = -1
    End Sub
    Private Sub Duty_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Duty.ItemCheck
        ' Duty_build is rebuilt from scratch on every check. It is an empty string when no duty is
        ' checked, so load_People then filters on events and date only.
        If Loading_New_Roster_data = -1 Then
            Exit Sub
        End If
        Try
            ' Records the current status before making any changes to memory
            Remember_People()
            Dim tag_pos As Integer = 0
            Dim current_tag As Integer
            Duty_build = ""
            For r = 0 To Duty.Items.Count - 1
                If r = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        current_tag = current_tag + 1
                        Duty_build = Duty_build + "[Duty_id]=" & ListItemD(Duty, r) & " OR "
                        tag_pos = -1
                    End If
                Else
                    If Duty.GetItemChecked(r) = True Then
                        current_tag = current_tag + 1
                        Duty_build = Duty_build + "[Duty_id]=" & ListItemD(Duty, r) & " OR "
                        tag_pos = -1
                    End If
                End If
            Next
            If Len(Duty_build) > 0 Then
                ' This trims the trailing " OR " and prefixes AND. For example "[Duty_id]=3 OR
                ' [Duty_id]=7 OR " becomes " AND ([Duty_id]=3 OR [Duty_id]=7)", ready to append
                ' after project_id.
                Duty_build = Left1(Duty_build, Len(Duty_build) - 4)
                Duty_build = " AND (" + Duty_build + ")"
            End If
            If tag_pos = -1 Then
                ' People are reloaded straight away only when a date is already chosen. Otherwise
                ' the date list is simply enabled for the user to pick one.
                If start.SelectedIndex > -1 Then
                    load_People()
                End If
                If date_label.Enabled = False Then
                    date_label.Enabled = True
                    start.Enabled = True
                End If
            Else
                ' With no duty checked, the grids are cleared and the date selection is dropped.
                ' Picking duties again then forces a new date choice.
                Turn_Grid_off()
                If date_label.Enabled = True Then
                    date_label.Enabled = False
                    start.Enabled = False
                    start.SelectedIndex = -1
                End If
            End If
            ' RESETS ANY PREVIOUSLY TAGGED PEOPLE
            Redo_people_Tagged()
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Duty Check", ex, tag, 0)
        End Try
    End Sub
    Private Sub Order_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Duty.SelectedIndexChanged

    End Sub
    Private Sub start_GotFocus(sender As Object, e As EventArgs) Handles start.GotFocus
        Duty.SelectedIndex = -1
        Project.SelectedIndex = -1
    End Sub
    Private Sub start_SelectedIndexChanged(sender As Object, e As EventArgs) Handles start.SelectedIndexChanged
        If start.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' The snapshot is taken before the reload clears the grid, and the ticks are reapplied
        ' after it.
        Remember_People()
        load_People()
        ' ALWAYS CHECK AND RESET TAGS
        Redo_people_Tagged()
    End Sub
    ''' <summary>
    ''' This fills Send_Email with one row per person who has an address, and No_Email with one row
    ''' per person without one. It does nothing when no date is selected.
    ''' </summary>
    Public Sub load_People()
        Try
            If start.SelectedIndex = -1 Then
                Exit Sub
            End If
            CursorBusy()
            Dim family_list As String = ""
            Dim address As String = ""
            Dim Display_Date As String = DB_Date_Format(ListDesc(start, -1))
            ' The date is wrapped in # delimiters as a date literal. For example a chosen date
            ' becomes " AND ([Date1] = #<date># )" after DB_Date_Format.
            Display_Date = " AND ([Date1] = #" & Display_Date & "# )"

            OpenSV("Qry_Email_Main_Menu_Group")
            ' People are sorted by surname and name. Repeat rows for the same person arrive in
            ' order and are merged into their first row below.
            Dim Order_by As String = " ORDER BY [Surname], [primary_name], [Position1], [Person_id]"
            OpenSV2("SELECT * FROM [qry_roster_participation_Reminder] WHERE " + project_id + Duty_build + Display_Date + Order_by + ";")
            Send_Email.Rows.Clear()
            No_Email.Rows.Clear()
            Dim pos_entry As Integer = 0
            Dim empty_message As Integer
            For yy = 0 To MaxRowSV2
                '  IF SCREEN FILTER IS ACTIVE THEN DO NOT LOAD ANY PEOPLE NOT FOUND IN THE MASTER TABLE
                Dim person_id As Integer = ViewSV2("Person_id", yy)
                ' When any filter is on, only people whose id is in column 3 of Master_Table are
                ' kept. The GoTo skips to the next record.
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    Dim located As Integer = 0
                    For oo = 0 To Master_Table.Rows.Count - 1
                        If Val(Master_Table.Rows(oo).Item(3)) = person_id Then
                            located = -1
                            Exit For
                        End If
                    Next
                    If located = 0 Then
                        GoTo 110
                    End If
                End If
                Dim surname_id As Integer = ViewSV2("Surname_id", yy)
                ' Use this routine to adjust the dispalyed address for use in the CSV file
                Dim display_TYPE As String = ListDesc(start, -1)
                Dim recurrent_time_fixes As String = ViewSV2("Roster_project", yy) & " \ " & Roster_Module.Duty_Fix(ViewSV2("Duty", yy))
                Dim first_pos As Integer = 0
                ' If person has already been added then repeat performing the same action for the old line
                For gg = 0 To Send_Email.Rows.Count - 1
                    '  MATCH PERSON AND  PLACE THE SAME DATE ON THE SAME LINE IF THEY HAVE PARTCIPPATED IN MORE THAN ONE DUTY FOR THE SAME DATE
                    If Send_Email.Rows(gg).Cells(3).Value = person_id Then
                        ' A person rostered on several duties for the date keeps a single row.
                        ' Column 9 collects the duties, e.g. "Morning \ Reader" then "Morning \
                        ' Reader; Morning \ Usher".
                        Send_Email.Rows(gg).Cells(9).Value = Send_Email.Rows(gg).Cells(9).Value & "; " & recurrent_time_fixes
                        first_pos = -1
                    End If
                Next
                ' ADD IN NEW PERSON IF THEY HAVE NOT YET BEEN ADDED TO THE GRID TABLE
                If first_pos = 0 Then
                    ' This merge pass is only reached when the person is not already in the send
                    ' grid.
                    For gg = 0 To No_Email.Rows.Count - 1
                        '  MATCH PERSON AND  PLACE THE SAME DATE ON THE SAME LINE IF THEY HAVE PARTCIPPATED IN MORE THAN ONE DUTY FOR THE SAME DATE
                        If No_Email.Rows(gg).Cells(2).Value = person_id Then
                            No_Email.Rows(gg).Cells(3).Value = No_Email.Rows(gg).Cells(3).Value & "; " & display_TYPE
                            first_pos = -1
                        End If
                    Next
                End If
                If first_pos = 0 Then
                    Dim given As String = Given_Name("QRY_1", yy, Dtset_S_V2)
                    Dim surname_display As String = Roster_Surname3(yy)
                    ' address and family_list are passed by reference and filled with the email
                    ' type and the family description for this person.
                    Dim email As String = Find_Email_Members(person_id, address, family_list)
                    If Len(email) > 0 Then
                        pos_entry = pos_entry + 1
                        ' Send_Email columns in order: send tick, surname, given name, person id,
                        ' surname id, date, email, email type, family description, event \ duty
                        ' list. New rows start ticked.
                        Send_Email.Rows.Add(True, surname_display, given, person_id, surname_id, display_TYPE, email, address, family_list, recurrent_time_fixes)
                    Else
                        No_Email.Rows.Add(surname_display, given, person_id, display_TYPE)
                    End If
                End If
110:
            Next
            ' Either grid having rows is enough to enable the editor, so a date where nobody has
            ' an address still shows the No_Email list.
            If Send_Email.Rows.Count > 0 Or No_Email.Rows.Count > 0 Then
                turn_grid_on()
            Else
                Turn_Grid_off()
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    MsgBox("Nobody has been rostered on for the selected Event\Duty\Date" & Carriage_R_D &
                           "Please note you have some filters in place which will be restricting the available people", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Nobody has been rostered on for the selected Event\Duty\Date", MsgBoxStyle.Information, Pc)
                End If
            End If
            '  DONT HIGHLIGHT IN GREY THE ROW SELECTED IF NO ONE WAS FOUND
            If No_Email.Rows.Count > 0 Then
                ' The first row is selected by default, and this clears that highlight (Mono's
                ' grid gives no current row here, so the first row is named).
                No_Email.Rows(0).Selected = False
            End If
            CursorFree()
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Load People", ex, tag, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Addresses are tried in order: personal, family, business. An address flagged hidden is
    ''' skipped unless Hidden_Email is checked, in which case hidden addresses are used too. The
    ''' return is "" when the person row is missing or no address qualifies. typ is then cleared and
    ''' the person goes to the no-email list.
    ''' </summary>
    Public Function Find_Email_Members(ByVal id As Integer, ByRef typ As String, ByRef descr As String) As String
        Try
            ' descr is set only when the family address is used and has a description. Otherwise
            ' it is returned empty.
            descr = ""
            Dim Email_address As String = ""
            Dim entry As Object = LRow("person_ID =" & id)
            If entry.length > 0 Then
                If Not Hidden_Email.Checked Then
                    If Srow(entry, "Email_hidden") = 0 Then
                        Email_address = Srow(entry, "Personal_email")
                        typ = "Personal Email"
                    End If
                Else
                    Email_address = Srow(entry, "Personal_email")
                    typ = "Personal Email"
                End If
                If Len(Email_address) = 0 Then
                    If Not Hidden_Email.Checked Then
                        If Srow(entry, "Family_email_hidden") = 0 Then
                            Email_address = Srow(entry, "Family_email")
                            Dim family_descr As String = Srow(entry, "family_email_description")
                            If Len(family_descr) > 0 Then
                                descr = family_descr
                            End If
                            typ = "Family Email"
                        End If
                    Else
                        Email_address = Srow(entry, "Family_email")
                        Dim family_descr As String = Srow(entry, "family_email_description")
                        If Len(family_descr) > 0 Then
                            descr = family_descr
                        End If
                        typ = "Family Email"
                    End If
                End If
                If Len(Email_address) = 0 Then
                    If Not Hidden_Email.Checked Then
                        If Srow(entry, "Bussiness_email_hidden") = 0 Then
                            Email_address = Srow(entry, "Business_email")
                            typ = "Business Email"
                        End If
                    Else
                        Email_address = Srow(entry, "Business_email")
                        typ = "Business Email"
                    End If
                End If
            End If
            If Len(Email_address) = 0 Then
                typ = ""
            End If
            Find_Email_Members = Email_address
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Find Email Address", ex, tag, 0)
            ' Returning "" on error puts the person in the no-email list instead of stopping the
            ' load.
            Find_Email_Members = ""
        End Try
    End Function
    Private Sub No_Mobile_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles No_Email.CellContentClick
    End Sub
    Public Sub Turn_Grid_off()
        Try
            ' EnableHeadersVisualStyles doubles as the on/off state of the grid area. A second
            ' call to Turn_Grid_off or turn_grid_on does nothing.
            If Send_Email.EnableHeadersVisualStyles = True Then
                'Turn off text boxes and read receipt
                Send_Email.Rows.Clear()
                Send_Email.EnableHeadersVisualStyles = False
                Send_Email.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Send_Email.ClearSelection()
                For gg = 0 To Send_Email.Rows.Count - 1
                    Send_Email.Rows(gg).DefaultCellStyle.ForeColor = Color.LightGray
                Next
                Send_Email.Enabled = False
                No_Email.Rows.Clear()
                No_Email.EnableHeadersVisualStyles = False
                No_Email.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                No_Email.ClearSelection()
                For gg = 0 To No_Email.Rows.Count - 1
                    No_Email.Rows(gg).DefaultCellStyle.ForeColor = Color.LightGray
                Next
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
                btn_Rostered.Enabled = False
                btn_date.Enabled = False
                ToolStripDropDownButton1.Enabled = False
                ToolStripButton1_tracking.Enabled = False
                ToolStripDropDownButton2.Enabled = False
                ToolStripButton1_Save.Enabled = False
                ToolStripButton_Queue.Enabled = False
                Label1.Enabled = False
                Btn_Details.Enabled = False
                Email_Text.ForeColor = Color.LightGray
                Email_Button_Bar.Enabled = False
            End If
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Turn Grid Off", ex, tag, 0)
        End Try
    End Sub
    Public Sub turn_grid_on()
        Try
            ' Rows are already loaded when this runs, so the loop below recolours them black.
            If Send_Email.EnableHeadersVisualStyles = False Then
                Send_Email.EnableHeadersVisualStyles = True
                For gg = 0 To Send_Email.Rows.Count - 1
                    Send_Email.Rows(gg).DefaultCellStyle.ForeColor = Color.Black
                Next
                No_Email.EnableHeadersVisualStyles = True
                For gg = 0 To No_Email.Rows.Count - 1
                    No_Email.Rows(gg).DefaultCellStyle.ForeColor = Color.Black
                Next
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
                btn_Rostered.Enabled = True
                btn_date.Enabled = True
                ToolStripDropDownButton1.Enabled = True
                ToolStripButton1_tracking.Enabled = True
                ToolStripDropDownButton2.Enabled = True
                ToolStripButton1_Save.Enabled = True
                ToolStripButton_Queue.Enabled = True
                Email_Text.ForeColor = Color.Black
                ' 'Button for the button further down has been enabled to ensure the MENU BUTTON FUNCTION WORKS in the email reminder
                ' TESTED BY CLICKING ON THE CONTACTS MENU - PLACING IN A REMINDER AND THEN RECALLING AGAIN SHOWED THE PROBLEM WHEN NOT ACTIVATING REMINDER FOR THE FIRST TIME, AFTER
                'PERFORMING AN ACTION SUCH AS REMINDER THEN THE BUTTON WOULD ENABLE AS OPEN - TEST MAY HAVE CAUSED IT TO CLOSE
                ' SO BUTTON WOULD THEN BE ENABLE
                If Send_Email.Rows.Count > 0 Then
                    Btn_Details.Enabled = True
                Else
                    Btn_Details.Enabled = False
                End If
                Label1.Enabled = True
                Email_Button_Bar.Enabled = True
                Email_Text.Focus()
            End If
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Turn Grid On", ex, tag, 0)
        End Try
    End Sub
    Private Sub btn_Given_Click(sender As Object, e As EventArgs) Handles btn_Given.Click
        Email_Text.Selection.Text = "[Given]"
        Email_Text.Focus()
    End Sub
    Private Sub btn_Surname_Click(sender As Object, e As EventArgs) Handles btn_Surname.Click
        Email_Text.Selection.Text = "[Surname]"
        Email_Text.Focus()
    End Sub
    Private Sub btn_Rostered_Click(sender As Object, e As EventArgs) Handles btn_Rostered.Click
        Email_Text.Selection.Text = "[Roster_Event_Duty]"
        Email_Text.Focus()
    End Sub
    Private Sub Send_SMS_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Send_Email.CellContentClick
        Try
            ' The tick in column 0 is toggled in code on every content click in that column.
            If Send_Email.CurrentCell.ColumnIndex = 0 Then
                If Send_Email.CurrentRow.Index > -1 Then
                    If Send_Email.Item(0, Send_Email.CurrentRow.Index).Value = False Then
                        Send_Email.Item(0, Send_Email.CurrentRow.Index).Value = True
                    Else
                        Send_Email.Item(0, Send_Email.CurrentRow.Index).Value = False
                    End If
                End If
            End If
            ' This marks the ticks as changed, so the next Remember_People rebuilds its snapshot.
            Roster_memory_change = -1
        Catch ex As Exception
            Dim tag As String = ""
            err("Email Reminder Menu Contact Cell Clicked", ex, tag, 0)
        End Try
    End Sub
    Private Sub Send_SMS_DoubleClick(sender As Object, e As EventArgs) Handles Send_Email.DoubleClick
        Btn_Details.PerformClick()
    End Sub
    Private Sub Send_SMS_GotFocus(sender As Object, e As EventArgs) Handles Send_Email.GotFocus
        ' Grid_view records which grid was last focused. Btn_Details reads the current row of that
        ' grid.
        Grid_view = 0
        If No_Email.Rows.Count > 0 Then
            No_Email.Rows(No_Email.CurrentRow.Index).Selected = False
        End If
        If Send_Email.Rows.Count > 0 Then
            Btn_Details.Enabled = True
        Else
            Btn_Details.Enabled = False
        End If
    End Sub
    Private Sub Send_SMS_SelectionChanged(sender As Object, e As EventArgs) Handles Send_Email.SelectionChanged
        If Send_Email.Rows.Count > 0 Then
            Btn_Details.Enabled = True
        Else
            Btn_Details.Enabled = False
        End If
    End Sub
    Private Sub No_Mobile_DoubleClick(sender As Object, e As EventArgs) Handles No_Email.DoubleClick
        Btn_Details.PerformClick()
    End Sub
    Private Sub No_Mobile_GotFocus(sender As Object, e As EventArgs) Handles No_Email.GotFocus
        Grid_view = 1
        If Send_Email.Rows.Count > 0 Then
            Send_Email.Rows(Send_Email.CurrentRow.Index).Selected = False
        End If
        If No_Email.Rows.Count > 0 Then
            Btn_Details.Enabled = True
        Else
            Btn_Details.Enabled = False
        End If
    End Sub
    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Email_Text, Speller_Switch, 1)
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub
    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        Redo_spelling_check(Email_Text)
    End Sub
#End Region
    'TO PERFORM THESE BUTTONS A SIMULATED SHORT FORM IS BUILT FOR THE CALLED MODULE
#Region "Queue Dispatch"
#Region "Queue Create Email Buttons"
    Private Sub ToolStripButton_Queue_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Queue.Click
        ' 0 opens the queue without sending automatically. Create_and_Send passes 1 to start
        ' sending at once.
        Auto_Start_Send = 0
        launch_Queue()
    End Sub
    Private Sub launch_Queue()
        Activate_Email_Queue(Auto_Start_Send, Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication,
                Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)
        ' The timer keeps polling until Queue_Active.Dat is gone. It then refreshes the queue icon
        ' and stops itself.
        Timer1.Enabled = True
        ' Timer BEGIN A CHECK TO SEE IF ANY EMAILS ARE LEFT IN THE QUEUE AFTER COMPLETING ITS OPERATIONS
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs)
    End Sub
    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Just check to make sure dat file isn't there as a safeguard
        If IO.File.Exists(Email_Data_Path + "Queue_Active.Dat") = False Then
            ' This only runs once the queue's active marker file no longer exists.
            Check_for_Queue_files()
            Timer1.Enabled = False
        End If
    End Sub
    Private Sub Create_and_Send_Click(sender As Object, e As EventArgs) Handles Create_and_Send.Click
        ' The timer still running means the queue is marked active. The warning is informational
        ' only, and creation goes ahead either way.
        If Timer1.Enabled = True Then
            MsgBox("Currently the 'Email Queue' program is active." & Carriage_R_D &
                   "If you want to send an email directly to the internet now then please shut down the Email Queue program first, if you don't shut it down the emails you are about to create will be added to the Email Queue waiting to be sent, to see them after creating them please press the Re Load option in the Email Queue program." & Carriage_R_D &
                   "If the Email Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", MsgBoxStyle.Information, Pc)
            'Code not removed this time as if 'start queue program' has been selected before the emailreminder section opens then this will show the user there are remaining files to send
        End If
        Create_Emails(1)
    End Sub
    Private Sub Create_only_Click(sender As Object, e As EventArgs) Handles Create_only.Click
        Create_Emails(2)
    End Sub
#End Region
    ''' <summary>
    ''' typ 1 creates the emails and then starts the queue sending. typ 2 only creates them and
    ''' reports that they wait in the queue. Each settings check below stops before anything is
    ''' created.
    ''' </summary>
    Private Sub Create_Emails(ByVal typ As Integer)
        Dim empty_field As Integer
        Try
            'The Smtp_server is the main thing to look for
            If Len(Smtp_server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D &
                        "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D &
                           "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D &
                                "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If
            If Server_Authentication = -1 Then
                If Len(Mail_User_Name) = 0 Then
                    empty_field = -1
                End If
                If Len(Mail_Password) = 0 Then
                    empty_field = -1
                End If
                If empty_field = -1 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." & Carriage_R_D &
                               "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Username' or 'Password has not been entered in the Cloud Guest Configuration setup area for Cloud." & Carriage_R_D &
                               "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)
                    End If
                    Exit Sub
                End If
            End If
            ' Then 0 number isn't belong used in the port number, trying to simulate a blank field check against an integer field
            If Auto_Port_SSL = 0 AndAlso Port = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." & Carriage_R_D &
                           "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Port' number has not been entered in the Cloud Guest Configuration setup area." & Carriage_R_D &
                           "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If
            ' Has to be something in the email field
            If Len(Email_Address) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Address' has not been entered in the email setup area. This is the return email address people get in the emails sent from Pastoral Care." & Carriage_R_D &
                           "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D &
                           "Alternatively an email address can be setup in the security area of Pastoral Care so that a user who logs in can have their own personal email address attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Address' has not been entered in the Cloud Guest Configuration setup area. This is the return email address people get in the emails sent from Pastoral Care." & Carriage_R_D &
                           "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configuration'", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If
            ' Has to be something in the Email name field
            If Len(Email_Name) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Name' has not been entered in the email setup area. This is the name of the person sending a email so the people who receive emails know who it is from." & Carriage_R_D &
                           "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D &
                           "Alternatively a person can setup their own name in the security area of Pastoral Care so that a user who logs in can have their own name attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Name' has not been entered in the Cloud Guest Configuration setup area. This is the name of the person sending a email so the people who receive emails know who it is from." & Carriage_R_D &
                           "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option.", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If
            ' if the send checkbox not selected for any people
            Dim tagged As Integer = 0
            ' At least one ticked row is required. Unticked rows are ignored by the create step.
            For rrr = 0 To Send_Email.RowCount - 1
                If Send_Email(0, rrr).Value = True Then
                    tagged = -1
                    Exit For
                End If
            Next
            If tagged = 0 Then
                MsgBox("Currently nobody has been selected to receive this email.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' ------------------- Below are some checks prior to open the sending area --------------------
            ' Has to be something in the subject field
            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If
            ' Also check if any missing attachments, test file name
            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If
            Dim file_name As String
            If empty_field = 0 Then
                If Email_Attachments.Attachment_list.Items.Count > 0 Then
                    For tt = 0 To Email_Attachments.Attachment_list.Items.Count - 1
                        file_name = Email_Attachments.Attachment_list.Items(tt).ToString
                        If IO.File.Exists(file_name) = False Then
                            MsgBox("The attachment '" & file_name & " cannot be found on this computer." & Carriage_R_D _
                            & "Please remove this attachment or place back the file into the attachment location before creating this email.", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If
                    Next
                End If
            End If
            ' CInt of a Boolean gives -1 for checked and 0 for unchecked, matching the -1/0 flags
            ' used throughout.
            Email_Read_Receipt = CInt(ReadReceipt.Checked)
            Email_Subject = Trim(Subject.Text)
            Email_Priority = 1
            ' THIS LOADS THE EMAIL ADDRESS INTO THE CREATE AREA WHEN A PARTICULAR PERSONS EMAILS ARE BEING CREATED
            Create_Method = 0
            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""
            ' The body is captured twice, as HTML and as plain text, from the same editor content.
            Email_Text.Save(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)
            Email_Text.Save(Email_Message_Plain_text_Memory, TXTextControl.StringStreamType.PlainText)
            ' If there is a signature 
            If Len(Default_Signature) > 0 Then
                Dim hold_text_bit As String = ""
                Dim hold_html_bit As String = ""
                Get_Signature_Documents(hold_text_bit, hold_html_bit, -1)
                Email_Message_Memory = Email_Message_Memory + hold_text_bit
                Email_Message_Plain_text_Memory = Email_Message_Plain_text_Memory + hold_html_bit
            End If
            ' Below introduced 19/04/2018 to ensure Korean keyboard strokes are correctly stored - 1 to 1 conversion
            Korean_Conversion(Email_Message_Memory)
            ' The create form reads the people and their merge values from this shared grid
            ' reference.
            Datagridview_Global = Send_Email
            ' Reset the old memory is you are just creating 
            pass13 = 0
            ' pass13 and pass14 are cleared before the create form runs, so values from an earlier
            ' run are not reused.
            pass14 = 0
            ' A return of -1 stops here, before the busy cursor and the create form.
            If Email_Sender_Setup() = -1 Then
                Exit Sub
            End If
            CursorBusy()
            ' The create form sets pass10 to 1 when the user cancels. Emails written before the
            ' cancel stay in the queue.
            pass10 = 0
            Email_Reminder_Create.ShowDialog()
            ' PASS10 = 0 INITIALLY, A 1 MEANS TO ABORT THE PROCESS
            If pass10 = 0 Then
                'Users don't always want to see the 'Queue' after it has finished creating the files
                'index = 1 then start the send processing, index = 2 then show a warning message
                If typ = 1 Then
                    Auto_Start_Send = 1
                    launch_Queue()
                End If
                If typ = 2 Then
                    ' Check if any left in the queue
                    Check_for_Queue_files()
                    If Network = 0 Then
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D &
                            "To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D &
                            "To dispatch them press the 'Queue' button." & Carriage_R_D &
                            "PLEASE NOTE - The emails created reside on this local computer, not on the network server, to access these emails waiting to be sent they must be accessed from this computer only", MsgBoxStyle.Information, Pc)
                    End If
                End If
            Else
                Check_for_Queue_files()
                MsgBox("Email creation has been canceled." & Carriage_R_D &
                       "The emails created up to the point of cancellation are now sitting in the email 'Queue'", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Reminder Email Create", ex, tag, 0)
        End Try
    End Sub
#End Region
    Private Sub Hidden_Email_CheckedChanged(sender As Object, e As EventArgs) Handles Hidden_Email.CheckedChanged
        ' Once people are loaded (the grid is on), they are reloaded with or without hidden addresses.
        ' Reloading resets any tagging that has been set previously as well as deletes previously selected people from the
        ' select area if they are not available under the new email address selection
        Dim reload_people As Integer = CInt(Send_Email.EnableHeadersVisualStyles)
        If reload_people Then
            Remember_People()
            load_People()
            Redo_people_Tagged()
        End If
    End Sub
    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click
        Format_Filters.ShowDialog()
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        '  RESETS THE SCREEN TO WAIT FOR A NEW DATA LOAD - FORCES AUTOMATIC REFRESH
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
        End If
        'MOVED into a routine so that it can be accessed from other methods
        load_filters_data()
    End Sub
    Public Sub load_filters_data()
        ' With any filter on, Master_Table is rebuilt before reloading. load_People keeps only
        ' people found in that table.
        If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()
            ' On cancel the filter is switched off, any open filter forms are disposed, and the
            ' people are not reloaded.
            If cancel_operation = -1 Then
                ToolStripButton_Filters.Image = My.Resources.Filter_None
                Format_Filter_Active = 0
                If Format_data_on = -1 Then
                    Format_Filters_Data.Dispose()
                    Format_data_on = 0
                End If
                If Format_more_on = -1 Then
                    Format_Filters_More.Dispose()
                    Format_more_on = 0
                End If
                If Format_filters_on = -1 Then
                    Format_Filters.Dispose()
                    Format_filters_on = 0
                End If
                If Format_tagging_on = -1 Then
                    Format_Filters_Tagging.Dispose()
                    Format_tagging_on = 0
                End If
                Exit Sub
            Else
                If Master_Table.Rows.Count = 0 Then
                    MsgBox("No people found based on the Filters selection", MsgBoxStyle.Information, Pc)
                End If
            End If
        End If
        ' With no filter on, people are reloaded directly from the current event, duty and date.
        load_People()
    End Sub
    Private Sub ToolStripButton1_Save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Save.Click
        ' Follows the same principles used to save down roster information.
        Roster_Start_Date = ListDesc(start, -1)
        ' Start and finish are both the single selected date, so the saved template covers one
        ' date.
        Roster_Finish_Date = ListDesc(start, -1)
        ' Use membership list code below
        Dim email_CHECKS As Integer = CInt(Hidden_Email.Checked)
        Dim Front_Desk As Integer = 0
        ' Event and duty choices are saved through the shared roster save, along with the
        ' hidden-email setting.
        Save_Load_Rosters.Save_Rosters_ShotForm(Project, Duty, email_CHECKS, Front_Desk)
        'Saves the text as a HTML text code - better than RTF code as it doesn't have a header way at the top - can be
        'recognised in future upgrades. The email_current_edit_path used is as a safe way to run image transfer code when
        ' starting the .htm type code. The reload will automatically generate a temp html file which puts back the images pasted
        ' into the file instead of just showing red x icons. THE ONLY CAUTION HERE IS IF ANYONE OPENS AN EMAIL VIA THEIR EMAIL
        ' IT DOESN'T ALLOW THEM TO EDIT THE CONTENTS OF THE EMAIL. THIS CODE DOESN'T WORRY IF A PERSON HAS DONE THIS, IT WILL FIND
        ' THE RICH TEXT CODE IN THE TEMP FILE, HENCE WITHOUT A ROSTER RECALL IT LOADS RICH TEXT AND NOT HTML TEXT - conversion if text
        ' file is not found is quick. Pointless to throw in faster code - safer to make idiot proof
        Try
            ' The MailBee Smtp object is used only to build and save the message to a file.
            ' Nothing is sent here.
            Dim objmsg As New MailBee.SmtpMail.Smtp
            Dim path As String
            ' This drops the last character of the edit path, e.g. "...\Edit\" becomes "...\Edit".
            ' The result is the folder MailBee reads embedded images from.
            path = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            objmsg.Message.Builder.RelatedFilesFolder = path  ' Folder where html images are located
            Dim email_html As String = ""
            Email_Text.Save(email_html, TXTextControl.StringStreamType.HTMLFormat)
            Korean_Conversion(email_html)
            objmsg.Message.Subject = Trim(Subject.Text)
            objmsg.BodyHtmlText = email_html
            ' First test if your email file is there
            If IO.File.Exists(Email_Path + PassA + ".Erc") Then
                ' Any earlier template file under the same name is removed before the new one is
                ' written. The name is built from PassA.
                FileSystem.Kill(Email_Path + PassA + ".Erc")
            End If
            ' This form filed was opened above with the text file word performed first in a preset function, its easy since only one html  text file is in it
            objmsg.Message.SaveMessage(Email_Path + PassA + ".Erc")
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Save Template", ex, tag, 0)
        End Try
    End Sub
    Private Sub ToolStripButton2_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton2_Load.Click
        ' In this method (on start) if nothing is selected it will crash the system as no value is passed
        Dim date_store As Integer = start.SelectedIndex
        ' First deselect the date to allow it to be tagged to any new date
        start.SelectedIndex = -1
        ' The date selection is cleared first, so loading the event and duty checks does not query
        ' people for the old date.
        Dim display_email As Integer
        Dim show_tag As Integer
        ' A return of -1 means nothing was loaded, so the earlier date is put back.
        If Load_Rosters_Shortform(Project, Duty, display_email, show_tag) = -1 Then
            start.SelectedIndex = date_store
            Exit Sub
        End If
        ' The saved date is reselected only if it still appears in the date list. Selecting it
        ' reloads the people.
        For r = 0 To start.Items.Count - 1
            If Roster_Start_Date = start.Items(r).ToString Then
                start.SelectedIndex = r
                Exit For
            End If
        Next
        ' The saved flag is -1 or 0, and converts to checked or unchecked.
        Hidden_Email.Checked = display_email
        Try
            ' Without a saved message file, the subject and body are cleared rather than kept from
            ' before.
            If IO.File.Exists(Email_Path + PassA + ".Erc") Then
                Dim Email_Reminder_message As String = Email_Path + PassA + ".Erc"
                Dim Email_Reminder_message_subject As String = ""
                Dim Source_Dest As String = Email_Current_Edit_Path
                Load_In_Email(Email_Text, Email_Reminder_message, Email_Reminder_message_subject, Source_Dest, 0)
                Subject.Text = Email_Reminder_message_subject
                ToolStripButton1_Save.Enabled = True
            Else
                Subject.Text = ""
                Email_Text.Text = ""
            End If
        Catch ex As Exception
            Dim tag As String = ""
            err("Roster Email Reminder - Load Template", ex, tag, 0)
        End Try
    End Sub
    Private Sub btn_date_Click(sender As Object, e As EventArgs) Handles btn_date.Click
        Email_Text.Selection.Text = "[Roster_Date]"
        Email_Text.Focus()
    End Sub
    Private Sub ContextMenu_Objects_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening
        Context_Cut.Enabled = Email_Text.CanCopy
        Context_Copy.Enabled = Email_Text.CanCopy
        Context_Paste.Enabled = Email_Text.CanPaste
        Context_Undo.Enabled = Email_Text.CanUndo
        Context_Redo.Enabled = Email_Text.CanRedo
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
    Private Sub Email_Text_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageCreated
        Try
            Dim image As TXTextControl.Image
            For Each image In Email_Text.Images
                ' Every image not placed as a character is switched to a sizeable inline JPEG, so
                ' it sits in the text flow when the body is saved as HTML.
                If (image.InsertionMode.ToString <> "AsCharacter") Then
                    image.SaveMode = TXTextControl.ImageSaveMode.ConvertToJPEG
                    image.Sizeable = True
                    image.ExportFilterIndex = 2
                    ' BELOW CONVERTS THE IMAGE
                    image.InsertionMode = TXTextControl.ImageInsertionMode.Inline
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton_Sign_Off_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Signature.Click
        Set_Dafault.ShowDialog()
        ' Update the screen because the information is stored down and the answer has to be reflected back to the screen
        If Len(Default_Signature) > 0 Then
            Signature_Label.Text = "Signature = " + Default_Signature
        Else
            Signature_Label.Text = ""
        End If
    End Sub
    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
    End Sub
    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Select_All.Click
        ' Each SetItemChecked raises Duty_ItemCheck. When a date is selected, people are reloaded
        ' once per item checked or unchecked.
        For r = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(r, True)
        Next
    End Sub
    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles Unselect.Click
        For r = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(r, False)
        Next
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        For r = 0 To Send_Email.RowCount - 1
            ' Only rows with a surname in column 1 are ticked.
            If Len(Send_Email(1, r).Value) > 0 Then
                Send_Email(0, r).Value = True
            End If
        Next
        Roster_memory_change = -1
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For r = 0 To Send_Email.RowCount - 1
            Send_Email(0, r).Value = False
        Next
        Roster_memory_change = -1
    End Sub
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Btn_Details.Click
        ' Both branches read CurrentRow of the chosen grid, so that grid needs a current row.
        ' Btn_Details is disabled when the send grid is empty.
        If Grid_view = 0 Then
            PassA = Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(1).Value & " " & Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(2).Value
            PassB = Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(5).Value
            PassC = Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(6).Value & " (" & Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(7).Value & ")"
        Else
            ' The no-email grid has no address columns, so PassC is left empty and a different
            ' details form is shown.
            PassA = No_Email.Rows(No_Email.CurrentRow.Index).Cells(1).Value & " " & No_Email.Rows(No_Email.CurrentRow.Index).Cells(0).Value
            PassB = No_Email.Rows(No_Email.CurrentRow.Index).Cells(3).Value
            PassC = ""
            Email_Details2.ShowDialog()
            Exit Sub
        End If
        ' pass2 carries the surname id from column 4 into Email_Details. pass1 comes back as -1
        ' when the address was changed.
        pass2 = Val(Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(4).Value)
        pass1 = 0
        Email_Details.ShowDialog()
        ' On return PassA and PassB hold the new address and its type. They are written into
        ' columns 6 and 7 of the same row.
        If pass1 = -1 Then
            Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(6).Value = PassA
            Send_Email.Rows(Send_Email.CurrentRow.Index).Cells(7).Value = PassB
        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Email_Attachments.ShowDialog()
        If Email_Attachments.Attachment_list.Items.Count = 0 Then
            ToolStripButton1.Image = My.Resources.Attachment_none
        Else
            ToolStripButton1.Image = My.Resources.Attachment_active
        End If
    End Sub
    Private Sub ToolStripButton_CC_Click(sender As Object, e As EventArgs) Handles ToolStripButton_CC.Click
        Email_CC_Control.ShowDialog()
        If CC_Email_DataTable.Rows.Count = 0 Then
            ToolStripButton_CC.Image = My.Resources.CC_Non_Active
        Else
            ToolStripButton_CC.Image = My.Resources.CC_Active
        End If
    End Sub
End Class
