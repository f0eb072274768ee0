''' <summary>
''' Prints one detail row for each class loaded from the class query, with a student subreport and a
''' teacher subreport attached to the report. ReportStart creates the subreports and lays out the
''' page. It then opens the data views and turns on Table_Switch entries according to the pass
''' flags, and finally opens the class query, filtered by department and by the class filter when
''' either is set. FetchData steps through the loaded rows with the pos counter and keeps the
''' current class name and id, which Detail1_Format writes onto the row and into pass20. ReportEnd
''' disposes both subreports.
''' </summary>
Public Class Class_Detail_Report

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' If a subreport or its document is already gone, the error is skipped and the remaining
        ' disposal steps still run.
        On Error Resume Next

        Student_SubReport.Document.Dispose()
        Student_SubReport.Dispose()
        Student_SubReport = Nothing

        Teacher_SubReport.Document.Dispose()
        Teacher_SubReport.Dispose()
        Teacher_SubReport = Nothing
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' New subreport objects are created on every run and bound to their controls, because
        ' ReportEnd disposes and clears them.
        Student_SubReport = New Class_1_Student_Details
        SubReport_Student.Report = Student_SubReport

        Teacher_SubReport = New Class_1_Teachers_Details
        SubReport_Teacher.Report = Teacher_SubReport


        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1,
                ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Report_Setup.Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Class Report - '" + Sign_Class_Name + "'"
        End If

        ' The flags are compared with -1, the integer value of True in VB. Several flags write the
        ' same Table_Switch entry, which is harmless since only -1 is ever stored.
        If pass17 = -1 Then
            DB_Family_View_Single3.OpenSV3("Qry_Sign_Contact_Parent_OnLine")

            DB_Family_View_Single4.OpenSV4("Qry_Sign_SMS_Email_Load")

            DB_Family_View_Single6.OpenSV6("Qry_Sign_Contact_Parent_OffLine")

            DB_Family_Edit_Single.OpenSE("Qry_Sign_Contact_Student_OffLine")
            Table_Switch(15) = -1
        End If

        ' When pass17 is also set, view 3 is opened again here with the teacher table, and this
        ' later open follows the earlier one.
        If pass3 = -1 Or pass4 = -1 Then


            DB_Family_View_Single3.OpenSV3("Tbl_Sign_Teacher")

            DB_Family_View_Single4.OpenSV4("Qry_Sign_SMS_Email_Load")
        End If

        If pass5 = -1 Then
            Table_Switch(16) = -1
        End If

        If pass6 = -1 Then
            Table_Switch(3) = -1
            Table_Switch(4) = -1
        End If

        If pass7 = -1 Then
            Table_Switch(3) = -1
        End If

        If pass8 = -1 Or pass9 = -1 Or pass25 = -1 Or pass26 = -1 Then
            Table_Switch(1) = -1
            Table_Switch(2) = -1
        End If

        If pass10 = -1 Or pass11 = -1 Then
            Table_Switch(0) = -1
            Table_Switch(1) = -1
        End If

        If pass12 = -1 Then
            Table_Switch(1) = -1
            Table_Switch(3) = -1
            Table_Switch(4) = -1

        End If


        If pass13 = -1 Then
            Table_Switch(3) = -1
            Table_Switch(1) = -1

        End If

        If pass15 = -1 Then
            Table_Switch(5) = -1
            Table_Switch(17) = -1
        End If

        If pass16 = -1 Then
            Table_Switch(5) = -1
            Table_Switch(6) = -1
            Table_Switch(7) = -1
        End If

        If pass27 = -1 Then
            Table_Switch(2) = -1
        End If

        ' The Table_Switch entries above are all set before this call.
        Setup_Class_Report_Data_Tables()

        If pass15 = -1 Or pass16 = -1 Then
            Load_Report_Class_List()

        End If


        Dim Folder_Limit_String As String
        Dim Sign_Class_Filter_Info As String
        Dim Department_Filter_Set As Integer

        Folder_Limit_String = ""
        Sign_Class_Filter_Info = ""

        ' Department_Filter_Set starts at 0, so AND is added only when a department clause comes
        ' first.
        If Sign_Department_Id > -1 Then
            Department_Filter_Set = -1
            Folder_Limit_String = " Department_ID=" & Sign_Department_Id
        Else
            Folder_Limit_String = ""
        End If

        If Len(Sign_Class_Filter) > 0 Then
            If Department_Filter_Set = 0 Then
                Sign_Class_Filter_Info = Sign_Class_Filter
            Else
                Sign_Class_Filter_Info = " AND " + Sign_Class_Filter
            End If
        End If

        If Len(Sign_Class_Filter_Info) > 0 Or Len(Folder_Limit_String) > 0 Then
            ' For example, department 4 and filter "Year=7" give "Where  Department_ID=4 AND
            ' Year=7;". The extra space comes from the leading space in the department clause.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Class_load] Where " + Folder_Limit_String + Sign_Class_Filter_Info + ";")
        Else
            DB_Family_View_Single.OpenSV("Qry_Sign_Class_load")

        End If

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1
        ' MaxRowSV is the last row index. Resetting pos to -1 makes the next fetch start at row 0,
        ' and it leaves Detail1_Format blank at the end.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False

            Current_Class = DB_Family_View_Single.ViewSV("Class_G", pos)
            Current_Class_Id = DB_Family_View_Single.ViewSV("Class_id", pos)

        End If
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' The page number is refreshed each time the footer is formatted.
        Report_Page_Number(Page_Number, Me)
    End Sub

   

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Class_Name.Text = ""
        ' While pos is -1 the row stays blank and pass20 keeps its previous value.
        If pos <> -1 Then
            Class_Name.Text = Current_Class
            pass20 = Current_Class_Id

        End If
    End Sub
End Class
