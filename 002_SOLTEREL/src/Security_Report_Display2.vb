' Declares part of a section report class derived from ActiveReports' SectionReport, adding two
' integer fields that keep their values on each report instance.
Imports GrapeCity.ActiveReports.Chart.ChartLayout
Imports GrapeCity.ActiveReports.Document.Drawing
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Extensibility.Printing
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility.Data
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports GrapeCity.ActiveReports.Extensibility.Rendering
Imports System.Drawing.Drawing2D
Imports System.Drawing.Drawing2D.GraphicsContainer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Security_Report_Display2
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' A class-level Dim makes this field private, and it starts at 0 for every new report.
    ''' </summary>
    Dim position As Integer
    ''' <summary>
    ''' Also private and 0 until assigned; each report object holds its own copy.
    ''' </summary>
    Dim current_id As Integer

End Class
