''' <summary>
''' Shows the report that support sent back (Upload_Information.txt in the church folder), opened
''' from MainMenu's error report button or after a REPORTONLY download in Restore.
''' </summary>
Public Class Downloaded_Error_Message

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Downloaded_Error_Message_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            If System.IO.File.Exists(Church_Path & "Upload_Information.txt") Then
                Report_Text.Text = System.IO.File.ReadAllText(Church_Path & "Upload_Information.txt")
            Else
                Report_Text.Text = "No downloaded report was found."
            End If
        Catch ex As Exception
            err("Downloaded Error Message", ex, "", 0)
        End Try
        CursorFree()
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Downloaded_Error_Message_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
