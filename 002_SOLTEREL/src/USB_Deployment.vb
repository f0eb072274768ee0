' Lets the user deploy to a removable drive or a manually chosen folder, with a chosen set of
' church family databases. Load fills Drive_List through Find_USB_Stick and fills the church
' checklist. WndProc rescans the drives when a device arrives or is removed, but only while
' manual_set is 0, and opt_auto and opt_manual switch that flag. Deploy checks the destination and
' that a church is ticked, asks for confirmation and probes write access. It then leaves the
' target path in the shared PassA and opens USB_Progress modally.
Imports System.IO
Imports System.Linq

Public Class USB_Deployment

    Private uploading_USB As Integer

    ''' <summary>
    ''' Stays 0 until the form is first activated and is then set to -1, so the start-up notices
    ''' appear only once per form instance.
    ''' </summary>
    Private loaded As Integer

    ''' <summary>
    ''' Set to -1 in manual mode and 0 in auto mode; device-change rescans run only at 0.
    ''' </summary>
    Private manual_set As Integer

    ''' <summary>
    ''' Windows message number for device-change notifications.
    ''' </summary>
    Private WM_DEVICECHANGE As Integer = &H219
    ''' <summary>
    ''' Arrival and remove-complete both rescan, so the list follows drives as they are plugged in
    ''' and pulled out; every other event falls through untouched.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case WM_DEVICECHANGE
                Select Case m.WParam
                    Case WM_DEVICECHANGE_WPPARAMS.DBT_DEVICEARRIVAL
                        If manual_set = 0 Then
                            Find_USB_Stick()
                        End If
                    ' Matched only so that query-remove takes no action; the message still reaches
                    ' the base handler below.
                    Case WM_DEVICECHANGE_WPPARAMS.DBT_DEVICEQUERYREMOVE
                    Case WM_DEVICECHANGE_WPPARAMS.DBT_DEVICEREMOVECOMPLETE
                        If manual_set = 0 Then
                            Find_USB_Stick()
                        End If
                End Select
        End Select
        ' Runs for every message, including the device changes handled above, so normal form
        ' processing is kept.
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Windows event codes carried in the WParam of a device-change message; WndProc uses only
    ''' three of them.
    ''' </summary>
    Enum WM_DEVICECHANGE_WPPARAMS
        DBT_CONFIGCHANGECANCELED = 25
        DBT_CONFIGCHANGED = 24
        DBT_CUSTOMEVENT = 32774
        DBT_DEVICEARRIVAL = 32768
        DBT_DEVICEQUERYREMOVE = 32769
        DBT_DEVICEQUERYREMOVEFAILED = 32770
        DBT_DEVICEREMOVECOMPLETE = 32772
        DBT_DEVICEREMOVEPENDING = 32771
        DBT_DEVICETYPESPECIFIC = 32773
        DBT_DEVNODES_CHANGED = 7
        DBT_QUERYCHANGECONFIG = 23
        DBT_USERDEFINED = 65535
    End Enum

    ''' <summary>
    ''' Activated fires each time the form regains focus, and the loaded guard limits this to the
    ''' first time. With no drive found, it shows the plug-in hint and leaves nothing selected;
    ''' otherwise it selects the first drive.
    ''' </summary>
    Private Sub USB_Deployment_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If loaded = 0 Then
            loaded = -1
            MsgBox("Please note: While using Pastoral Care on a USB drive the master church family files on this " & "computer will not be updated from any changes made to the family files on the USB drive." & vbCr & vbCr & "USB deployment is for quickly accessing your church records and reports anywhere you travel to.", vbInformation, Pc)
            If Drive_List.Items.Count = 0 Then
                loaded = -1
                MsgBox("Currently a 'Removable' USB Flash drive hasn’t been detected." & vbCr & vbCr & "Please plug in a USB Flash drive before continuing or use the Manual " & "Selection option to select the path to deploy Pastoral Care To." & vbCr & vbCr & "The 'Auto Detect' option will only detect Flash USB Drives, not USB Hard drives.", vbInformation, Pc)
                Exit Sub
            End If
            Drive_List.SelectedIndex = 0
        End If

    End Sub

    Private Sub USB_Deployment_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub USB_Deployment_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Releases area 2 only when Network is -1; this runs on every close, whether from
        ' btn_close or the window frame.
        If Network = -1 Then
            unlock_area(2)
        End If

    End Sub

    Private Sub USB_Deployment_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Tag)

    End Sub

    ''' <summary>
    ''' The scaling helpers bracket InitializeComponent, one running before the designer builds the
    ''' controls and one after.
    ''' </summary>
    Public Sub New()

        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub USB_Deployment_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadHelp(Me)

        ' Runs before Activated, so Drive_List is already filled when its count is checked there.
        Find_USB_Stick()

        Dim I As Integer
        ' Adds seven churches at indices 0 to 6 with values 1 to 7, so current_loaded_church is
        ' 1-based: church 3 ticks index 2, and 8 or above falls back to the first item.
        For I = 0 To 6
            church_selection.Items.Add(New ItemData(Church_Names(I), I + 1))
        Next
        If current_loaded_church < 8 Then
            church_selection.SetItemCheckState(current_loaded_church - 1, CheckState.Checked)
        Else
            church_selection.SetItemCheckState(0, CheckState.Checked)
        End If

        Dot_Net.Text = "Deploy " & USB_Dot_Version & " on USB"

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click

        Me.Close()

    End Sub

    Private Sub btn_deploy_Click(sender As Object, e As EventArgs) Handles btn_deploy.Click

        Dim church_count As Integer

        Try

            If opt_manual.Checked Then
                FolderBrowserDialog1.SelectedPath = 17
                FolderBrowserDialog1.Description = "Select the Drive and Folder" & " to Deploy Pastoral Care to"
                FolderBrowserDialog1.ShowNewFolderButton = False
                If FolderBrowserDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
                ' Adds a trailing backslash so that PassA & "Test.Dat" forms a valid path; for
                ' example, "E:\Backup" becomes "E:\Backup\".
                If Right1(FolderBrowserDialog1.SelectedPath, 1) <> "\" Then
                    PassA = FolderBrowserDialog1.SelectedPath & "\"
                Else
                    PassA = FolderBrowserDialog1.SelectedPath
                End If
            Else
                If Drive_List.Items.Count = 0 Then
                    MsgBox("Currently you have no USB drives plugged in for deploying Pastoral Care to." & Carriage_R_D & "Please Select which USB drive that you want to deploy Pastoral Care to before continuing or choose the " & "'Manual Selection' option then press the 'Deploy' button to select a drive and folder.", vbInformation, Pc)
                    Exit Sub
                End If
                If Drive_List.SelectedIndex = -1 Then
                    MsgBox("Please Select which USB drive that you want to deploy Pastoral Care to first", vbInformation, Pc)
                    Exit Sub
                End If
                ' Keeps the first three characters of the selected entry, which is the drive root
                ' such as "E:\" when the entry begins with one.
                PassA = Left1(Drive_List.SelectedItem, 3)
            End If

            Dim I As Integer
            ' Stops at the first ticked church; church_count is only a -1 flag, not a total.
            For I = 0 To 6
                If church_selection.GetItemCheckState(I) = CheckState.Checked Then
                    church_count = -1
                    Exit For
                End If
            Next
            If church_count = 0 Then
                MsgBox("Please select which church family database you wish to deploy with Pastoral Care", vbInformation, Pc)
                Exit Sub
            End If

            ' Data-only mode warns that only old data files are removed; a full deployment warns
            ' that any previous deployment is removed.
            If deploy_data.Checked = False Then
                If MsgBox("Deployment of Pastoral Care can take up to a few minutes depending on the quality and " & "speed of the USB drive you are deploying to." & vbCr & vbCr & "The first step will be to remove any previous deployment on the USB drive." & vbCr & vbCr & "If you are wanting to just update your church data files on a previous deployment on this " & "USB stick then use the option 'Deploy Data Files Only' or you can use the normal Backup " & "and Restore programs built within Pastoral Care to transfer your church data across." & vbCr & vbCr & "Do you wish to continue with deployment?", vbQuestion + vbYesNo, Pc) = MsgBoxResult.No Then Exit Sub
            Else
                If MsgBox("Deployment of Pastoral Care can take up to a few minutes depending on the quality and " & "speed of the USB drive you are deploying to." & vbCr & vbCr & "The first step will be to remove any previous church data files on the USB drive." & vbCr & vbCr & "Do you wish to continue with deployment?", vbQuestion + vbYesNo, Pc) = MsgBoxResult.No Then Exit Sub
            End If

            ' Writes and deletes a small file at the target, so a read-only or missing destination
            ' aborts here before any deployment starts.
            Try
                Dim WriteA As StreamWriter
                WriteA = New StreamWriter(PassA & "Test.Dat")
                WriteA.WriteLine("Test data")
                WriteA.Close()
                WriteA.Dispose()
                File.Delete(PassA & "Test.Dat")
            Catch ex As Exception
                MsgBox("Unable to 'Write/Delete' files from the chosen USB device", vbInformation, Pc)
                Exit Sub
            End Try

            ' Reached only after every check has passed; the destination travels through the
            ' shared PassA, not as an argument.
            USB_Progress.ShowDialog()

        Catch ex As Exception

            ' Any unexpected failure above, including one from the progress dialog, is reported
            ' through err instead of escaping the click handler.
            err("USB Deployment", ex, "", 0)

        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        USB_Specs.ShowDialog()

    End Sub

    Private Sub opt_auto_Click(sender As Object, e As EventArgs) Handles opt_auto.Click

        ' Returning to auto mode allows device-change rescans again and rebuilds the list at once.
        manual_set = 0
        Drive_List.Enabled = True
        Find_USB_Stick()

    End Sub

    Private Sub opt_manual_Click(sender As Object, e As EventArgs) Handles opt_manual.Click

        ' Empties the list so no stale drive remains, and the -1 flag stops WndProc from refilling
        ' it.
        Drive_List.Items.Clear()
        Drive_List.Enabled = False
        manual_set = -1

    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest
    End Sub

    Private Sub FolderBrowserDialog2_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog2.HelpRequest
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click

        LoadHelpButton(Tag)

    End Sub

    Private Sub deploy_data_CheckedChanged(sender As Object, e As EventArgs) Handles deploy_data.CheckedChanged
        ' Only the deploy_all handler re-enables Dot_Net; any change to deploy_data disables it.
        Dot_Net.Enabled = False
    End Sub

    Private Sub deploy_all_CheckedChanged(sender As Object, e As EventArgs) Handles deploy_all.CheckedChanged
        Dot_Net.Enabled = True
    End Sub
End Class
