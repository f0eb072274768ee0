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
Imports Microsoft.Office.Interop
Imports System.Net.Sockets
Imports System.Text.Encoding
Imports System.Net.Security


Public Class Internet_Monitoring



    Private Sub Internet_Monitoring_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()

    End Sub

    Private Sub Internet_Monitoring_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Clears a -1 left by an earlier cancel, which would otherwise end the wait on the first
        ' pass.
        pass1 = 0
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MsgBox("Entering Run mode has now been canceled", vbInformation, Pc)
        pass1 = -1

        Close()

    End Sub

    ''' <summary>
    ''' The loop runs on the UI thread, so DoEvents keeps the form painting and lets the Cancel
    ''' click run.
    ''' </summary>
    Private Sub Internet_Monitoring_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Check to see if the internet is now available.
        Do While Internet_Test() <> -1
            'Wait for any events.
            Application.DoEvents()

            If pass1 = -1 Then
                'Cancel button has been clicked.
                Close()
                ' Leaves before the pass1 = 0 below so the cancel stays visible to the caller.
                Exit Sub
            End If

        Loop
        'The internet is now available.
        pass1 = 0

        Close()


    End Sub
End Class
