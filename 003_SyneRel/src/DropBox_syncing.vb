' Shows a topmost, one-minute countdown window that closes itself when the time runs out or when
' Button2 is clicked. Load sets Syncing_delay_active to -1, and FormClosing sets it back to 0, so
' the flag stays -1 for exactly as long as the form is open. Shown fixes the stop time and starts
' Timer1. Each tick then redraws the remaining time until it reaches zero.
Option Explicit On

Imports System.Data.OleDb
Imports System.IO 'Basic file handling functions.
Imports System.Security.Cryptography
Imports System.IO.Compression 'Required for zipping files.
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports Xceed.Compression
Imports Xceed.Document.NET
Imports Xceed.Words.NET 'New file format module for Word
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data.SqlClient
Imports MailBee
Imports MailBee.Pop3Mail
Imports MailBee.Mime
Imports MailBee.ImapMail
Imports MailBee.Security
Imports MailBee.SmtpMail
Imports System.Threading.Thread
Imports System.Reflection
Imports Xceed.Ftp
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Net.Sockets
Imports System.Text.Encoding
Imports System.Net.Security

Public Class DropBox_syncing
    Private m_StopTime As DateTime

    ''' <summary>
    ''' Every way of closing the form, whether by timeout or by cancel, passes through here, so the
    ''' delay flag is always cleared.
    ''' </summary>
    Private Sub DropBox_syncing_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Reset to allow computer to shutdown.
        Syncing_delay_active = 0
        Dispose()

    End Sub

    Private Sub DropBox_syncing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TopMost = True

        If Wait_for_Dropbox_sync = -1 Then
            'Change the text on the screen.
            Label1.Text = "The internet has just become active on this computer. The Host program is now giving Dropbox an opportunity to sync and changes."
            Label2.Text = "The Host Program will enter Run mode in"
        End If


        If Main_Host_Window_State = 1 Then
            WindowState = FormWindowState.Minimized
        End If

        'Delay for a minute.
        Syncing_delay_active = -1

    End Sub

    ''' <summary>
    ''' Setting pass1 to -1 marks the wait as cancelled, the same signal Internet_Monitoring uses,
    ''' before the form closes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If Wait_for_Dropbox_sync = -1 Then
            MsgBox("Entering Run mode has now been canceled", vbInformation, Pc)
        Else
            MsgBox("Waiting time has now been canceled", vbInformation, Pc)

        End If

        pass1 = -1
        Close()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim time_left As String
        Dim span As TimeSpan = m_StopTime.Subtract(Now)
        ' Rebuilding the span from hours, minutes and seconds drops the milliseconds and days, so
        ' ToString gives plain hh:mm:ss.
        span = New TimeSpan(span.Hours, span.Minutes, span.Seconds)

        If span.TotalSeconds < 0 Then
            span = TimeSpan.Zero
        End If

        time_left = Right1(span.ToString, 5)

        ' With 45 seconds left, the span reads 00:00:45, so time_left is 00:45 and the label shows
        ' "00:45 seconds".
        If Left1(time_left, 2) = "00" Then
            Update_label.Text = time_left & " seconds"
        Else

            Update_label.Text = time_left & " minutes"
        End If

        ' Closing here runs FormClosing, which clears Syncing_delay_active.
        If span.TotalSeconds <= 0 Then
            Timer1.[Enabled] = False
            Close()
        End If

    End Sub

    Private Sub DropBox_syncing_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TopMost = True
        'Start timing from when the form is visible.
        m_StopTime = System.DateTime.Now.AddMinutes(1)
        Timer1.[Enabled] = True

    End Sub
End Class
