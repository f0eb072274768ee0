''' <summary>
''' Person bar codes 7 (25): BarCode_05's bar code and names, two across.
''' </summary>
Public Class BarCode_07
    Inherits BarCode_05

    Public Sub New()
        MyBase.New()
        CType(Sections("Detail1"), GrapeCity.ActiveReports.SectionReportModel.Detail).ColumnCount = 2
    End Sub
End Class
