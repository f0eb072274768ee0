Imports GrapeCity.ActiveReports.SectionReportModel
''' <summary>
''' Group_with_Leader1 under the launcher's number 107, with each member's family group (Retrieve_Family_Group, for the
''' family that the members' sub report sets in Report_surname_id) under the member's name: a group's members come from
''' several families, so the family group is the member's.
''' </summary>
Public Class Group_with_Leader2
    Inherits Group_with_Leader1

    Private ReadOnly Family_Group As New TextBox With {.Name = "Family_Group", .Top = 0.1653543!, .Width = 1.958268!, .Height = 0.1653543!, .Text = ""}

    Private Sub Group_with_Leader2_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Table_Switch(15) = -1 ' the family groups (R), loaded with the base's tables
        Setup_Report_Data_Tables()
        Dim members = CType(Sections("Detail1").Controls("SubReport1"), SubReport).Report
        members.Sections("Detail1").Controls.Add(Family_Group)
        AddHandler members.Sections("Detail1").Format, Sub() Retrieve_Family_Group(Family_Group.Text)
    End Sub
End Class
