''' <summary>
''' ChildSafe column report with 5 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column5_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(5)
    End Sub
End Class
