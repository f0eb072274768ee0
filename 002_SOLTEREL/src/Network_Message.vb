''' <summary>
''' A dialog whose More/Less Info button switches the window between 515 and 257 pixels high and
''' swaps the button's caption and image. The current caption decides the direction, so it must stay
''' exactly "&amp;More Info" or "&amp;Less Info". Closing the form also disposes it.
''' </summary>
Public Class Network_Message

  
  Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

  End Sub

  Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click


    Me.Close()

  End Sub

  Private Sub SMS_Message_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    Call Me.Dispose()
  End Sub

  Private Sub SMS_Message_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  Private Sub btn_more_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_more.Click


    If Me.btn_more.Text = "&More Info" Then
      Me.Height = 515
      Me.btn_more.Text = "&Less Info"
      Me.btn_more.Image = My.Resources.Less_info
    Else
      Me.Height = 257
      Me.btn_more.Text = "&More Info"
      Me.btn_more.Image = My.Resources.More_Info

    End If


  End Sub
End Class
