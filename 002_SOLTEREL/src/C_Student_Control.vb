Imports GrapeCity.ActiveReports

''' <summary>
''' The students of the pickup adult on Master_Table's row Class_Room_Report_Position, under that
''' adult in A_Pickup_Student_Report: one record each, its name and, through D_Student_Details_2,
''' its details. The students come from Sign_load_Students_For_pickup, as the sign screens list
''' them.
''' </summary>
Public Class C_Student_Control
    Dim pos As Integer = -1
    Dim Students As New ListBox
    Dim Details_SubReport As D_Student_Details_2 = Nothing

    Private Sub C_Student_Control_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Details_SubReport = New D_Student_Details_2
        Student_Details.Report = Details_SubReport
        Dim Row As DataRow = Master_Table.Rows(Class_Room_Report_Position)
        Sign_load_Students_For_pickup(CInt(Val(Row.Item("Adult_Id"))), CInt(Row.Item("Mode")), Students, New Label)
        pos = -1
    End Sub

    Private Sub C_Student_Control_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        If pos > Students.Items.Count - 1 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
        ' D_Student_Details_2 reads the student from these.
        Class_portrait_Student = ListitemD15(Students, 1, pos)
        Class_portrait_Person = ListitemD15(Students, 2, pos)
        Class_portrait_mode = ListitemD15(Students, 3, pos)
        Student_Name.Text = ListDesc(Students, pos)
    End Sub

    Private Sub C_Student_Control_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
        Details_SubReport.Document.Dispose()
        Details_SubReport.Dispose()
        Details_SubReport = Nothing
    End Sub

End Class
