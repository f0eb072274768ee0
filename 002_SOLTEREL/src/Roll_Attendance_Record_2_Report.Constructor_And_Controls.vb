' Constructs and disposes the section report and holds per-instance arrays shared by its other
' members, with InitializeComponent run in the constructor.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility

Partial Public Class Roll_Attendance_Record_2_Report
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

   Dim pos As Integer = -1
    ''' <summary>
    ''' A VB upper bound of 11 gives each of these arrays twelve slots, indices 0 to 11.
    ''' </summary>
    Dim attendance_found(11) As Integer
    Dim attend_Name(11) As String
    Dim attend_active(11), Roll_location(11) As Integer
    ''' <summary>
    ''' Upper bound 50 gives 51 slots.
    ''' </summary>
    Dim date_records(50) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
