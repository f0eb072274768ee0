''' <summary>
''' Builds a report of how many people belong to each email list, plus totals of people in at least
''' one list and people in none. When the report starts, the list names and a membership query are
''' loaded and each member is matched to a row of Master_Table. Each match adds that row to the
''' email/SMS transfer list, counts it against its list and flags the person. FetchData then walks
''' the collected lists one per detail row through the shared pos cursor, and Detail1_Format reads
''' the arrays at that index.
''' </summary>
Public Class Analysis_Email

    ''' <summary>
    ''' Index of the list row now being printed; -1 means before the first row.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Group_Name, Group_ID and Group_Count are parallel arrays: index i describes the same list in
    ''' all three, so they are always grown together.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    ''' <summary>
    ''' One flag per Master_Table row, set to 1 once that person is matched to any list.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim ID As Integer
        Dim found As Integer
        Dim Person_ID As Integer
        Dim Count1 As Integer
        Dim check As Integer
        Dim Family_Details() As String
        Dim temp(0) As String

        ' ReDim to -1 leaves zero-length arrays, so UBound is -1 and the lookup loops below start
        ' out skipping their bodies.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0) 'account name 0=not used 1=used

        ' When pass3 is -1, lists come in the database's order; otherwise they are sorted by list
        ' name.
        If pass3 = -1 Then
            Call OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;")
        Else
            Call OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 1 ORDER BY list_name;")
        End If

        ReDim Family_Details(0)
        temp(0) = "qry_sms_all"
        Family_Details(0) = "XX"
        ' Loads the qry_sms_all data under the key "XX", which Family_Table_Data reads below.
        Call Report_DB(temp, Family_Details)

        Total_Found = Master_Table.Rows.Count
        ReDim Individual_Group_Active(Total_Found)

        For k = 0 To MaxRowSV
            ID = ViewSV("list_id", k)
            ' Lists for which Suppress_email_list_check returns nonzero are left out of the report
            ' entirely.
            If Suppress_email_list_check(ID) = 0 Then
                found = 0
                For Each row In Family_Table_Data("XX", "list_id=" & ID)
                    Person_ID = Mrow(row, "person_id")
                    For j = 0 To Master_Table.Rows.Count - 1
                        ' Person_ID is compared with column 3 of Master_Table. Only the first
                        ' matching row is used because of the Exit For below.
                        If Master_Table.Rows(j).Item(3) = Person_ID Then
                            Call Add_To_Email_SMS_Transfer_List(500, j)
                            check = 0
                            For i = 0 To UBound(Group_ID) Step 1
                                If Group_ID(i) = ID Then
                                    ' A person in several lists is counted once per list in
                                    ' Group_Count but flagged only once here.
                                    Individual_Group_Active(j) = 1
                                    Group_Count(i) = Group_Count(i) + 1
                                    check = -1
                                    Exit For
                                End If
                            Next i
                            If check = 0 Then
                                ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                Group_ID(Group_ID.GetUpperBound(0)) = ID
                                Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("list_name", k)
                                Group_Count(Group_Count.GetUpperBound(0)) = 1
                                Individual_Group_Active(j) = 1
                            End If
                            Exit For
                        End If

                    Next j

                Next row
                ' If the list is not already in Group_ID, it is appended without setting a count.
                ' It therefore prints with a count of 0, so lists with no matched members still
                ' get a row.
                If found = 0 Then
                    check = 0
                    For Count1 = 0 To UBound(Group_ID)
                        If Group_ID(Count1) = ID Then
                            check = -1
                            Exit For
                        End If
                    Next Count1
                    If check = 0 Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = ID
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("list_name", k)
                    End If
                End If

            End If

        Next k

        ' Counts distinct flagged people. With 200 rows of which 150 are flagged, the people
        ' without a group are 200 - 150 = 50.
        People_with_group = 0
        For x = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(x) = 1 Then
                People_with_group = People_with_group + 1
            End If
        Next x

        People_without_group = Total_Found - People_with_group

    End Sub

    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        pos = pos + 1

        ' Past the last list the report ends and pos goes back to -1, so a rerun starts from the
        ' first list. With no lists, UBound is -1 and the first fetch ends the report.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The percentage is taken over all people, not over list memberships. For example, 50
            ' members out of 200 people gives Percentage_Calc(50, 200). Because one person can be
            ' in several lists, the row percentages can add up to more than 100.
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""

        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

        R_Total.Text = Total_Found
        ' The with and without figures always add up to Total_Found.
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"

    End Sub
End Class
