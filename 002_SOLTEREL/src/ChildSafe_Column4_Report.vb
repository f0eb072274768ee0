''' <summary>
''' ChildSafe column report with 4 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column4_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(4)
    End Sub
End Class
