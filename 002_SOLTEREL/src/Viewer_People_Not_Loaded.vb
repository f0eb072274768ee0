''' <summary>
''' Explains why people from a report were left out of a mailing; only the heading text is set here.
''' The global pass1 picks the wording: exactly 1 gives the email message, and any other value gives
''' the SMS one.
''' </summary>
Public Class Viewer_People_Not_Loaded
    Private Sub Viewer_People_Not_Loaded_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub


    Private Sub Viewer_People_Not_Loaded_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If pass1 = 1 Then
            Label1.Text = "The following people were not loaded into the Email program from this report because no email details exist for them."
        Else
            Label1.Text = "The following people were not loaded into the SMS program from this report because no phone details exist for them."
        End If
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub
End Class
