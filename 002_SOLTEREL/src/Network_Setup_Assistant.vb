' Runs a paged wizard that either points this installation at an existing shared data folder or
' creates a new one on a network drive. Next and Previous move through tab pages whose headers are
' hidden, and page 2 branches to page 3 or page 4 depending on opt_point. Both folder handlers
' keep reopening the folder dialog until the chosen path contains none of Dropbox, OneDrive or
' iCloud. They then write the final folder path, without its trailing backslash, to
' local_settings\Network.dat under Local_Path. Only the success paths set pass1 to -1 before
' closing the form; cancelling or failing a check exits without that assignment.
Imports System.IO

Public Class Network_Setup_Assistant
    Dim Dropbox_install As Integer
    'Make sure the form gets properly disposed
    Private Sub Setup_Wizard_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Setup_Wizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset on every load, so a value left by an earlier run of the wizard does not carry
        ' over.
        Startup_Shutdown.pass1 = 0
        Dim Upper_Point As Integer = 30
        Dim Lower_Point As Integer = 40
        Dim Top_Offset As Integer = TabControl.ItemSize.Height
        Dim Tab_Height As Integer = TabControl.ItemSize.Height

        'Move the tab control
        TabControl.Top += Tab_Height - 1 - Upper_Point

        'Kill the tab head
        TabControl.ItemSize = New Size(0, 1)

        'Adjust the pane size
        TabControl.Height += -21 + Lower_Point

    End Sub
    Private Sub entry_Panel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    Private Sub btn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Next.Click

        ' Page 2 is the branch point: a checked opt_point leads to page 3 and anything else leads
        ' to page 4. Both are final pages, so Next is disabled there.
        If TabControl.SelectedIndex = 2 Then
            If opt_point.Checked Then
                TabControl.SelectedIndex = 3
            Else
                TabControl.SelectedIndex = 4
            End If

            btn_Next.Enabled = False
        Else
            ' From pages 0 and 1, Next simply advances one page.
            TabControl.SelectedIndex = TabControl.SelectedIndex + 1
            btn_Next.Enabled = True
        End If
        If TabControl.SelectedIndex > 0 Then
            Btn_Previous.Enabled = True
        Else
            Btn_Previous.Enabled = False
        End If

    End Sub

    Private Sub Btn_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Previous.Click

        ' Pages 3 and 4 are alternatives, not a sequence, so Back from either returns to page 2
        ' rather than stepping from 4 to 3.
        If TabControl.SelectedIndex = 3 Or TabControl.SelectedIndex = 4 Then
            TabControl.SelectedIndex = 2
        Else
            TabControl.SelectedIndex = TabControl.SelectedIndex - 1
        End If
        If TabControl.SelectedIndex > 0 Then
            Btn_Previous.Enabled = True

        Else
            Btn_Previous.Enabled = False

        End If
        ' Every page reached by Back has a page after it, so Next is always re-enabled here.
        btn_Next.Enabled = True
        Btn_Previous.Focus()
    End Sub

    Private Sub btn_button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click

        ' Closes without setting pass1.
        Me.Close()

    End Sub

    Private Sub Setup_Assistant_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' focus is a new local that starts at 0, so the branch runs and CursorFree is called each
        ' time the form is shown.
        Dim focus As Integer

        If focus <> -1 Then
            focus = -1
            CommonSub.CursorFree()
        End If
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub


    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        ' Lets pending window messages, such as the page repaint, run before focus moves.
        Application.DoEvents()


        If TabControl.SelectedIndex = 0 Then
            btn_Next.Focus()
        End If

    End Sub

    Private Sub TabPage3_Click(sender As Object, e As EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub Create_Network_Click(sender As Object, e As EventArgs) Handles Create_Network.Click
        Try

            MsgBox("The Pastoral Care network folder you need to locate on the church network is " & Network_folder, MsgBoxStyle.Information, Pc)

' The rejected-location branches fall through to GoTo pass1x and return here, so the dialog
' reopens until the user picks an allowed folder or cancels.
pass1x:

67:         FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
            FolderBrowserDialog1.Description = "Select the network folder that was created by Pastoral Care to store its data files"
            FolderBrowserDialog1.ShowNewFolderButton = False
            If FolderBrowserDialog1.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            Dim Pointer1 As String = FolderBrowserDialog1.SelectedPath
            ' UCase makes the match case-insensitive, and a match anywhere in the path counts,
            ' including a parent folder name.
            If InStr(UCase(Pointer1), "DROPBOX") > 0 Then
                MsgBox("You are unable to setup networking within Dropbox, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
            ElseIf InStr(UCase(Pointer1), "ONEDRIVE") > 0 Then
                MsgBox("You are unable to setup networking within Onedrive, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
            ElseIf InStr(UCase(Pointer1), "ICLOUD") > 0 Then
                MsgBox("You are unable to setup networking within Icloud, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
            Else
                GoTo pass1
            End If
            GoTo pass1x

pass1:
            Dim Pointer As String
            ' Normalises the path to end in a backslash so the folder and file names can be
            ' appended directly.
            If Right1(Pointer1, 1) = "\" Then
                Pointer = FolderBrowserDialog1.SelectedPath
            Else
                Pointer = FolderBrowserDialog1.SelectedPath & "\"
            End If
            ' Network_folder is appended only when its text is not already part of the path. For a
            ' selection of Z:\Share the result is Z:\Share\ followed by Network_folder and a
            ' backslash.
            If InStr(UCase(Pointer), UCase(Network_folder)) = 0 Then
                Pointer = Pointer & Network_folder & "\"
            End If


            ' The folder is accepted only if it already holds the Global database, which shows it
            ' is an existing shared data folder.
            If Not File.Exists(Pointer & "Global\" & Global_DB) Then
                CursorFree()
                MsgBox("The path you have selected does not point to the Pastoral Care data folder on your network." & vbCr & vbCr _
                       & "This can occur because of one of two reasons, firstly the network path for Pastoral Care has not been created in this current version of Pastoral Care or secondly you have selected the wrong path to Pastoral Care on your network." & vbCr & vbCr _
                       & "Pastoral Care is wanting to find the folder '" & "X:\" & Network_folder & "\' on your network where 'X:\' represents your network drive.", vbInformation, Pc)
                Exit Sub
            End If

            ' Drops the trailing backslash, so Network.dat holds the folder path without a
            ' separator.
            Pointer = Left1(Pointer, Len(Pointer) - 1)
            Dim PassB As String = Local_Path & "local_settings\Network.dat"
            ' The old file is removed first so the new path replaces any earlier setting rather
            ' than adding to it.
            If File.Exists(PassB) Then
                File.Delete(PassB)
            End If

            Dim OutputFile As New StreamWriter(PassB)
            OutputFile.Write(Pointer)
            OutputFile.Close()
            OutputFile.Dispose()

            ' Local_Path is used elsewhere with "local_settings\" appended directly, so removing
            ' its last character drops that separator for display.
            Dim Pointerx As String = Left1(Local_Path, Len(Local_Path) - 1)

            Pointer1 = "Success - This edition of Pastoral Care is now using the network location '" & Pointer & " ' for its data files." & vbCr & vbCr
            Dim Pointer2 As String = "Please ensure all users who use Pastoral Care on this workstation have full Read/Write/Delete permissions to the network folder '" & Pointer & " ' as well they require full Read/Write/Delete permissions to the local Pastoral Care working folders located on this workstation at " & Pointerx & "'" & vbCr & vbCr

            Dim Pointer3 As String = "Pastoral Care is now going to restart and be run in network mode."


            Me.Cursor = System.Windows.Forms.Cursors.Default

            CursorFree()


            MsgBox(Pointer1 & Pointer2 & Pointer3, vbInformation, Pc)

            pass1 = -1
            Me.Close()
            Exit Sub

        Catch ex As Exception
            Error_Control.err("Pointing Network connection", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sets up a new shared folder. The selection is treated as the parent drive or folder, and
    ''' Network_folder is created beneath it.
    ''' </summary>
    Private Sub btn_Create_Network_Click(sender As Object, e As EventArgs) Handles btn_Create_Network.Click
        Try


pass1x:

67:         FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
            FolderBrowserDialog1.Description = "Select the network drive that you wish Pastoral Care to create its network files on"
            FolderBrowserDialog1.ShowNewFolderButton = False

            If FolderBrowserDialog1.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            Dim Pointer As String = FolderBrowserDialog1.SelectedPath
            ' When the user picks a folder already named Network_folder, that name is stripped so
            ' its parent is used. The length test keeps a path equal to the name itself from being
            ' cut to nothing.
            If Len(Pointer) > Len(Network_folder) AndAlso UCase(Right1(Pointer, Len(Network_folder))) = UCase(Network_folder) Then
                Pointer = Left1(Pointer, Len(Pointer) - Len(Network_folder))
            End If
            Dim Pointer1 As String = Pointer
            If InStr(UCase(Pointer1), "DROPBOX") > 0 Then
                MsgBox("You are unable to setup networking within Dropbox, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
            ElseIf InStr(UCase(Pointer1), "ONEDRIVE") > 0 Then
                MsgBox("You are unable to setup networking within Onedrive, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
            ElseIf InStr(UCase(Pointer1), "ICLOUD") > 0 Then
                MsgBox("You are unable to setup networking within Icloud, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
            Else
                GoTo pass1
            End If
            GoTo pass1x
pass1:
            Dim Pointer2 As String
            ' A root selection such as Z:\ already ends in a backslash, giving Z:\ followed by
            ' Network_folder and a backslash; otherwise a separator is inserted first.
            If Right1(Pointer1, 1) = "\" Then
                Pointer2 = Pointer & Network_folder & "\"
            Else
                Pointer2 = Pointer & "\" & Network_folder & "\"
            End If
            ' An existing Global database means a shared folder is already here, so the user must
            ' explicitly choose to continue.
            If File.Exists(Pointer2 & "Global\" & Global_DB) Then
                CursorFree()
                If MsgBox("Analysis of your system shows you already have a " & Pc & " network data folder structure on the network in the path of '" & UCase(Pointer2) & "'." & vbCr & vbCr & "To point this edition of Pastoral Care to the network folder already created on your system please use the 'Point to an established Pastoral Care network folder option'" & vbCr & vbCr & "Do you wish to continue to create a new network folder?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            CursorFree()
            If MsgBox("Please confirm that you wish to create a new Pastoral Care network folder at '" & Pointer1, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                ' Creates and removes a probe subfolder "1" to test write and delete rights.
                ' CreateDirectory also creates Pointer2 itself if it is missing, and only the
                ' probe folder is deleted afterwards.
                Directory.CreateDirectory(Pointer2 & "1")
                Directory.Delete(Pointer2 & "1")
            Catch ex As Exception
                MsgBox("Unable to create or delete folders in the selected network folder. Please confirm you have the correct permissions on your network for creating and deleting folders and files before continuing", vbInformation, Pc)
                Exit Sub
            End Try

            ' Set before the modal dialog opens, and Pointer2 still ends in a backslash at this
            ' point.
            PassA = Pointer2

            Networking_Make_Network.ShowDialog()
            Application.DoEvents()
            Pointer2 = Left1(Pointer2, Len(Pointer2) - 1)

            Dim Pointerx As String = Left1(Local_Path, Len(Local_Path) - 1)



            Pointer1 = "Success - This edition of Pastoral Care now has its data files setup on your network." & vbCr & vbCr
            Dim Pointer3 As String = "The Path to the new " & Pc & " network folder is '" & UCase(Pointer2) & vbCr & vbCr
            Dim Pointer4 As String = "You have no need to use this function again in creating a Pastoral Care network folder. To complete the network setup you need to go to each workstation on the network and install " & Pc & ", then come to this network setup area and choose the 'Point to an established Pastoral Care network' option and press the button 'Select Network Folder' to set the path to '" & UCase(Pointer2) & "'. This way each version of " & Pc & " on the network will share a common data access point." & vbCr & vbCr
            Dim Pointer5 As String = "Please ensure all users who use Pastoral Care on this workstation have full Read/Write/Delete permissions to the network folder '" & Pointer2 & " ' as well they require full Read/Write/Delete permissions to the local Pastoral Care working folders located on this workstation at " & Pointerx & "'" & vbCr & vbCr
            Dim Pointer6 As String = "Pastoral Care is now going to restart and be run in network mode."

            CursorFree()

            ' Unlike the point-to-existing handler, the message is shown before Network.dat is
            ' written.
            MsgBox(Pointer1 & Pointer3 & Pointer4 & Pointer5 & Pointer6, MsgBoxStyle.Information, Pc)

            Dim PassB As String = Local_Path & "local_settings\Network.dat"
            If File.Exists(PassB) Then
                File.Delete(PassB)
            End If

            Dim OutputFile As New StreamWriter(PassB)
            OutputFile.Write(Pointer2)
            OutputFile.Close()
            OutputFile.Dispose()

            pass1 = -1
            Me.Close()
            Exit Sub

        Catch ex As Exception
            CursorFree()
            Dim ErrDesc As String = "Pastoral Care was unable to fully created the network structure for Pastoral Care to work on a network. This will occur if full Read/Write/Delete permissions are not set on the network either on the network drive or the folder you are wanting to setup for this users login. Please check all permissions are set to Read/Write/Delete on the network drive before attempting to setup Pastoral Care on the network"
            Error_Control.err("Creating Network", ex, ErrDesc, 0)
            ' After a failure, both local network settings files are removed, so no partial
            ' network configuration is left behind.
            If File.Exists(Local_Path & "local_settings\Network.dat") Then
                File.Delete(Local_Path & "local_settings\Network.dat")
            End If
            If File.Exists(Local_Path & "local_settings\Wifi.dat") Then
                File.Delete(Local_Path & "local_settings\Wifi.dat")
            End If
        End Try

    End Sub

    Private Sub Lan_CheckedChanged(sender As Object, e As EventArgs) Handles Lan.CheckedChanged
        If Lan.Checked Then
            ' Mirrors this option onto Networking_Setup: checking Lan checks its Lan option, and
            ' clearing Lan checks its wifi option.
            Networking_Setup.Lan.Checked = True
        Else
            Networking_Setup.wifi.Checked = True
        End If
    End Sub
End Class
