''' <summary>
''' A multi-page setup wizard, built on a tab control whose tab headers are hidden, that walks the
''' user through installing Dropbox, entering a password and a computer name, and asking to join a
''' shared cloud folder. The Next and Previous buttons move between pages, and Next checks the
''' current page before it advances. On the way, the wizard reads and writes shared globals: PassA
''' and PassB hold the password and computer name, and pass1 and pass10 carry results from other
''' dialogs. Finishing writes the trimmed entries back to PassA and PassB, and closing the form
''' schedules its own disposal.
''' </summary>
Public Class Cloud_Setup_Assistant

    ''' <summary>
    ''' Starts at 0 and is set to -1 once the install button is pressed; Next on page 1 checks it to
    ''' decide whether to ask for confirmation.
    ''' </summary>
    Dim Dropbox_install As Integer

    Private Sub Setup_Wizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Private Sub Cloud_Setup_Assistant_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 26 Then DropBox_Control.ShowDialog()
    End Sub


    Private Sub Setup_Wizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Prefills the entries from the globals, so a reopened wizard shows the values saved by
        ' the finish button.
        password_entry.Text = PassA
        User_Name.Text = PassB
        Dim a As Integer = 40
        Dim b As Integer = 30
        Dim h As Integer = Me.TabControl.ItemSize.Height
        ' Shrinking ItemSize to 1 pixel hides the tab strip, so the control is moved up by the old
        ' header height less 31 to close the gap. With a header height of 25, Top changes by -6.
        Me.TabControl.Top += (TabControl.ItemSize.Height - 1 - b)
        TabControl.ItemSize = New Size(0, 1)
        ' Adds 19 pixels (-21 + 40) to the height after the header has been hidden.
        TabControl.Height += -21 + a

    End Sub

    Private Sub entry_Panel_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub btn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Next.Click
        ' Each page is checked only when leaving it: page 2 needs a non-blank password and page 3
        ' a non-blank computer name. A failed check keeps the page and focuses the field.
        If TabControl.SelectedIndex = 2 Then
            If Len(Trim$(password_entry.Text)) = 0 Then
                MsgBox("You need to enter a password before continuing.", MsgBoxStyle.Information, Pc)
                password_entry.Focus() : Exit Sub
            End If
        End If

        If TabControl.SelectedIndex = 3 Then
            If Len(Trim$(User_Name.Text)) = 0 Then
                MsgBox("You need to enter a computer name before continuing.", MsgBoxStyle.Information, Pc)
                User_Name.Focus() : Exit Sub
            End If
        End If


        ' Page 1 only asks for confirmation if the install button was never pressed, and answering
        ' No stays on the page.
        If TabControl.SelectedIndex = 1 Then
            If Dropbox_install = 0 Then
                If MsgBox("You have not pressed the Install Dropbox Now button for either a new installation or updating the current edition of Dropbox on this computer." & Carriage_R_D & "Do you wish to continue without activating the installation of Dropbox?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
            End If
        End If

        ' Advances one page and then sets the buttons. Previous is enabled on any page after 0.
        ' Next is disabled on page 5, so moving from page 4 to page 5 turns Next off.
        TabControl.SelectedIndex = TabControl.SelectedIndex + 1
        If TabControl.SelectedIndex > 0 Then
            Btn_Previous.Enabled = True
        Else
            Btn_Previous.Enabled = False
        End If
        If TabControl.SelectedIndex = 5 Then
            btn_Next.Enabled = False
        Else
            btn_Next.Enabled = True
        End If

    End Sub

    Private Sub Btn_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Previous.Click
        ' Going back always leaves a page before 5, so Next can always be re-enabled here, and
        ' Previous turns off once page 0 is reached.
        TabControl.SelectedIndex = TabControl.SelectedIndex - 1
        If TabControl.SelectedIndex > 0 Then
            Btn_Previous.Enabled = True
        Else
            Btn_Previous.Enabled = False
        End If

        btn_Next.Enabled = True
        Btn_Previous.Focus()
    End Sub

    Private Sub btn_button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        ' Stores trimmed values, so padding typed around the entries is not kept in the globals.
        PassA = Trim$(password_entry.Text)
        PassB = Trim$(User_Name.Text)
        Me.Close()
    End Sub

    Private Sub Install_Dropbox_Click(sender As Object, e As EventArgs) Handles Install_Dropbox.Click
        Try
            MsgBox("The program will seem to pause for a minute as Pastoral Care downloads the Dropbox installation file", MsgBoxStyle.Information, Pc)
            Call CursorBusy()
            ' The flag is set before the download starts, so even a failed download stops the
            ' page-1 prompt.
            Dropbox_install = -1
            Using Finished As New System.Net.WebClient
            ' Any old installer is deleted first, so a stale copy is never launched if the new
            ' download leaves no file.
            If System.IO.File.Exists(local_setting_path & "DropboxInstaller.exe") Then System.IO.File.Delete(local_setting_path & "DropboxInstaller.exe")

            Finished.DownloadFile("https://www.dropbox.com/download?plat=win", local_setting_path & "DropboxInstaller.exe")
            End Using

            Dim lProcess As New Process
            lProcess.StartInfo.FileName = local_setting_path & "DropboxInstaller.exe"
            lProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            lProcess.Start()
            ' Blocks the wizard until the installer process exits, and only then restores the
            ' cursor and shows the verification note.
            lProcess.WaitForExit()
            lProcess.Close()
            Call CursorFree()
            MsgBox("Please Note: If you are creating a new Dropbox account you will be sent an email from Dropbox to verify that your email account does exists." & Carriage_R_D & "Before the church office can share the Pastoral Care data folder from their Dropbox account to your Dropbox account you must have clicked on the link in the email sent to you from Dropbox." & Carriage_R_D & "The issue of clicking on a link in a email sent to you from Dropbox is only for people who create a new Dropbox account.", MsgBoxStyle.Information, Pc)


        Catch ex As Exception
            ' The busy cursor is cleared on failure too, because CursorFree above is skipped when
            ' an exception is thrown.
            Call CursorFree()

            MsgBox("Pastoral Care uncounted a problem obtaining the Dropbox file." & Carriage_R & "It is recommended you access this manually be going to the Dropbox web site, download the installation file and then install it.", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub Setup_Assistant_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim Control_Panel_Shown As Integer
        ' Control leaves early here when pass10 is non-zero. Otherwise the message dialog is
        ' shown, and a pass1 of -1 set by it closes the wizard.
        If Control_Panel_Shown = -1 Then Exit Sub
        Control_Panel_Shown = -1

        Call CursorFree()
        If pass10 = 0 Then
            Cloud_Message.ShowDialog()
        Else
            Exit Sub
        End If
        If pass1 = -1 Then
            MyBase.Close()
        End If
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Btn_join_Click(sender As Object, e As EventArgs) Handles Btn_join.Click
        If Len(User_Name.Text) = 0 Then
            MsgBox("Please enter a computer name before continuing." & Carriage_R_D & "The computer name is used to identify which computer is being used by the Cloud Host program, you may have different user accounts on this computer but all share the common computer name with the Cloud Host program.", MsgBoxStyle.Information, Pc)
            User_Name.Focus()
            Exit Sub
        End If


        ' Locates the Dropbox folder. A result of 0 from the test means the folder cannot be used,
        ' and the join stops before anything is written.
        Drop_Box_folder = Find_Auto_Mode_Drop_Box_Folder()

        If Cloud_Setup_Test_folder(Drop_Box_folder) = 0 Then
            MsgBox("Before you can join the Pastoral Care Cloud network you need to resolve the issues of Pastoral Care accessing the Dropbox folder on this computer", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Drop_Box_folder = Drop_Box_folder & PC_Cloud_Folder & "\"

        ' Cloud_ID.dat exists only after a previous request, so its presence is treated as a
        ' repeat join and the user must confirm it.
        If System.IO.File.Exists(local_setting_path & "Cloud_ID.dat") Then
            If MsgBox("You have previously requested this computer to join the Cloud network." & Carriage_R_D & "The process is that once the church office has approved your request you will then be able to access and edit Pastoral Care files on Cloud. If you have requested to join recently then you do not need to attempt to join again." & Carriage_R_D & "Do you wish to rejoin the church Cloud network again?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                Exit Sub
            End If

        End If

        ' The dialog leaves its choice in pass1. A value of 1 uses the network card's MAC address
        ' as the ID, and any other value uses a random ID.
        Cloud_Unique_Id.ShowDialog()
        If pass1 = 1 Then
            Cloud_User_ID = getMacAddress()
        Else
            Cloud_User_ID = GetRandom_ID()
        End If

        ' An empty ID stops the join before either file is written.
        If Len(Cloud_User_ID) = 0 Then
            MsgBox("Unable to setup Cloud for this computer as Pastoral Care is unable to locate the network card", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' Keeps the ID locally, which also marks this computer as having made a request.
        Dim sWriter0 As New IO.StreamWriter(local_setting_path & "Cloud_ID.dat")
        sWriter0.WriteLine(Cloud_User_ID)
        sWriter0.Close()
        sWriter0.Dispose()

        ' The request goes into the shared cloud folder as a file named with a five-digit random
        ' number and the .Rqs extension. It holds the computer name on its first line and the ID
        ' on its second.
        Dim pRand As Integer = GetRandomNumber(10000, 99999)
        Dim sWriter01 As New IO.StreamWriter(Drop_Box_folder & pRand & ".Rqs")
        sWriter01.WriteLine(User_Name.Text)
        sWriter01.WriteLine(Cloud_User_ID)
        sWriter01.Close()
        sWriter01.Dispose()
        MsgBox("Your request for this computer to join the church Cloud network has been made." & Carriage_R_D & "The next step is for the church office to approve your request using the Pastoral Care Cloud Host program, once they have approved your request this computer will have access to the Cloud network when you enter Pastoral Care.", MsgBoxStyle.Information, Pc)

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click


    End Sub

    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        ' Processes pending messages so the newly selected page is shown before focus is moved
        ' onto one of its controls.
        Application.DoEvents()

        If TabControl.SelectedIndex = 0 Then btn_Next.Focus()
        If TabControl.SelectedIndex = 1 Then Install_Dropbox.Focus()

        If TabControl.SelectedIndex = 2 Then
            password_entry.Focus()
            ' Places the caret after any prefilled text, so typing adds to the value rather than
            ' replacing it.
            password_entry.SelectionStart = password_entry.Text.Length

        End If

        If TabControl.SelectedIndex = 3 Then
            User_Name.Focus()
            User_Name.SelectionStart = User_Name.Text.Length
        End If

        ' The last page with an action gets the join button focused. Page 5 has no focus rule.
        If TabControl.SelectedIndex = 4 Then Btn_join.Focus()

    End Sub


    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

End Class
