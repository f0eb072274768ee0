''' <summary>The project and dates of Pre_Flight_Finance_Records_Notes for the last entry report of a roll project.</summary>
Public Class Pre_Flight_Record_Last_Entry
    Inherits Pre_Flight_Finance_Records_Notes

    Protected Overrides ReadOnly Property Projects As String() = {"Qry_Roll_load_project", "Roll_project", "Roll_project_id", "6"}

    Private Sub Pre_Flight_Record_Last_Entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Last Entry"
    End Sub
End Class
