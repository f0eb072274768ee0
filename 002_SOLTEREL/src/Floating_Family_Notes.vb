' Partial section report class holding a detail section and private report fields; the constructor
' calls InitializeComponent after base construction, and Dispose adds nothing beyond the base
' report's disposal.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document.Section
Imports System
Imports Custom_Report

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Floating_Family_Notes
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Dim Sub_Report_Compensation As Single
    Dim pos As Integer = -1
    Dim Dont_Activate_build As Integer
    Dim Group_Height_memory As Single
    Dim Sub_activated As Integer
    Dim FloatingSubSubReport As GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Passes the disposing flag straight to the base report, so this class releases nothing of its
    ''' own.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
