' Drives the directory's main window, which reads the family records into an address list and
' shows the selected family's details, portraits or memo. load_in_families fills Address_Book from
' Family_Details.dat. Each list item also carries the family id and the family's person ids and
' positions, and Address_Book_SelectedIndexChanged reads these back so Check_Portrait_Records can
' gather matching photo files. When no photo exists, a numbered silhouette is cycled by the arrow
' buttons instead. Child forms get a 1-based record number through shared globals, and this form
' is hidden while they are open. Its size and position are restored in Activated when
' Returning_back_to_main_menu is -1.
Imports System.IO
Imports Xceed.FileSystem
Imports Xceed.Zip
Public Class Main_Menu
    ''' <summary>
    ''' Blank_photo_active is -1 while a silhouette is shown and 0 while real portraits are listed;
    ''' the arrow buttons and Activated branch on it. While loaded is 0, list selection changes are
    ''' ignored.
    ''' </summary>
    Private surname_id, surn_id, loaded, current_record, Blank_photo_active As Integer
    ''' <summary>
    ''' Parallel arrays for the selected family: entry i holds a person id and that person's record
    ''' number in Personal_Details.dat.
    ''' </summary>
    Private personal_id(), position_id() As Integer
    ''' <summary>
    ''' Path of the portrait now displayed; it is set to empty when the silhouette is shown, which
    ''' makes Family_Portrait_Click refuse to open it.
    ''' </summary>
    Private Main_menu_portrait_file As String
    ''' <summary>
    ''' Startup_Shutdown.main runs before the designer controls exist, and the scale mode is set to
    ''' automatic before InitializeComponent and switched to rescale after it.
    ''' </summary>
    Public Sub New()

        Startup_Shutdown.main()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Main_Menu_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Try
            ' Tag 1 is the value Main_Menu_KeyDown passes to LoadHelpKey.
            Me.Tag = 1
            ' -1 marks a return from a child form that hid this one after Get_Window_Size captured
            ' its geometry; the saved size, position and state are reapplied below.
            If Returning_back_to_main_menu = -1 Then
                If Blank_photo_active = -1 Then
                    ' A child form can change the chosen silhouette, so it is redrawn only when
                    ' Blank_photo_changed reports a change.
                    If Blank_photo_changed > 0 Then
                        Blank_photo_changed = 0
                        Blank_Photos()
                    End If
                    ' Tab 1 is the memo tab, where the portrait arrows have no use.
                    If Details_Tab.SelectedIndex = 1 Then
                        Portrait_up.Enabled = False
                        Portrait_down.Enabled = False
                    End If
                End If
                ' Cleared so later activations, such as switching from another application, leave
                ' the window where the user put it.
                Returning_back_to_main_menu = False
                Me.Width = Win_width
                Me.Height = win_height
                Me.Top = win_top
                Me.Left = win_left
                Me.WindowState = win_State
            End If
        Catch ex As Exception
            err("Directory main menu activate", ex, "", 0)
        End Try
    End Sub
    Private Sub Main_Menu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' End terminates the whole process, which also removes the child forms that were only
        ' hidden rather than closed.
        shut_down()
        End
    End Sub
    Private Sub Main_Menu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub


    Private Sub Main_Menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadHelp(Me)

            ' A fixed 1024 x 729 size is set before startup_window_positioning, which relies on
            ' this width.
            Me.Width = 1024
            Me.Height = 729

            startup_window_positioning()

            ' The background panel is the list's size, shifted 5 pixels right and down behind it.
            menu0_background.Height = Address_Book.Height
            menu0_background.Width = Address_Book.Width
            menu0_background.Left = Address_Book.Left + 5
            menu0_background.Top = Address_Book.Top + 5

            ' Must be set before load_in_families, so that selecting item 0 there triggers the
            ' selection handler and fills the details and portraits.
            loaded = -1
            load_in_families()
        Catch ex As Exception
            err("Directory main menu load", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the address list from scratch, so it is safe to call again after an import.
    ''' </summary>
    Public Sub load_in_families()

        Dim tx, location As String
        Dim i, total As Integer
        Try
            Address_Book.Items.Clear()
            location = Data_path & "Family_Details.dat"
            ' With no data file, every family-dependent control is disabled and the user is told
            ' how to get data; nothing else is loaded.
            If Not File.Exists(location) Then
                btn_address_open.Enabled = False
                btn_address_sms.Enabled = False
                btn_address_email.Enabled = False
                btn_address_map.Enabled = False
                Portrait_up.Enabled = False
                Portrait_down.Enabled = False
                Details_Tab.Enabled = False
                ToolStripButton_Notice.Enabled = False
                ToolStripButton_reports.Enabled = False
                MsgBox("Currently no data exists within this Directory Program." & Carriage_R_D & "An import file can be obtained from the church office." & Carriage_R_D & "The Pastoral Care Directory program is free to distribute to everyone within the church that has purchased Pastoral Care", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            btn_address_open.Enabled = True
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
            btn_address_map.Enabled = True
            Portrait_up.Enabled = True
            Portrait_down.Enabled = True
            Details_Tab.Enabled = True
            ToolStripButton_Notice.Enabled = True
            ToolStripButton_reports.Enabled = True

            ' Each record is Len(Fm_Details) plus 420 bytes long; the same length is used to count
            ' the records on the next line.
            FileOpen(1, location, OpenMode.Random, OpenAccess.Read, , Len(Fm_Details) + 420)
            ' The record count is the file length divided by the record length; for example, 3000
            ' bytes of 1000-byte records gives 3, read as records 1 to 3.
            total = LOF(1) / (Len(Fm_Details) + 420)
            For i = 1 To total
                FileGet(1, Fm_Details, i)
                ' The display text is the surname followed by Left1 of each non-blank first name,
                ' joined by " & " when both names are present.
                tx = Trim((Fm_Details.F_Surname))
                If Len(ChkD(Fm_Details.F_Name1)) > 0 And Len(ChkD(Fm_Details.F_Name2)) > 0 Then
                    tx = tx & " " & Left1((Fm_Details.F_Name1), 1) & " & " & Left1((Fm_Details.F_Name2), 1)
                ElseIf Len(ChkD(Fm_Details.F_Name1)) > 0 Then
                    tx = tx & " " & Left1((Fm_Details.F_Name1), 1)
                ElseIf Len(ChkD(Fm_Details.F_Name2)) > 0 Then
                    tx = tx & " " & Left1(Fm_Details.F_Name2, 1)
                End If

                ' Builds the multi-line details text shown in address1 when the family is
                ' selected; every part is added only when its field is non-blank after ChkD.
                Dim F_Details_D As String = ""
                If Len(ChkD(Fm_Details.F_Phone)) > 0 Then F_Details_D = F_Details_D + "Phone: " + Trim(Fm_Details.F_Phone) + Carriage_R
                If Len(ChkD(Fm_Details.F_Address1)) > 0 Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_Address1) & Carriage_R
                If Len(ChkD(Fm_Details.F_Address2)) > 0 Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_Address2) & Carriage_R

                ' format_address 0 puts suburb and postcode on one line and state and country on
                ' the next. Any other value gives suburb, then state and postcode together (four
                ' spaces apart) only when both exist, then country on its own line.
                If format_address = 0 Then
                    If Len(ChkD(Fm_Details.F_suburb)) > 0 Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_suburb) & " " & ChkD(Fm_Details.F_postcode) & Carriage_R
                    If Len(ChkD(Fm_Details.F_state)) > 0 Or Len(ChkD(Fm_Details.F_country)) Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_state) & " " & ChkD(Fm_Details.F_country) & Carriage_R
                Else
                    If Len(ChkD(Fm_Details.F_suburb)) > 0 Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_suburb) & Carriage_R
                    If Len(ChkD(Fm_Details.F_state)) > 0 And Len(ChkD(Fm_Details.F_postcode)) > 0 Then
                        F_Details_D = F_Details_D & ChkD(Fm_Details.F_state) & "    " & ChkD(Fm_Details.F_postcode) & Carriage_R
                    Else
                        If Len(ChkD(Fm_Details.F_state)) > 0 Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_state) & Carriage_R
                        If Len(ChkD(Fm_Details.F_postcode)) > 0 Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_postcode) & Carriage_R
                    End If
                    If Len(ChkD(Fm_Details.F_country)) <> 0 Then F_Details_D = F_Details_D & ChkD(Fm_Details.F_country) & Carriage_R
                End If
                ' The map line is added only when both the map and the reference are present.
                If Len(Trim(Fm_Details.F_map)) > 0 And Len(ChkD(Fm_Details.F_ref)) Then F_Details_D = F_Details_D & "Map: " & ChkD(Fm_Details.F_map) & " Ref:" & ChkD(Fm_Details.F_ref) & Carriage_R
                ' The record number i is stored with the item, so a list index plus 1 equals the
                ' record number used by the child forms.
                ListBuild10(Address_Book, tx, i, F_Details_D, Fm_Details.F_Surname_id, Fm_Details.P_Person_id, Fm_Details.P_Position)
            Next
            ' File number 1 must be released here because Check_Portrait_Records opens number 1
            ' again for the personal records.
            FileClose(1)
            If File.Exists(Data_path & "Notice.dat") Then
                ToolStripButton_Notice.Enabled = True
            Else
                ToolStripButton_Notice.Enabled = False
            End If
            ' Selecting the first item fires Address_Book_SelectedIndexChanged, which fills the
            ' details pane.
            If Address_Book.Items.Count > 0 Then
                Address_Book.SelectedIndex = 0
            End If
            ' Reports are enabled only when at least one .rdf file is present in the data folder.
            If CountFiles(Data_path, "*.rdf") > 0 Then
                ToolStripButton_reports.Enabled = True
            Else
                ToolStripButton_reports.Enabled = False
            End If
        Catch ex As Exception
            ' Closes file 1 even after a failed read, so a later FileOpen on number 1 does not
            ' fail.
            FileClose(1)
            err("Directory load families", ex, "", 0)
        End Try
    End Sub
    Private Sub startup_window_positioning()
        Dim screen_width, screen_height As Integer

        screen_width = Screen.PrimaryScreen.Bounds.Width
        screen_height = Screen.PrimaryScreen.Bounds.Height
        ' Only at exactly 1024 x 768 is the window placed by hand: Left = (1024 - 1024) / 2 = 0
        ' and Top = 0, so the 729-pixel height fits the screen.
        If screen_width = 1024 And screen_height = 768 Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Left = (screen_width - Me.Width) / 2
            Me.Top = 0
        End If
    End Sub

    Private Sub Main_Menu_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            Splash.TopMost = True
            Application.DoEvents()

            ' The presence of Main_Menu.dat alone means the memo tab opens first;
            ' Memo_Opening_CheckedChanged creates and deletes this file.
            If File.Exists(Data_path & "Main_Menu.dat") Then
                Memo_Opening.Checked = True
                Details_Tab.SelectedIndex = 1
                Portrait_up.Enabled = False
                Portrait_down.Enabled = False
            End If
            ' In the developer edition, the splash is disposed and unload_Splash is set to 99 at
            ' once, so the wait loop below ends immediately.
            If Developer_Edition = -1 Then
                unload_Splash = 99
                Splash.Dispose()
            Else
                Splash.TopMost = True
                unload_Splash = -1
            End If

            ' Keeps pumping window messages, so the form stays responsive, until unload_Splash
            ' becomes 99.
            Do While unload_Splash <> 99
                Application.DoEvents()
            Loop
        Catch ex As Exception
            err("Directory main menu show", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(210)
    End Sub

    Private Sub ToolStripButton_About_Click(sender As Object, e As EventArgs) Handles ToolStripButton_About.Click
        About.ShowDialog()
    End Sub

    Private Sub ToolStripButton_Update_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Update.Click
        Update_Check.ShowDialog()
    End Sub

    Private Sub ToolStripButton_Setup_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Setup.Click
        Try
            Setup.ShowDialog()
        Catch ex As Exception
            err("SMS main menu setup", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Security_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Security.Click
        Password.ShowDialog()
    End Sub

    Private Sub ToolStripButton1_Contacts_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Contacts.Click
        Try
            Contact.ShowDialog()
        Catch ex As Exception
            err("Main menu contacts", ex, "", 0)
        End Try
    End Sub
    Private Sub ToolStripButton1_email_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub ToolStripButton1_import_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_import.Click

        Dim filen As String

        Try

            ' Import state is reset before each attempt.
            m_RetryCounter = 0
            aborted_import = 0
            Dim oFD As New OpenFileDialog
            oFD.Title = "Load Directory import file..."
            oFD.Filter = "Zip|*.zip"

            If oFD.ShowDialog() = DialogResult.Cancel Then Exit Sub

            If oFD.FileName IsNot Nothing Then
                filen = oFD.FileName
            Else
                Exit Sub

            End If

            If Len(filen) = 0 Then Exit Sub

            ' The archive is checked before the Import dialog opens; -1 means Test_Zip has already
            ' shown the reason.
            If Test_Zip(filen) = -1 Then Exit Sub

            ' The chosen archive path reaches the Import dialog through PassA.
            PassA = filen
            Import.ShowDialog()

            ' pass1 is -1 after the dialog when the list should be rebuilt from the newly imported
            ' data.
            If pass1 = -1 Then

                load_in_families()

                If File.Exists(Data_path & "Main_Menu.dat") Then
                    Memo_Opening.Checked = True
                    Details_Tab.SelectedIndex = 1
                End If
            End If
        Catch ex As Exception
            err("Import", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when the zip archive holds the expected marker file and -1 otherwise. The -1 also
    ''' covers a missing file and any exception; a message or error report is shown in each failing
    ''' case.
    ''' </summary>
    Public Function Test_Zip(ByVal zipFilename As String) As Integer
        Try
            Dim my_folder As String = "*.Dat"
            Dim zipFile As New DiskFile(zipFilename)
            If Not zipFile.Exists Then
                MsgBox("This is not a " + Pc + " import file", MsgBoxStyle.Information, Pc)
                Return -1
            End If
            ' GetFiles is asked to recurse and return only entries matching *.Dat.
            Dim aafiles() As AbstractFile = New ZipArchive(zipFile).GetFiles(True, my_folder)
            ' Loop through the contents of the Zip file
            For ctr As Integer = 0 To aafiles.Length - 1
                ' Compared case-insensitively with a leading backslash, so only a marker at the
                ' archive root matches.
                If UCase(aafiles(ctr).FullName) = "\" & UCase(Import_Test_File) Then
                    Return 0
                End If
            Next ctr
            MsgBox("This is not a " + Pc + " import file for this version of the program.", MsgBoxStyle.Information, Pc)
            Test_Zip = -1
        Catch ex As Exception
            err("Testing Zip file", ex, "", 0)
            Return -1
        End Try
    End Function
    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        ' A 1-based record number; with nothing selected it becomes 0.
        pass1 = Address_Book.SelectedIndex + 1
        Family_To_List(pass1, ".sms")


        ' The window geometry is saved before hiding, so Activated can restore it when this form
        ' comes back.
        Get_Window_Size(Me)
        Dim new_sms_main_menu As New SMS_Main_Menu
        new_sms_main_menu.Show()
        Me.Hide()
    End Sub
    Private Sub btn_address_email_Click(sender As Object, e As EventArgs) Handles btn_address_email.Click
        pass1 = Address_Book.SelectedIndex + 1
        Family_To_List(pass1, ".eml")


        Get_Window_Size(Me)
        Dim new_email_main_menu As New Email_Main_Menu
        new_email_main_menu.Show()
        Me.Hide()
    End Sub
    Private Sub Address_Book_DoubleClick(sender As Object, e As EventArgs) Handles Address_Book.DoubleClick
        btn_address_open.PerformClick()
    End Sub
    Private Sub Address_Book_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Address_Book.SelectedIndexChanged
        Try
            ' Ignores selection changes made before Main_Menu_Load sets loaded.
            If loaded = 0 Then Exit Sub
            If Address_Book.SelectedIndex > -1 Then
                ' 51 entries, indexes 0 to 50, matching the loop bounds in Check_Portrait_Records.
                ReDim personal_id(50)
                ReDim position_id(50)
                address1.Text = ListItemD10(Address_Book, 2, Address_Book.SelectedIndex)
                surn_id = ListItemD10(Address_Book, 3, Address_Book.SelectedIndex)
                personal_id = ListItemD10(Address_Book, 4, Address_Book.SelectedIndex)
                position_id = ListItemD10(Address_Book, 5, Address_Book.SelectedIndex)
                ' current_record is 1-based, like the record numbers stored by load_in_families.
                current_record = Address_Book.SelectedIndex + 1
                Check_Portrait_Records()
            End If
        Catch ex As Exception
            err("Directory main menu address book select index change", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the family photos first, named with the prefixes A, B and C plus the family id, and
    ''' then each person's photo named by person id. The person's name is read from
    ''' Personal_Details.dat at the stored position. On Error Resume Next lets any missing entry or
    ''' read error skip that item rather than abort the list.
    ''' </summary>
    Private Sub Check_Portrait_Records()
        On Error Resume Next
        Dim fx, photo_location As String
        Dim go_on, i As Integer

        go_on = 0
        Portrait_listbox.Items.Clear()
        photo_location = Data_path & "A" & surn_id & ".jpg"
        If File.Exists(photo_location) Then
            fx = Data_path & "A" & surn_id & ".jpg"
            ListBuild12(Portrait_listbox, fx, "Family Portrait 1")
            go_on = -1

        End If

        photo_location = Data_path & "B" & surn_id & ".jpg"
        If File.Exists(photo_location) Then
            fx = Data_path & "B" & surn_id & ".jpg"
            ListBuild12(Portrait_listbox, fx, "Family Portrait 2")
            go_on = -1

        End If
        photo_location = Data_path & "C" & surn_id & ".jpg"
        If File.Exists(photo_location) Then
            fx = Data_path & "C" & surn_id & ".jpg"
            ListBuild12(Portrait_listbox, fx, "Family Portrait 3")
            go_on = -1
        End If

        Dim person, position As Integer
        Dim nam As String
        For i = 0 To 50
            person = personal_id(i)
            position = position_id(i)
            ' Ids of 0 or less mark unused slots.
            If person > 0 Then
                photo_location = Data_path & person & ".jpg"
                If File.Exists(photo_location) Then
                    FileOpen(1, Data_path & "Personal_Details.dat", OpenMode.Random, OpenAccess.Read, , Len(Ps_Details))
                    FileGet(1, Ps_Details, position)
                    nam = ChkD(Ps_Details.P_Name) & "'s Portrait"
                    FileClose(1)
                    ListBuild12(Portrait_listbox, photo_location, nam)
                    go_on = -1
                End If
            End If

        Next
        ' go_on stays 0 only when no photo file was found; the silhouette is then shown instead.
        If go_on = 0 Then
            Main_menu_portrait_file = ""
            Blank_photo_active = -1
            Toggle_Portrait_image(0)
            Exit Sub
        End If

        Blank_photo_active = 0
        Tab_Portrait.ImageIndex = 1
        ' Selecting the first portrait fires Portrait_listbox_SelectedIndexChanged, which loads
        ' the image and sets the arrows.
        If Portrait_listbox.Items.Count > 0 Then
            Portrait_listbox.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' sw 0 switches to silhouette mode and redraws the silhouette; any other value switches to
    ''' portrait mode. Both set the portrait tab icon to match.
    ''' </summary>
    Public Sub Toggle_Portrait_image(ByVal sw As Integer)
        On Error Resume Next
        Dim restore As Integer
        If sw = 0 Then
            Blank_photo_active = -1
            If restore = 0 Then
                Blank_Photos()
            End If
            Tab_Portrait.ImageIndex = 0
        Else
            Blank_photo_active = 0
            Tab_Portrait.ImageIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Current_Blank_Photo is expected to be 1 to 9; any other value leaves the image unchanged. In
    ''' every case both arrows are enabled so the user can cycle.
    ''' </summary>
    Public Sub Blank_Photos()
        On Error Resume Next
        Select Case Current_Blank_Photo
            Case 1 : Family_Portrait.Image = My.Resources.Blank_7 : portrait_name_label.Text = "Silhouette 1"
            Case 2 : Family_Portrait.Image = My.Resources.Blank_2 : portrait_name_label.Text = "Silhouette 2"
            Case 3 : Family_Portrait.Image = My.Resources.Blank_3 : portrait_name_label.Text = "Silhouette 3"
            Case 4 : Family_Portrait.Image = My.Resources.Blank_4 : portrait_name_label.Text = "Silhouette 4"
            Case 5 : Family_Portrait.Image = My.Resources.Blank_5 : portrait_name_label.Text = "Silhouette 5"
            Case 6 : Family_Portrait.Image = My.Resources.Blank_6 : portrait_name_label.Text = "Silhouette 6"
            Case 7 : Family_Portrait.Image = My.Resources.Blank_1 : portrait_name_label.Text = "Silhouette 7"
            Case 8 : Family_Portrait.Image = My.Resources.Blank_8 : portrait_name_label.Text = "Silhouette 8"
            Case 9 : Family_Portrait.Image = My.Resources.Blank_9 : portrait_name_label.Text = "Silhouette 9"
        End Select
        Portrait_up.Enabled = True
        Portrait_down.Enabled = True
    End Sub
    Private Sub Portrait_listbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Portrait_listbox.SelectedIndexChanged
        On Error Resume Next
        If Portrait_listbox.SelectedIndex > -1 Then
            Dim fs As String = Portrait_listbox.Items(Portrait_listbox.SelectedIndex).ToString
            Main_menu_portrait_file = fs
            load_portrait(Family_Portrait, fs)

            ' ListItemD12 with -1 supplies the label for the selected entry.
            portrait_name_label.Text = ListItemD12(Portrait_listbox, -1)
            portrait_buttons()
        End If
    End Sub
    ''' <summary>
    ''' Sets the arrows to the selected position. A single portrait disables both and moves focus to
    ''' the list. The first of several enables only down, the last enables only up, and anything in
    ''' between enables both.
    ''' </summary>
    Public Sub portrait_buttons()
        If Portrait_listbox.SelectedIndex > -1 Then
            portrait_name_label.Enabled = True
            If Portrait_listbox.SelectedIndex = 0 And Portrait_listbox.Items.Count = 1 Then
                Portrait_up.Enabled = False
                Portrait_down.Enabled = False
                Address_Book.Focus()
            Else
                If Portrait_listbox.SelectedIndex = 0 And Portrait_listbox.Items.Count > 1 Then
                    Portrait_up.Enabled = False
                    Portrait_down.Enabled = True
                    Portrait_down.Focus()
                ElseIf Portrait_listbox.SelectedIndex = Portrait_listbox.Items.Count - 1 Then
                    Portrait_up.Enabled = True
                    Portrait_down.Enabled = False
                    Portrait_up.Focus()
                Else
                    Portrait_up.Enabled = True
                    Portrait_down.Enabled = True
                End If
            End If

        End If

    End Sub

    Private Sub Portrait_up_Click(sender As Object, e As EventArgs) Handles Portrait_up.Click
        On Error Resume Next
        Dim index As Integer
        Dim fname As String
        ' In silhouette mode the arrow cycles the silhouettes with wrap-around, 9 + 1 becoming 1.
        ' The choice is saved to Blank_Position.dat under path. Otherwise the arrow moves the
        ' portrait selection one item up.
        If Blank_photo_active = -1 Then
            Current_Blank_Photo = Current_Blank_Photo + 1
            If Current_Blank_Photo > 9 Then
                Current_Blank_Photo = 1
            End If
            Blank_Photos()
            fname = path & "Blank_Position.dat"
            Dim file2 As New System.IO.StreamWriter(fname)
            file2.Write(Current_Blank_Photo)
            file2.Close()
            file2.Dispose()

        Else
            index = Portrait_listbox.SelectedIndex - 1
            If index > -1 Then
                Portrait_listbox.SelectedIndex = index
            End If
        End If
    End Sub

    Private Sub Portrait_down_Click(sender As Object, e As EventArgs) Handles Portrait_down.Click
        On Error Resume Next
        Dim index As Integer
        Dim fname As String
        If Blank_photo_active = -1 Then
            ' Wraps the other way: 1 - 1 = 0 becomes 9.
            Current_Blank_Photo = Current_Blank_Photo - 1
            If Current_Blank_Photo < 1 Then
                Current_Blank_Photo = 9
            End If
            Blank_Photos()
            fname = path & "Blank_Position.dat"
            Dim file2 As New System.IO.StreamWriter(fname)
            file2.Write(Current_Blank_Photo)
            file2.Close()
            file2.Dispose()
            Exit Sub
        End If
        ' Stops at the last portrait; a move past the end is ignored.
        index = Portrait_listbox.SelectedIndex + 1
        If index < Portrait_listbox.Items.Count Then
            Portrait_listbox.SelectedIndex = index
        End If
    End Sub
    Private Sub Memo_Opening_CheckedChanged(sender As Object, e As EventArgs) Handles Memo_Opening.CheckedChanged
        ' A checked box writes the marker file that makes the memo tab open first at startup and
        ' after an import; an unchecked box deletes it.
        If Memo_Opening.Checked Then
            Dim writer1 As New System.IO.StreamWriter(Data_path & "Main_Menu.dat")
            writer1.WriteLine("Pc12 Directory")
            writer1.Close()
            writer1.Dispose()
        Else
            If File.Exists(Data_path & "Main_Menu.dat") Then
                File.Delete(Data_path & "Main_Menu.dat")
            End If
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub memo_Click(sender As Object, e As EventArgs) Handles memo.Click

    End Sub
    Private Sub Details_Tab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Details_Tab.SelectedIndexChanged
        Dim load_memo As Integer

        Try
            ' On the memo tab, the portrait controls are disabled, and the memo document is loaded
            ' from Directory_Main_Menu.dat when that file exists. The tab icon shows whether it
            ' was found.
            If Details_Tab.SelectedIndex = 1 Then
                Portrait_up.Enabled = False
                Portrait_down.Enabled = False
                portrait_name_label.Enabled = False
                If load_memo = 0 Then
                    load_memo = -1
                    If File.Exists(Data_path + "Directory_Main_Menu.dat") Then
                        Tab_Memo.ImageIndex = 3
                        Application.DoEvents()
                        memo.Load(Data_path + "Directory_Main_Menu.dat", CType(8, TXTextControl.StreamType))

                    Else
                        Tab_Memo.ImageIndex = 2
                    End If
                Else
                    Tab_Memo.ImageIndex = 2
                End If
            Else
                ' Returning to the portrait tab re-enables both arrows for silhouettes, or lets
                ' portrait_buttons set them from the list position.
                If Blank_photo_active = -1 Then
                    Portrait_up.Enabled = True
                    Portrait_down.Enabled = True
                    portrait_name_label.Enabled = True
                Else
                    portrait_buttons()
                End If

            End If
            ' An empty memo gets an explanatory placeholder text.
            If Len(memo.Text) = 0 Then memo.Text = Carriage_R + "No 'Memo' document exists. A Memo document is exported from Pastoral Care to the Directory program with the family data."
        Catch ex As Exception
            err("Directory main menu tab change", ex, "", 0)
        End Try
    End Sub
    Private Sub Label71_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripButton_reports_Click(sender As Object, e As EventArgs) Handles ToolStripButton_reports.Click
        CursorBusy()
        View_Reports.ShowDialog()
    End Sub

    Private Sub ToolStripButton_Notice_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Notice.Click

        Notice.ShowDialog()
    End Sub
    Private Sub Family_Portrait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family_Portrait.Click

        ' Requires a real portrait file; in silhouette mode the path is empty, so the message is
        ' shown.
        If Len(Main_menu_portrait_file) = 0 Or Not File.Exists(Main_menu_portrait_file) Then
            MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family", MsgBoxStyle.Information, Pc)
        Else
            ' The family's list text and the image path reach the full-size viewer through PassA
            ' and PassB.
            PassA = ListDesc(Address_Book, Address_Book.SelectedIndex)
            PassB = Main_menu_portrait_file
            Main_Menu_portrait.ShowDialog()
        End If
    End Sub

    Private Sub Load_File_events_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub btn_address_open_Click(sender As Object, e As EventArgs) Handles btn_address_open.Click
        Try
            ' The family view needs a loaded and selected family; each case gets its own message.
            If Address_Book.Items.Count = 0 Then
                MsgBox("Currently no families have been loaded to open any family files", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Address_Book.SelectedIndex = -1 Then
                MsgBox("Please select a family to open their family file", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                ' Cleared before the family view opens, so Activated reacts only to silhouette
                ' changes made there.
                Blank_photo_changed = 0
                ' Family_File_index is 1-based, equal to the record number stored for the item.
                Family_File_index = Address_Book.SelectedIndex + 1
                Get_Window_Size(Me)
                Dim FV As New Family_View
                FV.Show()
                Me.Hide()
            End If
        Catch ex As Exception
            err("Directory main menu address book open", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_address_map_Click(sender As Object, e As EventArgs) Handles btn_address_map.Click

        If Address_Book.SelectedIndex = -1 Then
            MsgBox("Please choose a family first before continuing", MsgBoxStyle.Information, Pc)
            Exit Sub
        Else
            ' pass2 gives the mapping dialog the 1-based record number of the selected family.
            pass2 = Address_Book.SelectedIndex + 1
            Mapping_Control.ShowDialog()
        End If

    End Sub

End Class
