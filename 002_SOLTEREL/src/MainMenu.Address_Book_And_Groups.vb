' Drives the main menu's address book, groups and message-board tabs, plus the first-time startup
' sequence run when the form is shown. load_address_book picks a SQL query from the filter combo
' and walks the returned rows, merging each family's lead member with the next row that shares its
' Surname_id into one list entry. Selection changes in the address book and group lists feed the
' address panes and call fix_group_buttons to enable the matching buttons. Shared flags such as
' loaded and loading gate event handlers while controls are filled programmatically. Small marker
' files under local_setting_path and Church_Path record which one-time dialogs and settings are
' already in place.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports TXTextControl
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Html
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Word
Imports GrapeCity.ActiveReports.Export.Xml
Imports GrapeCity.ActiveReports.Export.Excel
Imports System.Windows.Forms.DataVisualization.Charting
Imports AForge.Video.DirectShow
Imports AForge.Video
Imports System.ServiceProcess
Imports AForge.Controls
Imports Microsoft.VisualBasic.CallType

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Address_Book with one entry per family, or per unpaired person, and sets File_count.
    ''' When Main_menu_decease_archive is -1, each query except filter 7 also drops rows flagged
    ''' Decease, Archive or Prospect. Only filter indices 0 to 7 set a query. Errors are passed to
    ''' err rather than raised.
    ''' </summary>
    Sub load_address_book()
        'On Error Resume Next
        Try
            ' block is 1 while a lead member (position1 = 1) is held in surn/pre, waiting to see
            ' whether the next row is a partner with the same Surname_id.
            Dim block As Integer
            Dim surn As String
            Dim pre As Integer
            Dim controlString, List_display As String
            ' initial_active is set to -1 only when the held lead and the current row were merged,
            ' so the current row is not added again on its own. It is reset to 0 at the end of
            ' every pass.
            Dim initial_active As Integer
            Dim select_expression As String = ""
            List_display = ""
            surn = ""
            address1.Text = ""
            Address_Book.Items.Clear()

            ' Filters 1 to 6 select by the [condition] column: 0, 1, 0 or 1, 0 to 2, 2, or 3.
            ' Filters 0 and 7 use the query that includes deceased records, and filter 7 never
            ' applies the exclusion flags.
            Select Case Address_book_Filter1.SelectedIndex
                Case 0

                    If Main_menu_decease_archive = -1 Then
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book_include_decease] where [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                    Else
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                    End If
                Case 1
                    If Main_menu_decease_archive = -1 Then
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                    Else
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0;"
                    End If

                Case 2
                    If Main_menu_decease_archive = -1 Then
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                    Else
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1;"
                    End If
                Case 3
                    If Main_menu_decease_archive = -1 Then
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0) and [Decease]=0 and [Archive]=0  and [Prospect]=0;"
                    Else
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0);"
                    End If

                Case 4
                    If Main_menu_decease_archive = -1 Then
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0 or [condition] = 2) and [Decease]=0 and [Archive]=0  and [Prospect]=0;"
                    Else
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0 or [condition] = 2);"
                    End If
                Case 5
                    If Main_menu_decease_archive = -1 Then
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                    Else
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2;"
                    End If
                Case 6
                    If Main_menu_decease_archive = -1 Then
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3 and [Decease]=0 and [Archive]=0 and [Prospect]=0;"
                    Else
                        select_expression = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3;"
                    End If

                Case 7
                    select_expression = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"



            End Select
            ' OpenSV loads the rows that ViewSV/ViewSVL read by column name and row index, from 0
            ' up to MaxRowSV. The pairing below relies on a family's lead row being followed
            ' directly by its partner.
            OpenSV(select_expression)
            block = 0
            ' Example with rows Smith John (lead, id 5), Smith Mary (id 5), Jones Ann (lead, id
            ' 7), Brown Bob (id 9). The loop adds "Smith John & Mary" (5), then "Jones Ann" (7)
            ' when Bob's id differs, then "Brown Bob" (9) on its own.
            For s = 0 To MaxRowSV
                ' Resolves the lead held from the previous row. A new lead or a different
                ' Surname_id flushes it alone. Otherwise the current row's name is appended with "
                ' & " under the lead's id.
                If block = 1 Then
                    initial_active = -1
                    ' Sets initial_active back to 0 so the non-matching current row is still
                    ' listed on its own further down.
                    If ViewSV("position1", s) = 1 Or pre <> ViewSV("surname_id", s) Then     'if position is equal to 1 
                        Address_Book.Items.Add(New Common_ListItem.ItemData(surn, pre))   'add the surname to the address_book
                        initial_active = 0
                        block = 0
                    Else
                        If Display_Initial.Checked = True Then
                            Address_Book.Items.Add(New Common_ListItem.ItemData(surn & " & " & ViewSVL("Name", s), pre)) 'add the dually name to the address_book
                        Else
                            Address_Book.Items.Add(New Common_ListItem.ItemData(surn & " & " & ViewSV("Name", s), pre))
                        End If
                        block = 0
                    End If
                End If
                ' A lead row is only stored, not added. It is emitted on the next pass, or after
                ' the loop if it is the last row.
                If ViewSV("position1", s) = 1 Then            'find the first family member in the row which shows the primary surname 
                    If Display_Initial.Checked = True Then
                        ' With Display_Initial checked, the name comes from ViewSVL instead of
                        ' ViewSV, in both the held label and the merged label.
                        surn = ViewSV("Surname", s) & " " & ViewSVL("Name", s) 'if the flag is set then the initial is Addressed to the filename in the address_book 
                        controlString = ViewSV("Surname", s)
                        List_display = ViewSVL("Name", s)
                    Else
                        surn = ViewSV("Surname", s) & " " & ViewSV("Name", s)  'put this to the surname string
                        controlString = ViewSV("Surname", s)
                        List_display = ViewSV("Name", s)
                    End If
                    ' pre keeps the lead's Surname_id, both for comparing the following row and as
                    ' the item data of the family entry.
                    pre = ViewSV("Surname_id", s)                  'record the position in the table of the first name
                    block = 1
                Else
                    ' A non-lead row is listed alone unless it was just merged into the previous
                    ' lead's entry.
                    If initial_active = 0 Then
                        If Display_Initial.Checked = True Then
                            Address_Book.Items.Add(New Common_ListItem.ItemData(ViewSV("Surname", s) & " " & ViewSVL("Name", s), ViewSV("Surname_id", s))) 'add only the surname to the address_book windows
                        Else
                            Address_Book.Items.Add(New Common_ListItem.ItemData(ViewSV("Surname", s) & " " & ViewSV("Name", s), ViewSV("Surname_id", s))) 'add only the surname to the address_book windows
                        End If
                    End If
                End If
                initial_active = 0

            Next

            ' Flushes a lead left pending when it was the final row, since no later pass would add
            ' it.
            If block = 1 Then  'is there a surname left in the temporary file to update to the visible_z address_book
                Address_Book.Items.Add(New Common_ListItem.ItemData(surn, pre)) 'final add if required to file
            End If
            ' When the unfiltered view returns no families, the Loaded.dat marker in Church_Path
            ' is removed.
            If Address_book_Filter1.SelectedIndex = 0 Then
                If Address_Book.Items.Count = 0 Then
                    If File.Exists(Church_Path & "Loaded.dat") Then
                        File.Delete(Church_Path & "Loaded.dat")
                    Else
                    End If
                End If
            End If
            ' Str puts a leading space before positive numbers, so the label shows two spaces
            ' after "=". Setting SelectedIndex to 0 raises Address_Book_SelectedIndexChanged,
            ' which loads the first family into address1.
            If Address_Book.Items.Count > 0 Then    'if there are records loaded the display the total number in the file_count
                File_count.Text = "Family File Total = " + Str(Address_Book.Items.Count)
                Address_Book.SelectedIndex = 0
            Else
                File_count.Text = ""
            End If
        Catch ex As Exception
            err("Loading Address Book", ex, "", 0)
        End Try
    End Sub



    Private Sub Address_Book_DoubleClick(sender As Object, e As EventArgs) Handles Address_Book.DoubleClick
        ' Double-click routes to the same action as the open button, so both paths behave the
        ' same.
        btn_address_open.PerformClick()
    End Sub
    Private Sub Background_timer_Tick(sender As Object, e As EventArgs) Handles Background_timer.Tick
        ' Refreshes the toolbar clock on each timer tick, using a short weekday, day, short month,
        ' year and a 12-hour time.
        Toolbar_date.Text = Trim(Strings.Format(Now(), "ddd, dd MMM yyyy h:mm tt"))

    End Sub


    Sub Church_Online_Status()
        'this procedures checks the church office is online  and displays that on the menu

        Try

            ' Only runs when cloud mode is on. Otherwise Church_Status keeps its current text.
            If Cloud_Active = -1 Then
                If File.Exists(Drop_Box_folder & "Church_Online.dat") Then

                    ' The first line of Church_Online.dat holds an OLE Automation date number. Val
                    ' yields 0 for unreadable text, which always counts as off-line.
                    Dim Input1 As New StreamReader(Drop_Box_folder & "Church_Online.dat")

                    Dim local_time_code, host_time_code As Double

                    host_time_code = Val(Input1.ReadLine)
                    local_time_code = Date.Now.ToUniversalTime.ToOADate
                    Input1.Close()
                    Input1.Dispose()
                    ' The office counts as on-line only while its stamp is at or after the current
                    ' UTC time. For example, a stamp of 45000.5 against now 45000.6 shows
                    ' Off-Line.
                    If host_time_code < local_time_code Then 'church office close
                        Church_Status.Text = "Off-Line"
                        ' Show_Cloud_time = -1 requests a single diagnostic box with both stamps.
                        ' Cloud_Timer is stopped while the modal box is open and restarted
                        ' afterwards, and the flag is cleared so the box is not repeated.
                        If Show_Cloud_time = -1 Then
                            Cloud_Timer.Enabled = False
                            Dim ts1, ts2 As DateTime

                            ts1 = DateTime.FromOADate(host_time_code)
                            ts2 = DateTime.FromOADate(local_time_code)

                            MsgBox("OFF line Currently" & Carriage_R_D &
                                   "Host Time Code = " & host_time_code & "  " & "(" & ts1 & ")" & Carriage_R_D &
                                   "Local Time Code = " & local_time_code & "  " & "(" & ts2 & ")", MsgBoxStyle.Information,
                                   Pc)
                            Show_Cloud_time = 0
                            Cloud_Timer.Enabled = True
                        End If
                    Else 'church office is online
                        Church_Status.Text = "On-Line"
                        If Show_Cloud_time = -1 Then
                            Cloud_Timer.Enabled = False
                            Dim ts1, ts2 As DateTime
                            ts1 = DateTime.FromOADate(host_time_code)
                            ts2 = DateTime.FromOADate(local_time_code)

                            MsgBox("On line Currently" & Carriage_R_D & "Host Time Code = " & host_time_code & "  " & "(" & ts1 & ")" & Carriage_R_D &
                                   "Local Time Code = " & local_time_code & "  " & "(" & ts2 & ")", MsgBoxStyle.Information, Pc)
                            Show_Cloud_time = 0
                            Cloud_Timer.Enabled = True
                        End If
                    End If
                Else
                    ' A missing stamp file is treated as off-line, with the same one-shot notice
                    ' when requested.
                    Church_Status.Text = "Off-Line"
                    If Show_Cloud_time = -1 Then
                        Cloud_Timer.Enabled = False
                        MsgBox("Currently there is no time stamp file available from the church office", MsgBoxStyle.Information, Pc)
                        Show_Cloud_time = 0
                        Cloud_Timer.Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any read or parse failure leaves the status Off-Line rather than reporting an error.
            Church_Status.Text = "Off-Line"
        End Try
    End Sub


    Private Sub Group_Choice_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Group_Choice.KeyPress
        'surpresses any keyboard input on this control
        e.Handled = True
    End Sub

    Private Sub Group_Choice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Choice.SelectedIndexChanged
        Dim group_id As Integer

        ' Outside the developer edition, errors in this handler are ignored and execution
        ' continues with the next statement.
        If Developer_Edition = 0 Then On Error Resume Next

        ' A "Security Restriction" entry cannot be opened. Resetting to index 0 raises this
        ' handler again for the first group.
        If Group_Choice.Items(Group_Choice.SelectedIndex).ToString = "Security Restriction" Then
            MsgBox("Your Security level has restrictions on this area where you are unable to access '" & security_group_restriction & " '", MsgBoxStyle.Information, Pc)
            Group_Choice.SelectedIndex = 0
        Else
            ' ComboItemD returns the group id stored with the selected combo item. The id, not the
            ' index, picks the group type here and in the group-people handler.
            group_id = ComboItemD(Group_Choice, -1) 'get the id to pass

            Group_Total.Text = "Total = 0"
            'take the selected index and add members of the group to the bottom window

            loading = -1
            ' loading is -1 during the refill so Group_List_SelectedIndexChanged exits early and
            ' does not load people mid-fill.
            load_Group_list(Group_List, Group_people, group_id, btn_group_edit, address2, last_selection)
            loading = 0
            ' Saves the chosen index to Main_Menu_Groups.Dat and to Address_Book_Group_Position.
            ' StreamWriter overwrites the file on each change.
            Dim output2 As New StreamWriter(local_setting_path & "Main_Menu_Groups.Dat")

            output2.Write(Group_Choice.SelectedIndex)
            output2.Close()
            output2.Dispose()
            'store the position of the group setup for use after a load address book
            Address_Book_Group_Position = Group_Choice.SelectedIndex
            fix_group_buttons()
        End If
    End Sub
    ''' <summary>
    ''' Edit, report, email and SMS need a selected group list entry. Map and open need a selected
    ''' person. Call this after any change to either list.
    ''' </summary>
    Sub fix_group_buttons()
        If Group_List.SelectedIndex = -1 Then
            btn_group_edit.Enabled = False
            btn_group_report.Enabled = False
            btn_group_email.Enabled = False
            btn_group_sms.Enabled = False
        Else
            btn_group_edit.Enabled = True
            btn_group_report.Enabled = True
            btn_group_email.Enabled = True
            btn_group_sms.Enabled = True


        End If
        If Group_people.SelectedIndex = -1 Then

            btn_group_map.Enabled = False
            btn_group_open.Enabled = False

        Else
            btn_group_map.Enabled = True
            btn_group_open.Enabled = True
        End If

    End Sub
    Private Sub Group_List_DoubleClick(sender As Object, e As EventArgs) Handles Group_List.DoubleClick
        ' Reuses the edit button's handler, passing Dummy as the event args.
        btn_group_edit_Click(sender, Dummy)

    End Sub

    Private Sub Group_List_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Group_List.PreviewKeyDown

    End Sub
    Private Sub Group_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_List.SelectedIndexChanged
        Dim group_id As Integer
        ' Skips work while Group_Choice_SelectedIndexChanged is refilling the list.
        If loading = -1 Then Exit Sub
        group_id = ComboItemD(Group_Choice, -1) 'get the id to pass
        load_group_people(Group_Total, address2, group_id, Group_people, Group_List, btn_group_edit, last_selection)
        fix_group_buttons()
    End Sub

    Private Sub btn_open_file_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Group_people_DoubleClick(sender As Object, e As EventArgs) Handles Group_people.DoubleClick
        btn_group_open.PerformClick()
    End Sub

    '..............................................prevent enter being used in menu list to move letters
    Private Sub menu_List0_GotFocus(sender As Object, e As EventArgs) Handles menu_List0.GotFocus

        ' Clears DB_Listbox so only one menu list shows a selection.
        DB_Listbox.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' One handler serves all four menu lists, and Enter is forwarded to menu_List0_DoubleClick
    ''' with the sender kept.
    ''' </summary>
    Private Sub menu_List0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles menu_List0.KeyPress, menu_List1.KeyPress,
        menu_List2.KeyPress, menu_List3.KeyPress

        If e.KeyChar = Chr(13) Then
            menu_List0_DoubleClick(sender, Dummy)
        End If
    End Sub
    '.................................................................................
    Private Sub Address_Book_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Address_Book.KeyPress
        ' Enter acts as a double-click, which ends in btn_address_open.PerformClick.
        If e.KeyChar = Chr(13) Then
            Address_Book_DoubleClick(sender, Dummy)
        End If
    End Sub

    Private Sub Address_Book_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Address_Book.SelectedIndexChanged
        ' Errors while loading the selected family into address1 and the portrait are ignored.
        On Error Resume Next
        load_address_main_menu(Address_Book, address1, family_portrait, Portrait_background, blank_active)
    End Sub


    Private Sub Group_people_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Group_people.KeyPress
        If e.KeyChar = Chr(13) Then
            Group_people_DoubleClick(sender, Dummy)
        End If
    End Sub

    Private Sub Group_people_MarginChanged(sender As Object, e As EventArgs) Handles Group_people.MarginChanged

    End Sub

    Private Sub Group_people_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_people.SelectedIndexChanged
        Try
            If Group_people.SelectedIndex > -1 Then
                ' Group ids 11 and 12 load the address in mode 1, all others in mode 2. Id 12 then
                ' also gets family dates appended.
                If ComboItemD(Group_Choice, -1) = 12 Or ComboItemD(Group_Choice, -1) = 11 Then
                    load_address(Group_people, address2, 1)
                Else
                    load_address(Group_people, address2, 2)
                End If

                ' Extra detail loaders by group id: 8 flexi, 4 medical, 5 relationship, 7
                ' individual dates.
                If ComboItemD(Group_Choice, -1) = 8 Then
                    load_Flexi_Details(address2, Group_List, Group_people)
                End If
                If ComboItemD(Group_Choice, -1) = 4 Then
                    load_Medical_Details(address2, Group_List, Group_people)
                End If
                If ComboItemD(Group_Choice, -1) = 5 Then
                    Load_Relationship_Details(address2, Group_List, Group_people)
                End If
                If ComboItemD(Group_Choice, -1) = 7 Then
                    load_Indiviudal_dates_Details(address2, Group_List, Group_people)
                End If
                If ComboItemD(Group_Choice, -1) = 12 Then
                    load_Family_dates_Details(address2, Group_List, Group_people)
                End If
            Else
                ' Without a selected person the detail pane is emptied.
                address2.Text = ""
            End If
            fix_group_buttons()
        Catch ex As Exception
            err("Main Menu group selection change", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Registration_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Registration.Click
        ' pass1 is cleared before the dialog. Only when it comes back as 1 is the window caption
        ' rebuilt.
        pass1 = 0
        Q_Main_Menu_Registration.ShowDialog()
        Top_Window(Me)
        If pass1 = 1 Then
            Me.Text = Main_Menu_Caption
            Setup_Caption(Me)
        End If

    End Sub
    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs)
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The message board is loaded from Message_board.Glb only on the first visit to tab 5 in a
        ' session, which Message_board_Loaded records.
        If TabControl1.SelectedIndex = 5 Then
            If Message_board_Loaded = 0 Then
                'if retrieve information from the message board on the local computer
                ' local message if it exist and load it to the message board
                If Developer_Edition = 0 Then On Error Resume Next
                TextControl.Focus()
                If File.Exists(Global_Path + "Message_board.Glb") Then
                    TextControl.Load(Global_Path + "Message_board.Glb", StreamType.RichTextFormat)
                End If
                ' Cleared after loading so the loaded text is not counted as an unsaved change,
                ' which TextControl_Changed marks with -1.
                Message_Board_Change = 0
                Message_board_Loaded = -1
            End If

        End If
        If TabControl1.SelectedIndex = 4 Then
            Email_Text.Focus()
        End If

        ' For tabs 1 to 4, Secure_Test_Suppress with that tab's code above 0 shows a notice. The
        ' selected tab itself is not changed here.
        If TabControl1.SelectedIndex = 2 Then 'if visit_tab
            If Secure_Test_Suppress(48) > 0 Then : MsgBox("Security is set so that you don't have access to any '" _
                                                     & "Visitation' tab at the main menu.", MsgBoxStyle.Information, Pc)
            End If
        End If

        If TabControl1.SelectedIndex = 1 Then
            If Secure_Test_Suppress(55) > 0 Then : MsgBox("Security is set so that you don't have access to the '" _
                                                     & "Groups' tab at the main menu.", MsgBoxStyle.Information, Pc)
            End If
        End If

        If TabControl1.SelectedIndex = 3 Then
            If Secure_Test_Suppress(46) > 0 Then : MsgBox("Security is set so that you don't have access to the '" _
                                                     & "Quick SMS' tab at the main menu.", MsgBoxStyle.Information, Pc)
            End If
        End If

        If TabControl1.SelectedIndex = 4 Then
            If Secure_Test_Suppress(52) > 0 Then : MsgBox("Security is set so that you don't have access to the '" _
                                                     & "Quick Email' tab at the main menu.", MsgBoxStyle.Information, Pc)
            End If
        End If

    End Sub

    Private Sub Message_on_startup_CheckedChanged(sender As Object, e As EventArgs) Handles Message_on_startup.CheckedChanged
        'select message board on or off
        Dim board_flag As Integer
        On Error Resume Next
        ' loaded stays 0 until MainMenu_Shown finishes its first run, so setting the checkbox
        ' during startup does not write the setting back.
        If loaded = 0 Then Exit Sub
        ' Writes the Message_Board flag into row 0 of tbl_Startup through the GSE calls. In cloud
        ' mode the same flag, as 1 or 0, is passed to Create_Cloud_Message_Board.
        OpenGSE("tbl_Startup")

        If Message_on_startup.Checked = True Then
            EditGSE("Message_Board", 0, True)
            board_flag = 1
        Else
            EditGSE("Message_Board", 0, False)
            board_flag = 0
        End If
        SaveGSE()
        If Cloud_Active = -1 Then
            Create_Cloud_Message_Board(board_flag)
        End If
    End Sub

    Private Sub MainMenu_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Recomputes the menu shading whenever the form is resized.
        setup_menu_shading()
    End Sub
    Private Sub MainMenu_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim supppress_cloud_status_notice As Integer
        Dim supress2 As MsgBoxResult

        Try
            ' Internet_Active is reset on every Shown event, but the startup block below runs only
            ' while loaded is 0.
            Internet_Active = 0


            If loaded = 0 Then
                Try
                    If open_message_board = -1 Then
                        ' Chooses the message board tab before the form is drawn, so it is the
                        ' first tab the user sees when requested.
                        TabControl1.SelectedIndex = 5 'open the meesage board screen
                    End If

                    Me.Show() ' puts the Main Form on the screen

                    Me.Refresh()

                    ' Tells the splash screen to close before the online check and the dialogs
                    ' below.
                    unload_Splash = -1 'unload this splash screen for meswaging from main menu
                    Church_Online_Status()
                    Application.DoEvents()
                    setup_menu_shading()

                    ' Set before the dialogs so handlers gated on loaded, such as
                    ' Message_on_startup_CheckedChanged, respond from here on.
                    loaded = -1

                    'get help setup if first time for  a person
                    If File.Exists(local_setting_path & "Getting_Help.dat") = False Then
                        Getting_Help.ShowDialog()
                    End If
                    'check if the local cloud account is set up
                    If Cloud_Active = -1 Then
                        If File.Exists(local_setting_path & "Cloud_Startup.dat") = False Then
                            Cloud_Intro.ShowDialog()
                        End If
                    End If
                    ' The shadow-database warning applies only when Shadow_DB_to_Load is -1 and
                    ' current_loaded_church is 9.
                    If Shadow_DB_to_Load = -1 AndAlso current_loaded_church = 9 Then
                        supress2 = MsgBox("Pastoral Care has now loaded the ‘Shadow Database’." & vbCr & vbCr &
                            "This means you are unable to connect to the master database on the server because of a connection issue between this computer and the server." & vbCr &
                            vbCr & "You are now viewing an image that database that was copied across to this computer on the last successful entry using the master database." & vbCr &
                            vbCr & "Please note any alterations to the shadow database will NOT be updated to the master family database on the server.", MsgBoxStyle.Information, Pc)
                    End If

                    ' allow_alert_message is -1 only while the alert dialog and
                    ' Activate_Alerts_Display run, then it is cleared.
                    allow_alert_message = -1
                    pass2 = 0
                    Alert_Display.ShowDialog()
                    Activate_Alerts_Display()
                    allow_alert_message = 0

                    'if scriibble_pad_mode is selected for the start up then start the scribble pad

                    If scribble_pad_mode = -1 Or scribble_pad_mode = 1 Then

                        Call ToolBox_Scribble_Pad()
                    End If

                    'if getting_starting has been shown then don't show again unless deleted manually
                    If Edition_Mode = 3 Then
                        If File.Exists(local_setting_path & "Getting_Started2.Dat") = False Then
                            Getting_started.ShowDialog()
                        End If
                    Else
                        If File.Exists(local_setting_path & "Getting_Started.Dat") = False Then
                            Getting_started.ShowDialog()
                        End If
                    End If
                    Error_information_Notice = 0
                    Cloud_Watch = -1
                    If supppress_cloud_status_notice = -1 Then
                        If Cloud_Aware = -1 Then
                            If current_loaded_church = 8 Then
                                MsgBox("This edition of Pastoral Care has been configured to give a Cloud load option when starting" + Carriage_R_D +
                                       "Currently you have just entered the training database, the training database does not work on Cloud, only the main church database positions can be updated by Cloud, to change to another database press the Load a New Church Database option.", MsgBoxStyle.Information, Pc)
                            End If
                        End If
                    End If

                    ' Upload_Information.txt in Church_Path shows Btn_Error_Report so the user can
                    ' see the upload outcome.
                    If File.Exists(Church_Path & "Upload_Information.txt") Then ' if file exist then there is a modification required either success or failure
                        Btn_Error_Report.Visible = True
                    End If
                    If Open_Upgrade_Window = -1 Then
                        Upgrade_Dialogue.ShowDialog() 'open this if updates needed after start up
                    End If


                    ' The two sync warnings offer Message_How_To_Sync only when the user answers
                    ' Yes.
                    If Dont_Save_Cloud_Data_DB_Out_OF_Sync = -1 Then
                        supress2 = MsgBox("Please note currently your database is out of sync with the church office database. Changes made in this session of Pastoral Care will NOT be saved at the church office." + Carriage_R_D +
                                          "Do you wish to learn how to sync the databases?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, Pc)
                        If supress2 = MsgBoxResult.Yes Then
                            Message_How_To_Sync.ShowDialog()
                        End If
                    End If
                    If Need_to_Sync_because_Gone_off_line = -1 Then
                        supress2 = MsgBox("You have just entered Pastoral Care in which in a previous session data was changed that needs to be synced with the church office before being able to change data Off-Line." + Carriage_R_D +
                                          "All data can be viewed in this session but any changes made will NOT be uploaded to the church office." + Carriage_R_D +
                                          "To make changes while Off-Line any previous changes made need to be updated by the Cloud Host program at the church office before going Off-Line." + Carriage_R_D +
                                          "Do you wish to learn how to sync the databases?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, Pc)
                        If supress2 = MsgBoxResult.Yes Then
                            Message_How_To_Sync.ShowDialog()
                        End If
                    End If
                    ' With the Monthly_Startup_Display.Dat marker present, the venue view opens
                    ' through its button handler.
                    If File.Exists(local_setting_path & "Monthly_Startup_Display.Dat") Then Call Venue_Btn_Click(sender, Dummy)
                    Cloud_Change_Active = -1
                Catch ex As Exception
                    Dim Additional_Notes As String
                    Additional_Notes = ""
                    err("Main Menu Shown", ex, Additional_Notes, 0)

                End Try

            End If


            Top_Window(Me)
        Catch ex As Exception
            err("Main Menu Shown", ex, "", 0)

        End Try

    End Sub
    Sub Test_Edition_Mode()
        ' Adds alert entries for evaluation editions (Edition_Mode 2 or 4) and for a temporary
        ' activation, using the numbers 2 and 3 passed to ListBuild.
        If Edition_Mode = 2 Or Edition_Mode = 4 Then
            ListBuild(Alerts_List, "Evaluation Edition", 2)
        End If
        If temp_edition_active = -1 Then
            ListBuild(Alerts_List, "Waiting Permanent Activation", 3)
        End If
    End Sub

    Private Sub TextControl_Changed(sender As Object, e As EventArgs) Handles TextControl.Changed
        ' Marks the message board as changed and unsaved. TabControl1_SelectedIndexChanged clears
        ' this after its own load.
        Message_Board_Change = -1 'indicator that the text board changed and is not saved
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)

    End Sub

    Private Sub Btn_New_DB_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Address_book_Filter1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Address_book_Filter1.KeyPress
        ' Blocks typing so the filter can only be changed by picking from the list.
        e.Handled = True
    End Sub
End Class
