' Report section whose detail band, on each format, passes Exchange_Data_Pos,
' Exchange_Data_Surname and the Portrait control to Report_Portrait.Retrieve_Portrait, which
' handles the portrait lookup for that record.
Imports System.Drawing.Printing.PrinterSettings
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export


Public Class EC1_Portrait

    Private pos As Integer = -1

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        Report_Portrait.Retrieve_Portrait(Exchange_Data_Pos, Exchange_Data_Surname, Portrait)


    End Sub

    Private Sub Portrait_details8b_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub
End Class
