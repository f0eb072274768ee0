Imports GrapeCity.ActiveReports

''' <summary>
''' The pickup adults of the student on Master_Table's row Class_Room_Report_Position, under that
''' student in A_Students_Pickup_Report: one record each, its name and, through D_Pickup_Details,
''' its details. The adults come from Sign_load_Pickup_People, as the pickup screens list them.
''' </summary>
Public Class C_Pickup_Control
    Dim pos As Integer = -1
    Dim Pickups As New ListBox
    Dim Details_SubReport As D_Pickup_Details = Nothing

    Private Sub C_Pickup_Control_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Details_SubReport = New D_Pickup_Details
        Pickup_Details.Report = Details_SubReport
        Dim Row As DataRow = Master_Table.Rows(Class_Room_Report_Position)
        Sign_load_Pickup_People(CInt(Val(Row.Item("Student_Id"))), CInt(Row.Item("Mode")), Pickups, New Label, 0, 0)
        pos = -1
    End Sub

    Private Sub C_Pickup_Control_FetchData(ByVal sender As Object, ByVal eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        If pos > Pickups.Items.Count - 1 Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
        ' D_Pickup_Details reads the adult from these.
        Class_portrait_Adult = ListitemD15(Pickups, 1, pos)
        Class_portrait_Person = ListitemD15(Pickups, 2, pos)
        Class_portrait_mode = ListitemD15(Pickups, 3, pos)
        Pickup_Name.Text = ListDesc(Pickups, pos)
    End Sub

    Private Sub C_Pickup_Control_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
        Details_SubReport.Document.Dispose()
        Details_SubReport.Dispose()
        Details_SubReport = Nothing
    End Sub

End Class
