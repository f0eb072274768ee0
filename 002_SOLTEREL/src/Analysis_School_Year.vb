''' <summary>
''' Builds a report of how many people fall in each school year. At report start it loads the
''' personal details rows, reads each person's family records and tallies every nonzero school_year
''' into parallel arrays of year values and counts. It also counts people who have no such record.
''' FetchData then steps pos through one detail row per distinct year, and Detail1_Format prints the
''' smallest year not yet shown each time, so rows come out in ascending year order. The header
''' shows the overall total and the with/without splits.
''' </summary>
Public Class Analysis_School_Year

    ' position in the array
    Dim pos As Integer = -1
    Dim Group_position() As Integer
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Empty all three arrays (upper bound -1) so each run starts fresh and the search loop
        ' below runs zero times until a year is added.
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        ReDim Group_position(-1)

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Dim TableNames(0) As String
        Dim DateNames(0) As String

        TableNames(0) = "tbl_personal_details"
        DateNames(0) = "XX"
        Report_DB(TableNames, DateNames)

        Total_Found = Master_Table.Rows.Count

        Dim x As Integer
        Dim y As Integer

        Dim z As Integer
        Dim cntr As Integer
        Dim found_set_id As Integer
        Dim found As Integer
        Dim people_without As Integer


        For x = 0 To Master_Table.Rows.Count - 1
            found = 0
            ' Column 3 of the row is used as the person id in the family record filter.
            y = Master_Table.Rows(x).Item(3)

            ' Add the person to the email/sms list.
            Add_To_Email_SMS_Transfer_List(500, x)

            For Each Record In Family_Table_Data("XX", "person_id=" & y)
                z = Mrow(Record, "school_year")

                If z <> 0 Then
                    ' Marks that this person has at least one nonzero school year; people never
                    ' marked are counted as without a group.
                    found = -1
                    found_set_id = 0
                    ' Linear search for the year. For example, with years 3 and 5 stored, z = 5
                    ' adds one to Group_Count(1).
                    For cntr = 0 To UBound(Group_ID)
                        If Group_ID(cntr) = z Then
                            Group_Count(cntr) = Group_Count(cntr) + 1
                            found_set_id = -1
                            Exit For
                        End If
                    Next
                    ' its not in the list so add it
                    If found_set_id = 0 Then
                        ' The three arrays grow together to stay parallel; the new Group_position
                        ' slot defaults to 0, meaning not yet printed.
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        ReDim Preserve Group_position(UBound(Group_position) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = z
                        Group_Count(Group_Count.GetUpperBound(0)) = 1
                    End If
                End If
            Next
            If found = 0 Then
                people_without += 1
            End If
        Next

        ' People with a year are derived as the remainder of the total.
        People_with_group = Total_Found - people_without
        People_without_group = people_without
    End Sub
    Private Sub PC_Analysis_Report_FetchData(sender As System.Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' pos starts at -1, so the first fetch reads entry 0; after the last entry EOF ends the
        ' detail rows and pos is reset for a later run.
        pos += 1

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
        Dim highest_id_position As Integer
        Dim highest_id_value As Integer
        If pos > -1 Then
            ' Sentinel above any expected year. Each call takes the smallest year whose flag is
            ' still 0 and sets the flag to 1, so IDs 5, 3, 7 print as 3, 5, 7.
            highest_id_value = 9999999
            For i = 0 To UBound(Group_Count)
                If Group_position(i) = 0 Then
                    If Group_ID(i) < highest_id_value Then
                        highest_id_position = i
                        highest_id_value = Group_ID(i)
                    End If
                End If
            Next
            Group_position(highest_id_position) = 1
            Total.Text = Group_Count(highest_id_position)
            Group_Active.Text = "Year " & Group_ID(highest_id_position)
            Percentage.Text = CStr(Percentage_Calc(Group_Count(highest_id_position), Total_Found))
        Else
            ' With pos at -1 there is no current year, so the fields are blanked.
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        R_Total.Text = Total_Found
        ' Both percentages are taken against Total_Found, the number of personal details rows
        ' loaded.
        r_With.Text = CStr(People_with_group) & " (" & CStr(Percentage_Calc(People_with_group, Total_Found)) & "%)"
        R_Without.Text = CStr(People_without_group) & " (" & CStr(Percentage_Calc(People_without_group, Total_Found)) & "%)"
    End Sub
End Class
