' Builds a per-student section report from Master_Table, with an optional portrait subreport and a
' details subreport. ReportStart creates the subreports, lays out the page, and sets Table_Switch
' entries from the pass options before loading the class data tables. FetchData moves the shared
' cursor pos through Master_Table and skips students that fail the class tagging filter.
' Detail1_Format builds each student's text line from the row at pos and stores that index in
' Class_Room_Report_Position. ReportEnd disposes the subreports.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Students_Detail_Report

    ''' <summary>
    ''' Index of the current Master_Table row. It is -1 before the first fetch and after the last
    ''' one.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Portrait_SubReport As Students_1_Portrait = Nothing
    Dim Details_SubReport As Students_1_Details = Nothing

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Any error in the disposal lines below is ignored and execution moves on to the next
        ' line.
        On Error Resume Next

        ' The portrait subreport is only created when pass19 = -1, so it is only disposed under
        ' the same condition.
        If pass19 = -1 Then

            Portrait_SubReport.Document.Dispose()
            Portrait_SubReport.Dispose()
            Portrait_SubReport = Nothing

        End If

        ' The details subreport is created on every ReportStart, so it is disposed on every
        ' ReportEnd.
        Details_SubReport.Document.Dispose()
        Details_SubReport.Dispose()
        Details_SubReport = Nothing

    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        If pass19 = -1 Then

            Portrait_SubReport = New Students_1_Portrait
            SubReport_Portrait.Report = Portrait_SubReport
            SubReport_Portrait.Visible = True

        End If

        Details_SubReport = New Students_1_Details
        SubReport_Detail.Report = Details_SubReport

        'Give variables for form size
        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1,
                               ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()

        ' Filter type 0 puts the single class name in the report title.
        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Student Report - '" & Sign_Class_Name & "'"
        End If

        If pass10 = -1 Then 'Get All required data_views
            Call OpenSV3("Qry_Sign_Contact_Parent_OnLine")
            Call OpenSV4("Qry_Sign_SMS_Email_Load")
            Call OpenSV6("Qry_Sign_Contact_Parent_OffLine")
            Call OpenSE("Qry_Sign_Contact_Student_OffLine")

            ' Table_Switch entries are only ever set to -1 in this method and never cleared, so
            ' options overlap. For example, pass11 and pass14 both set entry 1.
            Table_Switch(8) = -1
            Table_Switch(15) = -1
        End If

        If pass3 = -1 Or pass4 = -1 Or pass25 = -1 Or pass26 = -1 Or pass18 = -1 Then
            Table_Switch(0) = -1
            Table_Switch(1) = -1
            Table_Switch(2) = -1
        End If
        If pass11 = -1 Then
            Table_Switch(0) = -1
            Table_Switch(1) = -1
        End If
        If pass13 = -1 Then
            Table_Switch(1) = -1
            Table_Switch(3) = -1
            Table_Switch(4) = -1
        End If
        If pass14 = -1 Then
            Table_Switch(3) = -1
            Table_Switch(1) = -1
        End If
        If Class_Manager_Report_Mode = 1 AndAlso pass15 = -1 Then
            Table_Switch(5) = -1
            Table_Switch(6) = -1
            Table_Switch(7) = -1
        End If
        If pass35 = -1 Then
            Table_Switch(22) = -1
        End If

        ' Runs after every switch has been set, so it sees the combined choice of all options.
        Call Setup_Class_Report_Data_Tables()

        If Class_Manager_Report_Mode = 1 AndAlso pass15 = -1 Then
            ' Uses the same condition that set entries 5 to 7.
            Call Load_Report_Class_List()
        End If

        ' Allows a detail section to split across pages.
        Detail1.KeepTogether = False

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Rows whose filter result is 0 are skipped. If rows 0 and 1 return 0 and row 2 does not,
        ' the fetch ends with pos = 2 and EOF False.
        Do

            pos = pos + 1

            ' Resetting pos to -1 makes a rerun start again at row 0.
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If

            '? If report is with class or form filter posibility
            'look for match on class or form pupils

            '? See if this student matches a class/year --if not then move on

        Loop Until Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) <> 0

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Class_Student.Text = ""
        Dim contact_text As String = ""
        Dim class_name_text As String = ""
        Dim Phone_Number As String = ""

        ' After EOF, pos is -1, so no row is read.
        If pos = -1 Then
            Exit Sub
        End If

        progress_bar = progress_bar + 1

        If Sign_Class_Filter_Type = 1 And Class_Manager_Report_Mode = 0 Then
            ' In filter type 1 outside manager mode, the line is prefixed with the class name.
            class_name_text = Master_Table.Rows(pos).Item("Class_Name") & " \ "
        End If

        Dim Record As String = ""

        'Create text data to place in record textbox
        If pass3 = -1 Or pass4 = -1 Or pass14 = -1 Or pass25 = -1 Or pass26 = -1 Then
            contact_text = Student_Details_Report_Contact_Details(pos, Phone_Number)
        End If
        ' Phone_Number sits between surname and name. It stays empty when the contact call above
        ' is skipped.
        Record = Master_Table.Rows(pos).Item("Surname") & " " & Phone_Number & Master_Table.Rows(pos).Item("Name")

        Class_Student.Text = class_name_text & Record & contact_text

        ' Stores the current row index in a shared variable outside this report.
        Class_Room_Report_Position = pos

        ' The details subreport is shown only when one of these options is set.
        If pass35 = -1 Or pass10 = -1 Or pass11 = -1 Or pass12 = -1 Or pass13 = -1 Or pass15 = -1 Or pass18 = -1 Then
            SubReport_Detail.Visible = True
        Else
            SubReport_Detail.Visible = False
        End If

    End Sub

End Class
