' Designer-generated part of an ActiveReports section report, declaring two integer fields that
' the rest of the partial class shares.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Security_Report_Display1
    Inherits GrapeCity.ActiveReports.SectionReport

    Dim position As Integer
    Dim current_id As Integer

End Class
