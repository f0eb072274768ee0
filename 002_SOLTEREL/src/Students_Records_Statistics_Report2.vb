''' <summary>
''' Student attendance statistics, display 2 (1579): display 1 with each student's average sign-in and
''' sign-out times.
''' </summary>
Public Class Students_Records_Statistics_Report2
    Inherits Students_Records_Statistics_Report

    Public Sub New()
        MyBase.New()
        Show_Times = True
    End Sub
End Class
