''' <summary>
''' ChildSafe column report with 9 columns (ChildSafe_Column1_Report).
''' </summary>
Public Class ChildSafe_Column9_Report
    Inherits ChildSafe_Column1_Report

    Public Sub New()
        MyBase.New(9)
    End Sub
End Class
