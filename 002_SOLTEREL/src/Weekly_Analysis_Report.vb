''' <summary>
''' Weekly analysis (706), as Weekly_Monthly_Total_Analysis.
''' </summary>
Public Class Weekly_Analysis_Report
    Inherits Weekly_Monthly_Total_Analysis
End Class
