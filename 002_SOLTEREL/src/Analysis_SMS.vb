' Builds an SMS analysis report showing, for each list of type 2, how many people from the SMS
' query belong to it and what share of the whole that is. At report start the list names and the
' people are loaded, and each list's members are matched to people rows. Three parallel arrays
' (ID, name and count) then hold one entry per list, and a per-person flag array gives the
' with-group and without-group totals. FetchData walks those arrays by the shared index pos, and
' the Format handlers read the entry at pos and the totals.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section

Public Class Analysis_SMS

    ''' <summary>
    ''' Index into the parallel group arrays of the row being printed; -1 means no row is current.
    ''' </summary>
    Private pos As Integer = -1
    Private Group_Name() As String
    Private Group_ID() As Integer
    Private Group_Count() As Integer

    Private Total_Found As Integer
    ''' <summary>
    ''' One flag per people row, set to 1 once that person is found in any counted list, so a person
    ''' in several lists counts only once in the totals.
    ''' </summary>
    Private Individual_Group_Active() As Integer
    Private People_without_group As Integer
    Private People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' An upper bound of -1 makes these arrays empty, so UBound returns -1 and the searches
        ' below run zero times until the first group is appended.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)


        If pass3 = -1 Then
            OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;")
        Else
            OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 2 ORDER BY list_name;")
        End If

        Dim db(0) As String
        Dim fld(0) As String

        db(0) = "qry_sms_all"
        fld(0) = "XX"

        Report_DB(db, fld)

        Total_Found = Master_Table.Rows.Count
        ReDim Individual_Group_Active(Total_Found)


        Dim row As DataRow
        Dim column As Integer
        Dim Group_ID_number As Integer
        Dim Group_Active As Integer
        Dim Group_Exists As Integer

        For column = 0 To MaxRowSV
            Group_ID_number = ViewSV("list_id", column)
            ' Lists for which this check returns nonzero are skipped entirely and get no detail
            ' row.
            If Suppress_medical_check(Group_ID_number) = 0 Then
                Group_Active = 0

                For Each row In Family_Table_Data("XX", "list_id=" & Group_ID_number)
                    Dim cdr As Integer = Mrow(row, "person_id")

                    Dim row2 As Integer
                    For row2 = 0 To Master_Table.Rows.Count - 1
                        ' Compares the member's person_id with the fourth column of each people
                        ' row; the Exit For below means only the first matching row is used.
                        If (Master_Table.Rows(row2).Item(3) = cdr) Then
                            Add_To_Email_SMS_Transfer_List(500, row2)
                            Group_Exists = 0
                            Dim count As Integer
                            For count = 0 To UBound(Group_ID)
                                If Group_ID(count) = Group_ID_number Then
                                    Individual_Group_Active(row2) = 1
                                    Group_Count(count) += 1
                                    Group_Exists = -1
                                    Exit For
                                End If
                            Next
                            ' This is the first member of the list, so a new entry is appended to
                            ' all three arrays together to keep their indexes aligned.
                            If Group_Exists = 0 Then
                                ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                Group_ID(Group_ID.GetUpperBound(0)) = Group_ID_number
                                Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("list_name", column)
                                Group_Count(Group_Count.GetUpperBound(0)) = 1
                                Individual_Group_Active(row2) = 1
                            End If
                            Exit For
                        End If
                    Next

                Next

                ' Group_Active is still 0 here, so this block runs for every list that is not
                ' skipped. A list with no matched member is appended here with its count left at
                ' the default 0, so it still prints.
                If Group_Active = 0 Then
                    Group_Exists = 0
                    Dim count As Integer
                    For count = 0 To UBound(Group_ID)
                        If Group_ID(count) = Group_ID_number Then
                            Group_Exists = -1
                            Exit For
                        End If
                    Next
                    If Group_Exists = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = Group_ID_number
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("list_name", column)
                    End If
                End If
            End If
        Next

        Dim count2 As Integer
        People_with_group = 0
        For count2 = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(count2) = 1 Then
                People_with_group = People_with_group + 1
            End If
        Next
        ' For example, 10 people rows with 4 flagged gives 4 with a group and 6 without.
        People_without_group = Total_Found - People_with_group
    End Sub

    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' Once pos passes the last entry the report ends, and pos returns to -1 so a later run
        ' starts from the first group. With no groups, UBound is -1 and the report ends at once.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The share is taken against all people rows, not only those in a group.
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        R_Total.Text = Total_Found
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"
    End Sub

End Class
