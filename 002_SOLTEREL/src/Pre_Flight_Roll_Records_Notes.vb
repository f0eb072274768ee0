''' <summary>The options of Pre_Flight_Finance_Records_Notes for the notes of a roll project.</summary>
Public Class Pre_Flight_Roll_Records_Notes
    Inherits Pre_Flight_Finance_Records_Notes

    Protected Overrides ReadOnly Property Projects As String() = {"Qry_Roll_load_project", "Roll_project", "Roll_project_id", "6"}
End Class
