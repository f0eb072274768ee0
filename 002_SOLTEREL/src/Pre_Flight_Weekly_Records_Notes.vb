''' <summary>The options of Pre_Flight_Finance_Records_Notes for the notes of a weekly project (708).</summary>
Public Class Pre_Flight_Weekly_Records_Notes
    Inherits Pre_Flight_Finance_Records_Notes

    Protected Overrides ReadOnly Property Projects As String() = {"Qry_weekly_load_project", "weekly_project", "weekly_project_id", "8"}
End Class
