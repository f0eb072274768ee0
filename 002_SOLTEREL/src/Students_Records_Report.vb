' Builds a student records report. ReportStart creates the sub-report, applies the shared layout,
' sets the title and opens the online and offline record queries. The FetchData loop then walks
' Master_Table through the shared cursor pos, skipping students that have no room tag or no
' matching online or offline data row. Detail1_Format reads the row at pos to print the name and
' copies pos into Class_Room_Report_Position. ReportEnd disposes the sub-report created at start.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports SOLTEREL.Report_Setup
Public Class Students_Records_Report

#Region "Declarations"
    ''' <summary>
    ''' Row cursor into Master_Table, shared by FetchData and Detail1_Format; -1 means before the
    ''' first row or finished.
    ''' </summary>
    Dim pos As Integer = -1

    Dim Records_SubReport As Students_Records_Sub = Nothing

#End Region

#Region "Report"

    Private Sub Students_1_Report_ReportEnd(sender As System.Object, e As System.EventArgs) Handles MyBase.ReportEnd

        ' Errors are ignored so each disposal step is still attempted; if the sub-report was never
        ' created, the calls on Nothing fail silently.
        On Error Resume Next

        Records_SubReport.Document.Dispose()
        Records_SubReport.Dispose()
        Records_SubReport = Nothing

    End Sub

    Private Sub PC_Report_ReportStart(sender As System.Object, e As System.EventArgs) Handles MyBase.ReportStart

        ' A new sub-report is created for each run and released again in ReportEnd.
        Records_SubReport = New Students_Records_Sub
        SubReport_Records.Report = Records_SubReport
        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()

        ' For filter type 0 the title is replaced with the class name; in every case PassD is then
        ' appended.
        If Sign_Class_Filter_Type = 0 Then Report_Name.Text = "Student Attendance - '" & Sign_Class_Name & "'"

        Report_Name.Text = Report_Name.Text & PassD

        Detail1.KeepTogether = False

        Dim Where_Department As String = ""
        Dim Where_Class_Filter As String = ""

        ' Both fragments start with AND so they extend the main condition; for example
        ' Sign_Department_Id=3 gives " AND Department_ID=3", while -1 or an empty class filter
        ' adds nothing.
        If Sign_Department_Id > -1 Then Where_Department = " AND Department_ID=" & Sign_Department_Id
        If Len(Sign_Class_Filter) > 0 Then Where_Class_Filter = " AND " & Sign_Class_Filter

        ' pass26 chooses between a Sign_Date_Id match on pass27 and the free condition PassC;
        ' pass28 chooses the Class_Order query pair over the Date_Order pair.
        If pass26 = True Then

            If pass28 = True Then

                OpenSV("SELECT * FROM [Qry_Sign_Online_Student_Records_Class_Order] Where Sign_Date_Id= " & pass27 & Where_Department & Where_Class_Filter & ";")

                OpenSV2("SELECT * FROM [Qry_Sign_Offline_Student_Records_Class_Order] Where Sign_Date_Id= " & pass27 & Where_Department & Where_Class_Filter & ";")

            Else

                OpenSV("SELECT * FROM [Qry_Sign_Online_Student_Records_Date_Order] Where Sign_Date_Id= " & pass27 & Where_Department & Where_Class_Filter & ";")

                OpenSV2("SELECT * FROM [Qry_Sign_Offline_Student_Records_Date_Order] Where Sign_Date_Id= " & pass27 & Where_Department & Where_Class_Filter & ";")

            End If

        Else

            If pass28 = True Then

                OpenSV("SELECT * FROM [Qry_Sign_Online_Student_Records_Class_Order] Where " & PassC & Where_Department & Where_Class_Filter & ";")

                OpenSV2("SELECT * FROM [Qry_Sign_Offline_Student_Records_Class_Order] Where " & PassC & Where_Department & Where_Class_Filter & ";")

            Else

                OpenSV("SELECT * FROM [Qry_Sign_Online_Student_Records_Date_Order] Where " & PassC & Where_Department & Where_Class_Filter & ";")

                OpenSV2("SELECT * FROM [Qry_Sign_Offline_Student_Records_Date_Order] Where " & PassC & Where_Department & Where_Class_Filter & ";")

            End If

        End If

        ' The two labels swap positions depending on the query ordering chosen by pass28.
        If pass28 = True Then
            Label1.Left = CmToInch(7.2!)
            Label2.Left = 0
        Else
            Label1.Left = 0
            Label2.Left = CmToInch(2.332!)
        End If

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        Dim Student_Name_Id As Integer

        ' Advances pos until a row qualifies; rows that fail the checks are skipped without
        ' printing.
        Do

            pos += 1

            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                ' Resetting pos lets a later run start again from row 0.
                pos = -1
                Exit Sub
            End If

            eArgs.EOF = False

            Student_Name_Id = Val(Master_Table.Rows(pos).Item("Student_Id"))

            Dim Online As Integer = Val(Master_Table.Rows(pos).Item("Mode"))

            ' 1 = online

            Dim Student_Room_Id As Integer = Class_Room_Tagging_filter_find(Student_Name_Id)

            ' A room id of 0 rejects the student; otherwise Mode 1 checks LRow and any other mode
            ' checks LRow2, and an empty result from either also rejects the row.
            If Not Student_Room_Id = 0 Then

                If Online = 1 Then
                    ' Str puts a leading space before positive numbers, so 42 gives "Student_id=
                    ' 42".
                    If Not DataRow_Retrieve_Data.LRow("Student_id=" & Str(Student_Name_Id)).length = 0 Then
                        ' Within Data Row
                        Exit Do
                    End If
                Else
                    If Not DataRow_Retrieve_Data.LRow2("Student_id=" & Str(Student_Name_Id)).length = 0 Then
                        ' Within Data Row
                        Exit Do
                    End If
                End If

            End If

        Loop

    End Sub

    Private Sub PageFooter1_Format_1(sender As System.Object, e As System.EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As System.Object, e As System.EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As System.Object, e As System.EventArgs) Handles Detail1.Format

        Student_Name.Text = ""
        ' pos is -1 once FetchData has reached the end, so the name is left blank.
        If Not pos = -1 Then
            Student_Name.Text = Master_Table.Rows(pos).Item("Surname") & " " & Master_Table.Rows(pos).Item("Name")
            ' Copies the cursor into Class_Room_Report_Position for the row being printed.
            Class_Room_Report_Position = pos
        End If

    End Sub

#End Region

End Class
