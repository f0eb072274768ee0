' Builds a teacher portrait report by handing three people at a time to a portrait sub-report. On
' report start it creates the sub-report, applies the shared report setup and resets the group
' counter. Each FetchData call walks Master_Table from the shared pos cursor and skips rows the
' class-room tag filter rejects. It adds up to three name, surname and photo-path rows to
' Master_Table2. The report ends when a fetch finds no rows left before adding any, and the
' sub-report is disposed at report end.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports

Public Class Teacher_Portrait_3
    ''' <summary>
    ''' Index of the last Master_Table row read; -1 means before the first row, and it returns to -1
    ''' when the data runs out.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Number of rows added to Master_Table2 for the current group, from 0 to 3.
    ''' </summary>
    Dim Current_Port_Position As Integer

    Private Portrait_SubReport As Portrait_Common_3 = Nothing

    Private Sub Students_1_Report_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd

        ' Lets each disposal step run even if an earlier one fails.
        On Error Resume Next
        Portrait_SubReport.Document.Dispose()
        Portrait_SubReport.Dispose()
        Portrait_SubReport = Nothing
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        Portrait_SubReport = New Portrait_Common_3
        Me.SubReport_Portrait.Report = Portrait_SubReport

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1,
                                  Report_Name, Alpha_Label, 0)

        Report_Setup.Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Teacher Portrait Report - '" & Sign_Class_Name & "'"
        End If

        Current_Port_Position = 0
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim NID As Integer
        Dim Port As String
        Dim Student_name, Student_Surname As String

        'for as long as there is another line of data
        If Current_Port_Position = 0 Then
            ' The table is rebuilt only at the start of a group, so each group begins empty with
            ' three columns.
            Master_Table2.Columns.Clear()
            Master_Table2.Reset()
            Master_Table2.Columns.Add("Name", GetType(String))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("Path", GetType(String))
        End If

        Do While Current_Port_Position < 3

            pos = pos + 1
            If pos > Master_Table.Rows.Count - 1 Then
                ' Running out after adding some rows still reports a record, so the partial group
                ' prints; the next call then finds no rows and sets EOF.
                If Current_Port_Position > 0 Then
                    eArgs.EOF = False
                    Current_Port_Position = 0
                    Exit Sub
                Else
                    eArgs.EOF = True
                    pos = -1
                    Exit Sub
                End If
            Else
                eArgs.EOF = False
            End If

            Port = ""

            NID = Master_Table.Rows(pos).Item("Person_Id")

            If Class_Room_Tagging_filter_find(Master_Table.Rows(pos).Item("Teacher_Id")) = 0 Then
                ' Jumps to the loop end, skipping the row without counting it.
                GoTo 50
            End If

            ' For Person_Id 12 this looks for Portrait_Path & "12.jpg"; Port stays empty if that
            ' file is missing.
            If System.IO.File.Exists(Portrait_Path & NID & ".jpg") Then
                Port = Portrait_Path & NID & ".jpg"
            End If

            Student_name = Master_Table.Rows(pos).Item("Name")
            Student_Surname = Master_Table.Rows(pos).Item("Surname")

            ' When pass25 is -1, rows without a portrait file are skipped.
            If pass25 = -1 Then
                If Len(Port) = 0 Then
                    GoTo 50
                End If
            End If

            Current_Port_Position = Current_Port_Position + 1

            Master_Table2.Rows.Add(Student_name, Student_Surname, Port)
50:
        Loop
        ' Reached after three rows are added; the counter resets so the next fetch starts a new
        ' group.
        eArgs.EOF = False
        Current_Port_Position = 0
        Exit Sub
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
    End Sub


End Class
