''' <summary>
''' Church directory as Church_Directory_10 (names, address and family phone), three families across.
''' </summary>
Public Class Church_Directory_04
    Inherits Church_Directory_10

    Public Sub New()
        MyBase.New()
        CType(Sections("Detail1"), GrapeCity.ActiveReports.SectionReportModel.Detail).ColumnCount = 3
    End Sub
End Class
