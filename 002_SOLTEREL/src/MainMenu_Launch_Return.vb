''' <summary>
''' Opens the program's work-area forms and dialogs from main-menu clicks, and returns to the main
''' menu when a work-area form closes. Main_Menu_Activate_Program maps each menu item number either
''' to Program_area_change or to a setup dialog it opens modally itself. Program_area_change runs
''' permission and lock checks, shows a new form for the area, and reports a refusal through fl. The
''' caller hides MainMenu only when fl is not -1 and, for Search, when cancel_program_entry is not
''' -1. While Open_Family_File_For_Edit holds Naviagate_Active at -1, Return_To_Main_Menu disposes a
''' form without bringing MainMenu back.
''' </summary>
Module MainMenu_Launch_Return
    ''' <summary>
    ''' Set to -1 by Program_area_change when the Search dialog closes with no file chosen.
    ''' Main_Menu_Activate_Program reads it after the call, because a cancel leaves fl at 0 and does
    ''' not count as a refusal.
    ''' </summary>
    Private cancel_program_entry As Integer

    ''' <summary>
    ''' Closes a work-area form and brings MainMenu back. The exception is a hand-off to another
    ''' form, which Naviagate_Active marks.
    ''' </summary>
    Public Sub Return_To_Main_Menu(frm As Form)
        ' Open_Family_File_For_Edit sets Naviagate_Active to -1 only while it hides or closes the
        ' form it is leaving. During that window the closing form is disposed and MainMenu stays
        ' hidden, so only the new Editor is on screen.
        If Naviagate_Active = -1 Then
            Dispose_Format_Windows()
            frm.Dispose()
            Exit Sub
        End If
        ' Runs before the form is disposed, because it is given the live form.
        Get_Window_Size(frm)
        Dispose_Format_Windows()
        ' MainMenu is shown and brought forward before frm is disposed. This way the application
        ' always has a visible window while frm goes away.
        MainMenu.Show()
        MainMenu.BringToFront()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' frm is untyped, so the Text property is reached through late binding. Suffixes are added in
    ''' a fixed order: the database name always, then the Network and USB markers, then
    ''' Engraved_Name. Example: a form titled "Roll" with database "Main" in network mode becomes
    ''' "Roll (Main) (Network Mode)".
    ''' </summary>
    Public Sub Setup_Caption(frm)
        frm.Text = frm.Text & " (" & Church_DB_Name & ")"
        If Network = -1 Then frm.Text = frm.Text & " (Network Mode)"
        If USB_Delpoyment_Active = -1 Then frm.Text = frm.Text & " (USB Mode)"
        ' Len returns 0 for an empty or Nothing string, so in both cases no empty brackets are
        ' added.
        If Len(Engraved_Name) > 0 Then
            frm.Text = frm.Text + " (" & Engraved_Name & ")"
        End If
    End Sub

    ''' <summary>
    ''' Moves from the given form to a new Editor. Called this way, the Editor is opened directly
    ''' rather than through Program_area_change.
    ''' </summary>
    Public Sub Open_Family_File_For_Edit(frm As Form)
        ' The geometry and window state are copied into the shared window variables before any
        ' check. They are updated even when the checks below stop the switch.
        Win_width = frm.Width
        win_height = frm.Height
        win_top = frm.Top
        win_left = frm.Left
        win_State = frm.WindowState
        ' Uses permission area 2, while an Editor opened from the menu through Program_area_change
        ' tests area 1.
        If Secure_Test(2) > 0 Then Exit Sub

        ' A setup area that is active blocks the switch. In that case the calling form stays open.
        If Test_if_Setup_active() = -1 Then Exit Sub

        ' The Editor is shown before the old form goes away, so there is never a moment with no
        ' open window.
        Dim secondForm As New Editor()
        secondForm.Show()
        ' Holds Naviagate_Active at -1 only across the Hide or Close below. Any
        ' Return_To_Main_Menu run during that close disposes without reshowing MainMenu.
        Naviagate_Active = -1
        ' MainMenu is hidden rather than closed, because Return_To_Main_Menu later calls Show on
        ' it. Any other form is closed.
        If frm.Name = "MainMenu" Then
            frm.Hide()
        Else
            frm.Close()
        End If
        ' Reset straight after, so later closes of work-area forms return to MainMenu again.
        Naviagate_Active = 0
        ' Matches Program_area_change, which disables the main-menu alert timer after every launch
        ' that gets this far.
        MainMenu.Alert_timer.Enabled = False
    End Sub

    ''' <summary>
    ''' prg selects the work area, and fl returns the result. A value of -1 means a permission or
    ''' lock check refused the area or the launch failed, and the caller must keep MainMenu visible. A Secure_Test result
    ''' above 0 refuses. fl is cleared first so that a value left in the caller's variable cannot
    ''' block a launch.
    ''' </summary>
    Public Sub Program_area_change(prg As Integer, ByRef fl As Integer)
        ' Called when the user wants to launch a new program FORM
        fl = 0
        ' Every refusal path inside the Try uses Exit Sub with fl at -1. Only an exception reaches
        ' the Catch below, which also sets fl to -1.
        Try
            CursorBusy()

            ' cancel_program_entry is reset on each call. This way a Search cancel from an earlier
            ' launch cannot stop the caller from hiding MainMenu this time.
            clear_all()
            cancel_program_entry = 0
            Select Case prg
                Case 1 'Editor

                    ' Secure_Test returning above 0 is the refusal signal in every area except
                    ' Search, which uses a different test with the opposite convention.
                    If Secure_Test(1) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    ' pass1 is set just before the Editor is constructed. The value is 1 here, and
                    ' 2 in the Search case below after a file is picked, so these two entries to
                    ' the Editor differ only by this value.
                    pass1 = 1
                    Dim newEditor As New Editor
                    newEditor.Show()

                Case 2 'Search

                    ' Unlike Secure_Test, Family_File_security refuses by returning 0.
                    If Family_File_security() = 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    ' pass1 is cleared before the modal Search dialog. If it is still 0 when the
                    ' dialog returns, no file was chosen.
                    pass1 = 0
                    Editor_Search.ShowDialog()
                    ' A cancel exits with fl still 0 and sets cancel_program_entry to -1 instead.
                    ' A caller checking only fl would therefore hide MainMenu with no Editor open.
                    If pass1 = 0 Then
                        cancel_program_entry = -1
                        Exit Sub
                    End If

                    pass1 = 2
                    Dim newEditor As New Editor
                    newEditor.Show()

                Case 3 'Roll / Weekly

                    If Secure_Test(3) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim RollSecond As New Roll
                    RollSecond.Show()

                Case 4 'Finance

                    ' Finance is tested only in security mode, and only when both level 4 and
                    ' level 5 hold zero items. Example: level 4 = 0 and level 5 = 3 skips
                    ' Secure_Test(4) and opens Finance. With both at 0, Secure_Test(4) above 0
                    ' refuses.
                    If security_mode = -1 Then
                        If security_level(4) = 0 And security_level(5) = 0 Then ' If there are 0 items on each level then block the area.
                            If Secure_Test(4) > 0 Then
                                fl = -1
                                Exit Sub
                            End If
                        End If
                    End If

                    Dim FinanceSecond As New Finance
                    FinanceSecond.Show()

                Case 5 'Weekly View

                    If Secure_Test(62) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim weeklysecond As New Weekly
                    weeklysecond.Show()

                Case 6 'Roster

                    If Secure_Test(36) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim RosterSecond As New Rosters
                    RosterSecond.Show()

                Case 7 'CarePlus

                    If Secure_Test(41) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim CarePlusSecond As New ChildSafe
                    CarePlusSecond.Show()

                Case 8 'Library

                    If Secure_Test(44) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim librarysecond As New Library
                    librarysecond.Show()

                Case 9 'Letters & Reports

                    If Secure_Test(7) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim reportsecond As New Create_Report
                    reportsecond.Show()

                Case 10 ''SMS

                    If Secure_Test(45) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    ' Sms_Mode is set to 0 before the form is constructed, so the form starts in
                    ' that mode whatever an earlier launch left behind.
                    Sms_Mode = 0
                    Dim smssecond As New A_Main_Sms_Control
                    smssecond.Show()

                Case 11 ''EMAIL MANAGER

                    If Secure_Test(30) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    ' Email_Mode is set to 0 before the form is constructed, in the same way as
                    ' Sms_Mode for the SMS area.
                    Email_Mode = 0
                    Dim emailsecond As New A_Main_Email_control
                    emailsecond.Show()

                Case 12 ''Group to Group

                    ' Uses the same permission number, 64, as the Directory area in case 17.
                    If Secure_Test(64) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim GroupToGroupSecond As New Group_To_Group
                    GroupToGroupSecond.Show()

                Case 13 ''View Saved reports

                    If Secure_Test(13) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim viewsavedsecond As New View_Saved_Reports
                    viewsavedsecond.Show()

                Case 14 ''Groups

                    If Secure_Test(8) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim viewsavedsecond As New People_To_Group
                    viewsavedsecond.Show()


                Case 15 ''Tagging

                    If Secure_Test(9) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    ' Runs after the permission test. A true result from confirm_area_not_locked
                    ' refuses the launch.
                    If confirm_area_not_locked(2, 2) Then
                        fl = -1
                        Exit Sub
                    End If
                    ' The tagging lock is taken only after both tests pass, and before the Tagging
                    ' form is created. A refused launch therefore leaves no lock behind.
                    Group_Edit_Lock(Tagging_request_lock)

                    Dim taggingsecond As New Tagging
                    taggingsecond.Show()


                Case 16 ''School Year Manager

                    If Secure_Test(35) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim schoolyearmanagersecond As New School_Year_Manager
                    schoolyearmanagersecond.Show()

                Case 17 ''Directory

                    If Secure_Test(64) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim customdirectorysecond As New Custom_Directory
                    customdirectorysecond.Show()


                Case 18 ''Pastoral


                    If Secure_Test(10) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    ' The two lock checks come first, and Network_Lock_Area is called only after
                    ' both pass. A refusal at either check therefore never takes the visit lock.
                    If Network_Check_Lock_area(1) = -1 Then ' Check Flag 1 = Roster
                        fl = -1
                        Exit Sub
                    End If

                    If Network_Check_Lock_area(2) = -1 Then ' Check Flag 2 = Members
                        fl = -1
                        Exit Sub
                    End If

                    ' Unlike the two calls above, this call takes lock 1 rather than only testing
                    ' it. A result of -1 means the lock could not be taken.
                    If Network_Lock_Area(1) = -1 Then ' LOCK Flag 1 = visit Lock
                        fl = -1
                        Exit Sub
                    End If

                    Dim Pastoralsecond As New Pastoral_Visitation
                    Pastoralsecond.Show()

                Case 20 ''Group History

                    If Secure_Test(34) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim GroupHistorysecond As New Group_History_Manager
                    GroupHistorysecond.Show()

                Case 21 'EXPORT

                    If Secure_Test(12) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim ExportSecond As New Export
                    ExportSecond.Show()

                Case 22 ''Custom Report

                    If Secure_Test(14) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim customreportsecond As New Custom_Report
                    customreportsecond.Show()


                Case 23 ''Letter Report

                    If Secure_Test(11) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim customlettersecond As New Custom_Letter
                    customlettersecond.Show()


                Case 24 ''Registry

                    ' Same pattern as Finance. The Registry is blocked only in security mode when
                    ' levels 70 and 74 both hold zero items and Secure_Test(70) is above 0.
                    If security_mode = -1 Then
                        If security_level(70) = 0 And security_level(74) = 0 Then ' If there are 0 items on each level then block the area.
                            If Secure_Test(70) > 0 Then
                                fl = -1
                                Exit Sub
                            End If
                        End If
                    End If
                    Dim registrysecond As New Registry_Church
                    registrysecond.Show()


                Case 25 ''Dashboard

                    If Secure_Test(68) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim dashboardsecond As New Dashboard
                    dashboardsecond.Show()

                Case 26 ''Smart Phone

                    If Secure_Test(21) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim smartPhoneSecond As New SmartPhone_Main_Menu
                    smartPhoneSecond.Show()

                Case 27 ''Venues

                    ' Same pattern for Venues, using levels 71 and 75 and Secure_Test(71).
                    If security_mode = -1 Then
                        If security_level(71) = 0 And security_level(75) = 0 Then ' If there are 0 items on each level then block the area.
                            If Secure_Test(71) > 0 Then
                                fl = -1
                                Exit Sub
                            End If
                        End If
                    End If
                    Dim venueSecond As New A_Venue_Booking
                    venueSecond.Show()

                Case 28 ''Email Signature Designer
                    ' Reuses the Email Manager permission number, 30.
                    If Secure_Test(30) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim EmailSignatureSecond As New Email_Signature_Designer
                    EmailSignatureSecond.Show()

                Case 29 ''Class / Room Manager

                    If Secure_Test(76) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim classRoomSecond As New Class_Room_Manager
                    classRoomSecond.Show()

                Case 30 ''Assets

                    If Secure_Test(77) > 0 Then
                        fl = -1
                        Exit Sub
                    End If
                    Dim assetSecond As New A_Assets
                    assetSecond.Show()


                Case 32 ''Portrait

                    If Secure_Test(81) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    Dim portraitSecond As New Portrait_Manager

                    portraitSecond.Show()


            End Select
            ' Reached only after a form was shown, or when prg matches no Case. In the no-match
            ' case nothing is shown yet fl stays 0, so the caller would still hide MainMenu.
            MainMenu.Alert_timer.Enabled = False

        Catch ex As Exception
            ' An exception is logged here and sets fl to -1, so that the caller keeps MainMenu
            ' visible.
            fl = -1
            ' The exception is logged and the caller's MainMenu stays visible. Any form already
            ' shown before the exception is not closed here.
            err("Main Menu Launch a New Program", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Menu item numbers match Program_area_change area numbers for items 1–18 and 20–23 only.
    ''' After that they are remapped: 39→24, 41→25, 43→26, 44→27, 48→28, 51→29, 49→30 and 55→32. The
    ''' other items open modal dialogs directly and leave MainMenu visible.
    ''' </summary>
    Public Sub Main_Menu_Activate_Program(prg As Integer)
        ' prg = Sub Program Clicked on

        ' Call the relevant form.

        Dim fl As Integer

        ' Program_area_change catches its own exceptions, so this Catch handles failures in the
        ' dialog paths and in the MainMenu.Hide calls.
        Try

            Select Case prg
                Case 1 'Add File

                    ' Evaluation mode is tested before any setup or permission check. It blocks
                    ' only adding a file; Search stays available.
                    If Evaluation = -1 Then
                        MsgBox("Unable to Add a new family file as this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    ' Checked here as well as in Open_Family_File_For_Edit, so an active setup
                    ' area also blocks adding a file from the menu.
                    If Test_if_Setup_active() = -1 Then Exit Sub

                    Program_area_change(1, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 2 'Search
                    Program_area_change(2, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    ' Search needs this second check because a cancel in the Search dialog is
                    ' reported through cancel_program_entry, not fl.
                    If cancel_program_entry = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 3 'Roll / Weekly
                    Program_area_change(3, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 4 'Finance
                    Program_area_change(4, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 5 'Weekly View
                    Program_area_change(5, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()


                Case 6 'Roster

                    Program_area_change(6, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 7 'CarePlus

                    Program_area_change(7, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()


                Case 8 'Library

                    Program_area_change(8, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 9 ''Letter & Reports


                    Program_area_change(9, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()


                Case 10 ''SMS

                    Program_area_change(10, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()
                Case 11 ''EMAIL MANAGER

                    Program_area_change(11, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 12 ''Group To Group

                    Program_area_change(12, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 13 ''View Saved Report

                    Program_area_change(13, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 14 ''Setup Groups

                    Program_area_change(14, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()


                Case 15 ''Tagging

                    Program_area_change(15, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 16 ''School Year Manager

                    Program_area_change(16, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 17 ''Directory

                    Program_area_change(17, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()


                Case 18 ''Pastoral

                    Program_area_change(18, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                ' Handled here rather than through Program_area_change. It is a modal dialog, so
                ' MainMenu is never hidden for it.
                Case 19 ''Setup Pastoral

                    If Secure_Test(27) > 0 Then Exit Sub

                    If Network_Check_Lock_area(1) = -1 Then ' Check Flag 1 = Roster
                        fl = -1
                        Exit Sub
                    End If

                    If Network_Check_Lock_area(2) = -1 Then ' Check Flag 2 = Members
                        fl = -1
                        Exit Sub
                    End If

                    ' Only a -1 here blocks the dialog, after the permission test and both network
                    ' lock checks have passed.
                    If visitation_lock_Area(3) = -1 Then ' Check Flag 3 = Visit Area
                        Exit Sub
                    End If
                    Pastoral_Visitation_Setup.ShowDialog()


                Case 20 ''Group History

                    Program_area_change(20, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 21 ''Export

                    Program_area_change(21, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 22 ''Custom Report

                    Program_area_change(22, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 23 ''Letter Report

                    Program_area_change(23, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()


                ' Backup runs with pass1 at 0 here. Menu item 46 opens the same dialog with pass1
                ' at -1.
                Case 24 'Backup

                    If Secure_Test(16) > 0 Then
                        Exit Sub
                    End If

                    pass1 = 0
                    Backup.ShowDialog()


                Case 25 'Restore

                    ' The Cloud mode check comes before the permission test, so Cloud users see
                    ' this message even if they lack permission 17.
                    If Cloud_Active = -1 Then
                        MsgBox("Restore mode is not permitted in Cloud Mode." & Carriage_R_D & "If you require to restore the Pastoral Care data files this must be done at the church office so that the master database is updated with the backup file.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    If Secure_Test(17) > 0 Then
                        Exit Sub
                    End If
                    Restore.ShowDialog()


                Case 26 '  Permission

                    If Secure_Test(18) > 0 Then
                        Exit Sub
                    End If
                    Clearance.ShowDialog()


                Case 27 '  Family_Setup


                    If Secure_Test(19) > 0 Then
                        Exit Sub
                    End If
                    If Test_Access_Family_Setup() = -1 Then
                        Exit Sub
                    End If
                    ' pass3 = 1 forces at least one showing. Family_Setup reopens each time it
                    ' closes until the dialog itself sets pass3 to 0.
                    pass3 = 1
                    While pass3 <> 0
                        Family_Setup.ShowDialog()
                    End While

                Case 28 '  Cloud Setup

                    Cloud_Setup.ShowDialog()
                Case 29 '  Roll Weekly Finance Setup

                    ' The setup areas for items 29–32 follow the same order: permission test, area
                    ' lock test, then lock_Area with the area's own number (5, 7, 6, 8). The lock
                    ' is taken last, so a refused test never holds it.
                    If Secure_Test(28) > 0 Then
                        Exit Sub
                    End If
                    If Test_lock_Project_Areas() = -1 Then
                        Exit Sub
                    End If
                    If lock_Area(5) = -1 Then
                        Exit Sub
                    End If
                    Roll_Weekly_Finance_Setup.ShowDialog()


                Case 30 '  Roster Setup

                    If Secure_Test(37) > 0 Then
                        Exit Sub
                    End If
                    If Test_Roster_Project_Areas() = -1 Then
                        Exit Sub
                    End If
                    If lock_Area(7) = -1 Then
                        Exit Sub
                    End If
                    Roster_Setup.ShowDialog()


                Case 31 '  CarePlus Setup

                    If Secure_Test(42) > 0 Then
                        Exit Sub
                    End If
                    If Test_CarePlus_Project_Areas() = -1 Then
                        Exit Sub
                    End If
                    If lock_Area(6) = -1 Then
                        Exit Sub
                    End If
                    CarePlus_Setup.ShowDialog()

                Case 32 '  Library Setup

                    If Secure_Test(43) > 0 Then
                        Exit Sub
                    End If
                    If Test_Library_Project_Areas() = -1 Then
                        Exit Sub
                    End If
                    If lock_Area(8) = -1 Then
                        Exit Sub
                    End If
                    Library_Setup.ShowDialog()

                Case 33 '  Global Setup

                    If Secure_Test(20) > 0 Then
                        Exit Sub
                    End If

                    Global_setup.ShowDialog()

                Case 34 '  Security Setup

                    If Secure_Test(0) > 0 Then
                        Exit Sub
                    End If
                    If Test_Access_Family_Setup() = -1 Then
                        Exit Sub
                    End If

                    Security_setup.ShowDialog()

                Case 35 '  Vision Setup

                    ' PassA is cleared first, so the toolbar can only receive a value written by
                    ' this showing of Vision_setup.
                    PassA = ""

                    If Secure_Test(22) > 0 Then
                        Exit Sub
                    End If

                    Vision_setup.ShowDialog()
                    ' The toolbar label is updated only when the dialog leaves pass1 at -1.
                    If pass1 = -1 Then
                        MainMenu.Toolbar_Vision.Text = "| " & PassA
                    End If

                Case 36 '  Multi user setup

                    MultiUser_Licence.ShowDialog()

                Case 37 '  Network setup

                    ' The USB check comes before the permission test, so it applies regardless of
                    ' permission 23.
                    If USB_Delpoyment_Active = -1 Then
                        MsgBox("Unable to enter the 'NetWork' setup area as this current edition of Pastoral Care is currently on USB stick. Networking is designed to be used when Pastoral Care is installed on work stations attached to a network.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    If Secure_Test(23) > 0 Then
                        Exit Sub
                    End If

                    Networking_Setup.ShowDialog()

                Case 38 '  Network Locks

                    If Secure_Test(33) > 0 Then
                        Exit Sub
                    End If

                    Network_locks.ShowDialog()

                Case 39 '  Registry


                    Program_area_change(24, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 40 ''USB Deployment

                    ' A copy already running from USB cannot create another USB deployment. This
                    ' is tested before the search-window and permission checks.
                    If USB_Delpoyment_Active = -1 Then
                        MsgBox("Unable to enter the USB Deployment area as this edition of Pastoral Care is currently deployed on a USB stick." & vbCr & vbCr & "To create another USB deployment please use an installation of Pastoral Care on a work station.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    ' Dont permit the USB to be run if the search window is not available
                    If Test_Access_Family_Setup() = -1 Then
                        Exit Sub
                    End If


                    If Secure_Test(21) > 0 Then
                        Exit Sub
                    End If

                    USB_Deployment.ShowDialog()

                Case 41 '  Dashboard

                    Program_area_change(25, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 42 '  Registry Setup

                    If Secure_Test(69) > 0 Then
                        Exit Sub
                    End If

                    ' This test signals a lock with True, unlike the other area tests here, which
                    ' return -1.
                    If Test_lock_Registry_Area() = True Then
                        Exit Sub
                    End If
                    If lock_Area(9) = -1 Then
                        Exit Sub
                    End If
                    Registry_setup.ShowDialog()

                Case 43 '  Smart Phone

                    Program_area_change(26, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 44 '  Venues

                    Program_area_change(27, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()


                ' Case order does not matter to Select Case. Items 49, 51, 52 and 53 are matched
                ' by value, not position.
                Case 51 '  Class / Room Manager

                    Program_area_change(29, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 49 '  Assets

                    Program_area_change(30, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If
                    MainMenu.Hide()

                Case 52 '  Class / Room Manager Setup

                    If Secure_Test(79) > 0 Then
                        Exit Sub
                    End If

                    ' Class room setup and asset setup each take their own lock number (11 and 12)
                    ' after the permission test, with no separate area test first.
                    If lock_Area(11) = -1 Then
                        Exit Sub
                    End If

                    Class_Room_Manager_Setup.ShowDialog()

                Case 53 '  Asset Setup

                    If Secure_Test(80) > 0 Then
                        Exit Sub
                    End If

                    If lock_Area(12) = -1 Then
                        Exit Sub
                    End If

                    Assets_setup.ShowDialog()

                Case 45 '  Date Alerts

                    If Secure_Test(73) > 0 Then
                        fl = -1
                        Exit Sub
                    End If

                    ' A new instance is shown modally, so MainMenu stays visible. Setting fl here
                    ' has no effect on that, since this path never reads it.
                    Dim dateAlertsSecond As New Date_Alerts_Configure
                    dateAlertsSecond.ShowDialog()

                Case 46 ''Backup2

                    ' Same Backup dialog as item 24, opened with pass1 at -1 and without the
                    ' Secure_Test(16) check.
                    pass1 = -1
                    Backup.ShowDialog()

                Case 47 '  Venue Setup

                    If Secure_Test(21) > 0 Then Exit Sub ' reuse smartphone as it's a perm to use for now

                    If Test_lock_Venue_Areas() = -1 Then
                        Exit Sub
                    End If


                    ' The lock is taken only after Test_lock_Venue_Areas passes, the same order
                    ' used for the other setup areas.
                    If lock_Area(10) = -1 Then
                        Exit Sub
                    End If

                    Venue_Setup.ShowDialog()

                Case 48 '  Email Signature Designer

                    Program_area_change(28, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()

                Case 55 '  Portrait Manager

                    ' Portrait Manager is area 32 in Program_area_change. No area 31 is used
                    ' there, so none of the remapped menu items points at 31.
                    Program_area_change(32, fl)

                    If fl = -1 Then
                        Exit Sub
                    End If

                    MainMenu.Hide()


            End Select

        Catch ex As Exception
            ' Logged with a different context text from Program_area_change's handler, so the log
            ' shows whether the failure came from the launch checks or from the menu dispatch.
            err("Main Menu Launching a sub program", ex, "", 0)
        End Try

    End Sub

End Module
