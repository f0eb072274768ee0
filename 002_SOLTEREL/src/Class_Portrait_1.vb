' Prints one detail line per class row from a shared loaded view, with optional student and
' teacher portrait subreports. ReportStart builds only the subreports that pass23 and pass24
' allow, sets up the layout and opens the class query with optional filters. FetchData then walks
' the view by index, and Detail1_Format prints each class. ReportEnd disposes the subreports,
' checking the same flags.
Partial Public Class Class_Portrait_1
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Row index shared by FetchData and Detail1_Format. -1 means no current row, and FetchData
    ''' resets it at the end so a rerun starts at row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Private Student_SubReport As Class_Student_Portrait_1 = Nothing
    Private Teacher_SubReport As Class_Teachers_Portrait_1 = Nothing

    Dim Current_Class As String
    Dim Current_Class_Id As Integer

    'subreport death
    Private Sub Students_1_Report_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        'CAREFUL CONDITION
        On Error Resume Next

        'sub report kill
        If pass23 = True Then
            Student_SubReport.Document.Dispose()
            Student_SubReport.Dispose()
            Student_SubReport = Nothing
        End If

        If pass24 = True Then
            Teacher_SubReport.Document.Dispose()
            Teacher_SubReport.Dispose()
            Teacher_SubReport = Nothing
        End If
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart


        'sub report initialization
        If pass23 = True Then
            Student_SubReport = New Class_Student_Portrait_1
            SubReport_Student.Report = Student_SubReport
        Else
            SubReport_Student.Visible = False
        End If

        If pass24 = True Then
            Teacher_SubReport = New Class_Teachers_Portrait_1
            SubReport_Teacher.Report = Teacher_SubReport
        Else
            'resize and remove teacher info if no photos printing
            SubReport_Teacher.Visible = False
            ' With the teacher subreport hidden, the student subreport moves up into its place so
            ' no gap is left.
            SubReport_Student.Top = SubReport_Teacher.Top
        End If

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()
        If Sign_Class_Filter_Type = 0 Then Report_Name.Text = "Class Portrait Report - '" & Sign_Class_Name & "'"

        'var set
        Dim Msg As String = ""
        Dim Msg2 As String = ""
        ' Starts at 0 and becomes -1 only when a department filter exists, which makes the class
        ' filter need a leading AND.
        Dim Filter_Type_Sign As Integer

        If Sign_Department_Id > -1 Then
            Filter_Type_Sign = -1
            Msg = " Department_ID=" & Sign_Department_Id
        Else
            Msg = ""
        End If

        If Len(Sign_Class_Filter) > 0 Then
            If Filter_Type_Sign = 0 Then
                Msg2 = Sign_Class_Filter
            Else
                Msg2 = " AND " & Sign_Class_Filter
            End If
        End If

        ' Example: department 3 and class filter X give "SELECT * FROM [Qry_Sign_Class_load] Where
        ' Department_ID=3 AND X;". With neither filter, the saved query is opened by name.
        If Len(Msg2) > 0 Or Len(Msg) > 0 Then
            OpenSV("SELECT * FROM [Qry_Sign_Class_load] Where " & Msg & Msg2 & ";")
        Else
            OpenSV("Qry_Sign_Class_load")
        End If

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1
        ' MaxRowSV is the last valid index, so with MaxRowSV = 2, rows 0 to 2 are fetched and the
        ' fourth call signals EOF.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
            Current_Class = ViewSV("Class_G", pos)
            Current_Class_Id = ViewSV("Class_id", pos)
        End If
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Class_Name.Text = ""
        If pos <> -1 Then
            Class_Name.Text = Current_Class
            ' Puts the current class id in the shared pass20 while this row is formatted.
            pass20 = Current_Class_Id
        End If
    End Sub
End Class
