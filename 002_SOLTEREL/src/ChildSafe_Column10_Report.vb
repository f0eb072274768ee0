''' <summary>
''' ChildSafe column report with 10 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column10_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(10)
    End Sub
End Class
