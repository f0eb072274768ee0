' Defines a section-based report with one detail section and several layout-tracking fields; the
' constructor sets up its designer-defined content, and disposal is handed entirely to the base
' report.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated>
Partial Public Class Section_Family_Contacts
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Dim Sub_Report_Compensation As Single
    Dim pos As Integer = -1
    Dim Active_Sub As Integer = 10
    Dim F_key() As Integer
    Dim Dont_Activate_build As Integer
    Dim Group_Height_memory As Single

    ''' <summary>
    ''' The designer-defined setup runs here, so it happens before any caller can use the report.
    ''' </summary>
    Public Sub New()
        '' This call is required
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
