''' <summary>
''' Student record statistics with the records (1579), as Students_Records_Report.
''' </summary>
Public Class Students_Records_Statistics_Report2
    Inherits Students_Records_Report
End Class
