' Builds a family-group analysis report. At report start, each non-suppressed group from the group
' list is gathered into parallel arrays, and its member count comes from matching each family
' member's surname_id against the master people table. Each matched master row is flagged, so the
' header can show how many people belong to at least one group and how many belong to none.
' FetchData then walks the arrays with a shared cursor, one detail row per group, and
' Detail1_Format reads that cursor to fill in the row.
Imports GrapeCity.ActiveReports

Public Class Analysis_Family_Group
    ''' <summary>
    ''' Cursor into the group arrays, shared by FetchData and Detail1_Format; -1 means there is no
    ''' current row.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Group_Name, Group_ID and Group_Count are parallel arrays: index y describes one group, in
    ''' the order the groups were first met.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    ''' <summary>
    ''' Indexed by Master_Table row; 1 marks a person matched to at least one group, so someone in
    ''' two groups is still counted once here.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim Current_ID As Integer
        Dim included_people As Integer = 0 ' check for people included in report
        Dim connector As Integer = 0
        ' ReDim to -1 gives empty arrays whose UBound is -1, so the search loops below are skipped
        ' and the first append lands at index 0.
        ReDim Group_Name(-1) ' initialize report
        ReDim Group_ID(-1) ' initialize report
        ReDim Group_Count(-1) ' initialize report
        Dim current_db_family_id As Integer
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' pass3 = -1 keeps the query's own order; any other value sorts the groups by name.
        If pass3 = -1 Then
            DB_Family_View_Single.OpenSV(("Qry_family_group_list"))
        Else
            DB_Family_View_Single.OpenSV(("SELECT * FROM Qry_family_group_list ORDER BY group1;"))
        End If
        DB_Access.Report_DB({"qry_family_all"}, {"XX"})
        Total_Found = Master_Table.Rows.Count
        ' An upper bound of Total_Found leaves one spare slot past the last master row index.
        ReDim Individual_Group_Active(Total_Found)
        For x = 0 To MaxRowSV
            current_db_family_id = DB_Family_View_Single.ViewSV("family_group_id", x)
            If Suppress_family_group_check(current_db_family_id) = 0 Then
                included_people = 0
                ' Each family row is matched to master rows by comparing its surname_id with
                ' column 2, and every match adds to the count, so a surname_id listed twice in a
                ' group counts twice.
                For Each row_z In Family_Table_Data("XX", "family_group_id=" & current_db_family_id)
                    Current_ID = DataRow_Retrieve_Data.Mrow(row_z, "surname_id")
                    For i = 0 To Master_Table.Rows.Count - 1
                        If Master_Table.Rows(i).Item(2) = Current_ID Then
                            Add_To_Email_SMS_Transfer_List(500, i)
                            connector = 0
                            ' Look for the group's existing slot; connector becomes -1 if it is
                            ' found, so no new slot is appended.
                            For y = 0 To UBound(Group_ID)
                                If Group_ID(y) = current_db_family_id Then
                                    Individual_Group_Active(i) = 1
                                    Group_Count(y) += 1
                                    connector = -1
                                    Exit For
                                End If
                            Next
                            If connector = 0 Then
                                ' This is the group's first matched member, so all three arrays
                                ' grow together to keep their indices aligned, and the count
                                ' starts at 1.
                                ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                Group_ID(Group_ID.GetUpperBound(0)) = current_db_family_id
                                Group_Name(Group_Name.GetUpperBound(0)) = DB_Family_View_Single.ViewSV("group1", x)
                                Group_Count(Group_Count.GetUpperBound(0)) = 1
                                Individual_Group_Active(i) = 1
                            End If
                        End If
                    Next i
                Next row_z
                ' Groups are still listed when no member matched; the count in the new slot stays
                ' 0, as left by ReDim Preserve.
                If included_people = 0 Then
                    connector = 0 'check for pre-exsisting group ID
                    For y = 0 To UBound(Group_ID)
                        If Group_ID(y) = current_db_family_id Then
                            connector = -1
                            Exit For
                        End If
                    Next
                    If connector = 0 Then ' add to listings if no pre-exist
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = current_db_family_id
                        Group_Name(Group_Name.GetUpperBound(0)) = DB_Family_View_Single.ViewSV("group1", x)
                    End If
                End If
            End If
        Next
        People_with_group = 0
        For x = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(x) = 1 Then
                People_with_group += 1
            End If
        Next

        ' For example, 120 master rows with 45 flagged gives 75 people without a group.
        People_without_group = Total_Found - People_with_group
    End Sub

    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' With no groups UBound is -1, so the first fetch ends the report; pos is reset to -1
        ' because ReportStart does not reset it, so a later run starts again at the first group.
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
        ' pos is -1 only before the first fetch or after the end, so the fields are blanked
        ' instead of indexing out of range.
        If pos > -1 Then ' cycle through report
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The percentage is taken over every person in the master table, not just grouped
            ' people; for example, 6 members out of 120 passes Percentage_Calc(6, 120).
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else 'Blank out place holders 
            Total.Text = ("")
            Group_Active.Text = ("")
            Percentage.Text = ("")
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        ' Uses the totals computed in ReportStart; the with and without percentages share the same
        ' Total_Found base.
        R_Total.Text = Total_Found
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"
    End Sub
End Class
