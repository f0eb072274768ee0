''' <summary>
''' Collects a comment and a choice among three options, passing them back through pass8 and PassA,
''' which are held outside this form. OK sets pass8 to 1, 2 or 3 and stores the cleaned comment in
''' PassA. Button2 sets pass8 to -1 and leaves PassA unchanged.
''' </summary>
Public Class Roster_Comment
    Private Sub Roster_Comment_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Roster_Comment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        ' If no option is checked, pass8 keeps its earlier value; if several are checked, the last
        ' test wins.
        If which_one_1.Checked = True Then pass8 = 1
        If which_one_2.Checked = True Then pass8 = 2
        If which_one_3.Checked = True Then pass8 = 3
        Dim temp_string As String
        temp_string = Trim(comment.Text)
        Try
            ' Only one trailing Carriage_R is removed, and only when the text is longer than two
            ' characters. An exception here leaves the trimmed text unchanged.
            If Len(temp_string) > 2 Then
                If CommonFunction.Right1(temp_string, 2) = Carriage_R Then
                    temp_string = CommonFunction.Left1(temp_string, Len(temp_string) - 2)
                End If
            End If
        Catch ex As Exception

        End Try
        ' Any remaining Carriage_R sequences become Chr(160), a non-breaking space.
        PassA = temp_string.Replace(Carriage_R, Chr(160))
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pass8 = -1 'canceling..do nothing
        Me.Close()
    End Sub

    Private Sub comment_KeyDown(sender As Object, e As KeyEventArgs) Handles comment.KeyDown

    End Sub

    Private Sub comment_KeyPress(sender As Object, e As KeyPressEventArgs) Handles comment.KeyPress
        ' Character code 38, the ampersand, is discarded, so typing it has no effect.
        If Asc(e.KeyChar) = 38 Then e.Handled = True
    End Sub

    Private Sub comment_TextChanged(sender As Object, e As EventArgs) Handles comment.TextChanged

    End Sub
End Class
