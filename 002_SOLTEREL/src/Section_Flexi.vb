' Partial ActiveReports section report whose constructor does nothing beyond calling
' InitializeComponent, so all setup happens there.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Flexi
   Inherits GrapeCity.ActiveReports.SectionReport

   Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
   Private Sub_Report_Compensation As Single
   Private pos As Integer = -1
   Private Active_Sub As Integer = 7
   Private Group_Height_memory As Single
   Private Sub_activated As Integer
   Private FloatingSubSubReport As GrapeCity.ActiveReports.SectionReport

   Public Sub New()
      InitializeComponent()
   End Sub

   Protected Overrides Sub Dispose(disposing As Boolean)
      ' Cleanup is left entirely to the base section report, which receives the disposing flag
      ' unchanged.
      MyBase.Dispose(disposing)
   End Sub

End Class
