''' <summary>
''' Requests the church office's Cloud log and waits, as a dialog, for it to arrive through the
''' shared upload folder. On Shown it writes a time-stamped _Request.Inf marker named after
''' Cloud_User_ID and clears old .dat files from the guest info folder. It then polls for a matching
''' _Request.Xrt archive and unzips it into that folder when it appears. The cancel button and a
''' three-minute timeout both end the wait. Cancellation, timeout, unzip failure and exceptions all
''' set the shared pass1 flag to -1, and closing the form deletes the marker and defers disposal.
''' </summary>
Public Class Cloud_Logs_Request_Log
    ''' <summary>
    ''' Set to -1 by the cancel button; the polling loop in the Shown handler reads it after each
    ''' DoEvents call.
    ''' </summary>
    Dim cancel As Integer
    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        TotalBytesProgressBar.Style = ProgressBarStyle.Blocks
        MsgBox("The requesting of the Cloud Log information from the church office has been canceled." & Carriage_R_D & "The reason for the delay in receiving the Cloud Log could be because the church office connection is down or the Cloud Host program is not currently activated at the church office or you have not given enough time for the log information to be uploaded to you.", MsgBoxStyle.Information, Pc)
        cancel = -1
    End Sub

    ''' <summary>
    ''' Removes the request marker written in Shown so it does not stay in the upload folder after
    ''' the dialog closes, whatever the outcome.
    ''' </summary>
    Private Sub Cloud_Request_Log_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If IO.File.Exists(Drop_Box_Upload_folder & Cloud_User_ID & "_Request.Inf") = True Then
            IO.File.Delete(Drop_Box_Upload_folder & Cloud_User_ID & "_Request.Inf")
        End If
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
    Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me) 'call Scale_Mode_Auto_Set procedure
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Common_Scaling.Scale_Mode_Rescale_Set(Me) 'call Scale_Mode_Rescale_Set procedure
    End Sub
    Private Sub Cloud_Request_Log_Load(sender As Object, e As EventArgs) Handles Me.Load


    End Sub
    Private Sub Cloud_Request_Log_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Dim delay As Integer
            Dim pass3 As Integer
            If IO.File.Exists(Drop_Box_Upload_folder & Cloud_User_ID & "_Reguest.Inf") = True Then
                IO.File.Delete(Drop_Box_Upload_folder & Cloud_User_ID & "Reguest.Inf")
            End If
            Dim file As System.IO.StreamWriter
            file = New System.IO.StreamWriter(Drop_Box_Upload_folder & Cloud_User_ID & "_Request.Inf")
            Try
                file.Write(Now)
            Catch ex As Exception
            End Try
            file.Close()
            file.Dispose()
            ' Clears previous .dat files so the folder holds only what this request unzips.
            RemoveFiles(Drop_Box_Guest_Info_Folder, "*.dat")
            Cloud_message_Active = -1
            ' timer() is seconds since midnight, so adding 180 gives a deadline three minutes
            ' away.
            delay = timer()
            delay = delay + 180
            While pass3 <> -1
                If delay < timer() Then
                    MsgBox("The request for the Cloud log records has timed out. Please confirm that both this computer and the church computer internet connection is active and that the church has the Cloud Host program running.", vbInformation, Pc)
                    pass1 = -1
                    Exit While
                End If
                ' Lets the cancel click and other UI events run; without it the cancel flag could
                ' never change while this loop spins.
                System.Windows.Forms.Application.DoEvents()
                If cancel = -1 Then
                    pass3 = -1
                End If
                If IO.File.Exists(Drop_Box_Upload_folder & Cloud_User_ID & "_Request.Xrt") = True Then
                    ' Pauses about one second, with the UI still responsive, before the archive is
                    ' unzipped.
                    delay = timer()
                    delay = delay + 1
                    While delay >= timer() And timer() >= delay - 1
                        System.Windows.Forms.Application.DoEvents()
                    End While
                    ' A return of 0 counts as failure: the user is told and pass1 is flagged, but
                    ' the code still goes on to delete the archive and leave the loop.
                    If Unzip_folder_files(Drop_Box_Upload_folder & Cloud_User_ID & "_Request.Xrt", Drop_Box_Guest_Info_Folder) = 0 Then
                        MsgBox("Unable to retrieve log files from the church office", MsgBoxStyle.Information, Pc)
                        pass1 = -1
                    End If
                    If IO.File.Exists(Drop_Box_Upload_folder & Cloud_User_ID & "_Request.Xrt") = False Then
                        Exit While
                    End If
                    Try
                        IO.File.Delete(Drop_Box_Upload_folder & Cloud_User_ID & "_Request.Xrt")
                        Exit While
                    Catch ex As Exception
                        Exit While
                    End Try
                End If
            End While
            Cloud_message_Active = 0
            ' Cancellation is passed to the caller the same way as a timeout or unzip failure.
            If pass3 = -1 Then
                pass1 = -1
            End If
            Close()
        Catch ex As Exception
            Cloud_message_Active = 0
            ' The request file could not be written (or the wait failed): the caller stops.
            pass1 = -1
            err("Cloud log request", ex, "", 0)
            Close()
        End Try
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
