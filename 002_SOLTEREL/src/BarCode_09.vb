''' <summary>
''' Person bar codes 9, Name Tag (27): BarCode_10's name tags laid out by the saved label format that
''' Name_Tag_Id picks, without the person's id after the name.
''' </summary>
Public Class BarCode_09
    Inherits BarCode_10

    ''' <summary>Runs after BarCode_10's FetchData, which names the person with the id in brackets.</summary>
    Private Sub BarCode_09_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        If UBound(Report_person_id) < 0 Then Exit Sub
        Dim name_box = Sections("Detail1").Controls("Adult_name")
        Dim name As String = CType(name_box, GrapeCity.ActiveReports.SectionReportModel.TextBox).Text
        Dim at As Integer = name.LastIndexOf("(" & Report_person_id(0) & ")")
        If at >= 0 Then CType(name_box, GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = name.Substring(0, at).TrimEnd()
    End Sub
End Class
