''' <summary>
''' Builds a report of how many people in the master table are linked to each family date entry, and
''' how many are linked to any entry at all. ReportStart loads the date list and the master table,
''' then fills three parallel group arrays (id, name, count) and flags each matched person by master
''' row index. FetchData walks the group arrays one detail row at a time through the shared index
''' pos. Detail1_Format prints each group from pos, and ReportHeader1_Format prints the with and
''' without totals worked out at the end of ReportStart.
''' </summary>
Public Class Analysis_Family_Date

    ''' <summary>
    ''' Index into the group arrays; -1 means no current group, and Detail1_Format blanks its fields
    ''' in that case.
    ''' </summary>
    Private pos As Integer = -1
    Private Group_Name() As String
    Private Group_ID() As Integer
    Private Group_Count() As Integer
    Private Total_Found As Integer
    ''' <summary>
    ''' Indexed by master table row; set to 1 once that person matches any date, so a person in
    ''' several groups is counted once.
    ''' </summary>
    Private Individual_Group_Active() As Integer

    Private People_without_group As Integer
    Private People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim y As Integer
        Dim z As Integer
        Dim found As Integer
        Dim name_id As Integer
        Dim des_id As Integer
        Dim my_list() As String
        Dim datarows() As String

        ' Bounds of -1 give empty arrays, so the search loops below run zero times and the first
        ' growth by one lands at index 0.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' When pass3 is -1 the date list comes back in query order; otherwise it is sorted by
        ' description.
        If pass3 = -1 Then
            OpenSV("Qry_family_date_list")
        Else
            OpenSV("SELECT * FROM Qry_family_date_list ORDER BY date_description;")
        End If

        ReDim datarows(0)
        ReDim my_list(0)

        datarows(0) = "qry_family_date_all"
        my_list(0) = "XX"
        DB_Access.Report_DB(datarows, my_list)

        ' Read right after Report_DB, so that call has to run first.
        Total_Found = Master_Table.Rows.Count
        ReDim Individual_Group_Active(Total_Found)

        For sv_row As Integer = 0 To MaxRowSV
            des_id = ViewSV("fam_date_id", sv_row)

            ' Dates for which Suppress_family_date_check returns nonzero get no group row at all.
            If Suppress_family_date_check(des_id) = 0 Then
                y = 0
                For Each row In Family_Table_Data("XX", "family_date_id=" & des_id)
                    name_id = Mrow(row, "surname_id")
                    For z = 0 To Master_Table.Rows.Count - 1
                        ' Column 2 of the master row is matched against surname_id, so two family
                        ' rows with the same surname_id under one date add 2 to that group.
                        If Master_Table.Rows(z).Item(2) = name_id Then
                            Add_To_Email_SMS_Transfer_List(500, z)
                            found = 0
                            For g As Integer = 0 To UBound(Group_ID)
                                If Group_ID(g) = des_id Then
                                    Individual_Group_Active(z) = 1
                                    Group_Count(g) = Group_Count(g) + 1
                                    found = -1
                                    Exit For
                                End If
                            Next
                            ' First match for this date creates the group with a count of 1.
                            If found = 0 Then
                                ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                Group_ID(Group_ID.GetUpperBound(0)) = des_id
                                Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("date_description", sv_row)
                                Group_Count(Group_Count.GetUpperBound(0)) = 1
                                Individual_Group_Active(z) = 1
                            End If
                        End If
                    Next
                Next
                ' y stays 0, so this always runs; a date with no matched people still gets a row
                ' whose count slot defaults to 0.
                If y = 0 Then
                    found = 0
                    For g As Integer = 0 To UBound(Group_ID)
                        If Group_ID(g) = des_id Then
                            found = -1
                            Exit For
                        End If
                    Next
                    If found = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = des_id
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("date_description", sv_row)
                    End If
                End If
            End If
        Next
        People_with_group = 0
        For y = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(y) = 1 Then
                People_with_group = People_with_group + 1
            End If
        Next
        ' For example, 10 master rows with 4 flagged gives 4 with a group and 6 without.
        People_without_group = Total_Found - People_with_group

    End Sub
    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        pos = pos + 1
        ' Past the last group ends the data, and resetting pos to -1 lets a rerun start from the
        ' first group.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
        End If

    End Sub


    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The base is every master row, so when people hold several dates the group
            ' percentages can add up to more than 100.
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If
    End Sub


    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

        R_Total.Text = Total_Found
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"

    End Sub

End Class
