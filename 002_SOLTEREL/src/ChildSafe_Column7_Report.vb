''' <summary>
''' ChildSafe column report with 7 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column7_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(7)
    End Sub
End Class
