''' <summary>
''' Person bar codes 11, Personal ID# (29): BarCode_01's bar code and names with the person's id printed
''' after the surname.
''' </summary>
Public Class BarCode_11
    Inherits BarCode_01

    ''' <summary>Runs after BarCode_01's FetchData, which fills the names and Report_person_id.</summary>
    Private Sub BarCode_11_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        If eArgs.EOF OrElse UBound(Report_person_id) < 0 Then Exit Sub
        Dim surname_box = CType(Sections("Detail1").Controls("surname"), GrapeCity.ActiveReports.SectionReportModel.TextBox)
        surname_box.Text = surname_box.Text & "    ID# " & Report_person_id(0)
    End Sub
End Class
