' Builds a report of how many members hold each status. At report start it walks the status list,
' matches each status's family rows to rows of the master table, and fills parallel arrays of
' group ids, names and counts, plus one flag per member. FetchData then moves a shared cursor,
' pos, through those arrays, one record per detail band. Detail1_Format reads the same cursor to
' fill each row. The header shows the member total and how many members matched at least one
' status, so the arrays must be filled before the first fetch.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Analysis_Status
    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' The arrays are reset on every run so that groups from an earlier run are not kept.
        Group_Name = New String() {}
        Group_ID = New Integer() {}
        Group_Count = New Integer() {}

        Report_Setup.Setup_Report(Me,
                                  0,
                                  0,
                                  Title,
                                  Logo,
                                  Header_line,
                                  thin_line,
                                  thick_line,
                                  Footer_vision,
                                  Detail1,
                                  ReportHeader1,
                                  PageFooter1,
                                  Report_Name,
                                  Alpha_Label,
                                  0)

        ' A pass3 of -1 reads the view in its stored order; any other value sorts the statuses by
        ' name.
        If pass3 = -1 Then
            OpenSV("qry_status_list")
        Else
            OpenSV("SELECT * FROM qry_status_list ORDER BY status;")
        End If

        Report_DB({"qry_status_all"}, {"XX"})
        Total_Found = Master_Table.Rows.Count

        ' There is one flag per Master_Table row, indexed like the table. ReDim gives
        ' Total_Found+1 slots, all starting at 0.
        ReDim Individual_Group_Active(Total_Found)


        Dim temp_sa As Integer
        Dim temp_person As Integer
        Dim temp_pa As Integer
        Dim temp_z As Integer
        For z = 0 To MaxRowSV
            temp_sa = ViewSV("status_id", z)
            ' Only statuses for which Suppress_status_check returns 0 are counted; the others get
            ' no report row at all.
            If Suppress_status_check(temp_sa) = 0 Then
                temp_pa = 0
                For Each temp_row In Family_Table_Data("XX", "status_id=" & temp_sa)
                    temp_person = Mrow(temp_row, "person_id")
                    ' A linear search compares column 3 of each master row with the person_id, and
                    ' the first match ends it.
                    For counter_member = 0 To Master_Table.Rows.Count - 1
                        If Master_Table.Rows(counter_member).Item(3) = temp_person Then
                            Add_To_Email_SMS_Transfer_List(500, counter_member)
                            temp_z = 0
                            ' Group_ID, Group_Name and Group_Count are parallel, so one index
                            ' describes one status. If the status is already listed, its count
                            ' goes up and the member search stops.
                            For z1 = 0 To UBound(Group_ID, 1)
                                If Group_ID(z1) = temp_sa Then
                                    Individual_Group_Active(counter_member) = 1
                                    Group_Count(z1) += 1
                                    temp_z = -1
                                    Exit For
                                End If
                            Next
                            If temp_z <> 0 Then
                                Exit For
                            End If
                            ' The first matched member of a status appends a new entry with a
                            ' count of 1.
                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            Group_ID(Group_ID.GetUpperBound(0)) = temp_sa
                            Group_Name(Group_Name.GetUpperBound(0)) = DB_Family_View_Single.ViewSV("status", z)
                            Group_Count(Group_Count.GetUpperBound(0)) = 1
                            Individual_Group_Active(counter_member) = 1
                            Exit For
                        End If
                    Next
                Next
                ' temp_pa is never changed above, so this runs for every unsuppressed status. If
                ' no member matched, the status is appended here with the default count of 0, so
                ' it still prints.
                If temp_pa = 0 Then
                    temp_z = 0
                    For z1 = 0 To UBound(Group_ID)
                        If Group_ID(z1) = temp_sa Then
                            temp_z = -1
                            Exit For
                        End If
                    Next
                    If temp_z = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = temp_sa
                        Group_Name(Group_Name.GetUpperBound(0)) = DB_Family_View_Single.ViewSV("status", z)
                    End If
                End If
            End If
        Next


        ' A member in several statuses is counted once here, because the flag is only ever set to
        ' 1. For example, 12 members with 9 flagged gives 9 with a group and 3 without.
        People_with_group = 0
        For counter_member = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(counter_member) = 1 Then
                People_with_group += 1
            End If
        Next
        People_without_group = Total_Found - People_with_group
    End Sub

    Dim People_with_group As Integer
    Dim People_without_group As Integer
    Dim Total_Found As Integer
    Dim Individual_Group_Active() As Integer
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim pos As Int32 = -1
    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object,
                                             ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) _
                                            Handles Me.FetchData
        ' pos is shared with Detail1_Format. Past the last index, EOF is set and pos goes back to
        ' -1, so a second run starts again at index 0. With no groups, UBound is -1, so the first
        ' fetch ends the data.
        pos += 1
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        ' pos is -1 on the fetch that set EOF, so the fields are blanked instead of indexing the
        ' arrays.
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format
        ' All three header values come from the totals computed in ReportStart.
        R_Total.Text = Total_Found
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"
    End Sub

End Class
