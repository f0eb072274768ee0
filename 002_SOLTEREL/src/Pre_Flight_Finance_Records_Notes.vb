''' <summary>
''' Options of the report of the notes attached to the dated records of a finance project (608):
''' the project (pass2, PassB its name, its list position kept as Pre_Flight_Setup keeps it) and
''' the dates (Report_lower_Date, Report_Upper_Date). Cancel sets pass1 = -1. The weekly and roll
''' notes reports take the same options from their projects (Pre_Flight_Weekly_Records_Notes,
''' Pre_Flight_Roll_Records_Notes).
''' </summary>
Public Class Pre_Flight_Finance_Records_Notes
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>The project query, its name and id columns, and the Retrieve_Project_Position area.</summary>
    Protected Overridable ReadOnly Property Projects As String() = {"Qry_finance_load_project", "finance_project", "finance_project_id", "4"}

    Private Sub Pre_Flight_Records_Notes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = -1
        If Project.Items.Count > 0 Then Exit Sub
        OpenSV(Projects(0))
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Project, ViewSV(Projects(1), i), ViewSV(Projects(2), i))
        Next
        If Project.Items.Count > 0 Then Retrieve_Project_Position(CInt(Projects(3)), Project)
        Date_From.Value = New Date(Now.Year, 1, 1)
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        If Project.SelectedIndex = -1 Then MsgBox("Please choose a project first", vbInformation, Pc) : Exit Sub
        pass2 = ComboItemD(Project, Project.SelectedIndex)
        PassB = Project.SelectedItem.ToString()
        Report_lower_Date = Date_Short_Time(Date_From.Value)
        Report_Upper_Date = Date_Short_Time(Date_To.Value)
        Fix_actual_Dates(Report_lower_Date, Report_Upper_Date)
        pass1 = 0
        Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Close()
    End Sub
End Class
