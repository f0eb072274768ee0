''' <summary>
''' When this report starts, it applies shared setup and then attaches new EC2_Personal_Details and
''' EC2_Family_Details reports to its two sub-report slots.
''' </summary>
Public Class EC2_Sub1_Launch

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Portrait_details8_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Setup runs before the sub-reports are assigned.
        Report_Setup.Setup_Sub_Report(Me)

        ' Each start creates new instances.
        SubReport1.Report = New EC2_Personal_Details
        SubReport2.Report = New EC2_Family_Details

    End Sub
End Class
