' Declares part of a designer-built section report: a detail section, several report-wide fields,
' and a constructor that builds the layout before the report runs.
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Drawing2D
Imports GrapeCity.ActiveReports.Extensibility.Data
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export.Xml.Section
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Core.Data
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports GrapeCity.ActiveReports.Document.Section

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Family_Events
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles Detail1 attach to this section's events.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Dim Sub_Report_Compensation As Single
    Dim pos As Integer = -1
    Dim F_key() As Integer
    Dim Active_Sub As Integer = 12
    Dim Dont_Activate_build As Integer

    Dim Group_Height_memory As Single

    ''' <summary>
    ''' InitializeComponent creates the sections before any report event fires.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposal is left entirely to SectionReport.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
