' Displays stored update details: on load, the rich-text file at local_setting_path plus
' Update_details fills RichTextBox1 if it exists, and the close button or closing the form
' disposes it.
Imports System.Windows.Forms
Imports System.IO
Public Class Update_Version_details
    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles Btn_close.Click
        Dispose()
    End Sub

    Private Sub Update_Version_details_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Update_Version_details_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only when Developer_Edition is 0 are load errors skipped; otherwise a failing LoadFile
        ' raises.
        If Developer_Edition = 0 Then

            On Error Resume Next
        End If
        If File.Exists(local_setting_path & Update_details) Then RichTextBox1.LoadFile(local_setting_path & Update_details, RichTextBoxStreamType.RichText)
    End Sub
End Class
