''' <summary>
''' Edits the shared comment text in PassA and reports the outcome through pass1: 0 after a saved
''' edit, -1 when unchanged or cancelled, and 2 when removal is confirmed. Load converts Chr(160) to
''' Carriage_R for display, and OK converts it back.
''' </summary>
Public Class Comments_Edit
    Dim change As Integer

    Private Sub Comments_Edit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Comments_Edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
        comment.Text = PassA.Replace(Chr(160), Carriage_R)

        comment.Select(comment.Text.Length, 0)
        ' Reset after assigning Text, because that assignment raises TextChanged and would
        ' otherwise mark an unedited comment as changed.
        change = 0
    End Sub

    Private Sub btn_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Ok.Click
        If change = -1 Then
            Dim change1 As String = Trim(comment.Text)
            Try
                ' A trailing Carriage_R is stripped only when the trimmed text is longer than two
                ' characters.
                If Len(change1) > 2 Then
                    If Right1(change1, 2) = Carriage_R Then
                        change1 = Left1(change1, Len(change1) - 2)
                    End If
                End If
            Catch ex As Exception

            End Try
            ' Converting back to Chr(160) keeps PassA in the same form Load expects.
            PassA = change1.Replace(Carriage_R, Chr(160))
        Else
            ' Without an edit, OK acts like cancel and leaves PassA untouched.
            pass1 = -1
        End If
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pass1 = -1

        Close()
    End Sub

    Private Sub btn_remove_people_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove_people.Click
        Dim answer As Integer
        answer = MsgBox("Are you sure that you wish to remove this comment from the roster duty?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If answer = MsgBoxResult.No Then
            Exit Sub
        End If
        ' pass1 = 2 is the removal outcome, set only after Yes.
        pass1 = 2
        Me.Close()
    End Sub

    Private Sub comment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comment.TextChanged
        change = -1
    End Sub
End Class
