' Defines a section report with one detail section and a few layout and state fields, and the
' constructor runs InitializeComponent to build it.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_In_Group
	Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    Dim Sub_Report_Compensation As Single
    Dim pos As Integer = -1
    Dim Active_Sub As Integer = 2
    Dim Dont_Activate_build As Integer

    Dim Group_Height_memory As Single

    Public Sub New()
        InitializeComponent()
    End Sub

	''' <summary>
	''' Hands disposal straight to the base report and releases nothing itself.
	''' </summary>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

End Class
