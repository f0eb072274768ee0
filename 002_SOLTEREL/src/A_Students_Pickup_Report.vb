' Prints one section per student, with student-detail, pickup and optional portrait subreports.
' ReportStart builds the subreports, loads the data tables and raises Table_Switch entries from
' the pass flags. FetchData then walks Master_Table and skips students that the class-room tagging
' filter rejects. Detail1_Format prints the row that FetchData selected, because the two share the
' pos index. ReportEnd disposes the subreports that ReportStart created.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class A_Students_Pickup_Report

    ''' <summary>
    ''' Row index into Master_Table that FetchData and Detail1_Format share; -1 means no current
    ''' row, either before the first fetch or after the end of the data.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' Subreport instances are kept in fields so that ReportEnd can dispose the same objects that
    ''' ReportStart attached.
    ''' </summary>
    Dim Portrait_SubReport As Students_1_Portrait = Nothing
    Dim Details_SubReport As C_Pickup_Control = Nothing
    Dim Student_SubReport As B_Student_Details = Nothing

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Lets disposal carry on past any failing step, for example a subreport that was never
        ' created.
        On Error Resume Next
        ' The portrait subreport exists only when pass19 = -1, so it is disposed only under that
        ' same condition.
        If pass19 = -1 Then
            Portrait_SubReport.Document.Dispose()
            Portrait_SubReport.Dispose()
            Portrait_SubReport = Nothing
        End If

        Details_SubReport.Document.Dispose()
        Details_SubReport.Dispose()
        Details_SubReport = Nothing

        Student_SubReport.Document.Dispose()
        Student_SubReport.Dispose()
        Student_SubReport = Nothing

    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Student_SubReport = New B_Student_Details()
        StudentDetails.Report = Student_SubReport

        If pass19 = -1 Then
            Portrait_SubReport = New Students_1_Portrait()
            SubReport_Portrait.Report = Portrait_SubReport
            SubReport_Portrait.Visible = True
        End If

        Details_SubReport = New C_Pickup_Control
        SubReport_Detail.Report = Details_SubReport

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision,
                     Detail1, ReportHeader1, PageFooter1,
                     Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = 0 Then Report_Name.Text = "Student / Pickup Report - '" & Sign_Class_Name & "'"

        OpenSV3("Qry_Sign_Contact_Parent_OnLine")
        OpenSV4("Qry_Sign_SMS_Email_Load")
        OpenSV6("Qry_Sign_Contact_Parent_OffLine")
        OpenSE("Qry_Sign_Contact_Student_OffLine")

        ' Each of these pass flags switches on one or more Table_Switch slots; several slots, such
        ' as 1, 3 and 8, can be switched on by more than one flag.
        If pass27 = -1 Or pass28 = -1 Or pass29 = -1 Or pass30 = -1 Then Table_Switch(1) = -1 : Table_Switch(2) = -1

        If pass29 = -1 Then Table_Switch(3) = -1
        If pass32 = -1 Then Table_Switch(5) = -1 : Table_Switch(6) = -1 : Table_Switch(7) = -1
        If pass25 = -1 Or pass18 = -1 Then Table_Switch(1) = -1 : Table_Switch(2) = -1 : Table_Switch(8) = -1

        If pass11 = -1 Or pass10 = -1 Or pass13 = -1 Or pass21 = -1 Then Table_Switch(8) = -1 : Table_Switch(15) = -1
        If pass13 = -1 Then Table_Switch(21) = -1 : Table_Switch(3) = -1 : Table_Switch(8) = -1
        If pass12 = -1 Then Table_Switch(21) = -1 : Table_Switch(8) = -1 : Table_Switch(3) = -1 : Table_Switch(4) = -1

        If pass31 = -1 Then Table_Switch(1) = -1 : Table_Switch(3) = -1 : Table_Switch(4) = -1

        If pass33 = -1 Then Table_Switch(0) = -1 : Table_Switch(1) = -1
        If pass35 = -1 Then Table_Switch(22) = -1

        ' Runs only after all the Table_Switch entries above have been set.
        Setup_Class_Report_Data_Tables()

        If pass32 = -1 Then Load_Report_Class_List()
        Detail1.KeepTogether = False
    End Sub

    ''' <summary>
    ''' Advances pos until it reaches a row whose Student_Id passes the filter; a result of 0 skips
    ''' the row. With three rows, pos goes from 0 to 2, and then 3 is greater than 2, so the report
    ''' ends and pos resets to -1 for a later run.
    ''' </summary>
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Do
            pos += 1

            If pos > Master_Table.Rows.Count - 1 Then eArgs.EOF = True : pos = -1 : Return
            eArgs.EOF = False
        Loop Until Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) <> 0

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim Subject_string As String = ""
        Class_Student.Text = ""

        Dim Student_Details_Sub_Title As String = ""

        ' Guards against formatting after FetchData has signalled the end and reset pos.
        If pos = -1 Then Exit Sub
        progress_bar += 1

        ' Adds a class prefix, giving for example "ClassName \ Surname Name".
        If Sign_Class_Filter_Type = 1 And Class_Manager_Report_Mode = 0 Then Subject_string = Master_Table.Rows(pos).Item("Class_Name") & " \ "
        If pass25 = -1 Then Student_Details_Sub_Title = Student_Details_Title(pos)

        Dim Final_String As String
        Final_String = Master_Table.Rows(pos).Item("Surname") & " " & Student_Details_Sub_Title & Master_Table.Rows(pos).Item("Name")

        Class_Student.Text = Subject_string & Final_String & ""

        ' Passes the current row to the pickup subreport before it is shown.
        Class_Room_Report_Position = pos
        SubReport_Detail.Visible = True

    End Sub

End Class
