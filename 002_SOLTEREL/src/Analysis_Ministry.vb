''' <summary>
''' Builds a per-ministry membership report that splits each ministry's count by ministry_type: type
''' 1 counts go to the plain arrays and every other type goes to the P_ arrays. ReportStart runs
''' first. It loads the ministry list and the people table, walks the membership records of each
''' counted ministry, and fills parallel arrays plus per-person flags. FetchData then steps pos
''' through those arrays, one detail row per ministry, and Detail1_Format shows the entry at pos.
''' The header shows how many people have at least one ministry and how many have none.
''' </summary>
Public Class Analysis_Ministry
    ''' <summary>
    ''' Index into the group arrays for the current detail row; starting at -1 makes the first
    ''' FetchData land on entry 0.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' Group_Name, Group_ID, Group_Count and P_Group_Count share one index per ministry and are
    ''' always grown together.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim P_Group_Count() As Integer
    Dim Total_Found As Integer

    ''' <summary>
    ''' Flags indexed by a person's row position in Master_Table; 1 marks membership of at least one
    ''' type 1 ministry, or any other type for the P_ array.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim P_Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    Dim P_People_without_group As Integer
    Dim P_People_with_group As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' An upper bound of -1 makes the loops over UBound(Group_ID) run zero times until the
        ' first ministry is appended.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        ReDim P_Group_Count(-1)

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' A pass3 of -1 keeps the query's own order; any other value sorts by ministry name, which
        ' fixes the detail row order.
        If pass3 = -1 Then
            OpenSV("qry_ministry_list")
        Else
            OpenSV("SELECT * FROM qry_ministry_list ORDER BY ministry;")
        End If

        Dim TableArray(0) As String
        Dim FilterArray(0) As String
        TableArray(0) = "qry_ministry_all"
        FilterArray(0) = "XX"
        Report_DB(TableArray, FilterArray)

        ' Every percentage in the report divides by this count of all loaded people, not by the
        ' people in a ministry.
        Total_Found = Master_Table.Rows.Count

        ReDim Individual_Group_Active(0 To Total_Found)
        ReDim P_Individual_Group_Active(0 To Total_Found)

        Dim MaxRow As Integer
        Dim Row As Integer
        Dim Ministry_ID As Integer
        Dim Count As Integer
        Dim Person_ID As Integer

        Dim Total_Count As Integer
        Dim Array_Location As Integer

        MaxRow = MaxRowSV

        For Row = 0 To MaxRow
            Ministry_ID = ViewSV("ministry_id", Row)

            ' Only ministries for which Suppress_ministry_check returns 0 are counted or listed.
            If Suppress_ministry_check(Ministry_ID) = 0 Then

                ' Stays 0 unless some membership record matches a person row; that zero case is
                ' handled after the loop.
                Total_Count = 0
                For Each found In Family_Table_Data("XX", "ministry_id=" & Ministry_ID)

                    Person_ID = Mrow(found, "person_id")

                    For Count = 0 To Master_Table.Rows.Count - 1
                        ' Column 3 of Master_Table is compared with the membership's person_id to
                        ' find the row index that keys the per-person flags.
                        If Master_Table.Rows(Count).Item(3) = Person_ID Then
                            Add_To_Email_SMS_Transfer_List(500, Count)

                            Total_Count = -1

                            Array_Location = 0
                            For Cart_create = 0 To UBound(Group_ID)

                                ' An existing entry for this ministry only has its count for the
                                ' member's type incremented.
                                If Group_ID(Cart_create) = Ministry_ID Then
                                    If Mrow(found, "ministry_type") = 1 Then
                                        Individual_Group_Active(Count) = 1
                                        Group_Count(Cart_create) += 1
                                    Else

                                        P_Individual_Group_Active(Count) = 1
                                        P_Group_Count(Cart_create) += 1
                                    End If
                                    Array_Location = -1
                                    Exit For
                                End If
                            Next
                            ' Stops scanning people once the match is recorded; if no entry
                            ' existed, control falls through to append one.
                            If Array_Location <> 0 Then Exit For

                            ' First member for this ministry: the count for the member's type
                            ' starts at 1, and the other type's count keeps its default of 0.
                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            ReDim Preserve P_Group_Count(UBound(P_Group_Count) + 1)

                            Group_ID(Group_ID.GetUpperBound(0)) = Ministry_ID
                            Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("ministry", Row)
                            If Mrow(found, "ministry_type") = 1 Then
                                Group_Count(Group_Count.GetUpperBound(0)) = 1
                                Individual_Group_Active(Count) = 1
                            Else
                                P_Group_Count(P_Group_Count.GetUpperBound(0)) = 1
                                P_Individual_Group_Active(Count) = 1
                            End If

                            Exit For
                        End If
                    Next
                Next

                ' A ministry with no matched people still gets one row with both counts at 0,
                ' unless an entry for it already exists.
                If Total_Count = 0 Then

                    Array_Location = 0
                    For Cart_create = 0 To UBound(Group_ID)
                        If Group_ID(Cart_create) = Ministry_ID Then
                            Array_Location = -1
                            Exit For
                        End If
                    Next

                    If Array_Location = 0 Then

                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        ReDim Preserve P_Group_Count(UBound(P_Group_Count) + 1)

                        Group_ID(Group_ID.GetUpperBound(0)) = Ministry_ID
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("ministry", Row)
                    End If
                End If
            End If
        Next

        ' A person flagged by several ministries counts once; for example, 50 people with 30
        ' flagged for type 1 give 30 with a ministry and 20 without.
        People_with_group = 0
        P_People_with_group = 0
        For i = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(i) = 1 Then People_with_group += 1
            If P_Individual_Group_Active(i) = 1 Then P_People_with_group += 1
        Next

        People_without_group = Total_Found - People_with_group
        P_People_without_group = Total_Found - P_People_with_group
    End Sub

    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' Past the last entry the report ends and pos resets to -1; with no ministries, the first
        ' fetch ends it at once.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

        Report_Setup.Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

        ' pos is -1 after FetchData signals the end, so the fields are blanked instead of indexing
        ' the arrays.
        If pos > -1 Then

            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
            P_Total.Text = P_Group_Count(pos)
            P_Percentage.Text = Percentage_Calc(P_Group_Count(pos), Total_Found)
        Else

            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
            P_Total.Text = ""
            P_Percentage.Text = ""
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

        ' These values come from the flag counts that ReportStart computed before any section is
        ' formatted.
        R_Total.Text = Total_Found
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"
        p_r_With.Text = P_People_with_group & " (" & Percentage_Calc(P_People_with_group, Total_Found) & "%)"
        P_R_Without.Text = P_People_without_group & " (" & Percentage_Calc(P_People_without_group, Total_Found) & "%)"
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
