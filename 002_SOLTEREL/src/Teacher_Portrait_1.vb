Imports GrapeCity.ActiveReports

Public Class Teacher_Portrait_1

    ''' <summary>
    ''' Starts at -1 so the first increment reads row 0.
    ''' </summary>
    Private pos As Integer = -1
    Private Current_Port_Position As Integer

    Private Portrait_SubReport As Portrait_Common_1 = Nothing

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        On Error Resume Next
        Portrait_SubReport.Document.Dispose()
        Portrait_SubReport.Dispose()
        Portrait_SubReport = Nothing

    End Sub
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' A new sub-report is made for each run, and ReportEnd disposes it.
        Portrait_SubReport = New Portrait_Common_1
        SubReport_Portrait.Report = Portrait_SubReport

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = Class_Student_Filter.Class_Filter Then
            Report_Name.Text = "Teacher Portrait Report - '" & Sign_Class_Name & "'"
        End If

        Current_Port_Position = 0

    End Sub
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        Dim Path As String

        Dim Person_Id As Integer
        Dim Name As String
        Dim Surname As String

        If Current_Port_Position = 0 Then
            Master_Table2.Columns.Clear()
            Master_Table2.Reset()

            Master_Table2.Columns.Add("Name", GetType(String))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("Path", GetType(String))
        End If

        Do
            ' Five portraits fill one detail row. Returning EOF=False here emits the row without
            ' consuming a teacher, and the next call starts a fresh table.
            If Current_Port_Position = 5 Then
                eArgs.EOF = False
                Current_Port_Position = 0
                Exit Sub
            End If

            pos = pos + 1

            ' Past the last teacher, a partly filled row is still emitted. Only a call with no
            ' pending portraits ends the report: 12 teachers give rows of 5, 5 and 2, then EOF.
            ' pos returns to -1 so a rerun starts at row 0.
            If pos > Master_Table.Rows.Count - 1 Then
                If Current_Port_Position > 0 Then
                    eArgs.EOF = False
                    Current_Port_Position = 0
                    Exit Sub
                Else
                    eArgs.EOF = True
                    pos = -1
                    Exit Sub
                End If
            End If

            eArgs.EOF = False

            Path = ""
            Person_Id = Master_Table.Rows(pos)("Person_Id")

            ' Filtered-out teachers take no slot in the row.
            If Class_Room_Tagging_filter_find(Master_Table.Rows(pos)("Teacher_Id")) = 0 Then Continue Do

            If System.IO.File.Exists(Portrait_Path & Person_Id & ".jpg") = True Then
                Path = Portrait_Path & Person_Id & ".jpg"
            End If

            Name = Master_Table.Rows(pos)("Name")
            Surname = Master_Table.Rows(pos)("Surname")

            ' With pass25 set, teachers with no photo file are left out. Otherwise they are added
            ' with an empty Path.
            If pass25 = True Then
                If Len(Path) = 0 Then Continue Do
            End If

            Current_Port_Position = Current_Port_Position + 1

            Master_Table2.Rows.Add(Name, Surname, Path)

        Loop

    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
End Class
