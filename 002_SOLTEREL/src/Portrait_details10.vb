''' <summary>
''' Runs the shared sub-report setup at report start and attaches new instances of the two child
''' reports; each detail format asks Report_Address for family contact data keyed by
''' Startup_Shutdown.pass1, passing the four contact fields.
''' </summary>
Public Class Portrait_details10

    Dim Family_Phone As String
    Dim Family_email As String
    Dim Family_mobile As String
    Dim Family_Fax As String


    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint


    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Report_Address.Retrieve_family_contact(Startup_Shutdown.pass1, Me.Family_Phone, Me.Family_email, Me.Family_mobile, Me.Family_Fax)

    End Sub

    Private Sub Portrait_details8_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Sub_Report(Me)
        ' A new child instance starts with its row cursor at -1.
        SubReport1.Report = New Portrait_details10b
        SubReport2.Report = New Portrait_details10c
    End Sub
End Class
