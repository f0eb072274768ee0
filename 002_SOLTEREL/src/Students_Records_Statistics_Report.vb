''' <summary>
''' Student record statistics (1578), as Students_Records_Status_Report.
''' </summary>
Public Class Students_Records_Statistics_Report
    Inherits Students_Records_Status_Report
End Class
