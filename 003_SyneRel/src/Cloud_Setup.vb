' Lets the user configure this machine as the cloud host: which of seven church databases to
' share, per-church portrait and notes flags, extra data types, the Dropbox location, the update
' delay, the password and startup options. Load reads the folder mode and delay from
' Cloud_Host.dat, fills the church list from the shared Backup_Data table and snapshots that
' table. The check handlers then edit Backup_Data in place for the selected church. Closing saves
' everything unless cancel_option is set, in which case the snapshot is written back. The loading
' flag stops handlers from writing while code itself sets controls.
Imports System.IO

Public Class Cloud_Setup
    ''' <summary>
    ''' Becomes -1 only once the form is shown, so Manual_button being checked during Load does not
    ''' pop up the folder browser.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 only by the Cancel button; FormClosing then restores the snapshot instead of
    ''' saving.
    ''' </summary>
    Dim cancel_option As Integer
    ''' <summary>
    ''' Set to -1 while code fills controls, so ItemCheck and CheckedChanged handlers ignore those
    ''' changes rather than writing them into Backup_Data.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' Snapshot of Backup_Data taken on load: 7 churches by 3 flags (included, portraits, notes),
    ''' each -1 or 0.
    ''' </summary>
    Dim Backup_Data_memory(6, 2) As Integer
    ''' <summary>
    ''' Password as it was at load, compared on save to pick which notice to show.
    ''' </summary>
    Dim P_memory As String
    ''' <summary>
    ''' Keeps the evaluation-mode note to at most one showing per form instance.
    ''' </summary>
    Dim message_done As Integer
    ''' <summary>
    ''' Saving happens here, so any close (Close button or title bar) saves unless cancelled;
    ''' setting e.Cancel on a failed check keeps the form open for correction.
    ''' </summary>
    Private Sub Cloud_Setup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim FS As String
        Dim FS1 As String
        Dim count As Integer
        Dim temp1 As Integer
        Try

            If cancel_option = 0 Then

                ' count turns -1 at the first checked church; still 0 means nothing was selected.
                count = 0
                For lp1 = 0 To church.Items.Count - 1
                    If church.GetItemChecked(lp1) = True Then count = -1 : Exit For
                Next
                If count = 0 Then
                    MsgBox("You need to select which church database to add to the Cloud Network before continuing", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    e.Cancel = True
                    church.Focus()
                    Exit Sub
                End If


                If Len(Trim(password_entry.Text)) = 0 Then
                    MsgBox("Please enter a password used to lock the Cloud files" & Carriage_R_D & "This password is given to users to enter into their edition of Pastoral Care so they can access the Cloud data", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    password_entry.Focus()
                    e.Cancel = True
                    Exit Sub
                End If

                ' Set before the folder test, so it stays -1 even when that test keeps the form
                ' open.
                Cloud_setup_change = -1

                ' Manual mode stores the typed path; auto mode stores the marker "Drop Box Active"
                ' and resolves the folder afresh, which is exactly what Load expects on the first
                ' line.
                If Manual_button.Checked = True Then
                    FS = dropbox_Folder.Text
                    Drop_Box_folder = FS
                Else
                    FS = "Drop Box Active"

                    Drop_Box_folder = Find_Auto_Mode_Drop_Box_Folder()

                End If

                ' A result of 0 is treated as failure, and nothing is written.
                If Cloud_Setup_Test_folder(Drop_Box_folder) = 0 Then
                    MsgBox("Due to an issues in establishing the Dropbox location the program is going to return you back to the setup area.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    e.Cancel = True
                    Exit Sub
                End If

                ' Appended only after the test, so the test sees the bare Dropbox folder; e.g.
                ' "D:\Dropbox\" becomes "D:\Dropbox\" & PC_Cloud_Folder & "\", with uploads under
                ' its "Upload\" subfolder.
                Drop_Box_folder = Drop_Box_folder & PC_Cloud_Folder & "\"
                Drop_Box_Upload_folder = Drop_Box_folder & "Upload\"

                ' Clamps the delay to 1..60: "-5" and "0" become "1", "90" becomes "60";
                ' non-numeric text gives Val 0 and so also becomes "1".
                If Val(update_delay.Text) < 0 Then update_delay.Text = "1"
                If Val(update_delay.Text) = 0 Then update_delay.Text = "1"
                If Val(update_delay.Text) > 60 Then update_delay.Text = "60"

                If File.Exists(local_setting_path & "Cloud_Host.dat") = True Then
                    File.Delete(local_setting_path & "Cloud_Host.dat")
                End If
                Dim objWriter As New System.IO.StreamWriter(local_setting_path & "Cloud_Host.dat")
                Try
                objWriter.WriteLine(FS)

                objWriter.WriteLine(Trim(update_delay.Text))
                ' Each row is "included,portraits,notes" using -1 or 0, e.g. "-1,0,-1".
                For lp1 = 0 To 6
                    objWriter.WriteLine(Backup_Data(lp1, 0) & "," & Backup_Data(lp1, 1) & "," & Backup_Data(lp1, 2))
                    FS = Data_Folder & "Church" & lp1 + 1 & "\"

                    ' Written for all seven church folders whether or not they are included,
                    ' holding the current time as an OLE Automation date number.
                    Dim objWriter111 As New System.IO.StreamWriter(Data_Folder & "Church" & lp1 + 1 & "\" & "Cloud_Active.dat")
                    objWriter111.WriteLine(Now.ToOADate)
                    objWriter111.Close()
                    objWriter111.Dispose()

                Next
                ' Each option is written as -1 or 0 and mirrored into Other_Data, so the in-memory
                ' settings match the file without re-reading it.
                If letters.Checked = True Then
                    objWriter.WriteLine(-1)
                    Other_Data(0) = -1
                Else
                    objWriter.WriteLine(0)
                    Other_Data(0) = 0
                End If

                If Directories.Checked = True Then
                    objWriter.WriteLine(-1)
                    Other_Data(1) = -1
                Else
                    objWriter.WriteLine(0)
                    Other_Data(1) = 0
                End If

                If Emails_T.Checked = True Then
                    objWriter.WriteLine(-1)
                    Other_Data(2) = -1
                Else
                    objWriter.WriteLine(0)
                    Other_Data(2) = 0
                End If

                If Sms_t.Checked = True Then
                    objWriter.WriteLine(-1)
                    Other_Data(3) = -1
                Else
                    objWriter.WriteLine(0)
                    Other_Data(3) = 0
                End If

                If audio.Checked = True Then
                    objWriter.WriteLine(-1)
                    Other_Data(4) = -1
                Else
                    objWriter.WriteLine(0)
                    Other_Data(4) = 0
                End If

                ' Stored trimmed, both in the file and in cloud_password.
                objWriter.WriteLine(Trim(password_entry.Text))
                cloud_password = Trim(password_entry.Text)


                If Auto1.Checked = True Then
                    objWriter.WriteLine(-1)
                    Auto_Run1 = -1
                Else
                    objWriter.WriteLine(0)
                    Auto_Run1 = 0
                End If


                objWriter.Close()
                Finally
                objWriter.Dispose()
                End Try
                ' Read after the clamp above, so the delay is always between 1 and 60.
                delay_time = Val(update_delay.Text)

                ' Checked: creates the startup shortcut and records the minimized-start choice (-1
                ' or 0). Unchecked: removes both the file and the shortcut. Load uses the file's
                ' presence to restore this check box.
                If Windows_Start.Checked = True Then

                    Create_Auto_Start_ShortCut()
                    Dim objWriter12 As New System.IO.StreamWriter(local_setting_path & "Cloud_Host_Auto_Start.dat")
                    If min_start.Checked = True Then
                        temp1 = -1
                    Else
                        temp1 = 0
                    End If
                    objWriter12.WriteLine(temp1)
                    objWriter12.Close()
                    objWriter12.Dispose()
                Else
                    If File.Exists(local_setting_path & "Cloud_Host_Auto_Start.dat") = True Then File.Delete(local_setting_path & "Cloud_Host_Auto_Start.dat")

                    Try
                        ' Any failure locating or deleting the shortcut is swallowed so the save
                        ' still completes.
                        FS1 = ListFolder(Environment.SpecialFolder.Startup)
                        If File.Exists(FS1 & "\Cloud_Host_Auto_Startup.lnk") Then File.Delete(FS1 & "\Cloud_Host_Auto_Startup.lnk")
                    Catch ex As Exception
                    End Try

                End If

                Setup_change = -1
                password_entry.Text = cloud_password
                ' An empty password at load plus one now gives the first-time notice; otherwise
                ' the comparison ignores case, so "abc" to "ABC" shows no change notice.
                If Len(P_memory) = 0 And Len(cloud_password) > 0 Then
                    MsgBox("Please note: The password needs to be given to each of the Cloud Guests so they can access to church Cloud data files" & Carriage_R_D & "The password is entered into their edition of Pastoral Care in the Cloud Guest Configuration setup area", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                ElseIf UCase(P_memory) <> UCase(cloud_password) Then
                    MsgBox("Please note the password has been changed, for this change to take effect it is recommended you Refresh all the Cloud data files now and make sure you give all Cloud Guest users the changed password to enter in their Cloud Guest Configuration settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                End If
            Else

                ' Backup_Data is edited live by the handlers, so cancelling copies the load-time
                ' snapshot back; Other_Data and the password need no restore because they are only
                ' written on save.
                For lp = 0 To 6
                    For lp1 = 0 To 2
                        Backup_Data(lp, lp1) = Backup_Data_memory(lp, lp1)
                    Next
                Next

            End If

            ' Reached on both the save and cancel paths; any exception goes to err with a context
            ' label and leaves the close uncancelled.
            Me.Dispose()
        Catch ex As Exception
            Dim st As String = ""
            err("Cloud Setup Save", ex, st, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Passes keys to the help helper along with the form's Tag.
    ''' </summary>
    Private Sub Cloud_Setup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Cloud_Setup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Character 26 is Ctrl+Z, which opens the New_Dropbox_Path dialog.
        If Asc(e.KeyChar) = 26 Then
            New_Dropbox_Path.ShowDialog()
        End If
    End Sub

    Private Sub Cloud_Setup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim FS As String
        Dim FS1 As Integer
        Try
            LoadHelp(Me)
            Change_To_Arial_10_Font(church)
            ' Only the folder mode and delay come from the file here; the church flags, options,
            ' password and auto-run state come from the shared globals.
            If File.Exists(local_setting_path & "Cloud_Host.dat") = True Then
                Dim objReader As New System.IO.StreamReader(local_setting_path & "Cloud_Host.dat")
                FS = objReader.ReadLine
                update_delay.Text = objReader.ReadLine
                objReader.Close()
                objReader.Dispose()
                ' This marker must match the string FormClosing writes for auto mode.
                If FS = "Drop Box Active" Then
                    default_button.Checked = True
                    dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
                Else
                    Manual_button.Checked = True
                    dropbox_Folder.Text = FS
                End If

            Else
                ' No saved file: defaults of a 15-minute delay, auto-run on and the auto-detected
                ' Dropbox folder.
                update_delay.Text = "15"
                Auto_Run1 = -1
                default_button.Checked = True
                dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
            End If
            ' Guards the adds below so any ItemCheck they raise does not write to Backup_Data.
            loading = -1
            OpenGSV("Church_DB_Names")
            ' The check state comes from column 0 of each church row; the display names come from
            ' the Church_DB_Names store.
            If Backup_Data(0, 0) = -1 Then
                church.Items.Add(ViewGSV("Church1", 0), True)
            Else
                church.Items.Add(ViewGSV("Church1", 0), False)
            End If
            If Backup_Data(1, 0) = -1 Then
                church.Items.Add(ViewGSV("Church2", 0), True)

            Else
                church.Items.Add(ViewGSV("Church2", 0), False)
            End If

            If Backup_Data(2, 0) = -1 Then
                church.Items.Add(ViewGSV("Church3", 0), True)
            Else
                church.Items.Add(ViewGSV("Church3", 0), False)
            End If

            If Backup_Data(3, 0) = -1 Then
                church.Items.Add(ViewGSV("Church4", 0), True)

            Else
                church.Items.Add(ViewGSV("Church4", 0), False)
            End If

            If Backup_Data(4, 0) = -1 Then
                church.Items.Add(ViewGSV("Church5", 0), True)
            Else
                church.Items.Add(ViewGSV("Church5", 0), False)
            End If

            If Backup_Data(5, 0) = -1 Then
                church.Items.Add(ViewGSV("Church6", 0), True)
            Else
                church.Items.Add(ViewGSV("Church6", 0), False)
            End If

            If Backup_Data(6, 0) = -1 Then
                church.Items.Add(ViewGSV("Church7", 0), True)
            Else
                church.Items.Add(ViewGSV("Church7", 0), False)
            End If

            loading = 0

            ' Snapshot taken after the list is filled; it is used only by the cancel path.
            For lp = 0 To 6
                For lp1 = 0 To 2
                    Backup_Data_memory(lp, lp1) = Backup_Data(lp, lp1)
                Next
            Next
            ' Stored -1/0 values convert to Boolean, so -1 checks the box and 0 clears it.
            letters.Checked = Other_Data(0)
            Directories.Checked = Other_Data(1)
            Emails_T.Checked = Other_Data(2)
            Sms_t.Checked = Other_Data(3)
            audio.Checked = Other_Data(4)
            password_entry.Text = cloud_password
            P_memory = cloud_password
            If Auto_Run1 = -1 Then Auto1.Checked = True

            If File.Exists(local_setting_path & "Cloud_Host_Auto_Start.dat") Then
                Windows_Start.Checked = True
                Dim objReader1 As New System.IO.StreamReader(local_setting_path & "Cloud_Host_Auto_Start.dat")
                FS1 = objReader1.ReadLine
                objReader1.Close()
                objReader1.Dispose()
                ' The line is converted to Integer; "-1" checks min_start, and any other number
                ' leaves it clear.
                If FS1 = -1 Then
                    min_start.Checked = True

                Else
                    min_start.Checked = False
                End If
            Else
                Windows_Start.Checked = False
                min_start.Checked = False

            End If

        Catch ex As Exception
            Dim st As String = ""
            err("Cloud Setup Loads", ex, st, 0)
        End Try
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' The browser opens only after Shown, because loaded is still 0 during Load.
    ''' </summary>
    Private Sub Manual_button_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Manual_button.CheckedChanged
        If Manual_button.Checked = True Then
            Btn_Open.Enabled = True
            If loaded = -1 Then Btn_Open.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Refills the folder box with the auto-detected path and disables browsing, since auto mode
    ''' does not use a chosen folder.
    ''' </summary>
    Private Sub default_button_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles default_button.CheckedChanged
        dropbox_Folder.Text = Find_Auto_Mode_Drop_Box_Folder()
        Btn_Open.Enabled = False
    End Sub

    ''' <summary>
    ''' Selecting index 0 fires SelectedIndexChanged, which loads church 1's flags and panel state;
    ''' the handlers index Backup_Data by SelectedIndex, so a valid index is needed.
    ''' </summary>
    Private Sub Cloud_Setup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        loaded = -1
        church.SelectedIndex = 0

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cancel_option = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Restricts the delay box to the keys Numbers_Only allows.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles update_delay.KeyPress
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' Writes column 1 (portraits) of the selected church's row; it is ignored while code is
    ''' filling controls.
    ''' </summary>
    Private Sub Portraits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Portraits.CheckedChanged
        If loading = -1 Then Exit Sub
        If Portraits.Checked = True Then
            Backup_Data(church.SelectedIndex, 1) = -1
        Else
            Backup_Data(church.SelectedIndex, 1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same as Portraits, but for column 2 (notes).
    ''' </summary>
    Private Sub Notes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Notes.CheckedChanged
        If loading = -1 Then Exit Sub
        If Notes.Checked = True Then
            Backup_Data(church.SelectedIndex, 2) = -1
        Else
            Backup_Data(church.SelectedIndex, 2) = 0
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, hence e.NewValue; the row written is the one at
    ''' SelectedIndex, and the panel is enabled to match.
    ''' </summary>
    Private Sub church_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles church.ItemCheck
        If loading = -1 Then Exit Sub
        If e.NewValue = CheckState.Checked Then
            Backup_Data(church.SelectedIndex, 0) = -1
            Panel1.Enabled = True
        Else
            Backup_Data(church.SelectedIndex, 0) = 0
            Panel1.Enabled = False
        End If

        ' In edition_mode 1, with no loaded.dat in the Church1 folder, the note is shown once.
        If edition_mode = 1 Then
            If message_done = 0 Then
                If Not File.Exists(Data_Folder & "Church1" & "\loaded.dat") Then
                    MsgBox("Please Note: Pastoral Care is currently in evaluation mode which means the default database when you run Pastoral Care opens the training database." & Carriage_R_D & "The training database cannot be used over Cloud." & Carriage_R_D & "You will need to either convert a previous editions church data across to Pastoral Care or create some sample families in the Church 1 position so that you can test the Cloud functions of Pastoral Care.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                End If
                message_done = -1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected row into the two check boxes under the loading guard, so they don't
    ''' write the same values back. E.g. a row of -1,-1,0 checks Portraits and clears Notes.
    ''' </summary>
    Private Sub church_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles church.SelectedIndexChanged
        If church.GetItemChecked(church.SelectedIndex) Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
        loading = -1
        If Backup_Data(church.SelectedIndex, 1) = -1 Then
            Portraits.Checked = True
        Else
            Portraits.Checked = False
        End If
        If Backup_Data(church.SelectedIndex, 2) = -1 Then
            Notes.Checked = True
        Else
            Notes.Checked = False
        End If

        loading = 0
    End Sub

    ''' <summary>
    ''' Sets cancel_option before Close so FormClosing takes the restore branch.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        cancel_option = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Minimized start only applies with Windows start, so unchecking Windows start also clears and
    ''' disables it.
    ''' </summary>
    Private Sub Windows_Start_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Windows_Start.CheckedChanged
        If Windows_Start.Checked = True Then
            min_start.Enabled = True

        Else
            min_start.Enabled = False
            min_start.Checked = False
        End If
    End Sub

    Private Sub update_delay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles update_delay.TextChanged

    End Sub

    ''' <summary>
    ''' Clamps the delay when focus leaves the box; the save repeats the clamp and also catches
    ''' negative values.
    ''' </summary>
    Private Sub update_delay_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles update_delay.Validated
        If Val(update_delay.Text) > 60 Then update_delay.Text = "60"
        If Val(update_delay.Text) = 0 Then update_delay.Text = "1"


    End Sub

    Private Sub Auto1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auto1.CheckedChanged


    End Sub

    ''' <summary>
    ''' Opens the conflict settings as a modal dialog.
    ''' </summary>
    Private Sub btn_Conflict_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Conflict_Setup.Click
        Conflicts_Setup.ShowDialog()
    End Sub

    Private Sub Sms_t_CheckedChanged(sender As Object, e As EventArgs) Handles Sms_t.CheckedChanged

    End Sub

    Private Sub Windows_Start_CheckStateChanged(sender As Object, e As EventArgs) Handles Windows_Start.CheckStateChanged


    End Sub

    ''' <summary>
    ''' Lets the user pick the Dropbox root manually and normalizes the chosen path before showing
    ''' it.
    ''' </summary>
    Private Sub Btn_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Open.Click

        Dim FS As String
        Dim FS1 As Integer

' Loops back here until the user picks a folder that doesn't contain PC_Cloud_Folder, or cancels.
Again:
        FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\Dropbox\"
        FolderBrowserDialog1.Description = "Select the Dropbox folder"
        FolderBrowserDialog1.ShowNewFolderButton = False
        ' Cancelling with no folder set falls back to auto mode.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            If Len(dropbox_Folder.Text) = 0 Then
                default_button.Checked = True
            End If
            Exit Sub
        End If
        ' Ensures a trailing backslash, e.g. "D:\Dropbox" becomes "D:\Dropbox\".
        If Right1(FolderBrowserDialog1.SelectedPath, 1) <> "\" Then
            FS = FolderBrowserDialog1.SelectedPath & "\"
        Else
            FS = FolderBrowserDialog1.SelectedPath
        End If

        ' The match ignores case, so any casing of the cloud folder name is rejected.
        If InStr(UCase(FS), UCase(PC_Cloud_Folder)) > 0 Then
            MsgBox("You have selected a folder that contains the Cloud Pastoral Care data folder - " & PC_Cloud_Folder & Carriage_R_D & "Please just select the Dropbox folder without selecting any folders within Dropbox", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            GoTo Again
        End If

        Try
            ' Keeps only the text before "CLOUD_PASTORAL_CARE", in any case, e.g.
            ' "D:\Dropbox\Cloud_Pastoral_Care_X\" gives "D:\Dropbox\"; errors here are ignored and
            ' the path is kept as is.
            FS1 = InStr(UCase(FS), "CLOUD_PASTORAL_CARE")
            If FS1 > 0 Then
                FS = Left1(FS, FS1 - 1)
            End If
        Catch ex As Exception

        End Try

        dropbox_Folder.Text = FS
    End Sub

    Private Sub dropbox_Folder_TextChanged(sender As Object, e As EventArgs) Handles dropbox_Folder.TextChanged

    End Sub

    Private Sub min_start_CheckedChanged(sender As Object, e As EventArgs) Handles min_start.CheckedChanged

    End Sub
End Class
