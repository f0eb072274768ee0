''' <summary>
''' Acts as a hub for choosing a registration route. The Online, Web and Post buttons open a modal
''' dialog or a web page, and Enter closes the form. Shared flags decide two things: whether online
''' registration may be opened again, and whether errors are suppressed.
''' </summary>
Public Class N_Temporary_Registration

    Private Sub btn_Enter_Click(sender As Object, e As EventArgs) Handles btn_Enter.Click
        Close()
    End Sub

    Private Sub btn_Online_Click(sender As Object, e As EventArgs) Handles btn_Online.Click
        ' Only -1 counts as online registration done; any other value, including 0, opens the
        ' online dialog.
        If registration_complete = -1 Then
            MsgBox("The 'Online' Registration has successfully been completed; access to this area is no longer available as there is no further need to register this product. Your permanent key will be emailed to you within a week in which you will be able to enter it at the main menu by pressing the 'Registration' button in the toolbar.", MsgBoxStyle.Information, Pc)
        Else
            I_Online_Registration.ShowDialog()
        End If
    End Sub

    Private Sub btn_web_Click(sender As Object, e As EventArgs) Handles btn_web.Click
        ' With Developer_Edition 0, a failed Process.Start is silently skipped; any other value
        ' lets the error surface.
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        Process.Start(web_site_registration)
    End Sub

    Private Sub btn_Post_Click(sender As Object, e As EventArgs) Handles btn_Post.Click
        ' The same switch applies here, so a failure to show the post dialog is ignored outside
        ' the developer edition.
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        K_Post_Registration.ShowDialog()

    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub N_Temporary_Registration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
