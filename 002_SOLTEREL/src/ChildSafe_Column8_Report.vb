''' <summary>
''' ChildSafe column report with 8 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column8_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(8)
    End Sub
End Class
