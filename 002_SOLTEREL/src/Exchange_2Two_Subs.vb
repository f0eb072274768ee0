''' <summary>
''' Report whose start handler runs Setup_Sub_Report on itself, then attaches the booklet details
''' and personal details reports to its two subreports.
''' </summary>
Public Class Exchange_2Two_Subs

    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format


    End Sub

    Private Sub Portrait_details8_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)

        ' A new instance is built on every report start.
        SubReport1.Report = New Exchange_Booklet_Details
        SubReport2.Report = New Exchange_Booklet_personal_details2

    End Sub
End Class
