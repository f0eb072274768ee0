''' <summary>
''' Person bar codes 8 (26): BarCode_06's bar code and names, three across.
''' </summary>
Public Class BarCode_08
    Inherits BarCode_06

    Public Sub New()
        MyBase.New()
        CType(Sections("Detail1"), GrapeCity.ActiveReports.SectionReportModel.Detail).ColumnCount = 3
    End Sub
End Class
