''' <summary>
''' ChildSafe column report with 2 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column2_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(2)
    End Sub
End Class
