''' <summary>
''' Weekly records by date (708), as Weekly_Raw_Data_Report1.
''' </summary>
Public Class Weekly_Date_Record_Report
    Inherits Weekly_Raw_Data_Report1
End Class
