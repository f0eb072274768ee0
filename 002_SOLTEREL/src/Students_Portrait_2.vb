Imports GrapeCity.ActiveReports

Public Class Students_Portrait_2
    Dim pos As Integer = -1
    Dim Current_Port_Position As Integer

    Dim Portrait_SubReport As Portrait_Common_2 = Nothing

    Private Sub Students_1_Report_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd

        ' Errors are ignored, so a subreport that is missing or already disposed does not stop the
        ' report from ending.
        On Error Resume Next

        Portrait_SubReport.Document.Dispose()
        Portrait_SubReport.Dispose()
        Portrait_SubReport = Nothing

    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        ' Each run creates its own subreport, which ReportEnd disposes.
        Portrait_SubReport = New Portrait_Common_2()
        SubReport_Portrait.Report = Portrait_SubReport


        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = Class_Student_Filter.Class_Filter Then
            Report_Name.Text = "Student Portrait Report - '" & Sign_Class_Name & "'"
        End If

        Current_Port_Position = 0

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim ss As String
        Dim mode, Class_Room_Tagging, Person_Id, Student_Id As Integer

        ' Master_Table2 is rebuilt only when a new group starts, so it holds just the current
        ' group's rows.
        If Current_Port_Position = 0 Then
            Master_Table2.Columns.Clear()
            Master_Table2.Reset()

            Master_Table2.Columns.Add("Name", GetType(String))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("Path", GetType(String))
        End If

        ' Each detail record carries up to four students. For example, 10 eligible rows give
        ' groups of 4, 4 and 2, which is three records.
        While True

            If Current_Port_Position = 4 Then
                eArgs.EOF = False
                Current_Port_Position = 0
                Return
            End If

            pos = pos + 1

            If pos > Master_Table.Rows.Count - 1 Then

                ' A partly filled last group still prints. The next call finds no rows left and
                ' then ends the report.
                If Current_Port_Position > 0 Then
                    eArgs.EOF = False
                    Current_Port_Position = 0
                    Exit While
                End If

                eArgs.EOF = True
                ' Resetting pos lets the same report run again from the first row.
                pos = -1
                Exit While
            End If

            eArgs.EOF = False
            ss = ""

            mode = Master_Table.Rows(pos)("Mode")
            Person_Id = Master_Table.Rows(pos)("Person_Id")
            Student_Id = Master_Table.Rows(pos)("Student_Id")

            Class_Room_Tagging = Class_Room_Tagging_filter_find(Student_Id)
            ' Students whose tagging lookup returns 0 are skipped and do not count toward the
            ' group.
            If Class_Room_Tagging = 0 Then Continue While

            If mode = 1 Then
                If IO.File.Exists(Portrait_Path & Person_Id & ".jpg") Then
                    ss = Portrait_Path & Person_Id & ".jpg"
                End If
            Else
                If IO.File.Exists(Portrait_Path & "SnS_" & Student_Id & ".jpg") Then
                    ss = Portrait_Path & "SnS_" & Student_Id & ".jpg"
                End If
            End If

            Dim Name As String
            Dim Surname As String

            Name = Master_Table.Rows(pos)("Name")
            Surname = Master_Table.Rows(pos)("Surname")

            ' When pass25 is set, students without a photo file are skipped. Otherwise they are
            ' added with an empty path.
            If pass25 = True Then
                If Len(ss) = 0 Then Continue While
            End If

            Current_Port_Position = Current_Port_Position + 1

            Master_Table2.Rows.Add(Name, Surname, ss)
        End While

    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

        Call Report_Page_Number(Page_Number, Me)

    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint

        Call Setup_Report_Header(Title, Logo, Header_line)

    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format


    End Sub

End Class
