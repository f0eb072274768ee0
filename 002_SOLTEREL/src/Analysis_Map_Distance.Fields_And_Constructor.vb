' Declares the report's detail section, two -1 counters and parallel arrays of counts, percentages
' and strings, and a constructor that calls InitializeComponent.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Math
Partial Public Class Analysis_Map_Distance
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Dim pos As Integer = -1
    Dim map_surname_id As Integer = -1
    ''' <summary>
    ''' VB array bounds are inclusive, so each (25) array has 26 entries, indices 0 to 25.
    ''' </summary>
    Dim m_scale(25) As Integer

    Dim m_adults(25) As Integer
    Dim m_adults_percentage(25) As Single

    Dim m_child_percentage(25) As Single
    Dim m_children(25) As Integer

    Dim Distance_L(25) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
