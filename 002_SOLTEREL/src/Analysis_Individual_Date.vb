''' <summary>
''' Builds a report with one detail row per individual date, showing how many people belong to each
''' date and what share of all people that is. ReportStart does all the work up front: it loads the
''' date list and the people table, counts members per date into the parallel Group_ID, Group_Name
''' and Group_Count arrays, and flags each person row that falls in any date. FetchData then steps
''' through those arrays with pos, and Detail1_Format reads the same pos to fill each row. The
''' report header shows how many people have a date and how many do not.
''' </summary>
Public Class Analysis_Individual_Date
    '-----------------------------------------------------------------------------------------------
    '   THIS REPORT WILL PRINT to The Screen you select
    '   Printing arrays is good for lookup values that must be accumulated.  I typically precreate empty array.
    '       use funtion to add to the list. They are used for str1=string(##), str2=int(##)
    '-----------------------------------------------------------------------------------------------
    '=======================================================================
    'LOCAL Report DATA  Area
    Dim pos As Integer = -1
    ''' <summary>
    ''' Group_Name, Group_ID and Group_Count are parallel arrays: one index describes one date, and
    ''' they are always grown together, so their upper bounds stay equal.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    ''' <summary>
    ''' Indexed by Master_Table row. A value of 1 marks a person in at least one counted date, so a
    ''' person in two dates still counts once in People_with_group.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer
    'Report Script   multiple subs in this report
    '=======================================================================
    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        '-----------------------------------------------------------------------------------------------
        'THIS WORKS WITH THE PROPER DATA_Model IN REPORT AND Individual VIEW DB Imports
        ReDim Group_Name(-1)
        ' ReDim to -1 gives empty arrays whose UBound is -1, so the searches below skip their
        ' loops and the first append lands at index 0. Doing it here also clears results from an
        ' earlier run.
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' When pass3 is -1 the view keeps its own order; any other value sorts the dates by
        ' description, which sets the order of the detail rows.
        If pass3 = -1 Then
            OpenSV("qry_individual_date_list")
        Else
            OpenSV("SELECT * FROM qry_individual_date_list ORDER BY Date_Description;")
        End If
        Dim Data_Tables(0), Data_Filters(0) As String
        Data_Tables(0) = "qry_in_date_all"
        Data_Filters(0) = "XX"
        Report_DB(Data_Tables, Data_Filters)
        '=======================================================================
        '---------------------------------------------------------------------------------------------- 
        Total_Found = Master_Table.Rows.Count
        ' Sized to Total_Found, one more than the row count, so every Master_Table row index Y has
        ' a slot.
        ReDim Individual_Group_Active(Total_Found)

        '----------------
        Dim X, Y, Person_ID, Group_ID2, Group_catch, mycatch As Integer
        For X = 0 To MaxRowSV
            Group_ID2 = ViewSV("in_date_id", X)
            ' Dates for which Suppress_in_date_check returns nonzero are left out completely: they
            ' get no row and flag no people.
            If Suppress_in_date_check(Group_ID2) = 0 Then
                Group_catch = 0
                For Each Member_Row In Family_Table_Data("XX", "in_date_id=" & Group_ID2)
                    Person_ID = Mrow(Member_Row, "person_id")
                    ' A member counts only if their person_id matches column 3 of some
                    ' Master_Table row. The first match ends the scan, so each member adds at most
                    ' one to the date's count.
                    For Y = 0 To Master_Table.Rows.Count - 1
                        If Master_Table.Rows(Y).Item(3) = Person_ID Then
                            Add_To_Email_SMS_Transfer_List(500, Y) 'Even if not checked, track all individuals for email list build selection later
                            mycatch = 0
                            ' If the date is already listed, its count goes up; otherwise it is
                            ' appended with a count of 1. Example: members A and B of date 7 first
                            ' create an entry with count 1, then raise it to 2.
                            For Z = 0 To UBound(Group_ID)
                                If Group_ID(Z) = Group_ID2 Then
                                    Individual_Group_Active(Y) = 1
                                    Group_Count(Z) = Group_Count(Z) + 1
                                    mycatch = -1
                                    Exit For
                                End If
                            Next
                            ' mycatch is -1 when the date was found, which VB treats as True, so
                            ' the person scan ends here and the append below is skipped.
                            If mycatch Then Exit For
                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            Group_ID(Group_ID.GetUpperBound(0)) = Group_ID2
                            Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("Date_Description", X)
                            Group_Count(Group_Count.GetUpperBound(0)) = 1
                            Individual_Group_Active(Y) = 1
                            Exit For
                        End If
                    Next
                Next
                '-----------------
                If Group_catch = 0 Then
                    mycatch = 0
                    For Z = 0 To UBound(Group_ID)
                        If Group_ID(Z) = Group_ID2 Then
                            mycatch = -1
                            Exit For
                        End If
                    Next
                    If mycatch = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = Group_ID2
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("Date_Description", X)
                    End If
                End If
            End If
        Next
        '-----------------
        Dim Day_Loop As Integer
        People_with_group = 0
        For Day_Loop = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(Day_Loop) = 1 Then
                People_with_group = People_with_group + 1
            End If
        Next
        ' Example: 10 person rows with 4 of them flagged gives 4 people with a date and 6 without.
        People_without_group = Total_Found - People_with_group
    End Sub
    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each call moves to the next group. Past the last index it reports EOF and resets pos to
        ' -1, so the report can run again from the start.
        pos = pos + 1
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' pos is -1 after FetchData has signalled the end, so the fields are blanked here instead
        ' of indexing the arrays.
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The share is taken against all people in Master_Table, so a person in several dates
            ' is counted in each of those dates' percentages.
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If
    End Sub
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        R_Total.Text = Total_Found
        ' The with and without figures always add up to Total_Found, because ReportStart derives
        ' the second from the first.
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"
    End Sub
End Class
