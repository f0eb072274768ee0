''' <summary>
''' Counts, for each suburb in the qry_suburb_list view, how many rows of the type 2 suburb table
''' match the surnames of that suburb's family records, and prints one line per suburb. ReportStart
''' builds the four parallel Group arrays and the per-row flags before any data is fetched.
''' FetchData then steps pos through the arrays, and Detail1_Format reads the entry at pos. The
''' report header shows how many table rows fell into at least one suburb and how many did not.
''' </summary>
Public Class Analysis_Postal_Suburb
    ''' <summary>
    ''' Index into the Group arrays. It starts at -1 so the first fetch moves it to 0.
    ''' </summary>
    Private pos As Integer = -1
    ''' <summary>
    ''' Group_Name, Group_Postcode, Group_ID and Group_Count are parallel: index i in each describes
    ''' the same suburb.
    ''' </summary>
    Private Group_Name() As String
    Private Group_Postcode() As String
    Private Group_ID() As Integer
    Private Group_Count() As Integer
    Private Total_Found As Integer
    ' Active --- Inactive
    Private Individual_Group_Active() As Integer
    Private People_without_group As Integer
    Private People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' ReDim to -1 leaves each array empty with UBound -1, so the search loops below skip until
        ' the first suburb is added.
        ReDim Group_Name(-1)
        ReDim Group_Postcode(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, _
                                       thick_line, Footer_vision, Detail1, ReportHeader1, _
                                       PageFooter1, Report_Name, Alpha_Label, 0)

        DB_Family_View_Single.OpenSV("qry_suburb_list")
        DB_Access.Report_DB({"SELECT * FROM tbl_Suburb Where type =2;"}, {"XX"})
        Total_Found = Master_Table.Rows.Count
        ' ReDim takes an upper bound, so this gives Total_Found + 1 slots, which covers every
        ' index ms below.
        ReDim Individual_Group_Active(Total_Found)
        Dim suburb_id As Integer
        Dim surname_id As Integer
        Dim surname_found As Integer
        Dim group_found As Integer


        For sv = 0 To MaxRowSV
            suburb_id = ViewSV("suburb_id", sv)
            surname_found = 0

            For Each drow As DataRow In Family_Data_Reports.Family_Table_Data("XX", "suburb_id=" & suburb_id)
                surname_id = Mrow(drow, "surname_id")

                For ms As Integer = 0 To Master_Table.Rows.Count - 1
                    If Master_Table.Rows(ms).Item(2) = surname_id Then
                        ' Each matching table row is passed on with its index ms, before it is
                        ' counted.
                        Call Add_To_Email_SMS_Transfer_List(500, ms)

                        group_found = 0
                        ' A suburb already in the list has its count raised. If one table row
                        ' matches two family rows of suburb 7, suburb 7 ends with a count of 2.
                        For gp = 0 To UBound(Group_ID)
                            If Group_ID(gp) = suburb_id Then
                                Individual_Group_Active(ms) = 1

                                Group_Count(gp) += 1
                                group_found = -1
                            End If
                        Next
                        ' new
                        If group_found = 0 Then
                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            ReDim Preserve Group_Postcode(UBound(Group_Postcode) + 1)

                            Group_ID(Group_ID.GetUpperBound(0)) = suburb_id
                            Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("suburb", sv)
                            Group_Postcode(Group_Postcode.GetUpperBound(0)) = ViewSV("postcode", sv)
                            Group_Count(Group_Count.GetUpperBound(0)) = 1
                            Individual_Group_Active(ms) = 1
                        End If
                    End If
                Next


            Next
            ' Lists the suburb with no matches if it is not already there. Its count stays at the
            ' array default of 0.
            If surname_found = 0 Then

                group_found = 0

                For gp = 0 To UBound(Group_ID)
                    If Group_ID(gp) = suburb_id Then
                        group_found = -1
                        Exit For
                    End If
                Next

                If group_found = 0 Then
                    ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                    ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                    ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                    ReDim Preserve Group_Postcode(UBound(Group_Postcode) + 1)

                    Group_ID(Group_ID.GetUpperBound(0)) = suburb_id
                    Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("suburb", sv)
                    Group_Postcode(Group_Postcode.GetUpperBound(0)) = ViewSV("postcode", sv)

                End If
            End If

        Next

        ' Counts distinct flagged rows, not the sum of Group_Count. For example, 10 rows with 6
        ' flagged gives 6 with a group and 4 without.
        People_with_group = 0
        For ms As Integer = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(ms) = 1 Then People_with_group += 1
        Next
        People_without_group = Total_Found - People_with_group
    End Sub

    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1

        ' Ends the data once pos passes the last suburb. When no suburb was added, UBound is -1
        ' and the first fetch ends the data at once.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            ' Reset so a later run of the report starts again from the first entry.
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' pos is -1 after the data has ended, so the fields are blanked instead of reading past
        ' the arrays.
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            Postcode.Text = Group_Postcode(pos)
            ' The percentage is taken against all table rows found, not against the number of
            ' suburbs.
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Postcode.Text = ""
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        R_Total.Text = Total_Found
        ' The "with" and "without" figures together make up Total_Found.
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"
    End Sub
End Class
