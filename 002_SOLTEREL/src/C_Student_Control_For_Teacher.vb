Imports GrapeCity.ActiveReports

''' <summary>
''' The students of the class of the teacher on Master_Table's row Class_Room_Report_Position,
''' under that teacher in A_Teacher_Student_Report: one record each, its name and, through
''' D_Student_Details_2, its details. On-line students (mode 1) and off-line ones (mode 2, marked
''' " (v)", with no person id) come from the class queries, sorted by surname and name.
''' </summary>
Public Class C_Student_Control_For_Teacher
    Dim pos As Integer = -1
    Dim Students As New DataTable
    Dim Details_SubReport As D_Student_Details_2 = Nothing

    Private Sub C_Student_Control_For_Teacher_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Details_SubReport = New D_Student_Details_2
        Student_Details.Report = Details_SubReport
        Dim Class_Id As Integer = CInt(Val(Master_Table.Rows(Class_Room_Report_Position).Item("Class_id")))
        Students = New DataTable
        Students.Columns.Add("Surname", GetType(String))
        Students.Columns.Add("Name", GetType(String))
        Students.Columns.Add("Student_Id", GetType(Integer))
        Students.Columns.Add("Person_Id", GetType(Integer))
        Students.Columns.Add("Mode", GetType(Integer))
        ' The whole queries are read and the class picked here, as B_Sign_Control does.
        OpenSV6("Qry_Sign_Main_Menu_Load_OnLine_Students_With_Class")
        For Each Row As DataRow In Dtset_S_V6.Tables("QRY_1").Select("Class_id=" & Class_Id)
            Students.Rows.Add(Vrow(Row.Item("Surname")), Vrow(Row.Item("Name")), Row.Item("Student_id"), Row.Item("person_id"), 1)
        Next
        OpenSV6("Qry_Sign_Main_Menu_Load_OffLine_Students_With_Class")
        For Each Row As DataRow In Dtset_S_V6.Tables("QRY_1").Select("Class_id=" & Class_Id)
            Students.Rows.Add(Vrow(Row.Item("Surname")), Vrow(Row.Item("Given")) & " (v)", Row.Item("Student_id"), 0, 2)
        Next
        Students.DefaultView.Sort = "Surname ASC,Name ASC"
        Students = Students.DefaultView.ToTable()
        pos = -1
    End Sub

    Private Sub C_Student_Control_For_Teacher_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        If pos > Students.Rows.Count - 1 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
        ' D_Student_Details_2 reads the student from these.
        Class_portrait_Student = Students.Rows(pos).Item("Student_Id")
        Class_portrait_Person = Students.Rows(pos).Item("Person_Id")
        Class_portrait_mode = Students.Rows(pos).Item("Mode")
        Student_Name.Text = Students.Rows(pos).Item("Surname") & " " & Students.Rows(pos).Item("Name")
    End Sub

    Private Sub C_Student_Control_For_Teacher_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
        Details_SubReport.Document.Dispose()
        Details_SubReport.Dispose()
        Details_SubReport = Nothing
    End Sub

End Class
