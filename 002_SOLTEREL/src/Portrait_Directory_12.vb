Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' Portrait directory: each family with its portrait details (Portrait_details8c).
''' </summary>
Public Class Portrait_Directory_12
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 16}, AddressOf Named_Details)
        Names_In_Sub_Report = {surname, Adult_name, children_Name}
    End Sub

    ''' <summary>Portrait_details8c, whose Format fills nothing, with the row's names (PassA to PassC) in its name boxes.</summary>
    Private Shared Function Named_Details() As GrapeCity.ActiveReports.SectionReport
        Dim details As New Portrait_details8c
        Dim boxes = details.Sections("Detail1").Controls
        CType(boxes("surname"), TextBox).Text = PassA
        CType(boxes("Adult_name"), TextBox).Text = PassB
        CType(boxes("children_Name"), TextBox).Text = PassC
        Return details
    End Function
End Class
