''' <summary>
''' Church directory as Church_Directory_10 (names, address and family phone), one family across.
''' </summary>
Public Class Church_Directory_03
    Inherits Church_Directory_10

    Public Sub New()
        MyBase.New()
        CType(Sections("Detail1"), GrapeCity.ActiveReports.SectionReportModel.Detail).ColumnCount = 1
    End Sub
End Class
