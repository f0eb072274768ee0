''' <summary>
''' Builds a report with one row per group, showing how many people in Master_Table belong to it and
''' what share of all those people that is, and header totals for people with and without any group.
''' ReportStart does all the counting into the parallel arrays Group_ID, Group_Name and Group_Count,
''' which share one index. FetchData then moves pos through those arrays, and Detail1_Format prints
''' the entry at pos. The header totals come from Individual_Group_Active, a per-row flag that is
''' set while counting.
''' </summary>
Public Class Analysis_Indiviudal_Group
    ''' <summary>
    ''' Starts at -1 so that the first FetchData moves it to 0, the first group entry.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer
    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Upper bound -1 makes the arrays empty, so the UBound-driven search loops below run zero
        ' times until the first group is added.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        Dim Family_ID As Integer
        Dim x As Integer
        Dim person_id As Integer
        Dim found As Integer
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' When pass3 is set, the query's own order is used; otherwise groups are sorted by group1.
        If pass3 = True Then
            OpenSV("qry_group_list")
        Else
            OpenSV("SELECT * FROM qry_group_list ORDER BY group1;")
        End If
        ' The "XX" key passed here is the same key Family_Table_Data filters by group_id below.
        Report_DB({"qry_group_all"}, {"XX"})
        Total_Found = Master_Table.Rows.Count
        ' Upper bound Total_Found gives one flag slot for each Master_Table row index j.
        ReDim Individual_Group_Active(Total_Found)
        For k = 0 To MaxRowSV
            Family_ID = ViewSV("group_id", k)
            If Suppress_in_group_check(Family_ID) = False Then
                x = 0
                For Each dr3 In Family_Table_Data("XX", "group_id=" & Family_ID)
                    person_id = Mrow(dr3, "person_id")
                    For j = 0 To Master_Table.Rows.Count - 1
                        ' Column 3 of Master_Table is matched against the member's person_id. The
                        ' j loop stops at the first matching row.
                        If Master_Table.Rows(j).Item(3) = person_id Then
                            Add_To_Email_SMS_Transfer_List(500, j)
                            found = False
                            ' If the group already has an entry, its count grows. Otherwise a new
                            ' entry with count 1 is appended. For example, three matched members
                            ' of group 7 give one entry with count 3.
                            For l = 0 To UBound(Group_ID)
                                If Group_ID(l) = Family_ID Then
                                    Individual_Group_Active(j) = 1
                                    Group_Count(l) += 1
                                    found = True
                                    Exit For
                                End If
                            Next
                            If found Then Exit For
                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            Group_ID(Group_ID.GetUpperBound(0)) = Family_ID
                            Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("group1", k)
                            Group_Count(Group_Count.GetUpperBound(0)) = 1
                            Individual_Group_Active(j) = 1
                            Exit For
                        End If
                    Next
                Next
                ' x stays 0 here, so this runs for every unsuppressed group. A group that has no
                ' entry yet is still added, and its new Group_Count slot defaults to 0.
                If x = 0 Then
                    found = 0
                    For l = 0 To UBound(Group_ID)
                        If Group_ID(l) = Family_ID Then
                            found = True
                            Exit For
                        End If
                    Next
                    If found = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = Family_ID
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("group1", k)
                    End If
                End If
            End If
        Next
        ' A person in several groups is counted once here, but once in each of their groups'
        ' counts.
        People_with_group = 0
        For j = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(j) = 1 Then
                People_with_group += 1
            End If
        Next
        ' For example, 100 rows with 60 flagged leaves 40 without a group.
        People_without_group = Total_Found - People_with_group
    End Sub
    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' Past the last entry, EOF ends the detail rows, and pos returns to -1 so that a rerun
        ' starts from the first entry.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The share is taken over all Total_Found rows, not only people with a group. For
            ' example, 15 members out of 100 rows.
            Percentage.Text = CommonFunction.Percentage_Calc(Group_Count(pos), (Total_Found))
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        R_Total.Text = Total_Found
        ' Both header percentages use Total_Found as the base, so the two shares add up to the
        ' whole.
        r_With.Text = People_with_group & " (" & CommonFunction.Percentage_Calc(People_with_group, (Total_Found)) & "%)"
        R_Without.Text = People_without_group & " (" & CommonFunction.Percentage_Calc(People_without_group, (Total_Found)) & "%)"
    End Sub
End Class
