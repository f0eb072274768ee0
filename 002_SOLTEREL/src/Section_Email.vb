' Declares a section report with one detail band and several layout state fields, whose
' constructor builds the designer layout.
Option Strict Off
Option Explicit On
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Section_Email
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' WithEvents lets handlers in this class bind to the detail band's events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private Sub_Report_Compensation As Single
    Private pos As Integer = -1
    Private Active_Sub As Integer = 9
    Private Dont_Activate_build As Integer
    Private Group_Height_memory As Single

    ''' <summary>
    ''' Runs InitializeComponent so the report's layout exists before the report is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds no cleanup of its own; all resource release is left to SectionReport.Dispose.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
