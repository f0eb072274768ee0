' Main window of the program. On load it sizes and positions itself, sets up the cloud status
' indicators, and fills the address book filters, groups, visitation requests and email and SMS
' lists from the database. Each time it is activated it restores the window geometry saved when a
' menu program was launched. It then reloads only the areas whose refresh flags are set, clearing
' each flag before the reload. The four menu list boxes share one double-click handler, which
' blocks some choices in cloud mode before calling Main_Menu_Activate_Program. On closing it
' packages portraits and saves a changed message board, and End_Program can cancel the close.
Imports System.Data.Odbc
Imports System.IO
Imports System.Threading.Thread
Imports Custom_Report
Imports AForge.Controls
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports GrapeCity.ActiveReports

Partial Public Class MainMenu
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Holds a TX Text Control proofing user dictionary, created together with the form.
  ''' </summary>
  Private User_Dictionary = New TXTextControl.Proofing.UserDictionary

  Private Sub MainMenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    Try

      ' The geometry restored in this block is the one the menu double-click handler stored just
      ' before it launched a program, so the window returns to where it was when the user left it.
      If Returning_back_to_main_menu = True Then

        Dashboard_loading = 0
        ' Flags are cleared by assigning 0, which VB treats as False, before the work they trigger
        ' runs, so each request is handled once per activation.
        Returning_back_to_main_menu = 0

        ' standard screen positioning.
        Me.Width = Win_width
        Me.Height = win_height
        Me.Top = win_top
        Me.Left = win_left
        Me.WindowState = win_State

        ' After a portrait change, blank_active is reset to 0 and then passed to
        ' load_address_main_menu. The next check then sees whatever value that call leaves in it.
        If Portrait_added_deleted = True Then
          blank_active = 0
          Portrait_added_deleted = 0
          load_address_main_menu(Address_Book, address1, family_portrait, Portrait_background, blank_active)
        End If
        If blank_active = True AndAlso blank_positioning_for_main_menu_change = True Then
          blank_positioning_for_main_menu_change = 0
          Address_book_Blank_Photos(family_portrait, Portrait_background)
        End If

      End If

      ' Each refresh flag below follows the same pattern: if the flag is set, clear it and then
      ' reload that one area, so untouched areas are not re-queried on every activation.
      If address_book_refresh = True Then
        address_book_refresh = 0
        load_address_book()
      End If
      If email_list_refresh = True Then
        email_list_refresh = 0
        load_email_lists()
      End If
      If Sms_list_refresh = True Then
        Sms_list_refresh = 0
        load_Sms_lists()
      End If
      If visitation_refresh = True Then
        visitation_refresh = 0
        load_Visitation_list()
      End If
      If disable_enable_portrait_refresh = True Then
        disable_enable_portrait_refresh = 0
        ' Disable_portrait_display is compared with -1, VB's True. Hiding the portrait widens the
        ' address box from 434 to 654 pixels, taking the 220 pixels the portrait used.
        If Disable_portrait_display = -1 Then
          family_portrait.Visible = False
          address1.Width = 654
        Else
          family_portrait.Visible = True
          address1.Width = 434
        End If
      End If
      If loaded = True And allow_alert_message = False Then
        ' The alert total is the number of .Qsm files waiting in the SMS send folder plus the
        ' number of .Qml files in the email send folder. For example, 2 plus 3 gives 5.
        Sms_Email_Alerts_Active_Total = CountFiles(Sms_To_Send_Path, "*.Qsm")
        Sms_Email_Alerts_Active_Total = Sms_Email_Alerts_Active_Total + CountFiles(Email_To_Send_Path, "*.Qml")
        Activate_Alerts_Display()
      End If

      If Refresh_Groups = True Then
        ' last_selection is forced to -2 before the selected group's people are reloaded. If no
        ' group is selected (index -1), nothing is reloaded.
        Refresh_Groups = 0 : last_selection = -2
        If Group_Choice.SelectedIndex > -1 Then
          Dim Group_id As Integer
          Group_id = ComboItemD(Group_Choice, -1)
          load_group_people(Group_Total, address2, Group_id, Group_people, Group_List, btn_group_edit, last_selection)
        End If
      End If

      Cload_Item_awaiting()

      ' when activating the main menu reset any scan portrait cloud file in case the user decides to scan a document.
      Reset_Cloud_current_File()

    Catch ex As Exception
      err("Main Menu activate", ex, "", 0)
    End Try
  End Sub

  Public Sub Cload_Item_awaiting()
    ' Only runs in cloud mode. It adds two counts of files in the guest session folder and shows
    ' the total in Cloud_items_sync, or "0" when the total is not positive.
    If Cloud_Active = True Then
      Dim synced_files As Integer
      synced_files = Find_Cloud_Syn_file_Count(Drop_Box_Guest_Session_Folder, "*.*")
      synced_files = synced_files + Find_Cloud_Syn_file_Count_Extra_Files(Drop_Box_Guest_Session_Folder, "*.*")
      Dim one_syn_file_remove As Integer
      If one_syn_file_remove = True Then
        synced_files += 1
      End If
      Dim do_family As Integer
      Dim do_group As Integer

      If synced_files > 0 Then
        Cloud_items_sync.Text = synced_files - do_family - do_group
      Else
        Cloud_items_sync.Text = "0"

      End If
    End If
  End Sub

  Private Sub MainMenu_AutoSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.AutoSizeChanged
  End Sub

  Private Sub MainMenu_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
  End Sub

  Private Sub MainMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Disposes the form once it has closed.
    Me.Dispose()
  End Sub

  Private Sub MainMenu_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    If Developer_Edition = 0 Then
      ' On Error Resume Next makes every statement that follows continue after an error, so one
      ' failing packaging or save step does not stop the rest of the shutdown sequence.
      On Error Resume Next ' make sure program closes normally
    End If

    Package_Up_Class_Portraits()
    Package_Up_Asset_Portraits()

    ' Package up updates
    Update_Class_Id_Number()

    If Message_Board_Change = True Then
      Dim sDbLocation As String
      sDbLocation = Global_Path + "Message_board.Glb"
      ' Any existing message board file is deleted first, then the rich text editor content is
      ' saved to the same path in RTF format.
      If System.IO.File.Exists(sDbLocation) Then
        IO.File.Delete(sDbLocation)
      End If
      Me.TextControl.Save(sDbLocation, TXTextControl.StreamType.RichTextFormat)
      Cloud_Main_Menu_Note_Change_Update()
      If Cloud_Active = True Then
        ' delete old setting file
        Dim sDbLocation_delete As String
        ' In cloud mode the copy in the guest session folder is removed before the note is zipped
        ' up again.
        sDbLocation_delete = Drop_Box_Guest_Session_Folder + "Message_board.Glb"
        If System.IO.File.Exists(sDbLocation_delete) Then
          IO.File.Delete(sDbLocation_delete)
        End If
        Zip_Up_Main_Menu_Note()
      End If

    End If

    ' Form.ActiveForm can be Nothing when no form of the application is active, hence the IsNot
    ' Nothing test before reading its name.
    Dim currentForm As Form = Form.ActiveForm

    If done_save_on_exit = False Then
      ' Change_DB_Dont_Backup_Data is set only when the save on exit has not been done and this
      ' main menu is the active form.
      If currentForm IsNot Nothing AndAlso currentForm.Name = "MainMenu" Then
        Change_DB_Dont_Backup_Data = True
      End If
    End If

    ' End_Program returning True keeps the window open by cancelling the close event.
    If End_Program() = True Then
      e.Cancel = True
    End If
  End Sub

  Private Sub MainMenu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    LoadHelpKey(e, Me.Tag)
  End Sub

  Private Sub MainMenu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    ' Character code 26, produced by Ctrl+Z, opens the help dialog modally.
    If Asc(e.KeyChar) = 26 Then Help_Display.ShowDialog()

  End Sub

  Private Sub MainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Dim alert_set As String

    ' The splash screen is pushed on top only on the first load; any error from that step is
    ' ignored.
    If loaded = False Then
      Try
        Splash.TopMost = True
        Application.DoEvents()
      Catch ex As Exception
      End Try
    End If

    Try
      If Cloud_Active = True Then
        ' The cloud database indicator appears only when the data is neither out of sync nor
        ' waiting to sync after going offline. The timer and sync-now control are enabled in cloud
        ' mode either way.
        If Dont_Save_Cloud_Data_DB_Out_OF_Sync = False And Need_to_Sync_because_Gone_off_line = False Then
          Cloud_DB.Visible = True
        End If

        Cloud_Syn_Now.Visible = True
        Status_Label.Visible = True
        Church_Status.Visible = True
        syn_label.Visible = True
        Cloud_items_sync.Visible = True
        Cloud_Timer.Enabled = True
        ' if database is out of sync then hide the cloud status indicators.
        If Dont_Save_Cloud_Data_DB_Out_OF_Sync = True Or Need_to_Sync_because_Gone_off_line = True Then
          Status_Label.Visible = False
          Church_Status.Visible = False
          syn_label.Visible = False
          Cloud_items_sync.Visible = False
        End If

      End If

      Prepare_Tab(Program_Selection, True)
      ' Moves the tab control up 20 pixels after Prepare_Tab has run.
      Program_Selection.Top = Program_Selection.Top - 20

      Church_Tab.BackColor = Color.FromName(Current_Active_Tab_colour)

      Change_To_Arial_10_Font(visitation_list)

      Spelling_Setup_Main_menu(True)

      ' loading stays True for the whole setup and is reset on both the normal path and the error
      ' path.
      loading = True
      last_selection = True
      Group_Total.Text = ""

      LoadHelp(Me)

      ' The base size is 1024 by 729. Windows_ReScale 1 makes it 1029 by 734, and 2 makes it 1034
      ' by 739; other values leave the base size.
      Me.Width = 1024
      Me.Height = 729

      If Windows_ReScale = 1 Then
        Me.Width = Me.Width + 5
        Me.Height = Me.Height + 5
      End If
      If Windows_ReScale = 2 Then
        Me.Width = Me.Width + 10
        Me.Height = Me.Height + 10
      End If

      ' Set screen to middle of screen.
      startup_window_positioning()

      load_main_menu()

      load_address_book_setups()

      load_Visitation_list()

      load_email_lists()

      load_Sms_lists()

      ' Runs the background timer's tick handler once directly, with Dummy as the event arguments,
      ' so its work happens at startup without waiting for the first tick.
      Background_timer_Tick(sender, Dummy)

      Toolbar_Vision.Text = "| " & vision

      If Len(Trim(Active_Username)) = 0 Then
        Toolbar_Logedin.Text = ""
      Else
        Toolbar_Logedin.Text = "| Logged In : " & Active_Username
      End If

      Setup_Caption(Me)

      OpenGSE("tbl_Startup")
      ' A stored Message_Board value of 1 ticks the startup checkbox and sets open_message_board.
      If CInt(ViewGSV("Message_Board", 0)) = 1 Then
        Message_on_startup.Checked = True
        open_message_board = True
      End If

      setup_menu_shading()

      If Disable_portrait_display = True Then
        family_portrait.Visible = False
        address1.Width = 654
      End If

      loading = False

    Catch ex As Exception

      alert_set = "Pastoral Care was unable to successfully startup in the Load event of the Main Menu."

      err("Main Menu Load Event", ex, alert_set, 0)

      loading = False

    End Try

  End Sub

  Public Sub setup_menu_shading()
    ' Each background panel is given the size of its list box and is placed 5 pixels right and 5
    ' pixels down from it. For example, a list at (100, 50) gets its background at (105, 55).
    menu0_background.Height = menu_List0.Height
    menu0_background.Width = menu_List0.Width
    menu0_background.Left = menu_List0.Left + 5
    menu0_background.Top = menu_List0.Top + 5

    DB_Listbox_background.Height = DB_Listbox.Height
    DB_Listbox_background.Width = DB_Listbox.Width
    DB_Listbox_background.Left = DB_Listbox.Left + 5
    DB_Listbox_background.Top = DB_Listbox.Top + 5

    menu1_background.Height = menu_List1.Height
    menu1_background.Width = menu_List1.Width
    menu1_background.Left = menu_List1.Left + 5
    menu1_background.Top = menu_List1.Top + 5

    menu2_background.Height = menu_List2.Height
    menu2_background.Width = menu_List2.Width
    menu2_background.Left = menu_List2.Left + 5
    menu2_background.Top = menu_List2.Top + 5

    menu3_background.Height = menu_List3.Height
    menu3_background.Width = menu_List3.Width
    menu3_background.Left = menu_List3.Left + 5
    menu3_background.Top = menu_List3.Top + 5


  End Sub

  Public Sub load_Visitation_list()
    Dim Family_name As String

    Dim Family As String
    Dim Member_Name As String
    Dim key As Integer
    Dim XX As Integer
    Dim Member_Full_Name As String

    Dim surname_key As Integer
    Dim rowCount As Integer
    Dim selectRow As Object

    Dim Pre_Note As String

    Try

      visitation_loading = True
      ' The grid is cleared before the suppression test, so a suppressed area shows an empty grid,
      ' and visitational_enabled then disables the controls.
      visitation_list.Rows.Clear()
      If Secure_Test_Suppress(48) > 0 Then GoTo 110

      OpenSV("qry_Visitation_Request_load")
      ' MaxRowSV of -1 means the request query returned no rows. The loop below then runs zero
      ' times.
      If MaxRowSV = -1 Then
        visitation_list.Enabled = False
        Label11.Enabled = False
        Pre_Visit_Note.Enabled = False
        Btn_visit_note_save.Enabled = False
        Btn_Delete.Enabled = False
        Btn_complete.Enabled = False
      End If

      ' The second result set holds the address book rows, including deceased people. LRow2
      ' filters it per request by surname_id.
      OpenSV2("qry_Pastoral_address_book_include_decease")

      Family_name = ""
      Member_Name = ""

      For XX = 0 To MaxRowSV
        surname_key = ViewSV("surname_id", XX)
        Pre_Note = ViewSV("pre_notes", XX)
        Family = ViewSV("surname", XX)
        Family = Family & " " & ViewSV("name", XX)
        key = ViewSV("dummy_key", XX)
        ' The fourth column shows "Yes" when the request has a pre-visit note and is blank
        ' otherwise. The note text itself goes in the fifth column.
        If Len(Pre_Note) > 0 Then
          Member_Full_Name = "Yes"
        Else
          Member_Full_Name = ""
        End If
        rowCount = 0
        Family_name = ""
        Member_Name = ""
        ' The family label takes the surname from the first matching row, whether or not that
        ' person is deceased. Only people who are not deceased add their first initial, joined
        ' with " & ". For example, living John and Mary Smith give "Smith J & M".
        For Each selectRow In LRow2("surname_id =" & surname_key)
          If rowCount = 0 Then
            Family_name = Mrow(selectRow, "surname")
            If Mrow(selectRow, "decease") = 0 Then Member_Name = Left1(Mrow(selectRow, "name"), 1)
            ' Setting rowCount to True (-1) makes it nonzero, so every later row takes the Else
            ' branch.
            rowCount = True
          Else
            If Mrow(selectRow, "decease") = 0 Then
              If Len(Member_Name) > 0 Then
                Member_Name = Member_Name & " & " & Left1(Mrow(selectRow, "name"), 1)
              Else
                Member_Name = Left1(Mrow(selectRow, "name"), 1)
              End If
            End If
          End If
        Next

        ' The columns are request date, requester surname and name, family label, note flag, note
        ' text, request key and surname id.
        visitation_list.Rows.Add(Date_Short_Time(ViewSV("request_date", XX)), Family, Family_name & " " & Member_Name, Member_Full_Name, Pre_Note, key, surname_key)
      Next
110:
      visitational_enabled()

      visitation_loading = 0

    Catch ex As Exception
      err("Main Menu visitation", ex, "", 0)
    End Try
  End Sub

  Public Sub visitational_enabled()
    ' An empty grid disables every visitation control. The grid and the other controls are
    ' re-enabled only when the grid itself is currently disabled.
    If visitation_list.Rows.Count = 0 Then
      visitation_list.Enabled = False
      Pre_Visit_Note.Enabled = False
      Label11.Enabled = False
      Btn_visit_note_save.Enabled = False
      Btn_Delete.Enabled = False
      Btn_complete.Enabled = False
    Else
      If visitation_list.Enabled = False Then
        visitation_list.Enabled = True
        Pre_Visit_Note.Enabled = True
        Label11.Enabled = True
        Btn_visit_note_save.Enabled = True
        Btn_Delete.Enabled = True
        Btn_complete.Enabled = True
      End If
    End If
  End Sub

  Public Sub load_email_lists()
    Dim temp_description As String
    Try

      ' When Secure_Test_Suppress returns a positive value for this area, the list is not cleared
      ' or reloaded. The panel state then follows whatever items the list already holds.
      If Secure_Test_Suppress(52) > 0 Then GoTo 120
      Email_List_Name.Items.Clear()

      ' list_type 1 selects email lists. Each list name is added together with its list_id through
      ' ListBuild.
      OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;")

      For XX = 0 To MaxRowSV
        ListBuild(Email_List_Name, ViewSV("list_name", XX), ViewSV("list_id", XX))
      Next

120:

      If Email_List_Name.Items.Count = 0 Then
        email_panel.Enabled = False
      Else
        email_panel.Enabled = True
      End If

    Catch ex As Exception

      temp_description = ""

      err("Main Menu Email Lists load", ex, temp_description, 0)
    End Try
  End Sub

  Public Sub load_Sms_lists()
    Dim temp_description As String
    Try

      If Secure_Test_Suppress(46) > 0 Then GoTo 130
      Sms_List_Name.Items.Clear()

      ' list_type 2 selects SMS lists. Otherwise this works like load_email_lists, including the
      ' skip path.
      OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;")

      For XX = 0 To MaxRowSV
        ListBuild(Sms_List_Name, ViewSV("list_name", XX), ViewSV("list_id", XX))
      Next

130:

      If Sms_List_Name.Items.Count = 0 Then
        sms_panel.Enabled = False
      Else
        sms_panel.Enabled = True
      End If
    Catch ex As Exception
      temp_description = ""
      err("Main Menu SMS Lists load", ex, temp_description, 0)
    End Try
  End Sub

  Public Sub load_address_book_setups()

    If Developer_Edition = 0 Then
      On Error Resume Next ' make sure program closes normally
    End If


    ' If the marker file exists in the local settings folder, full names are shown and the column
    ' is widened to 213.
    If System.IO.File.Exists(local_setting_path & "\Address_Book_full.dat") Then

      Address_Book.ColumnWidth = 213
      Display_Full_Name.Checked = True

    End If


    Address_book_Filter1.Items.Add("All Families")
    Address_book_Filter1.Items.Add("Active Families")
    Address_book_Filter1.Items.Add("Privacy Request by Family")
    Address_book_Filter1.Items.Add("Active & Privacy Requested")
    Address_book_Filter1.Items.Add("Active & Prospect & Privacy")
    Address_book_Filter1.Items.Add("Prospect Families")
    Address_book_Filter1.Items.Add("Archive Families")

    ' There are seven filters, and an eighth ("Everyone") only when Main_menu_decease_archive is
    ' set.
    If Main_menu_decease_archive = True Then Address_book_Filter1.Items.Add("Everyone")

    ' A saved position past the last filter falls back to the first one. For example, position 7
    ' with only seven items (0 to 6) selects index 0.
    If Address_Book_Position > Address_book_Filter1.Items.Count - 1 Then
      Address_book_Filter1.SelectedIndex = 0
    Else
      Address_book_Filter1.SelectedIndex = Address_Book_Position
    End If

    If Secure_Test_Suppress(55) > 0 Then GoTo 140

    Build_Group_ComboBox(Group_Choice)

    ' The saved group position is used only if it exists in the rebuilt combo box. Otherwise the
    ' first group is selected, and nothing is selected if there are no groups.
    If Group_Choice.Items.Count > Address_Book_Group_Position Then
      Group_Choice.SelectedIndex = Address_Book_Group_Position
    Else
      If Group_Choice.Items.Count > 0 Then
        Group_Choice.SelectedIndex = 0
      End If
    End If

140:

    ' The group panel is enabled only when at least one group is listed, including when the group
    ' load was skipped.
    If Group_Choice.Items.Count = 0 Then
      group_panel.Enabled = False
    Else
      group_panel.Enabled = True
    End If

  End Sub

  Public Sub load_main_menu()

    Setup_Main_Menu()

  End Sub

  Private Sub startup_window_positioning()

    On Error Resume Next


    Dim theWidth As Integer = Screen.PrimaryScreen.Bounds.Width
    Dim theHeight As Integer = Screen.PrimaryScreen.Bounds.Height

    ' Repositioning happens only on a 768-pixel-high primary screen: the form goes to the top
    ' edge, centred horizontally. On a 1366-wide screen a 1024-wide form gets Left = 171; a
    ' 1029-wide form gives 168.5, which VB rounds to even, giving 168.
    If theHeight = 768 Then
      ' Set screen to middle of screen.
      Me.StartPosition = FormStartPosition.Manual
      Me.Left = (theWidth - Me.Width) / 2
      Me.Top = 0
    End If


  End Sub

  Private Sub ToolStripButton_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Exit.Click
    Me.Close()
  End Sub

  Sub New()

    ' Main() runs before any controls are created.
    Main()


    ' When rescaling is active, automatic form scaling is turned off. SetResolution is applied
    ' only after InitializeComponent, once the controls exist.
    If Windows_ReScale > 0 Then Me.AutoScaleMode = AutoScaleMode.None
    InitializeComponent()

    ' The button bar is attached to the text control here because both are created in
    ' InitializeComponent.
    TextControl.ButtonBar = ButtonBar1

    If Windows_ReScale > 0 Then
      SetResolution(Me)
    End If
  End Sub


  Private Sub menu_List0_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles menu_List0.DockChanged
  End Sub

  ''' <summary>
  ''' One handler serves all four menu list boxes. The selected item's Value1 is the menu code
  ''' passed to Main_Menu_Activate_Program.
  ''' </summary>
  Private Sub menu_List0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles menu_List0.DoubleClick, menu_List1.DoubleClick, menu_List2.DoubleClick, menu_List3.DoubleClick
    Try

      Dim Master_selection As ListBox
      Dim ItemX As Common_ListItem.ItemData
      Dim selection As Integer
      Dim group_id As Integer

      Master_selection = CType(sender, System.Windows.Forms.ListBox)

      If Master_selection.SelectedItem Is Nothing Then Exit Sub

      ItemX = CType(Master_selection.SelectedItem, Common_ListItem.ItemData)
      selection = ItemX.Value1

      ' Code 26 is refused in cloud mode from any of the lists.
      If Cloud_Active = True AndAlso selection = 26 Then
        MsgBox("File Clearance can be only done at the church office." & Carriage_R_D & "As a security measure major removal of data areas is not permitted by a Cloud Guest user.", vbInformation, Pc) : Exit Sub
      End If

      ' In cloud mode, setup list codes 33, 34, 37 and 38 get their own refusal messages. Codes 32
      ' and 47 are allowed, as are the codes in the OrElse list. Any other code is refused with
      ' the general setup message.
      If "menu_List3" = Master_selection.Name Then
        Try
          If Cloud_Active = True Then
            If selection = 33 Then ' Global Setup area cannot be changed in cloud
              MsgBox("While in Cloud Mode the Global Setup area cannot be changed as this affects all databases managed at the Church Office." & Carriage_R_D & "Changes to this area must be done at the Church Office." & Carriage_R_D & "This lock down is a deliberate security measure.", vbInformation, Pc) : Exit Sub
            End If

            If selection = 34 Then ' security setup area cannot be changed in cloud
              MsgBox("While in Cloud Mode the Security Setup area cannot be changed." & Carriage_R_D & "Changes to this area must be done at the Church Office." & Carriage_R_D & "This lock down is a deliberate security measure in protecting the church data.", vbInformation, Pc) : Exit Sub
            End If

            If selection = 37 Then
              MsgBox("Network can only be setup when not in Cloud Mode." & Carriage_R_D & "It is usual that the computers at the church office use this option to network them all together so that they access a common Pastoral Care Database.", vbInformation, Pc) : Exit Sub
            End If
            If selection = 38 Then
              MsgBox("Unlocking Network files is done when in Network mode, currently the program is in Cloud Mode.", vbInformation, Pc) : Exit Sub
            End If

            Select Case selection
              Case Is = 32, 47 ' these are the resource tools options and need to allow
              Case Else
                If selection = 35 _
                             OrElse selection = 36 _
                             OrElse selection = 27 _
                             OrElse selection = 42 _
                             OrElse selection = 31 _
                             OrElse selection = 29 _
                             OrElse selection = 19 _
                             OrElse selection = 30 _
                             OrElse selection = 28 _
                             OrElse selection = 52 _
                             OrElse selection = 53 Then
                Else
                  MsgBox("While in Cloud Mode no new Setup data can be entered into Pastoral Care." & Carriage_R_D & "This must be done at the church office", vbInformation, Pc) : Exit Sub

                End If
            End Select

          End If
        Catch ex As Exception

        End Try
      End If

      ' The current geometry is stored before the program is launched so that MainMenu_Activated
      ' can restore it on return.
      Win_width = Me.Width
      win_height = Me.Height
      win_top = Me.Top
      win_left = Me.Left
      win_State = Me.WindowState

      Main_Menu_Activate_Program(selection)

      ' After code 27 returns, the group list is rebuilt for the selected group with loading held
      ' True during the reload.
      If selection = 27 Then
        group_id = ComboItemD(Group_Choice, -1)
        loading = True
        load_Group_list(Group_List, Group_people, group_id, btn_group_edit, address2, last_selection)
        loading = False
      End If

    Catch ex As Exception
      err("Main Menu menu0 activate", ex, "", 0)
    End Try
  End Sub

End Class
