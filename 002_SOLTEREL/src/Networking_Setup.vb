' Configures how this installation reaches its data: either standalone, or through a shared
' network folder whose path is kept in local_settings\Network.dat, plus a LAN or Wi-Fi connection
' mode. The first Activated event restores the saved state into the controls. The radio click
' handler then confirms each later user change, and on certain answers deletes the settings files
' and restarts. Two routines, one creating a new network folder and one pointing at an existing
' one, validate the chosen path and write Network.dat before restarting. The Integer fields act as
' flags, with -1 meaning true and 0 meaning false, and they depend on the event order Load,
' Activated, Shown.
Imports System.IO

Public Class Networking_Setup
    ''' <summary>
    ''' Set to -1 by Shown so the offer of the setup assistant is made only once; also held at -1
    ''' while the standalone prompt reverts the radios.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Becomes -1 whenever the LAN/Wi-Fi choice or the shadow settings change; update_wifi writes
    ''' Wi-Fi.dat only when it is -1.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' -1 from Load until the first Activated starts its restore; opt_network_Click ignores clicks
    ''' while it is -1.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' -1 only while Activated replays saved state into the radios, so the click handler enables
    ''' and disables controls without asking anything.
    ''' </summary>
    Dim loaded_form As Integer
    ''' <summary>
    ''' Re-entry guard; set to -1 around the handler's own radio flips so opt_network_Click returns
    ''' at once if reached during them.
    ''' </summary>
    Dim current_sub_active As Integer

    ''' <summary>
    ''' Activated fires on every activation, but the guarded block runs once, because it clears
    ''' loading, which only Load sets back to -1.
    ''' </summary>
    Private Sub Networking_Setup_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim network_text As String


        Try
            Dim file_name As String
            Dim reader_scrn As StreamReader

            ' The reads and control setup run on the first activation only, while loading is still
            ' -1 from Load. While loaded_form is -1, opt_network_Click skips its confirmation
            ' prompts, so setting the radios here from saved state asks the user nothing.
            If loaded_form = 0 And loading = -1 Then
                loaded_form = -1
                ' loading must already be 0 before the opt_network_Click call below, because that
                ' handler returns at once while loading is -1.
                loading = 0
                ' Only the first line is read; both setup routines write the path there as one
                ' line with no trailing backslash.
                file_name = Local_Path & "local_settings\Network.dat"

                If File.Exists(file_name) = True Then
                    reader_scrn = New StreamReader(file_name)
                    network_text = reader_scrn.ReadLine()
                    reader_scrn.Close()
                    reader_scrn.Dispose()
                Else
                    network_text = ""
                End If

                If Len(network_text) > 0 Then
                    Current_Path.Text = network_text
                Else
                    ' The brace in this placeholder is what btn_close_Click looks for to detect
                    ' that no network folder has been chosen.
                    Current_Path.Text = "{This edition is yet to be configured for network mode}"
                End If

                ' Shows label11 when a path is saved but the global Network flag is 0, so a stored
                ' path that is not in effect stays visible.
                If Network = 0 And Len(network_text) > 0 Then
                    label11.Visible = True
                End If

                If Network = -1 Or Len(network_path) > 0 Then
                    opt_network.Checked = True
                    ' Dummy is passed as the event args; with loaded_form at -1 this call only
                    ' enables the network controls.
                    opt_network_Click(sender, Dummy)
                End If

                ' Checking either radio raises its CheckedChanged handler, which sets change to
                ' -1, even though nothing was changed by the user.
                If Connection_test = -1 Then
                    wifi.Checked = True
                Else
                    Lan.Checked = True
                End If

                Application.DoEvents()
                ' Clears the change flag that the programmatic radio selection above just raised,
                ' after DoEvents lets those events run, so a later update_wifi does not rewrite
                ' Wifi.dat for nothing.
                change = 0

                ' From here on, radio clicks count as user actions and opt_network_Click shows its
                ' confirmation prompts.
                loaded_form = 0
            End If

        Catch ex As Exception
            ' Any failure in the restore is reported through err with this routine's label, and
            ' the form stays open.
            err("Network Setup Activate Sub", ex, "", 0)
        End Try
    End Sub

    Private Sub Networking_Setup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposal is done here, after the close has finished, rather than in the button that
        ' closes the form.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the connection settings to Wifi.dat. It acts only when change is -1: standalone
    ''' removes the file and clears Wifi_Active, and network mode rewrites it from scratch.
    ''' </summary>
    Public Sub update_wifi()
        Dim file_name As String
        Dim writer_scrn As StreamWriter

        If change = -1 Then
            If opt_stanalone.Checked = True Then
                file_name = local_setting_path & "Wifi.dat"
                If File.Exists(file_name) = True Then
                    File.Delete(file_name)
                End If
                Wifi_Active = 0
            Else
                If Lan.Checked Then
                    ' Wifi_Active follows the radios: LAN gives 0 and Wi-Fi gives -1.
                    Wifi_Active = 0
                Else
                    Wifi_Active = -1
                End If
                file_name = local_setting_path & "Wifi.dat"

                If File.Exists(file_name) = True Then
                    File.Delete(file_name)
                End If

                ' Four lines in fixed order: the Wi-Fi flag, then the three shadow values set
                ' through the shadow dialog.
                writer_scrn = New StreamWriter(file_name)
                writer_scrn.WriteLine(Wifi_Active)
                writer_scrn.WriteLine(Shadow_Db)
                writer_scrn.WriteLine(Shadow_Portrait)
                writer_scrn.WriteLine(Shadow_Notes)
                writer_scrn.Close()
                writer_scrn.Dispose()
            End If
        End If
    End Sub

    Private Sub Networking_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key presses on the form are passed to the help handler with the form's Tag.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Networking_Setup_Layout(sender As Object, e As LayoutEventArgs) Handles Me.Layout

    End Sub

    Public Sub New()
        ' The scaling mode is set before the controls are built, and the rescale is applied after
        ' InitializeComponent has created them.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Networking_Setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadHelp(Me)
        ' Marks the form as loading so Activated runs its one-time restore and click handling
        ' stays suppressed until then.
        loading = -1
    End Sub

    ''' <summary>
    ''' Creates a new shared data folder. It asks for a parent folder, normalises it to end in
    ''' Network_folder plus a backslash, warns if a global database is already there, and checks
    ''' create and delete rights. It then passes the path to Networking_Make_Network, saves it to
    ''' Network.dat and restarts. A cancel or a No answer exits without writing anything.
    ''' </summary>
    Public Sub create_new_network()
        Dim myPath As String
        Dim wordspace As String
        Dim NewPath As String
        Dim local_folder As String
        Dim viewp_1 As String
        Dim viewp_2 As String
        Dim viewp_3 As String
        Dim viewp_4 As String
        Try
            Do
67:             FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
                FolderBrowserDialog1.Description = "Select the network drive that you wish Pastoral Care to create its network files on"
                FolderBrowserDialog1.ShowNewFolderButton = False
                If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                myPath = FolderBrowserDialog1.SelectedPath
                ' If the user picked the data folder itself, it is cut back to its parent, so
                ' X:\Share\<Network_folder> becomes X:\Share\ and the folder is not nested twice.
                If Len(myPath) > Len(Network_folder) Then
                    If UCase(Right1(myPath, Len(Network_folder))) = UCase(Network_folder) Then
                        myPath = Left1(myPath, Len(myPath) - Len(Network_folder))
                    End If
                End If
                wordspace = myPath
                ' The dialog repeats until the path contains none of these cloud-sync folder
                ' names, compared case-insensitively anywhere in the path; a cancel leaves the
                ' routine.
                If InStr(UCase(wordspace), "DROPBOX") > 0 Then
                    MsgBox("You are unable to setup networking within Dropbox, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
                ElseIf InStr(UCase(wordspace), "ONEDRIVE") > 0 Then
                    MsgBox("You are unable to setup networking within Onedrive, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
                ElseIf InStr(UCase(wordspace), "ICLOUD") > 0 Then
                    MsgBox("You are unable to setup networking within Icloud, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
                Else
                    Exit Do
                End If
            Loop
            ' Examples: X:\Share gives X:\Share\<Network_folder>\, and a drive root X:\ or a
            ' cut-back X:\Share\ skips the extra separator.
            If Right1(wordspace, 1) = "\" Then
                NewPath = myPath & Network_folder & "\"
            Else
                NewPath = myPath & "\" & Network_folder & "\"
            End If

            ' An existing global database file marks a folder that was already created; the user
            ' can still carry on and create over it.
            If File.Exists(NewPath & "Global\" & Global_DB) Then
                CursorFree()
                If MsgBox("Analysis of your system shows you already have a " & Pc & " network data folder structure on the network in the path of '" & UCase(NewPath) & "'." & vbCr & vbCr &
                      "To point this edition of Pastoral Care to the network folder already created on your system please use the 'Point to an established Pastoral Care network folder option'" & vbCr & vbCr &
                      "Do you wish to continue to create a new network folder?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub
            End If

            ' Shows the raw selection, not the normalised NewPath.
            Current_Path.Text = FolderBrowserDialog1.SelectedPath
            CursorFree()
            If MsgBox("Please confirm that you wish to create a new Pastoral Care network folder at '" & wordspace, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub

            Try
                ' CreateDirectory also creates any missing parents, so NewPath itself exists after
                ' this probe even though only the "1" subfolder is removed.
                System.IO.Directory.CreateDirectory(NewPath & "1")
                System.IO.Directory.Delete(NewPath & "1")
            Catch ex As Exception
                MsgBox("Unable to create or delete folders in the selected network folder. Please confirm you have the correct permissions on your network for creating and deleting folders and files before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try
            ' PassA carries the target path to the Networking_Make_Network dialog, which reads it
            ' from there.
            PassA = NewPath
            Networking_Make_Network.ShowDialog()
            Application.DoEvents()
            ' Drops the trailing backslash, so X:\Share\<Network_folder>\ is stored and shown as
            ' X:\Share\<Network_folder>.
            NewPath = Left1(NewPath, Len(NewPath) - 1)
            local_folder = Left1(Local_Path, Len(Local_Path) - 1)

            viewp_1 = "Success - This edition of Pastoral Care now has its data files setup on your network." & vbCr & vbCr
            viewp_2 = "The Path to the new " & Pc & " network folder is '" & UCase(NewPath) & vbCr & vbCr
            viewp_3 = "You have no need to use this function again in creating a Pastoral Care network folder. To complete the network setup you need to go to each workstation on the network and install " & Pc & ", then come to this network setup area and choose the 'Point to an established Pastoral Care network' option and press the button 'Select Network Folder' to set the path to '" & UCase(NewPath) & "'. This way each version of " & Pc & " on the network will share a common data access point." & vbCr & vbCr
            viewp_4 = "Please ensure all users who use Pastoral Care on this workstation have full Read/Write/Delete permissions to the network folder '" & NewPath & " ' as well they require full Read/Write/Delete permissions to the local Pastoral Care working folders located on this workstation at " & local_folder & "'" & vbCr & vbCr

            Dim viewp_5 As String = "Pastoral Care is now going to restart and be run in network mode."

            Dim file_name As String
            Dim writer_scrn As StreamWriter

            CursorFree()
            MsgBox(viewp_1 & viewp_2 & viewp_3 & viewp_4 & viewp_5, MsgBoxStyle.Information, Pc)

            ' Network.dat is deleted and rewritten with Write, so it holds just the path with no
            ' line ending, which ReadLine in Activated returns whole.
            file_name = Local_Path & "local_settings\Network.dat"
            If File.Exists(file_name) = True Then
                File.Delete(file_name)
            End If

            writer_scrn = New StreamWriter(file_name)
            writer_scrn.Write(NewPath)
            writer_scrn.Close()
            writer_scrn.Dispose()

            ' The restart is what makes the new path take effect; nothing else in this form
            ' switches the mode.
            Restart_PC()

        Catch ex As Exception
            ' On any failure the error is reported, then Network.dat and Wifi.dat are removed so
            ' the restart does not find a half-finished network setup.
            CursorFree()
            Dim extra_detail As String = "Pastoral Care was unable to fully created the network structure for Pastoral Care to work on a network. This will occur if full Read/Write/Delete permissions are not set on the network either on the network drive or the folder you are wanting to setup for this users login. Please check all permissions are set to Read/Write/Delete on the network drive before attempting to setup Pastoral Care on the network"
            err("Creating Network", ex, extra_detail, 0)
            Dim file_name As String
            file_name = Local_Path & "local_settings\Network.dat"
            If File.Exists(file_name) = True Then
                File.Delete(file_name)
            End If
            file_name = Local_Path & "local_settings\Wifi.dat"
            If File.Exists(file_name) = True Then
                File.Delete(file_name)
            End If

        End Try
    End Sub

    Private Sub Current_Path_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Current_Path.KeyPress
        ' Assigning -1 sets Handled to True, so typed characters are discarded; the box changes
        ' only through code.
        e.Handled = -1
    End Sub

    Private Sub Current_Path_TextChanged(sender As Object, e As EventArgs) Handles Current_Path.TextChanged

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        If opt_network.Checked Then
            ' A brace left in the path box means the placeholder from Activated is still there, so
            ' network mode was chosen but never given a folder.
            If InStr(Current_Path.Text, "{") > 0 Then
                CursorFree()
                MsgBox("Please note, although the Network Mode option has been chosen Pastoral Care is still in standalone mode because the Select Network Folder option has not been setup", MsgBoxStyle.Information, Pc)
            End If
        End If
        ' The LAN/Wi-Fi choice is saved on every close, whether or not it changed.
        Wifi_Setup()
        Me.Close() ' closed, not disposed: Mono's modal loop waits forever on a dialog disposed from its own button
    End Sub

    ''' <summary>
    ''' Records the connection mode as a marker file: LAN deletes Wifi_Active.dat and sets
    ''' Connection_test to 0, and Wi-Fi ensures the file exists and sets -1. Activated reads
    ''' Connection_test back to choose the radio.
    ''' </summary>
    Sub Wifi_Setup()
        Dim viewp As String = local_setting_path & "Wifi_Active.dat"
        If Lan.Checked Then
            Connection_test = 0
            If File.Exists(viewp) = True Then File.Delete(viewp)
        Else
            Connection_test = -1
            ' The file and the notice are created only when the file is missing, so reselecting
            ' Wi-Fi later shows no message and keeps the first timestamp.
            If File.Exists(viewp) = False Then
                Dim writer_scrn As New StreamWriter(viewp)
                writer_scrn.WriteLine(Now())
                writer_scrn.Close()
                writer_scrn.Dispose()
                MsgBox("Please Note: This computer has now been configured in Wi-Fi mode, if you have other computers connecting to the Pastoral Care Database via Wi-Fi then they also will each need to be configured in Wi-Fi mode.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty handler attached to both mode radios; the behaviour lives in the Click handler below.
    ''' </summary>
    Private Sub opt_stanalone_CheckedChanged(sender As Object, e As EventArgs) Handles opt_stanalone.CheckedChanged, opt_network.CheckedChanged
    End Sub

    Private Sub opt_network_CheckedChanged(sender As Object, e As EventArgs) Handles opt_network.CheckedChanged

    End Sub

    ''' <summary>
    ''' Handles clicks on both mode radios and branches on which one is now checked. Standalone
    ''' disables every network control, and network enables them, with btn_shadow enabled only under
    ''' Wi-Fi. Prompts appear only for user clicks, and a No answer puts the radios and controls
    ''' back as they were.
    ''' </summary>
    Private Sub opt_network_Click(sender As Object, e As EventArgs) Handles opt_network.Click, opt_stanalone.Click
        Try
            Dim view As String

            ' Clicks before the first Activated has restored state are ignored, so they cannot
            ' trigger prompts on half-set controls.
            If loading = -1 Then Exit Sub
            If current_sub_active = -1 Then Exit Sub
            If opt_stanalone.Checked = True Then

                network_frame.Enabled = False
                opt_point.Enabled = False
                opt_create.Enabled = False
                Create_Network.Enabled = False
                label1.Enabled = False
                Current_Path.Enabled = False
                Lan.Enabled = False
                wifi.Enabled = False
                btn_shadow.Enabled = False
                connection_group.Enabled = False

                If loaded_form = 0 Then
                    ' Leaving network mode prompts only when the program is currently networked;
                    ' otherwise choosing standalone just disables the controls.
                    If Network = -1 Or Len(network_path) > 0 Then
                        CursorFree()
                        ' On No, the network radio is rechecked under the current_sub_active guard
                        ' and every control is re-enabled, which undoes the disabling done above.
                        If MsgBox("This edition of Pastoral Care is currently in network mode, are you sure you wish to take this edition off network mode? If so the program will restart in standalone mode", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then
                            loaded = -1
                            current_sub_active = -1
                            opt_network.Checked = True
                            current_sub_active = 0
                            network_frame.Enabled = True
                            opt_point.Enabled = True
                            opt_create.Enabled = True
                            Create_Network.Enabled = True
                            label1.Enabled = True
                            Current_Path.Enabled = True
                            Lan.Enabled = True
                            wifi.Enabled = True
                            If wifi.Checked = True Then btn_shadow.Enabled = True
                            connection_group.Enabled = True
                            Application.DoEvents()
                            loaded = 0
                            Exit Sub
                        End If

                        ' On Yes, all three settings files are removed before the restart, so the
                        ' program comes back up in standalone mode.
                        view = local_setting_path & "Wifi_Active.dat"
                        If File.Exists(view) = True Then File.Delete(view)
                        view = Local_Path & "local_settings\Network.dat"
                        If File.Exists(view) = True Then File.Delete(view)
                        view = Local_Path & "local_settings\Wifi.dat"
                        If File.Exists(view) = True Then File.Delete(view)
                        Restart_PC()
                    End If
                End If

            Else
                ' Choosing network mode only enables the controls; nothing is saved until a folder
                ' is created or selected.
                network_frame.Enabled = True
                opt_point.Enabled = True
                opt_create.Enabled = True
                Create_Network.Enabled = True
                label1.Enabled = True
                Current_Path.Enabled = True
                Lan.Enabled = True
                wifi.Enabled = True
                If wifi.Checked = True Then btn_shadow.Enabled = True
                connection_group.Enabled = True

                If loaded_form = 0 Then
                    CursorFree()
                    ' On No, the standalone radio is rechecked under the guard and the network
                    ' controls are disabled again.
                    If MsgBox("Please note only change " & Pc & " to network mode if you are totally sure you understand how to setup your network." & vbCr & vbCr &
                      "This option is only meant to be used on a network system and should only be setup by your network Administrator." & vbCr & vbCr &
                      "A document exists on the Pastoral Care Installation CD called 'Network Installation' to give you full instructions on how to setup Pastoral Care on a network." & vbCr & vbCr &
                      "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                        current_sub_active = -1
                        opt_stanalone.Checked = True
                        current_sub_active = 0
                        network_frame.Enabled = False
                        opt_point.Enabled = False
                        opt_create.Enabled = False
                        Create_Network.Enabled = False
                        label1.Enabled = False
                        Current_Path.Enabled = False
                        Lan.Enabled = False
                        wifi.Enabled = False
                        btn_shadow.Enabled = False
                        connection_group.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            err("Network Setup", ex, "", 0)
        End Try
    End Sub

    Private Sub opt_point_CheckedChanged(sender As Object, e As EventArgs) Handles opt_point.CheckedChanged

    End Sub

    ''' <summary>
    ''' Confirms before creating a folder. No moves the selection to the point option, and Yes runs
    ''' the Create_Network button, which sees opt_create checked and calls create_new_network.
    ''' </summary>
    Private Sub opt_create_Click(sender As Object, e As EventArgs) Handles opt_create.Click
        CursorFree()
        If MsgBox("Caution, this option allows you to setup a " & Pc & " folder structure on your network drive." & vbCr & vbCr &
                "This option only needs to be done once and only to be used by your network Administrator." & vbCr & vbCr &
                "If you have already setup a Pastoral Care network folder on your network then please choose 'Point to an established Pastoral Care network folder' option." & vbCr & vbCr &
                  "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
            opt_point.Checked = True
            Exit Sub
        End If
        Create_Network.PerformClick()

    End Sub

    ''' <summary>
    ''' One button serves both options, and the checked radio decides whether it creates a folder or
    ''' points to one.
    ''' </summary>
    Private Sub Create_Network_Click(sender As Object, e As EventArgs) Handles Create_Network.Click
        If opt_create.Checked Then
            create_new_network()
        Else
            point_to_network()
        End If
    End Sub

    ''' <summary>
    ''' Points this installation at an existing data folder. The selection must lead to a folder
    ''' holding Global\Global_DB, and that folder is saved to Network.dat before restarting. A
    ''' cancel, or a folder without the database, exits with no change.
    ''' </summary>
    Sub point_to_network()
        Dim myPath As String
        Dim wordspace As String
        Dim NewPath As String
        Dim local_folder As String
        Dim viewp_1 As String
        Dim viewp_4 As String

        Try
            Do
67:             FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
                FolderBrowserDialog1.Description = "Select the network folder that was created by Pastoral Care to store its data files"
                FolderBrowserDialog1.ShowNewFolderButton = False
                If FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub
                myPath = FolderBrowserDialog1.SelectedPath
                wordspace = myPath
                ' Same cloud-folder rejection loop as in create_new_network.
                If InStr(UCase(wordspace), "DROPBOX") > 0 Then
                    MsgBox("You are unable to setup networking within Dropbox, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
                ElseIf InStr(UCase(wordspace), "ONEDRIVE") > 0 Then
                    MsgBox("You are unable to setup networking within Onedrive, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
                ElseIf InStr(UCase(wordspace), "ICLOUD") > 0 Then
                    MsgBox("You are unable to setup networking within Icloud, doing so can potentially corrupt the database." & Carriage_R_D & "Please choose another location.", MsgBoxStyle.Information, Pc)
                Else
                    Exit Do
                End If
            Loop
            ' Ensures one trailing separator: X:\Share becomes X:\Share\, and X:\ stays as it is.
            If Right1(wordspace, 1) = "\" Then
                NewPath = FolderBrowserDialog1.SelectedPath
            Else
                NewPath = FolderBrowserDialog1.SelectedPath & "\"
            End If

            'check that the last part of the network data folder was added - it it was not add it

            If InStr(UCase(NewPath), UCase(Network_folder)) = 0 Then
                ' The test is a case-insensitive substring match anywhere in the path, so X:\Share
                ' becomes X:\Share\<Network_folder>\, while any path already containing the name
                ' is kept as selected.
                NewPath = NewPath & Network_folder & "\"
            End If

            ' Existence of the global database is the only proof accepted that this is a real data
            ' folder.
            If File.Exists(NewPath & "Global\" & Global_DB) = False Then
                CursorFree()
                MsgBox("The path you have selected does not point to the Pastoral Care data folder on your network." & vbCr & vbCr &
            "This can occur because of one of two reasons, firstly the network path for Pastoral Care has not been created in this current version of Pastoral Care by using the Create a new Network Folder option found in this Network setup Window or secondly you have selected the wrong path to Pastoral Care on your network." & vbCr & vbCr &
            "Pastoral Care is wanting to find the folder 'X:\" & Network_folder & "\' on your network where 'X:\' represents your network drive.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Stored without the trailing backslash, in the same form create_new_network saves.
            NewPath = Left1(NewPath, Len(NewPath) - 1)
            Current_Path.Text = NewPath

            local_folder = Left1(Local_Path, Len(Local_Path) - 1)

            viewp_1 = "Success - This edition of Pastoral Care is now using the network location '" & NewPath & " ' for its data files." & vbCr & vbCr
            viewp_4 = "Please ensure all users who use Pastoral Care on this workstation have full Read/Write/Delete permissions to the network folder '" & NewPath & " ' as well they require full Read/Write/Delete permissions to the local Pastoral Care working folders located on this workstation at " & local_folder & "'" & vbCr & vbCr

            Dim viewp_5 As String = "Pastoral Care is now going to restart and run in network mode."

            Dim file_name As String
            Dim writer_scrn As StreamWriter
            ' Overwritten as one unterminated line, which is the format Activated reads.
            file_name = Local_Path & "local_settings\Network.dat"

            If File.Exists(file_name) = True Then
                File.Delete(file_name)
            End If

            writer_scrn = New StreamWriter(file_name)
            writer_scrn.Write(NewPath)
            writer_scrn.Close()
            writer_scrn.Dispose()


            ' The wait cursor is cleared before the modal message so the pointer is normal while
            ' the user reads it.
            Me.Cursor = Cursors.Default
            CursorFree()
            MsgBox(viewp_1 & viewp_4 & viewp_5, MsgBoxStyle.Information, Pc)
            Restart_PC()

        Catch ex As Exception
            err("Pointing Network connection", ex, "", 0)
        End Try
    End Sub

    Private Sub network_frame_Enter(sender As Object, e As EventArgs) Handles network_frame.Enter

    End Sub

    Private Sub Lan_CheckedChanged(sender As Object, e As EventArgs) Handles Lan.CheckedChanged
        ' Any switch between the two radios sets change, since both handlers fire when the pair
        ' flips.
        change = -1
    End Sub

    Private Sub wifi_CheckedChanged(sender As Object, e As EventArgs) Handles wifi.CheckedChanged
        change = -1
        ' The shadow settings apply only to Wi-Fi, so their button follows the Wi-Fi radio.
        If wifi.Checked = True Then
            btn_shadow.Enabled = True
        Else
            btn_shadow.Enabled = False
        End If
    End Sub

    Private Sub btn_shadow_Click(sender As Object, e As EventArgs) Handles btn_shadow.Click
        ' pass1 is cleared first so that only the shadow dialog's own -1 counts as a change.
        pass1 = 0
        Networking_Shadow.ShowDialog()
        ' A change here makes update_wifi rewrite Wifi.dat with the new shadow values.
        If pass1 = -1 Then change = -1
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        ' The help button uses the same Tag as the F-key handler.
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub opt_create_CheckedChanged(sender As Object, e As EventArgs) Handles opt_create.CheckedChanged

    End Sub

    Private Sub Install_Dropbox_Now_Click(sender As Object, e As EventArgs) Handles Install_Dropbox_Now.Click
        ' The assistant reports success through pass1 being -1; the connection mode is then saved
        ' and the program restarts.
        Network_Setup_Assistant.ShowDialog()
        If pass1 = -1 Then
            Wifi_Setup()
            Restart_PC()
        End If
    End Sub

    Private Sub Networking_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown follows the first Activated, so opt_stanalone already reflects the saved mode, and
        ' loaded limits the offer to the first showing.
        If loaded = 0 Then
            loaded = -1
            If opt_stanalone.Checked Then
                If MsgBox("Currently Pastoral Care is not in network mode." & Carriage_R_D & "Would you like to run the Setup Assistant?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then Install_Dropbox_Now.PerformClick()
            End If
        End If
    End Sub
End Class
