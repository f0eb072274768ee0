''' <summary>The project and dates of Pre_Flight_Finance_Records_Notes for the individual family analysis (808) of a roll project, the options Roll_Individual_Analysis_sub reads (pass2 the project, Report_lower_Date and Report_Upper_Date).</summary>
Public Class Pre_Flight_Individual_Family_Analysis
    Inherits Pre_Flight_Finance_Records_Notes

    Protected Overrides ReadOnly Property Projects As String() = {"Qry_Roll_load_project", "Roll_project", "Roll_project_id", "6"}

    Private Sub Pre_Flight_Individual_Family_Analysis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Individual Family Analysis"
    End Sub
End Class
