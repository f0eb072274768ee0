' Declares a section report built on the ActiveReports SectionReport base, with one detail section
' and some private layout fields; the constructor runs InitializeComponent to set it up.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Family_Memo
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Private Sub_Report_Compensation As Single
    Private pos As Integer = -1
    Private Active_Sub As Integer = 15
    Private Dont_Activate_build As Integer
    Private Group_Height_memory As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds no cleanup of its own, so all disposal is left to the SectionReport base class.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
