''' <summary>
''' ChildSafe column report with 6 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column6_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(6)
    End Sub
End Class
