' Designer-generated ActiveReports section report with one detail section and some layout fields;
' the constructor builds its layout through InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Section_In_Date
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Dim Sub_Report_Compensation As Single
    Dim pos As Integer = -1
    Dim Active_Sub As Integer = 6

    Dim Group_Height_memory As Single
    Dim Sub_activated As Integer

    Dim FloatingSubSubReport As GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Hands disposal straight to the base report.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
