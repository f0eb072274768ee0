''' <summary>
''' Runs Setup_Sub_Report on itself at report start; its detail Format handler does nothing.
''' </summary>
Public Class Portrait_details8c

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format


    End Sub


    Private Sub Portrait_details8c_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)
    End Sub
End Class
