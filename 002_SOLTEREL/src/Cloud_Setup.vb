' Provides the settings form for Cloud mode. The user turns Cloud mode on or off, picks an
' auto-detected or manually browsed Dropbox folder, and enters a password and user name. Load
' fills the controls from Cloud_Active.dat, and Shown offers the setup assistant once. Each edit
' sets the shared change flag to -1, and FormClosing validates and rewrites that file only when
' the flag is set and the Cancel button was not used. The ressetting flag lets code change the
' Cloud checkbox without running its handler's dialog. Btn_join writes Cloud_ID.dat and drops a
' .Rqs request file into the Dropbox cloud folder.
Imports System.IO

Public Class Cloud_Setup
    ''' <summary>
    ''' Flags use -1 for set and 0 for clear. loaded is set once by Shown, change marks unsaved
    ''' edits, cancel_option marks a close with no saving, Email_Setup_Done notes the email dialog
    ''' was opened this session, and ressetting swallows one Cloud checkbox event.
    ''' </summary>
    Dim loaded As Integer, cancel_option As Integer, change As Integer, Email_Setup_Done As Integer, ressetting As Integer

    Private Sub Cloud_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim resulte As Integer, varText As String, varText1 As String, variable As String
        Try
            ' When Button2 set cancel_option, every check and save is skipped and the form is
            ' simply disposed.
            If cancel_option = 0 Then
                If change = -1 Then
                    If Cloud_Active_Option.Checked = True Then
                        ' The email prompt appears only when email setup was not opened this
                        ' session and no Cloud_Email.Data exists. Answering Yes keeps the form
                        ' open and runs the email setup button.
                        If Email_Setup_Done = 0 Then
                            If File.Exists(local_setting_path & "Cloud_Email.Data") = False Then
                                If MsgBox("Email has not been setup when in Cloud mode." & Carriage_R_D & "Setting up emails is recommended if you are planning on sending emails when in Cloud mode." & Carriage_R_D & "Would you like to enter the Cloud email setup area now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbYes Then
                                    e.Cancel = True
                                    Btn_Email_Setup.PerformClick()
                                    Exit Try
                                End If
                            End If
                        End If
                    End If
                    If Cloud_Active_Option.Checked = True Then
                        ' Password and user name are checked after trimming, so input of only
                        ' spaces counts as empty and blocks the close.
                        If Len(Trim(password_entry.Text)) = 0 Then
                            MsgBox("Please enter a password used to unlock the Cloud files", MsgBoxStyle.Information, Pc)
                            password_entry.Focus()
                            e.Cancel = True
                            Exit Try
                        End If
                        If Len(Trim(User_Name.Text)) = 0 Then
                            MsgBox("Please enter a user name used to identify yourself when you update records on the Cloud", MsgBoxStyle.Information, Pc)
                            User_Name.Focus()
                            e.Cancel = True
                            Exit Try
                        End If
                        If Manual_button.Checked = True Then
                            varText1 = dropbox_Folder.Text
                            varText = dropbox_Folder.Text
                        Else
                            varText1 = "Drop Box Active"
                            varText = Find_Auto_Mode_Drop_Box_Folder()
                        End If
                        ' A failed folder test only records resulte = -1 and shows a message.
                        ' Saving still goes ahead, and resulte later suppresses the restart
                        ' notice.
                        If Cloud_Setup_Test_folder(varText) = False Then
                            MsgBox("This setup program was unable to complete the setup either because Dropbox has not been installed or the church office has not shared the Pastoral Care Data folder with the edition of Dropbox installed on this computer.", MsgBoxStyle.Information, Pc)
                            resulte = -1
                        End If
                        If Cloud_Active_Option.Checked = True Then
                            If Manual_button.Checked = True Then
                                varText1 = dropbox_Folder.Text
                                Drop_Box_folder = varText1
                            Else
                                varText1 = "Drop Box Active"
                                Drop_Box_folder = Find_Auto_Mode_Drop_Box_Folder()
                            End If
                            ' The cloud folder is the base folder plus PC_Cloud_Folder and a
                            ' backslash, and the upload folder sits inside it under Upload\.
                            Drop_Box_folder = Drop_Box_folder & PC_Cloud_Folder & "\"
                            Drop_Box_Upload_folder = Drop_Box_folder & "Upload\"
                            ' Cloud_Active.dat holds four lines: the folder or the marker "Drop
                            ' Box Active", the trimmed password, 1 or 0 for notices, and the
                            ' trimmed user name. Cloud_Setup_Load reads them back in this same
                            ' order.
                            If File.Exists(local_setting_path & "Cloud_Active.dat") Then File.Delete(local_setting_path & "Cloud_Active.dat")
                            Dim outputFile As New StreamWriter(local_setting_path & "Cloud_Active.dat")
                            outputFile.WriteLine(varText1)
                            outputFile.WriteLine(Trim(password_entry.Text))
                            If Cloud_Notice.Checked = True Then
                                outputFile.WriteLine("1")
                                Cloud_Notification = 1
                            Else
                                outputFile.WriteLine("0")
                                Cloud_Notification = 0
                            End If
                            outputFile.WriteLine(Trim(User_Name.Text))
                            outputFile.Close()
                            outputFile.Dispose()
                        End If
                    Else
                        ' Turning Cloud mode off removes both the join ID and the settings file,
                        ' so the next Load falls back to auto mode with the checkbox clear.
                        If File.Exists(local_setting_path & "Cloud_ID.dat") Then File.Delete(local_setting_path & "Cloud_ID.dat")
                        If File.Exists(local_setting_path & "Cloud_Active.dat") Then File.Delete(local_setting_path & "Cloud_Active.dat")
                    End If
                End If
                ' This reminder runs even when nothing changed. It fires whenever Cloud mode is on
                ' and Cloud_ID.dat is missing, and answering No keeps the form open.
                If Cloud_Active_Option.Checked = True Then
                    If File.Exists(local_setting_path & "Cloud_ID.dat") = False Then
                        If MsgBox("Please Note - You have enabled Cloud and as yet you haven't pressed the button Join Cloud Network" & Carriage_R_D &
                               "The church office needs to give you permission to access Pastoral Care on Cloud, to request permission press the Join Cloud Network button." & Carriage_R_D &
                               "Do you wish to exit this setup area?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbNo Then
                            e.Cancel = True
                            Exit Try
                        End If
                    End If
                End If
                If Cloud_Active_Option.Checked = True Then
                    If change = -1 Then
                        If resulte <> -1 Then
                            MsgBox("When Pastoral Care next starts an option will be made available for entering Cloud mode.", MsgBoxStyle.Information, Pc)
                        End If
                    End If
                End If
            End If
            ' Reached only when no check left the Try early. Each Exit Try jumps past this call,
            ' so a cancelled close leaves the form usable.
            MyBase.Dispose()
        Catch ex As Exception
            variable = ""
            ' Any exception during validation or file writing is passed to err under the "Cloud
            ' Setup Save" label.
            err("Cloud Setup Save", ex, variable, 0)
        End Try
    End Sub

    Private Sub Cloud_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'key short cuts
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()
        ' The two scaling calls bracket InitializeComponent, one running before the controls are
        ' created and one after.
        Call Scale_Mode_Auto_Set(Me) 'Scaling Code
        ' This call is required by the designer.
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me) 'Scaling Code
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Cloud_Setup_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' A key press with character code 26 opens the New_Dropbox_Path dialog.
        If Asc(e.KeyChar) = 26 Then
            New_Dropbox_Path.ShowDialog()
        End If
    End Sub

    Private Sub Cloud_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim varText As String, variable As String
        Try
            ' pass10 is cleared here and set to -1 only when the Cloud checkbox is accepted
            ' through Cloud_Message.
            pass10 = 0
            LoadHelp(Me)
            If File.Exists(local_setting_path & "Cloud_Active.dat") = True Then
                'load setting
                Dim reader As New StreamReader(local_setting_path & "Cloud_Active.dat")
                varText = reader.ReadLine
                password_entry.Text = reader.ReadLine
                If Val(reader.ReadLine) <> 0 Then
                    Cloud_Notice.Checked = True
                Else
                    Cloud_Notice.Checked = False
                End If
                User_Name.Text = reader.ReadLine
                reader.Close()
                reader.Dispose()
                ' Setting the checkbox and radio buttons here fires their CheckedChanged handlers,
                ' which set change to -1. Manual_button does not open the browser yet, because
                ' loaded is still 0 until Shown.
                Cloud_Active_Option.Checked = True
                ' The "Drop Box Active" marker means auto mode, so the folder shown is recomputed
                ' by Find_Auto_Mode_Drop_Box_Folder rather than read from the file.
                If varText = "Drop Box Active" Then
                    default_button.Checked = True
                    dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
                Else
                    Manual_button.Checked = True
                    dropbox_Folder.Text = varText
                End If
            Else
                default_button.Checked = True
                dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
            End If
            ' Clears the change flag that the control updates above raised, so merely opening and
            ' closing the form does not resave.
            change = 0
        Catch ex As Exception
            variable = ""
            err("Cloud Setup Load", ex, variable, 0)
        End Try
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        'button Help clicked.
        LoadHelpButton(Tag)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles Cloud_Active_Option.CheckedChanged
        ' A programmatic change preceded by ressetting = -1 is consumed here once, skipping the
        ' Cloud_Message dialog and the change flag.
        If ressetting = -1 Then
            ressetting = 0
            Exit Sub
        End If
        change = -1
        If Cloud_Active_Option.Checked = False Then
            Panel1.Enabled = False
        Else
            Panel1.Enabled = True
            ' When Cloud_Message leaves pass1 at -1, the tick is reverted. ressetting is set first
            ' so the revert does not re-enter this handler's logic.
            Cloud_Message.ShowDialog()
            If pass1 = -1 Then
                ressetting = -1
                Panel1.Enabled = False
                Cloud_Active_Option.Checked = False
            Else
                pass10 = -1
            End If
        End If
    End Sub

    Private Sub Manual_button_CheckedChanged(sender As Object, e As EventArgs) Handles Manual_button.CheckedChanged
        change = -1
        If Manual_button.Checked = True Then
            Btn_Open.Enabled = True
            Label1.Enabled = True
            dropbox_Folder.Enabled = True
            ' The folder browser opens automatically only after Shown has set loaded, so choosing
            ' manual mode in Load does not pop it up.
            If loaded = -1 Then
                Btn_Open.PerformClick()
            End If
        End If
    End Sub

    Private Sub default_button_CheckedChanged(sender As Object, e As EventArgs) Handles default_button.CheckedChanged
        change = -1
        Btn_Open.Enabled = False
        ' Switching to default mode refills the folder box from auto detection and disables
        ' browsing.
        dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
    End Sub

    Private Sub Cloud_Setup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Shown can fire again, and the loaded guard keeps the assistant prompt to the first
        ' showing.
        If loaded = -1 Then Exit Sub
        loaded = -1
        Dim resulte As Integer
        change = 0
        ' And binds tighter than Or, so the prompt appears when both fields are blank, or when
        ' Cloud mode is off. For example, a filled password with the checkbox clear still prompts.
        If Len(Trim(password_entry.Text)) = 0 And Len(Trim(User_Name.Text)) = 0 Or Cloud_Active_Option.Checked = False Then
            resulte = MsgBox("Cloud Guest configuration is yet to be setup." & Carriage_R_D &
                   "Would you like to use the Setup Assistant?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            If resulte = vbYes Then
                'setup folders
                ressetting = -1
                Cloud_Active_Option.Checked = True
                ressetting = 0
                Install_Dropbox_Now.PerformClick()
            End If
        End If
    End Sub

    'close form button pressed.
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Marks the close as a cancel, so FormClosing discards edits without validating or saving.
        cancel_option = -1
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Email_Setup.Click
        'create cloud Email Forwarding files.
        Email_Setup_Done = -1
        Cloud_Email_Setup.ShowDialog()
    End Sub

    Private Sub password_entry_TextChanged(sender As Object, e As EventArgs) Handles password_entry.TextChanged
        ' Typing in either field or toggling notices marks the settings as changed, so FormClosing
        ' will rewrite Cloud_Active.dat.
        change = -1
    End Sub

    Private Sub User_Name_TextChanged(sender As Object, e As EventArgs) Handles User_Name.TextChanged
        change = -1
    End Sub

    Private Sub Cloud_Notice_CheckedChanged(sender As Object, e As EventArgs) Handles Cloud_Notice.CheckedChanged
        change = -1
    End Sub

    Private Sub Btn_join_Click(sender As Object, e As EventArgs) Handles Btn_join.Click
        ' Only an empty user name is rejected here, since the text is not trimmed as it is in
        ' FormClosing.
        If Len(User_Name.Text) = 0 Then
            MsgBox("Please enter a computer name before continuing." & Carriage_R_D & "The computer name is used to identify which computer is being used by the Cloud Host program, you may have different user accounts on this computer but all share the common computer name with the Cloud Host program.", MsgBoxStyle.Information, Pc)
            User_Name.Focus()
            Exit Sub
        End If
        Dim varText As String
        If Manual_button.Checked = True Then
            varText = dropbox_Folder.Text
            Drop_Box_folder = varText
        Else
            varText = Find_Auto_Mode_Drop_Box_Folder()
            Drop_Box_folder = varText
        End If
        ' A failed folder test stops the join with a message and writes no files.
        If Cloud_Setup_Test_folder(varText) = False Then
            MsgBox("Before you can join the Pastoral Care Cloud network you need to resolve the issues of Pastoral Care accessing the Dropbox folder on this computer", MsgBoxStyle.Information, Pc)
        Else
            Drop_Box_folder = Drop_Box_folder & PC_Cloud_Folder & "\"
            Dim result As Integer
            ' A first join goes ahead without asking. An existing Cloud_ID.dat triggers a rejoin
            ' question, and No ends the click.
            If File.Exists(local_setting_path & "Cloud_ID.dat") = False Then
                result = vbYes
            Else
                result = MsgBox("You have previously requested this computer to join the Cloud network." & Carriage_R_D &
                "The process is that once the church office has approved your request you will then be able to access and edit Pastoral Care files on Cloud. If you have requested to join recently then you do not need to attempt to join again." & Carriage_R_D &
                "Do you wish to rejoin the church Cloud network again?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            End If
            If result <> vbNo Then
                Cloud_Unique_Id.ShowDialog()
                ' Cloud_Unique_Id leaves pass1 at 1 to use the MAC address as the ID, and any
                ' other value uses GetRandom_ID.
                If pass1 = 1 Then
                    Cloud_User_ID = getMacAddress()
                Else
                    Cloud_User_ID = GetRandom_ID()
                End If
                If Len(Cloud_User_ID) = 0 Then
                    MsgBox("Unable to setup Cloud for this computer as Pastoral Care is unable to locate the network card", MsgBoxStyle.Information, Pc)
                Else
                    ' Cloud_ID.dat is written before the request file. Its existence is what
                    ' FormClosing checks to decide whether this computer has joined.
                    Dim outputFile As New StreamWriter(local_setting_path & "Cloud_ID.dat")
                    outputFile.WriteLine(Cloud_User_ID)
                    outputFile.Close()
                    outputFile.Dispose()
                    ' The request file is named with a random five-digit number from
                    ' GetRandomNumber(10000, 99999), for example 48213.Rqs. It holds the user name
                    ' and the ID on two lines.
                    Dim i As Integer = GetRandomNumber(10000, 99999)
                    Dim outputFile1 As New StreamWriter(Drop_Box_folder & CStr(i) & ".Rqs") 'send message to Dropbox folder
                    outputFile1.WriteLine(User_Name.Text)
                    outputFile1.WriteLine(Cloud_User_ID)
                    outputFile1.Close()
                    outputFile1.Dispose()
                    MsgBox("Your request for this computer to join the church Cloud network has been made." & Carriage_R_D &
                            "The next step is for the church office to approve your request using the Pastoral Care Cloud Host program, once they have approved your request this computer will have access to the Cloud network when you enter Pastoral Care.", MsgBoxStyle.Information, Pc)
                End If
            End If
        End If
    End Sub

    Private Sub Btn_Open_Click(sender As Object, e As EventArgs) Handles Btn_Open.Click
        Dim varstring As String = ""
        FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Dropbox\"
        FolderBrowserDialog1.Description = "Select the Dropbox folder"
        FolderBrowserDialog1.ShowNewFolderButton = False
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            ' Cancelling with an empty folder box falls back to default mode, whose handler fills
            ' the box automatically.
            If Len(dropbox_Folder.Text) = 0 Then
                default_button.Checked = True
            End If
        Else
            change = -1
            ' A trailing backslash is appended unless Right1 reports the path already ends with
            ' one.
            If Right1(FolderBrowserDialog1.SelectedPath, 1) <> "\" Then
                varstring = FolderBrowserDialog1.SelectedPath & "\"
            Else
                varstring = FolderBrowserDialog1.SelectedPath
            End If
            Try
                ' UCase makes the match case-insensitive against the upper-case key. In
                ' "D:\Dropbox\Cloud_Pastoral_Care\" the offset is 12, so Left1 receives 11.
                Dim intOffset As Integer = InStr(UCase(varstring), "CLOUD_PASTORAL_CARE", CompareMethod.Binary)
                If intOffset > 0 Then
                    varstring = Left1(varstring, intOffset - 1)
                End If

            Catch ex As Exception

            End Try
            dropbox_Folder.Text = varstring
        End If
    End Sub

    Private Sub Install_Dropbox_Click(sender As Object, e As EventArgs) Handles Install_Dropbox_Now.Click
        ' PassA and PassB carry the current entries into Cloud_Setup_Assistant, and they are read
        ' back into the fields after it closes.
        PassA = Trim(password_entry.Text)
        PassB = Trim(User_Name.Text)
        ressetting = -1
        Cloud_Active_Option.Checked = True
        ressetting = 0
        Cloud_Notice.Checked = True
        ' pass1 is reset first so a value left by an earlier dialog is not mistaken for this
        ' assistant's result. A value of -1 afterwards means Cloud mode is switched back off.
        pass1 = 0
        Cloud_Setup_Assistant.ShowDialog()
        If pass1 = -1 Then
            ressetting = -1
            ' The ressetting guard lets the checkbox revert without showing Cloud_Message again.
            Cloud_Active_Option.Checked = False
            Panel1.Enabled = False
            ressetting = 0
        Else
            change = -1
            Panel1.Enabled = True
            password_entry.Text = PassA
            User_Name.Text = PassB
            dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
        End If
    End Sub

    Private Sub dropbox_Folder_TextChanged(sender As Object, e As EventArgs) Handles dropbox_Folder.TextChanged

    End Sub
End Class
