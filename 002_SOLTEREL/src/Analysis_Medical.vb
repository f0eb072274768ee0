' Builds a summary report of how many people from the master list have each medical condition.
' ReportStart does all the counting up front: it walks the condition list and, through the family
' records, matches people to conditions, filling three parallel group arrays and a per-person flag
' array. FetchData then steps a shared cursor, pos, through those arrays once per detail row.
' Detail1_Format reads the entry at pos. ReportHeader1_Format shows overall totals for people with
' and without any condition.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports Xceed.Ftp
Imports GrapeCity.ActiveReports.Extensibility.Printing
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Rendering.Printing
Public Class Analysis_Medical
    ''' <summary>
    ''' Shared cursor into the group arrays; -1 means no current row and is restored after the last
    ''' row so a rerun starts again at 0.
    ''' </summary>
    Dim pos As Integer = -1
#Region "Declarations"
    ''' <summary>
    ''' Group_Name, Group_ID and Group_Count are parallel: index j describes one condition.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    ''' <summary>
    ''' One slot per master-table row; set to 1 once that person is counted under at least one
    ''' condition.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer
    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' ReDim to -1 leaves each array empty with UBound -1, so the search loops below run zero
        ' times until the first group is appended.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' Any pass3 value other than -1 lists the conditions sorted by name, which fixes the
        ' detail row order.
        If pass3 = -1 Then
            OpenSV("qry_medical_list")
        Else
            OpenSV("SELECT * FROM qry_medical_list ORDER BY medical;")
        End If
        Report_DB({"qry_medical_all"}, {"XX"})
        Total_Found = Master_Table.Rows.Count
        ' The upper bound is Total_Found, so the array holds one more slot than there are master
        ' rows.
        ReDim Individual_Group_Active(Total_Found)
        Dim Family_Info As DataRow
        Dim Q As Integer
        Dim j As Integer
        Dim Medical_ID As Integer
        Dim Critical_ID As Integer
        Dim Family_Member As Integer
        Dim i As Integer
        Dim Found As Integer
        For i = 0 To MaxRowSV
            Medical_ID = ViewSV("medical_id", i)
            If Suppress_medical_check(Medical_ID) = False Then
                Q = 0
                For Each Family_Info In Family_Table_Data("XX", "medical_id=" & Medical_ID)
                    Critical_ID = Mrow(Family_Info, "person_id")
                    For Family_Member = 0 To Master_Table.Rows.Count - 1
                        ' Column 3 of the master table is compared with the family record's
                        ' person_id to find that person's row.
                        If Master_Table.Rows(Family_Member).Item(3) = Critical_ID Then
                            Add_To_Email_SMS_Transfer_List(500, Family_Member)
                            Found = 0
                            ' Found uses -1 as True. When the condition already has a group, this
                            ' person adds 1 to its count; otherwise a new group is appended with a
                            ' count of 1.
                            For j = 0 To UBound(Group_ID)
                                If Group_ID(j) = Medical_ID Then
                                    Individual_Group_Active(Family_Member) = 1
                                    Group_Count(j) += 1
                                    Found = -1
                                    Exit For
                                End If
                            Next
                            ' Either way only the first matching master row is handled for this
                            ' family record.
                            If Found Then
                                Exit For
                            End If
                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            Group_ID(Group_ID.GetUpperBound(0)) = Medical_ID
                            Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("medical", i)
                            Group_Count(Group_Count.GetUpperBound(0)) = 1
                            Individual_Group_Active(Family_Member) = 1
                            Exit For
                        End If
                    Next
                Next
                ' Q is still 0 here, so every unsuppressed condition gets a group even if nobody
                ' matched. A new entry appended here keeps the default count of 0.
                If Q = 0 Then
                    Found = 0
                    For j = 0 To UBound(Group_ID)
                        If Group_ID(j) = Medical_ID Then
                            Found = -1
                            Exit For
                        End If
                    Next
                    If Found = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = Medical_ID
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("medical", i)
                    End If
                End If
            End If
        Next
        ' Each person counts once even if flagged under several conditions. For example, 10 people
        ' with 4 flagged gives 4 with and 6 without.
        People_with_group = 0
        For i = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(i) = 1 Then
                People_with_group += 1
            End If
        Next
        People_without_group = Total_Found - People_with_group
    End Sub
    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        pos = pos + 1
        ' Once pos passes the last group, EOF ends the detail rows.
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
        ' After EOF resets pos to -1, the fields are blanked instead of indexing the arrays.
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' Each percentage is against all people, not against the flagged ones, so the rows can
            ' add up to more than 100.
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
#End Region
End Class
