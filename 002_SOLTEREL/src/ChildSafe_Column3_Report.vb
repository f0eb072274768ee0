''' <summary>
''' ChildSafe column report with 3 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column3_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(3)
    End Sub
End Class
