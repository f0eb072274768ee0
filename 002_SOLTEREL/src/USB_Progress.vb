' Deploys the program's data folders, and optionally the program itself, onto a USB drive while a
' progress form is shown. All the work runs once from the Shown handler. It clears the previous
' deployment, counts files to size the progress bar, and copies the data folders and then the
' program folder. It then writes a flag file and reports the outcome. Each step is followed by
' checks of the shared USB_Deployment_error flag and the Pause1 cancel result, and either of them
' ends the run early by closing the form.
Imports System.IO
Public Class USB_Progress

    ''' <summary>
    ''' Set to -1 once the Shown work starts, so the deployment sequence cannot run a second time
    ''' for this form.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Running progress position shared by every USB_Deployment_CopyDirectory call, so all folders
    ''' advance one bar.
    ''' </summary>
    Dim Progress_Count As Integer
    ''' <summary>
    ''' Zero means program plus data deployment; any nonzero value, set in Load, means data only.
    ''' </summary>
    Dim data_only As Integer

    Private Sub USB_Progress_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated


    End Sub

    Private Sub USB_Progress_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    ''' <summary>
    ''' Copies the ReadMe and menu launcher to the drive root, updating the status label before each
    ''' copy. File.Copy without overwrite throws if a target exists, which is why Shown deletes both
    ''' files first. A failure on the first copy skips the second and is reported through err.
    ''' </summary>
    Sub copy_usb_suport_files(ByVal program_p As String)
        Try

            File_processing.Text = "Readme.rtf"
            File_processing.Refresh()

            File.Copy(program_p & "USB_Deployment\ReadMe.rtf", Passa & "Readme.rtf")

            File_processing.Text = "PC_Menu.exe"
            File_processing.Refresh()
            File.Copy(program_p & "USB_Deployment\PC_Menu.exe", Passa & "PC_Menu.exe")

        Catch ex As Exception
            err("Copy USB Support files", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Copies the .NET installer package into its own folder on the drive. It is only called during
    ''' a program deployment, after Shown has deleted that folder, so MkDir does not meet an
    ''' existing directory.
    ''' </summary>
    Sub Setup_Dot_Net(ByVal program_p As String)
        Try


            File_processing.Text = "Transferring Microsoft's Dot Net installation package across."
            File_processing.Refresh()
            MkDir(Passa & USB_Dot_Net_folder)
            File.Copy(program_p & USB_Dot_Net_folder & "\" & Dot_Net_package, Passa & USB_Dot_Net_folder & "\" & Dot_Net_package)

            ' The three extra files are optional: any failure among them is swallowed so the main
            ' package copy still counts as done, though a failure stops the remaining extras.
            Try
                File.Copy(program_p & USB_Dot_Net_folder & "\" & "vcredist_x86_2005.exe", Passa & USB_Dot_Net_folder & "\" & "vcredist_x86_2005.exe")
                File.Copy(program_p & USB_Dot_Net_folder & "\" & "vcredist_x86_2008.exe", Passa & USB_Dot_Net_folder & "\" & "vcredist_x86_2008.exe")
                File.Copy(program_p & USB_Dot_Net_folder & "\" & "XP Users Important Readme.txt", Passa & USB_Dot_Net_folder & "\" & "XP Users Important Readme.txt")
            Catch ex As Exception
            End Try

        Catch ex As Exception
            err("Copying Dot Net Package onto USB", ex, "", 0)

        End Try
    End Sub

    Public Sub New()
        ' One scaling call runs before the designer creates the controls and one after.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub


    Private Sub USB_Progress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Read once at load, so changing the checkbox after the form opens has no effect.
        ' Assigning True to the Integer stores -1.
        If USB_Deployment.deploy_data.Checked = True Then data_only = True

    End Sub


    Private Sub File_processing_Click(sender As Object, e As EventArgs) Handles File_processing.Click

    End Sub

    ''' <summary>
    ''' Only sets the shared pass1 flag on Yes. Shown clears pass1 at the start, and this form
    ''' reacts to cancellation only when a copy call leaves Pause1 at -1.
    ''' </summary>
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click

        If MsgBox("Do you wish to cancel USB deployment?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = vbYes Then
            pass1 = True
        End If

    End Sub

    Private Sub USB_Progress_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Try

            If loaded = 0 Then

                loaded = -1

                ' Both shared flags are reset so state left by an earlier deployment cannot abort
                ' or cancel this one.
                USB_Deployment_error = 0

                pass1 = 0

                Dim Pause1 As Integer

                Pause1 = 0

                ' Lets the form finish painting before the long synchronous work blocks the UI
                ' thread.
                Application.DoEvents()

                File_processing.Text = "Now clearing previous deployment from the USB Drive"
                File_processing.Refresh()
                Delete_folder(Passa & Usb_Data_Folder)

                ' Every GoTo 10 skips the remaining steps and the success message and just closes
                ' the form.
                If USB_Deployment_error = True Then GoTo 10

                ' In data-only mode the program folder, .NET folder and root files are left on the
                ' drive. The later success check relies on this, since a program from an earlier
                ' deployment can still be found.
                If data_only = 0 Then

                    Delete_folder(Passa & Usb_Program_folder)

                    If USB_Deployment_error = True Then GoTo 10
                    Delete_folder(Passa & USB_Dot_Net_folder)

                    If USB_Deployment_error = True Then GoTo 10

                    If File.Exists(Passa & "autorun.ini") Then File.Delete(Passa & "autorun.ini")
                    If File.Exists(Passa & "Readme.rtf") Then File.Delete(Passa & "Readme.rtf")
                    If File.Exists(Passa & "PC_Menu.exe") Then File.Delete(Passa & "PC_Menu.exe")
                End If
                Dim use_path As String

                ' When root_path equals either of two development working paths, a notice is shown
                ' and program files are taken from the redirect path instead.
                If root_path = Ralvinexs_devlopment_working_path1 Or root_path = Ralvinexs_devlopment_working_path2 Then

                    MsgBox("Dont forget Ralvinex theses files are coming from you C:\ drive program folder not from where you are developing the project", MsgBoxStyle.Information, Pc)
                    use_path = Ralvinexs_redirect_path
                Else
                    use_path = root_path
                End If

                Dim new_path As String = Path

                ' Shortens the path by nine characters, the length of "Training\", so the parent
                ' folder is counted and copied. For example, "D:\App\Training\" (16 chars) becomes
                ' "D:\App\" (7 chars).
                If InStr(UCase(new_path), "\TRAINING\") > 0 Then new_path = Left1(new_path, Len(new_path) - 9)

                '--------------------------------------------------------------------

                'get counts in each folder to be copied!

                Dim temp_count As Integer
                Dim total_count As Integer

                temp_count = 0

                RecursiveCount(New DirectoryInfo(new_path), temp_count)

                total_count = temp_count

                ' In network mode the data also lives in the separate Local_Path folders, so their
                ' file counts are added to the total.
                If Network = True Then

                    temp_count = 0

                    RecursiveCount(New DirectoryInfo(Local_Path & "Local_Settings"), temp_count)

                    total_count = total_count + temp_count

                    temp_count = 0

                    RecursiveCount(New DirectoryInfo(Local_Path & "Pastoral_Care_Communicator"), temp_count)

                    total_count = total_count + temp_count

                    temp_count = 0

                    RecursiveCount(New DirectoryInfo(Local_Path & "Pastoral_Care_Personal_SMS"), temp_count)

                    total_count = total_count + temp_count

                    temp_count = 0

                    RecursiveCount(New DirectoryInfo(Local_Path & "Pastoral_Care_Directory"), temp_count)

                    total_count = total_count + temp_count

                End If
                ' Stays 0 in data-only mode, so the bar is sized for data alone.
                Dim Usb_files As Integer

                If data_only = 0 Then       'Only get counts if completing a program deployment
                    Usb_files = CountFiles(use_path, "*.*")
                End If

                ' Example: 300 data files and 500 program files give a maximum of 1000.
                ProgressBar1.Maximum = total_count + Usb_files + 200

                btn_cancel.Enabled = True

                USB_Family_being_deployed = True
                ' Passes the path minus its last character, so a trailing separator is not handed
                ' to the copy routine.
                USB_Deployment_CopyDirectory(Left1(new_path, Len(new_path) - 1), Passa & Usb_Data_Folder, Progress_Count, Pause1, 0)

                ' Pause1 is read after every copy call, and a value of -1 is treated as a user
                ' cancel. Each such check shows a message and exits without writing the flag file.
                If Pause1 = -1 Then
                    MsgBox("USB Deployment Canceled", MsgBoxStyle.Information, Pc)
                    Me.Close()
                    Exit Sub
                End If

                If USB_Deployment_error = True Then GoTo 10

                ' Network is compared with -1 here, the numeric value of True in VB, matching the
                ' test used when counting.
                If Network = -1 Then

                    USB_Deployment_CopyDirectory(Local_Path & "Local_Settings", Passa & Usb_Data_Folder & "\Local_Settings", Progress_Count, Pause1, 0)

                    If Pause1 = -1 Then
                        MsgBox("USB Deployment Canceled", MsgBoxStyle.Information, Pc)
                        Me.Close()
                        Exit Sub
                    End If
                    If USB_Deployment_error = True Then GoTo 10


                    USB_Deployment_CopyDirectory(Local_Path & "Error_Log", Passa & Usb_Data_Folder & "\Error_Log", Progress_Count, Pause1, -1)

                    If Pause1 = -1 Then
                        MsgBox("USB Deployment Canceled", MsgBoxStyle.Information, Pc)
                        Me.Close()
                        Exit Sub
                    End If
                    If USB_Deployment_error = True Then GoTo 10

                    USB_Deployment_CopyDirectory(Local_Path & "Pastoral_Care_Communicator", Passa & Usb_Data_Folder & "\Pastoral_Care_Communicator", Progress_Count, Pause1, -1)

                    If Pause1 = -1 Then
                        MsgBox("USB Deployment Canceled", MsgBoxStyle.Information, Pc)
                        Me.Close()
                        Exit Sub
                    End If
                    If USB_Deployment_error = True Then GoTo 10

                    USB_Deployment_CopyDirectory(Local_Path & "Pastoral_Care_Personal_SMS", Passa & Usb_Data_Folder & "\Pastoral_Care_Personal_SMS", Progress_Count, Pause1, -1)

                    If Pause1 = -1 Then
                        MsgBox("USB Deployment Canceled", MsgBoxStyle.Information, Pc)
                        Me.Close()
                        Exit Sub
                    End If
                    If USB_Deployment_error = True Then GoTo 10

                    USB_Deployment_CopyDirectory(Local_Path & "Pastoral_Care_Directory", Passa & Usb_Data_Folder & "\Pastoral_Care_Directory", Progress_Count, Pause1, -1)

                    If Pause1 = -1 Then
                        MsgBox("USB Deployment Canceled", MsgBoxStyle.Information, Pc)
                        Me.Close()
                        Exit Sub
                    End If
                    If USB_Deployment_error = True Then GoTo 10
                End If

                USB_Family_being_deployed = False

                If data_only = 0 Then       'Only deploy program if completing a program deployment

                    USB_Deployment_CopyDirectory(Left1(use_path, Len(use_path) - 1), Passa & Usb_Program_folder, Progress_Count, Pause1, 0)

                    If Pause1 = -1 Then
                        MsgBox("USB Deployment Canceled", MsgBoxStyle.Information, Pc)
                        Me.Close()
                        Exit Sub
                    End If
                    If USB_Deployment_error = True Then GoTo 10

                    ' Cancel is disabled before the .NET and support-file copies, so those final
                    ' steps cannot be interrupted.
                    btn_cancel.Enabled = False

                    If USB_Deployment.Dot_Net.Checked Then Setup_Dot_Net(use_path)
                    copy_usb_suport_files(use_path)
                End If

                ' write flag file
                Dim output21 As StreamWriter

                ' Creates the program folder because in data-only mode nothing else may have
                ' created it, and the StreamWriter needs it to exist.
                Directory.CreateDirectory(Passa & Usb_Program_folder)
                output21 = New StreamWriter(Passa & Usb_Program_folder & "\USB_Deployment.Dat")
                output21.Write("USB Deployed")

                output21.Close()
                output21.Dispose()

                ' These two files are removed from the USB copy after the copying is finished, so
                ' they are not left on the drive.
                If File.Exists(Passa & Usb_Data_Folder & "\local_settings\Network.dat") Then File.Delete(Passa & Usb_Data_Folder & "\local_settings\Network.dat")

                If File.Exists(Passa & Usb_Program_folder & "\" & "local_data_drive.dat") Then File.Delete(Passa & Usb_Program_folder & "\" & "local_data_drive.dat")

                File_processing.Text = ""

                ' The bar is forced to full because the counted maximum includes 200 extra steps
                ' that the copies may not use.
                ProgressBar1.Value = ProgressBar1.Maximum

                ' The message is chosen by whether the application executable is on the drive,
                ' which happens after a program deployment or when an earlier one is still there.
                If File.Exists(Passa & Usb_Program_folder & "\" & Application_name) Then

                    MsgBox("Success - Pastoral Care has been deployed to your USB Stick" _
                    & vbCr & vbCr & "To Launch Pastoral Care run the program 'PC_Menu.exe' on the USB stick" _
                    & vbCr & vbCr & "Further Information about using Pastoral Care deployed on a USB will be found in the 'ReadMe' document on the USB stick" _
                    & vbCr & vbCr & "The speed performance of Pastoral Care running on a USB stick is dependant on the quality of the USB stick being used." _
                    & Carriage_R_D & "If Pastoral Care fails to work when run from the USB stick on a remote computer then that computer will need the .NET package installed on it, an option is given to deploy the .Net installation package on the USB stick when deploying Pastoral Care." _
                    , MsgBoxStyle.Information, pc)

                Else
                    MsgBox("Success - Pastoral Care has been deployed to your USB Stick" _
                    & vbCr & vbCr & "Analysis of the USB stick finds that the Pastoral Care program has not been deployed, to deploy the program you need to choose the option Deploy Program & Data Files" _
                    , MsgBoxStyle.Information, pc)
                End If

10:
                ' Common exit for completion and for every error branch that jumps here.
                Me.Close()

            End If

        Catch ex As Exception
            ' Any unexpected exception is logged through err and the form is closed, abandoning
            ' the rest of the deployment.
            err("USB Progress", ex, "", 0)
            Me.Close()


        End Try
    End Sub
End Class
