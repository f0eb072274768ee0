Public Class Preflight_Birthdate_Filter

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        ' Hidden_Birth is -1 to include hidden birth dates and 0 to leave them out; dont_Include
        ' starts checked.
        If Me.Do_Include.Checked = True Then
            Hidden_Birth = -1
        Else
            Hidden_Birth = 0
        End If
        pass1 = 0
        ' Hiding rather than disposing keeps this instance usable after it returns.
        Me.Hide()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1 'We use this to pass back to the caller that we did not click process
        Me.Hide()
    End Sub

    Private Sub Preflight_Birthdate_Filter_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Preflight_Birthdate_Filter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
