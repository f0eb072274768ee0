''' <summary>
''' Builds a report of how many people fall under each family date, counting only tagged families.
''' ReportStart does all the work before any rows print. It loads the date list and the master
''' people table, then walks each date that Suppress_family_date_check does not return True for. It
''' fills three parallel arrays of group id, name and count, and flags every matched person.
''' FetchData then steps the shared pos through those arrays, Detail1_Format prints the group at
''' pos, and the header shows the totals of people with and without any group.
''' </summary>
Public Class Analysis_Family_Date_Tagged
    ''' <summary>
    ''' Starts at -1 so the first FetchData increment lands on index 0, and it is set back to -1
    ''' when the data ends.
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
        ' ReDim to -1 gives empty arrays whose UBound is -1, so the group searches below run zero
        ' times until the first group is added.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' pass3 picks the unordered query or the one sorted by date_description, and groups are
        ' created in that row order.
        If pass3 = True Then OpenSV("Qry_family_date_list") Else OpenSV("SELECT * FROM Qry_family_date_list ORDER BY date_description;")
        Dim nn(0) As String
        Dim n(0) As String
        nn(0) = "qry_family_date_all"
        n(0) = "XX"
        Report_DB(nn, n)
        Total_Found = Master_Table.Rows.Count
        ' One flag per master row, where 1 means the person matched at least one date, so a person
        ' in several groups still counts once in People_with_group.
        ReDim Individual_Group_Active(Total_Found)
        For xx = 0 To MaxRowSV
            Dim date_id As Integer = ViewSV("fam_date_id", xx)
            If Suppress_family_date_check(date_id) = False Then
                Dim z As Integer = 0
                For Each row In Family_Table_Data("XX", "family_date_id=" & date_id)
                    Dim surname_id As Integer = Mrow(row, "surname_id")
                    If Mrow(row, "family_date_tagged") = True Then
                        For y = 0 To Master_Table.Rows.Count - 1
                            ' Column 2 of a master row is compared with the family's surname_id,
                            ' so every master row with that surname is counted and one family can
                            ' add several people.
                            If Master_Table.Rows.Item(y).Item(2) = surname_id Then
                                Add_To_Email_SMS_Transfer_List(500, y)
                                Dim OH_NO As Integer = 0
                                ' Linear search for an existing group for this date, and OH_NO set
                                ' to -1 marks it as found.
                                For gx = 0 To UBound(Group_ID)
                                    If Group_ID(gx) = date_id Then
                                        Individual_Group_Active(y) = 1
                                        Group_Count(gx) = Group_Count(gx) + 1
                                        OH_NO = -1
                                        Exit For
                                    End If
                                Next
                                If OH_NO = 0 Then
                                    ' The three arrays grow together so one index always names the
                                    ' same date, and the new count starts at 1 for this person.
                                    ' For example, date 7 with two tagged matches first creates a
                                    ' group with count 1, and the second match raises it to 2.
                                    ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                    ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                    ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                    Group_ID(Group_ID.GetUpperBound(0)) = date_id
                                    Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("date_description", xx)
                                    Group_Count(Group_Count.GetUpperBound(0)) = 1
                                    Individual_Group_Active(y) = 1
                                End If
                            End If
                        Next
                    End If
                Next
                ' Makes sure every non-suppressed date appears as a group even with no tagged
                ' members, and such a group keeps the default count of 0.
                If z = 0 Then
                    Dim OH_NO As Integer = 0
                    For gx = 0 To UBound(Group_ID)
                        If Group_ID(gx) = date_id Then
                            OH_NO = -1
                            Exit For
                        End If
                    Next
                    If OH_NO = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = date_id
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("date_description", xx)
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
        ' For example, 10 master rows with 4 flagged people give 6 without a group.
        People_without_group = Total_Found - People_with_group
    End Sub

    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        'This event will be repeated until you set the EOF property to true.
        pos = pos + 1
        ' Past the last group the data ends and pos resets for a rerun. With no groups, UBound is
        ' -1, so the first fetch ends at once.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Here we will load the information into the Detail_ fields
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The share is taken against all master people, and because one person can sit in
            ' several groups, the counts can add up to more than Total_Found.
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
