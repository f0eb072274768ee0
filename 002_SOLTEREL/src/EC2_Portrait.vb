''' <summary>
''' Report whose detail band loads an image into its Portrait control through Report_Portrait each
''' time the band is formatted.
''' </summary>
Public Class EC2_Portrait
    Private pos As Integer = -1

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Position and surname come from shared Startup_Shutdown values read at format time.
        Dim result As Integer = Report_Portrait.Retrieve_Portrait(Startup_Shutdown.Exchange_Data_Pos, Startup_Shutdown.Exchange_Data_Surname, Portrait)
    End Sub
    Private Sub Portrait_details8b_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub
End Class
