''' <summary>
''' Edits the shared Report_title: loading copies it into title_input, and closing by any route,
''' including btn_close, writes the text back and disposes the form.
''' </summary>
Public Class Email_Title

  Public Sub New()
    Call Scale_Mode_Auto_Set(Me)
    ' This call is required by the designer.
    InitializeComponent()
    Call Scale_Mode_Rescale_Set(Me)
  End Sub
  Private Sub Email_Title_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' Whitespace-only input counts as empty and clears the title; any other text is stored
    ' untrimmed.
    If Len(Trim(title_input.Text)) > 0 Then
      Report_title = title_input.Text
    Else
      Report_title = ""
    End If
    Me.Dispose()
  End Sub

  Private Sub Email_Title_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    title_input.Text = Report_title
  End Sub

  Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
    Me.Close()
  End Sub
End Class
