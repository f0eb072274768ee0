' Builds a section report that lists each individual date not suppressed by Report_Names, with how
' many master table people are tagged with it and what share of all people that is; the header
' adds totals for people with and without any tag. ReportStart does all the counting into the
' parallel arrays Group_ID, Group_Name and Group_Count, which share one index. FetchData then
' moves pos through that index, and Detail1_Format reads the entry at pos for each detail row.
' Each tagged person who is matched is also queued on the email/SMS transfer list.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Interfaces
Imports GrapeCity.ActiveReports.SectionReportModel
Public Class Analysis_Individual_Date_Tagged
    ''' <summary>
    ''' Shared cursor into the group arrays; -1 means there is no current group.
    ''' </summary>
    Dim pos As Integer = -1

    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    ''' <summary>
    ''' One flag per master table row, set to 1 once that person is counted on any date, so a person
    ''' tagged on several dates counts once toward People_with_group.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' ReDim to -1 leaves empty arrays with UBound -1, so the search loops below run zero times
        ' and a rerun starts clean.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ' When pass3 is -1 the query keeps its own order; otherwise groups appear sorted by
        ' Date_Description.
        If Startup_Shutdown.pass3 = -1 Then
            DB_Family_View_Single.OpenSV("qry_individual_date_list")
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM qry_individual_date_list ORDER BY Date_Description;")
        End If
        Dim FIELD_PROCESS(0) As String
        Dim TEMP_SEARCH(0) As String
        FIELD_PROCESS(0) = "qry_in_date_all"
        TEMP_SEARCH(0) = "XX"
        DB_Access.Report_DB(FIELD_PROCESS, TEMP_SEARCH)

        Dim ID_Var As Integer
        Dim i_ID As Integer
        Dim pos_ID As Integer
        Dim Found As Integer
        Dim Found_ID As Integer

        Total_Found = Startup_Shutdown.Master_Table.Rows.Count

        ' ReDim (Total_Found) gives Total_Found+1 elements, which covers master row indexes 0 to
        ' Count-1.
        ReDim Individual_Group_Active(Total_Found)

        For pos_ID = 0 To Startup_Shutdown.MaxRowSV
            ID_Var = DB_Family_View_Single.ViewSV("in_date_id", pos_ID)
            If Report_Names.Suppress_in_date_check(ID_Var) Then Continue For
            Found = 0
            For Each Person_Row In Family_Data_Reports.Family_Table_Data("XX", "in_date_id=" & ID_Var)
                Dim Person_id As Integer = Mrow(Person_Row, "person_id")
                If Mrow(Person_Row, "in_date_tagged") = True Then
                    For I = 0 To Startup_Shutdown.Master_Table.Rows.Count - 1
                        ' Column 3 of the master table is matched against person_id, and I, the
                        ' master row index, keys both the active flag and the transfer list entry.
                        If Startup_Shutdown.Master_Table.Rows(I).Item(3) = Person_id Then
                            Sms_Email_Gathering.Add_To_Email_SMS_Transfer_List(500, I)
                            Found_ID = 0
                            ' If the date already has an entry, its count goes up; otherwise a new
                            ' entry with count 1 is appended to all three arrays at once, which
                            ' keeps them aligned.
                            For d = 0 To UBound(Group_ID)
                                If Group_ID(d) = ID_Var Then
                                    Individual_Group_Active(I) = 1
                                    Group_Count(d) += 1
                                    Found_ID = -1
                                    Exit For
                                End If
                            Next d
                            ' Ends the master row search once the person has been matched.
                            If Found_ID <> 0 Then Exit For
                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            Group_ID(Group_ID.GetUpperBound(0)) = ID_Var
                            Group_Name(Group_Name.GetUpperBound(0)) = DB_Family_View_Single.ViewSV("Date_Description", pos_ID)
                            Group_Count(Group_Count.GetUpperBound(0)) = 1
                            Individual_Group_Active(I) = 1
                            Exit For
                        End If
                    Next
                End If
            Next
            ' Found is never changed after being set to 0, so this always runs. A date with no
            ' tagged people still gets an entry, and its Group_Count keeps the default 0, so it
            ' prints as a zero row.
            If Found = 0 Then
                Found_ID = 0
                For i_ID = 0 To UBound(Group_ID)
                    If Group_ID(i_ID) = ID_Var Then
                        Found_ID = -1
                        Exit For
                    End If
                Next i_ID
                If Found_ID = 0 Then
                    ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                    ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                    ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                    Group_ID(Group_ID.GetUpperBound(0)) = ID_Var
                    Group_Name(Group_Name.GetUpperBound(0)) = DB_Family_View_Single.ViewSV("Date_Description", pos_ID)
                End If
            End If
        Next
        People_with_group = 0
        For i = 0 To Startup_Shutdown.Master_Table.Rows.Count - 1
            If Individual_Group_Active(i) = 1 Then
                People_with_group += 1
            End If
        Next
        ' Example: 10 master rows, 3 people tagged on date A and one of them also on date B gives
        ' A=3, B=1, with=3 and without=7.
        People_without_group = Total_Found - People_with_group
    End Sub
    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Past the last entry, EOF ends the detail rows and pos goes back to -1, so a second run
        ' starts from the first group.
        pos += 1
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' pos of -1 means no current group, so the fields are cleared instead of indexing the
        ' arrays at -1.
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' Percentages are taken against all master rows, so group percentages can add up to
            ' more than 100 when people are tagged on several dates.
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
