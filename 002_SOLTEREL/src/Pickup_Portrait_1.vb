Partial Public Class Pickup_Portrait_1
    Dim pos As Integer = -1
    Dim Current_Port_Position As Integer
    Dim Portrait_SubReport As Portrait_Common_1 = Nothing

    Private Sub Students_1_Report_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' Errors here are ignored, including when ReportStart never created the subreport.
        On Error Resume Next
        Portrait_SubReport.Document.Dispose()
        Portrait_SubReport.Dispose()
        Portrait_SubReport = Nothing
    End Sub
    Private Sub PC_Report_ReportStart(ByVal Sender As Object, ByVal eArgs As EventArgs) Handles Me.ReportStart
        Portrait_SubReport = New Portrait_Common_1
        SubReport_Portrait.Report = Portrait_SubReport
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = Class_Student_Filter.Class_Filter Then Report_Name.Text = "Pickup Portrait Report" & " - '" & Sign_Class_Name & "'"
        Current_Port_Position = 0
    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Portrait_File As String
        Portrait_File = ""
        Dim Mode As Integer
        Dim Person_Id As Integer
        Dim Adult_Id As Integer
        Dim First_name, Last_name As String

        Dim Contact_code As Integer

        ' Master_Table2 is rebuilt only when a new row starts, so it never holds more than one
        ' row's portraits.
        If (Current_Port_Position = 0) Then
            Master_Table2.Columns.Clear()
            Master_Table2.Reset()
            Master_Table2.Columns.Add("Name", GetType(String))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("Path", GetType(String))

        End If

        ' Each detail record is one row of up to five portraits, gathered into Master_Table2. For
        ' example, 12 listed contacts give rows of 5, 5 and 2, then EOF.
        While (1 = 1)
            If (Current_Port_Position = 5) Then
                eArgs.EOF = False
                Current_Port_Position = 0
                Exit Sub
            Else
                pos = pos + 1
                If pos > Master_Table.Rows.Count - 1 Then
                    ' A partly filled row is still emitted. The next call passes the end again
                    ' with no portraits and returns EOF.
                    If Current_Port_Position > 0 Then
                        eArgs.EOF = False
                        Current_Port_Position = 0
                        Exit Sub
                    Else
                        eArgs.EOF = True
                        ' This resets the position so a rerun of the report starts from the first
                        ' record.
                        pos = -1
                        Exit Sub
                    End If
                Else
                    eArgs.EOF = False
                    Portrait_File = ""
                    Mode = Master_Table.Rows(pos).Item("Mode")
                    Person_Id = Master_Table.Rows(pos).Item("Person_Id")
                    Adult_Id = Master_Table.Rows(pos).Item("adult_Id")
                    Contact_code = Class_Room_Tagging_filter_find(Adult_Id)

                    ' Rows where Class_Room_Tagging_filter_find returns 0 are skipped and take no
                    ' slot in the row.
                    If Contact_code = 0 Then
                        'skip
                    Else


                        ' Mode 1 photos are named by Person_Id, others by Adult_Id with the SnP_
                        ' prefix. Portrait_File stays empty when no file exists.
                        If Mode = 1 Then
                            If True = System.IO.File.Exists(Portrait_Path & Person_Id & ".jpg") Then
                                Portrait_File = Portrait_Path & Person_Id & ".jpg"
                            End If
                        Else
                            If True = System.IO.File.Exists(Portrait_Path & "SnP_" & Adult_Id & ".jpg") Then
                                Portrait_File = Portrait_Path & "SnP_" & Adult_Id & ".jpg"
                            End If
                        End If


                        First_name = Master_Table.Rows(pos).Item("Name")
                        Last_name = Master_Table.Rows(pos).Item("Surname")

                        ' When pass25 is -1, contacts with no photo file are skipped and do not
                        ' count toward the five.
                        If (-1 = pass25) Then
                            If (Len(Portrait_File) = 0) Then
                                GoTo Port_Con
                            End If
                        End If

                        Current_Port_Position = Current_Port_Position + 1

                        Master_Table2.Rows.Add({First_name, Last_name, Portrait_File})

                    End If
                End If
            End If

Port_Con:
        End While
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
