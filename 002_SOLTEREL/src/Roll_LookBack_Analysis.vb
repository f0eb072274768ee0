' Designer half of a section report that declares its detail section and attendance arrays, builds
' the layout in the constructor and leaves disposal to the base report.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Roll_LookBack_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private pos As Integer = -1

    ''' <summary>
    ''' In Visual Basic an upper bound of 11 gives twelve slots, indexed 0 through 11.
    ''' </summary>
    Private attendance_found(11) As Integer
    Private attend_Name(11) As String
    Private attend_active(11) As Integer
    Private totals(11) As Single
    Private perc(11) As Single
    Private Records_total As Integer
    ''' <summary>
    ''' An upper bound of -1 makes an empty array, so it must be resized before any element is
    ''' written.
    ''' </summary>
    Private X_Legend(-1) As String
    Private X_Data(-1) As Integer
    Private unknown As Integer
    Private Include_graph As Integer
    Private visitors(7) As Single
    Private Roll_location(11) As Integer
    Private diff As Single
    Private all_services As Single

    Private total_records As Integer
    Private total_services As Integer
    Private total_services_per_record As Integer
    Private Attendance(19) As Integer
    Private total_percentage As Single
    Private Graph2_title(19) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
