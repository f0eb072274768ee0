' Main menu form that lists the SMS and email list files found in lists_path, shows the selected
' list's records in a grid, and lets the user tag, untag or delete them, or import a zip of new
' lists. Picking a list in either listbox rebuilds the grid columns with Clear_Table and fills it
' from the random-access record file with load_table. Tag changes are then written back one record
' at a time, where grid row index plus one is the record number. The loading flag stops
' CellEndEdit from writing back while the grid is being filled, and dn_once, m_RetryCounter and
' aborted_import are reset at the start of each import and then driven by the zip ItemException
' handler. Import runs Test_Zip, clears upload_path, extracts the archive there, then shows
' Import_load and reloads the lists.
Option Explicit On
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.IO
Public Class Main_Menu
    ''' <summary>
    ''' Set to -1 once the "Incorrect Password" message has been shown, so that message appears at
    ''' most once per import even when several items fail; the import button resets it to 0.
    ''' </summary>
    Dim dn_once As Integer
    ''' <summary>
    ''' Passed to CopyFilesTo so that extraction raises its ItemException and ByteProgression events
    ''' on this form.
    ''' </summary>
    Private WithEvents m_zipEvents As New Xceed.Zip.ZipEvents()

    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
    End Sub
    ''' <summary>
    ''' Counts the password prompts in the current import. Once it reaches 3 the handler stops
    ''' prompting and aborts.
    ''' </summary>
    Dim m_RetryCounter As Integer = 0
    ''' <summary>
    ''' Handles only a wrong decryption password on a zipped file; any other item exception is left
    ''' to the library's own action. With the counter at 0, 1 and 2 the user is prompted and the
    ''' item retried, so the fourth failure aborts. Cancelling the prompt marks the import aborted
    ''' and pushes the counter to 3, so any later failing item aborts without another prompt.
    ''' </summary>
    Public Sub m_zipevents_ItemException(sender As Object, e As ItemExceptionEventArgs) Handles m_zipEvents.ItemException

        If TypeOf (e.CurrentItem) Is ZippedFile AndAlso TypeOf (e.Exception) Is InvalidDecryptionPasswordException Then
            If m_RetryCounter < 3 Then
                ' Records that a password was asked for. After extraction the import uses this
                ' together with an empty upload folder to report a wrong password.
                Zip_Password_active = -1
                Zip_Password.ShowDialog()
                ' pass1 is a shared flag set by the dialog; a value of -1 here abandons the import
                ' instead of retrying.
                If pass1 = -1 Then
                    aborted_import = -1
                    m_RetryCounter = 3
                    e.Action = ItemExceptionAction.Abort
                    Exit Sub
                End If
                ' The entered password is upper-cased before it is set on the archive root, so the
                ' retry decrypts with the upper-case form whatever case was typed.
                DirectCast(e.CurrentItem.RootFolder, ZipArchive).DefaultDecryptionPassword = UCase$(PassA)

                e.Action = ItemExceptionAction.Retry
                m_RetryCounter = m_RetryCounter + 1
            Else
                If dn_once = 0 Then
                    dn_once = -1
                    MsgBox("Incorrect Password", MsgBoxStyle.Information, Pc)
                End If
                e.Action = ItemExceptionAction.Abort
            End If
        End If

    End Sub
    ''' <summary>
    ''' Main sets the shared defaults first. Scale_Mode_Auto_Set runs before InitializeComponent
    ''' creates the designer controls, and Scale_Mode_Rescale_Set runs after they exist.
    ''' </summary>
    Public Sub New()
        Main() 'set defaults
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' When the flag is -1, size, position and state are restored from the shared window variables.
    ''' The flag is cleared first, so later activations leave the window alone.
    ''' </summary>
    Private Sub Main_Menu_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Returning_back_to_main_menu = -1 Then
            Returning_back_to_main_menu = 0
            Me.Width = Win_width
            Me.Height = win_height
            Me.Top = win_top
            Me.Left = win_left
            Me.WindowState = win_State
        End If
    End Sub
    ''' <summary>
    ''' End terminates the whole application after Shut_Down, so closing this form ends the program
    ''' even while other forms exist.
    ''' </summary>
    Private Sub Main_Menu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Shut_Down()
        End
    End Sub
    Private Sub Main_Menu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, CStr(Me.Tag))
    End Sub

    ''' <summary>
    ''' Rebuilds both listboxes from every file in lists_path. The display text is the file name
    ''' minus its last four characters. Names ending ".SMS" in any case go to the SMS list and all
    ''' other files go to the email list; for example, "Youth.sms" appears as "Youth" under SMS and
    ''' "Staff.eml" appears as "Staff" under email.
    ''' </summary>
    Private Sub Load_lists()
        Dim lst As String
        Try
            List_data.Rows.Clear()
            Sms_List.Items.Clear()
            Email_List.Items.Clear()
            Dim info As New IO.DirectoryInfo(lists_path)
            Dim listFile As IO.FileInfo

            For Each listFile In info.GetFiles("*.*")
                ' Each file has its own Try, so one file that fails is skipped and the rest are
                ' still listed.
                Try
                    lst = Left1(listFile.Name, Len(listFile.Name) - 4)

                    If UCase$(Right1(listFile.Name, 4)) = ".SMS" Then
                        ListBuild9(Sms_List, lst, listFile.Name)
                    Else
                        ListBuild9(Email_List, lst, listFile.Name)
                    End If
                Catch ex As Exception
                End Try
            Next
            ' The SMS list takes priority for the initial selection. Setting SelectedIndex fires
            ' SelectedIndexChanged, which loads that list into the grid.
            If Sms_List.Items.Count > 0 Then
                Sms_List.SelectedIndex = 0
            Else
                If Email_List.Items.Count > 0 Then
                    Email_List.SelectedIndex = 0
                End If
            End If
            If Sms_List.Items.Count = 0 And Email_List.Items.Count = 0 Then
                MsgBox("Currently no data exists within this Communicator Program." &
                    Carriage_R_D &
                    "An import file can be obtained from the church office." &
                    Carriage_R_D &
                    "The Pastoral Care Communicator program is free to distribute to as many users requiring the program within the church that has purchased Pastoral Care", MsgBoxStyle.Information, Pc)
            End If

            ' The tag, untag and delete buttons and their labels are usable only while one of the
            ' lists has a selection.
            If Sms_List.SelectedIndex = -1 And Email_List.SelectedIndex = -1 Then
                btn_tag.Enabled = False
                btn_untag.Enabled = False
                Button1.Enabled = False
                Label1.Enabled = False
                Label2.Enabled = False
            Else
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                Button1.Enabled = True
                Label1.Enabled = True
                Label2.Enabled = True
            End If
        Catch ex As Exception
            Dim outmessage As String = ""
            Call err("Communicator Main Menu Load lists", ex, outmessage, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The 1024x729 default size is set before startup_window_positioning, so the centring
    ''' calculation uses it. Each shade control is given its listbox's size and placed 5 pixels
    ''' right of and below it.
    ''' </summary>
    Private Sub Main_Menu_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            LoadHelp(Me)
            Me.Width = 1024 'establish default sizes
            Me.Height = 729
            startup_window_positioning()
            List_data.DefaultCellStyle.SelectionBackColor = Color.DarkSlateBlue
            Call Change_To_Arial_10_Font(List_data)
            Load_lists()
            sms_shade.Height = Sms_List.Height
            sms_shade.Width = Sms_List.Width
            sms_shade.Left = Sms_List.Left + 5
            sms_shade.Top = Sms_List.Top + 5
            Email_shade.Height = Email_List.Height
            Email_shade.Width = Email_List.Width
            Email_shade.Left = Email_List.Left + 5
            Email_shade.Top = Email_List.Top + 5
        Catch ex As Exception
            Dim outmessage As String = ""
            Call err("Communicator Main Menu", ex, outmessage, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Only on a 1024x768 primary screen is the form placed manually, centred horizontally and at
    ''' the top; with the 1024 default width, Left becomes (1024 - 1024) / 2 = 0. Other resolutions
    ''' keep the designer's StartPosition.
    ''' </summary>
    Private Sub startup_window_positioning()
        Dim Max_wd As Integer = Screen.PrimaryScreen.Bounds.Width
        Dim max_ht As Integer = Screen.PrimaryScreen.Bounds.Height
        If Max_wd = 1024 And max_ht = 768 Then
            Me.StartPosition = Windows.Forms.FormStartPosition.Manual
            Me.Left = CInt((Max_wd - Me.Width) / 2)
            Me.Top = 0
        End If
    End Sub
    ''' <summary>
    ''' In the developer edition the splash is disposed at once and unload_Splash is set to 99, so
    ''' the loop exits immediately. Otherwise the flag is set to -1 and the loop pumps messages with
    ''' DoEvents until unload_Splash becomes 99, which this method never sets in that branch.
    ''' </summary>
    Private Sub Main_Menu_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Splash.TopMost = True
        Application.DoEvents()
        If Developer_Edition = -1 Then
            unload_Splash = 99
            Splash.Dispose()
        Else
            Splash.TopMost = True
            unload_Splash = -1
        End If
        Do Until unload_Splash = 99
            Application.DoEvents()
        Loop
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        ' Moving focus to focus_text takes it off the grid, which ends a pending checkbox edit so
        ' CellEndEdit can save it before the form changes. The other toolbar handlers start the
        ' same way.
        Me.focus_text.Focus()
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        Me.focus_text.Focus()
        LoadHelpButton(CStr(Me.Tag))
    End Sub

    Private Sub ToolStripButton_About_Click(sender As Object, e As EventArgs) Handles ToolStripButton_About.Click
        Me.focus_text.Focus()
        About.ShowDialog()
    End Sub

    Private Sub ToolStripButton_Update_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Update.Click
        Me.focus_text.Focus()
        Update_Check.ShowDialog()
    End Sub

    Private Sub ToolStripButton_Setup_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Setup.Click
        Try
            Me.focus_text.Focus()
            Setup.ShowDialog()
        Catch ex As Exception
            Dim outmessage As String = ""
            Call err("SMS main menu setup", ex, outmessage, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Security_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Security.Click
        Me.focus_text.Focus()
        Password.ShowDialog()
    End Sub

    Private Sub ToolStripButton1_Contacts_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Contacts.Click
        Try
            Me.focus_text.Focus()
            Contact.ShowDialog()
        Catch ex As Exception
            Dim outmessage As String = ""
            Call err("Main menu contacts", ex, outmessage, 0)
        End Try
    End Sub

    ''' <summary>
    ''' group_to_open carries the selected list's text to the SMS screen; it is empty when no SMS
    ''' list is selected.
    ''' </summary>
    Private Sub ToolStripButton_Sms_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Sms.Click
        If Sms_List.SelectedIndex > -1 Then
            group_to_open = Sms_List.Items(Sms_List.SelectedIndex).ToString
        Else
            group_to_open = ""
        End If
        open_sms()
    End Sub
    ''' <summary>
    ''' Window geometry is captured with Get_Window_Size before the switch. The menu is hidden
    ''' rather than closed, because closing it would run FormClosing and End the program.
    ''' </summary>
    Sub open_sms()
        Me.focus_text.Focus()
        Get_Window_Size(Me)
        Dim smsForm As New SMS_Main_Menu
        smsForm.Show()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Same flow as the SMS button, but for the email list and Email_Main_Menu.
    ''' </summary>
    Private Sub ToolStripButton1_email_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_email.Click
        If Email_List.SelectedIndex > -1 Then
            group_to_open = Email_List.Items(Email_List.SelectedIndex).ToString
        Else
            group_to_open = ""
        End If
        open_email()
    End Sub
    Sub open_email()
        Me.focus_text.Focus()
        Get_Window_Size(Me)
        Dim emailForm As New Email_Main_Menu
        emailForm.Show()
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Set to -1 by the ItemException handler whenever it shows the password prompt.
    ''' </summary>
    Dim Zip_Password_active As Integer
    ''' <summary>
    ''' Set to -1 by the handler when the password prompt is cancelled; the import then returns
    ''' straight after extraction.
    ''' </summary>
    Dim aborted_import As Integer
    ''' <summary>
    ''' Per-import state is reset first, so the retry counter and the message-once flag start fresh
    ''' for each archive. The flow runs: choose file, check it with Test_Zip, clear upload_path,
    ''' extract, check the password outcome, run Import_load, reload the lists.
    ''' </summary>
    Private Sub ToolStripButton1_import_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_import.Click

        Try
            Me.focus_text.Focus()
            dn_once = 0
            m_RetryCounter = 0
            aborted_import = 0

            Dim View_sel_file As New OpenFileDialog() With {
                .Title = "Load Communicator import file...",
                .Filter = "Zip|*.zip"
            }

            If View_sel_file.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            Dim filename As String
            If View_sel_file.FileName IsNot Nothing Then
                filename = View_sel_file.FileName
            Else
                Exit Sub
            End If

            If Len(filename) = 0 Then
                Exit Sub
            End If
            ' Test_Zip has already shown its own message when it returns -1.
            If Test_Zip(filename) = -1 Then Exit Sub
            ' Old uploads are removed only after the archive passes Test_Zip, so a rejected file
            ' leaves upload_path as it was.
            cleanup_old_files()
            Dim sourceFile As New DiskFile(filename)
            Dim sourceArchive As New ZipArchive(sourceFile)
            sourceArchive.DefaultDecryptionPassword = ""

            Dim thDestination As New DiskFolder(upload_path)
            Dim anyAcceptance As Object = "*.*"
            Try
                ' Every entry is accepted. An entry that fails to decrypt raises ItemException
                ' through m_zipEvents, so the prompting happens inside this call.
                sourceArchive.CopyFilesTo(m_zipEvents, "Extracting", thDestination, True, True, anyAcceptance)
                If aborted_import = -1 Then Exit Sub
                ' A password was asked for but nothing was extracted, so the import is treated as
                ' failed with a wrong password.
                If Zip_Password_active <> 0 AndAlso CountFiles(upload_path, "*.*") = 0 Then
                    MsgBox("Incorrect Password has been entered", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

            Catch ex As Exception
                MsgBox("The program was unable to open the import file" &
                                Carriage_R_D &
                                "The following is the error message received" &
                                Carriage_R_D &
                                ex.Message, MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try

            ' The lists are reloaded from disk only when pass1 is -1 after this dialog closes.
            Import_load.ShowDialog()
            If pass1 = -1 Then
                Load_lists()

                MsgBox("The new lists have now been installed", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim outmessage As String = ""
            Call err("Import", ex, outmessage, 0)
        End Try
    End Sub
    Private Sub cleanup_old_files()
        ' Any error from RemoveFiles is ignored and the import carries on.
        On Error Resume Next
        RemoveFiles(upload_path, "*.*") 'clear out old files
    End Sub
    ''' <summary>
    ''' Returns 0 when one of the archive's "*.Dat" entries has FullName equal to "\" followed by
    ''' Import_Test_File, compared upper-cased. Because of the leading backslash, only an entry at
    ''' the archive root matches; "\sub\name.dat" does not. A missing file, no match, or any
    ''' exception returns -1 after a message.
    ''' </summary>
    Function Test_Zip(zipFilename As String) As Integer
        Try
            Dim filePattern As String = "*.Dat"
            Dim File As New DiskFile(zipFilename)
            If Not File.Exists Then
                MsgBox("This is not a " & Pc & " import file", MsgBoxStyle.Information, Pc)
                Return -1
            End If
            Dim sourceZip = New ZipArchive(File)
            Dim files() As AbstractFile = sourceZip.GetFiles(True, filePattern)
            For Each singlefile As AbstractFile In files
                If UCase(singlefile.FullName) = "\" & UCase(Import_Test_File) Then
                    Return 0
                End If
            Next singlefile
            MsgBox("This is not a " & Pc & " import file for this version of the program", MsgBoxStyle.Information, Pc)
            Return -1
        Catch ex As Exception
            err("Testing Zip file", ex, "", 0)
            Return -1
        End Try
    End Function
    Private Sub Sms_List_DoubleClick(sender As Object, e As EventArgs) Handles Sms_List.DoubleClick
        If Sms_List.SelectedIndex > -1 Then
            group_to_open = Sms_List.Items(Sms_List.SelectedIndex).ToString
            open_sms()
        End If
    End Sub

    ''' <summary>
    ''' Selecting in one list clears the other, so at most one list holds a selection. The tag,
    ''' untag, delete and CellEndEdit handlers rely on this when they test the SMS list first and
    ''' otherwise use the email list.
    ''' </summary>
    Private Sub Sms_List_GotFocus(sender As Object, e As EventArgs) Handles Sms_List.GotFocus
        Email_List.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Rebuilds the grid as a tag checkbox plus four read-only text columns in the same order that
    ''' load_table adds values. typ 1 labels the last column "Phone" and any other value labels it
    ''' "Email". Programmatic sort mode stops header clicks from re-sorting, so rows keep file
    ''' record order, which CellEndEdit depends on.
    ''' </summary>
    Sub Clear_Table(ByVal typ As Integer)
        On Error Resume Next
        List_data.Columns.Clear()
        List_data.DataBindings.Clear()
        List_data.DataSource = Nothing
        List_data.DataMember = Nothing
        Dim cb1 As New DataGridViewCheckBoxColumn(False) With {
            .HeaderText = "Tag",
            .Name = "Send1"
        }
        List_data.Columns.Add(cb1)
        List_data.Columns.Add("send2", "Surname")
        List_data.Columns.Add("send3", "Name")
        List_data.Columns.Add("send4", "Type")
        If typ = 1 Then
            List_data.Columns.Add("send5", "Phone")
        Else
            List_data.Columns.Add("send5", "Email")
        End If


        List_data.Columns(0).Width = 50
        List_data.Columns(1).Width = 200
        List_data.Columns(2).Width = 200
        List_data.Columns(3).Width = 130
        List_data.Columns(4).Width = 395
        List_data.Columns(1).ReadOnly = True
        List_data.Columns(2).ReadOnly = True
        List_data.Columns(3).ReadOnly = True
        List_data.Columns(4).ReadOnly = True
        List_data.Columns(1).SortMode = DataGridViewColumnSortMode.Programmatic
        List_data.Columns(2).SortMode = DataGridViewColumnSortMode.Programmatic
        List_data.Columns(3).SortMode = DataGridViewColumnSortMode.Programmatic
        List_data.Columns(4).SortMode = DataGridViewColumnSortMode.Programmatic

    End Sub
    ''' <summary>
    ''' -1 while a list is being loaded into the grid; CellEndEdit exits at -1 so that filling the
    ''' grid writes nothing back to the file.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' The file path is lists_path joined to the value ListItemD9 returns for the selected item.
    ''' Clear_Table(1) gives the SMS column layout before the records are loaded.
    ''' </summary>
    Private Sub Sms_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sms_List.SelectedIndexChanged
        On Error Resume Next
        If Sms_List.SelectedIndex > -1 Then
            If btn_tag.Enabled = False Then
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                Button1.Enabled = True
            End If
            loading = -1 '
            Call Clear_Table(1)

            Dim fl As String = lists_path & ListItemD9(Sms_List, Sms_List.SelectedIndex)

            Call load_table(fl)
            loading = 0 '
        End If
    End Sub
    ''' <summary>
    ''' Opens the list as a random-access file whose record length is Len(Com_Send). The record
    ''' count is file length divided by that length; for example, 640 bytes with 64-byte records
    ''' gives 10. Records are read in order into the shared Com_Send and added as rows, so row n
    ''' holds record n+1. Finally closes file number 1 even after an error, and the other handlers
    ''' reuse the same number.
    ''' </summary>
    Private Sub load_table(ByVal fl As String)
        Try
            Dim tg As Integer
            Dim f_type, f_name, f_surname, p_email As String
            FileOpen(1, fl, OpenMode.Random, OpenAccess.Read, , Len(Com_Send))
            Dim recs As Integer = CInt(LOF(1) / Len(Com_Send))
            For Count As Integer = 1 To recs
                FileGet(1, Com_Send, Count)

                tg = Com_Send.tag
                Dim family_group As Integer = Com_Send.family_group
                f_type = Trim(Com_Send.E_type)
                f_name = Trim(Com_Send.E_Name)
                f_surname = Trim(Com_Send.E_Surname)
                p_email = Trim(Com_Send.E_Data)
                ' Trim does not remove Chr(0), so a name starting with a null character is shown
                ' as empty.
                If Len(f_name) > 0 AndAlso Asc(f_name) = 0 Then f_name = ""
                ' A family_group value of -1 adds " Family" to the displayed surname; for example,
                ' "Smith" becomes "Smith Family". Only the grid shows this, not the file.
                If family_group = -1 Then
                    f_surname = f_surname & " Family"
                End If
                List_data.Rows.Add(tg, f_surname, f_name, f_type, p_email)
            Next

            If List_data.Rows.Count > 0 Then
                ' The current cell is placed on column 4 of row 0 rather than on the tag checkbox.
                List_data.CurrentCell = List_data.Item(4, 0)
            End If
        Catch ex As Exception
            Dim outmessage As String = ""
            Call err("Communicator Main Menu Load Table", ex, outmessage, 0)
        Finally
            FileClose(1)
        End Try
    End Sub
    Private Sub Email_List_DoubleClick(sender As Object, e As EventArgs) Handles Email_List.DoubleClick
        If Email_List.SelectedIndex > -1 Then
            group_to_open = Email_List.Items(Email_List.SelectedIndex).ToString
            open_email()
        End If
    End Sub

    Private Sub Email_List_GotFocus(sender As Object, e As EventArgs) Handles Email_List.GotFocus
        Sms_List.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Same flow as the SMS list, using the email column layout (typ 2).
    ''' </summary>
    Private Sub Email_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_List.SelectedIndexChanged
        On Error Resume Next
        If Email_List.SelectedIndex > -1 Then
            If btn_tag.Enabled = False Then
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                Button1.Enabled = True
            End If
            loading = -1 '
            Clear_Table(2)
            Dim fl As String = lists_path & ListItemD9(Email_List, Email_List.SelectedIndex)
            load_table(fl)
            loading = 0 '

        End If
    End Sub

    Private Sub List_data_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles List_data.CellClick

    End Sub

    Private Sub List_data_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles List_data.CellContentClick

    End Sub

    ''' <summary>
    ''' Writes one row's tag back to its list file. Grid rows start at 0 and records at 1, so row 0
    ''' maps to record 1. The whole record is read, only its tag is changed, and it is written back
    ''' to the same position, so the other fields are kept.
    ''' </summary>
    Private Sub List_data_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles List_data.CellEndEdit
        If loading = -1 Then Exit Sub 'input from load routine

        On Error Resume Next
        Dim row As Integer = e.RowIndex + 1
        Dim fl As String
        If Sms_List.SelectedIndex > -1 Then
            fl = lists_path & ListItemD9(Sms_List, Sms_List.SelectedIndex)
        Else
            fl = lists_path & ListItemD9(Email_List, Email_List.SelectedIndex)
        End If

        FileOpen(1, fl, OpenMode.Random, OpenAccess.ReadWrite, , Len(Com_Send))
        FileGet(1, Com_Send, row)
        Com_Send.tag = List_data.Item(0, row - 1).Value
        FilePut(1, Com_Send, row)
        FileClose(1)

    End Sub

    Private Sub List_data_Click(sender As Object, e As EventArgs) Handles List_data.Click

    End Sub

    Private Sub List_data_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles List_data.EditingControlShowing

    End Sub

    Private Sub List_data_EditModeChanged(sender As Object, e As EventArgs) Handles List_data.EditModeChanged

    End Sub

    ''' <summary>
    ''' Ticks every grid row whose surname cell is non-empty, then sets tag True on every record in
    ''' the selected list's file. The grid and the file are each updated directly, not through
    ''' CellEndEdit.
    ''' </summary>
    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        On Error Resume Next
        If Sms_List.SelectedIndex = -1 And Email_List.SelectedIndex = -1 Then Exit Sub
        For Row_num As Integer = 0 To List_data.RowCount - 1

            If Len(List_data.Item(1, Row_num).Value) > 0 Then
                List_data.Item(0, Row_num).Value = True
            End If
        Next
        Dim fl As String
        If Sms_List.SelectedIndex > -1 Then
            fl = lists_path & ListItemD9(Sms_List, Sms_List.SelectedIndex)
        Else
            fl = lists_path & ListItemD9(Email_List, Email_List.SelectedIndex)
        End If
        FileOpen(1, fl, OpenMode.Random, OpenAccess.ReadWrite, , Len(Com_Send))
        Dim recs As Integer = CInt(LOF(1) / Len(Com_Send))
        For Count As Integer = 1 To recs
            FileGet(1, Com_Send, Count)
            Com_Send.tag = True
            FilePut(1, Com_Send, Count)
        Next
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Mirror of the tag button: clears the checkbox on rows with a surname, then sets tag False on
    ''' every record in the file.
    ''' </summary>
    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        On Error Resume Next
        If Sms_List.SelectedIndex = -1 And Email_List.SelectedIndex = -1 Then Exit Sub
        For Row_num As Integer = 0 To List_data.RowCount - 1
            If Len(List_data.Item(1, Row_num).Value) > 0 Then
                List_data.Item(0, Row_num).Value = False
            End If
        Next
        Dim fl As String
        If Sms_List.SelectedIndex > -1 Then
            fl = lists_path & ListItemD9(Sms_List, Sms_List.SelectedIndex)
        Else
            fl = lists_path & ListItemD9(Email_List, Email_List.SelectedIndex)
        End If
        FileOpen(1, fl, OpenMode.Random, OpenAccess.ReadWrite, , Len(Com_Send))
        Dim recs As Integer = CInt(LOF(1) / Len(Com_Send))
        For Count As Integer = 1 To recs
            FileGet(1, Com_Send, Count)
            Com_Send.tag = False
            FilePut(1, Com_Send, Count)
        Next
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Deletes the selected list after the user confirms, naming it with the text ListDesc returns.
    ''' The file is deleted only if it exists, then the item is removed and the grid is cleared with
    ''' the matching column layout. Selecting item 0 afterwards fires SelectedIndexChanged and loads
    ''' the next list; if none are left, the grid keeps only its headers.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            If Sms_List.SelectedIndex = -1 And Email_List.SelectedIndex = -1 Then Exit Sub
            Dim fl, lst As String
            If Sms_List.SelectedIndex > -1 Then
                fl = lists_path & ListItemD9(Sms_List, Sms_List.SelectedIndex)
                lst = ListDesc(Sms_List, Sms_List.SelectedIndex)
            Else
                fl = lists_path & ListItemD9(Email_List, Email_List.SelectedIndex)
                lst = ListDesc(Email_List, Email_List.SelectedIndex)
            End If
            If (MsgBox("Please confirm that you wish to delete the list '" & lst & "'", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbNo) Then Exit Sub
            If System.IO.File.Exists(fl) Then
                System.IO.File.Delete(fl)
            End If

            If Sms_List.SelectedIndex > -1 Then
                Sms_List.Items.RemoveAt(Sms_List.SelectedIndex)
                Call Clear_Table(1)
                If Sms_List.Items.Count > 0 Then
                    Sms_List.SelectedIndex = 0
                End If
            Else
                Email_List.Items.RemoveAt(Email_List.SelectedIndex)
                Call Clear_Table(2)
                If Email_List.Items.Count > 0 Then
                    Email_List.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            Dim outmessage As String = ""
            Call err("Communicator Main Menu Delete List", ex, outmessage, 0)
        End Try
    End Sub

End Class
