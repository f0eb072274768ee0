''' <summary>
''' Builds the library asset loan-history report from pre-loaded query rows. ReportStart lays out
''' the report and loads the history rows, plus the category rows when a category filter is set.
''' FetchData advances the shared pos index past rows that fail the category or person filter.
''' Detail1_Format then fills the fields from the row at pos.
''' </summary>
Public Class Library_History_Report
    ''' <summary>
    ''' Row index into the history view, shared by FetchData and Detail1_Format; -1 means no current
    ''' row.
    ''' </summary>
    Private pos As Integer = -1
    Dim Resource_type() As String = New String() {}
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Call Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()

        Report_Name.Text = "Library Assets History" & " - " & Library_Name

        ' library_filter is appended straight after the query name, so it must be empty or SQL
        ' that is valid at that position.
        Call OpenSV("SELECT * FROM [qry_library_asset_history_report]" & library_filter & ";")
        If Len(library_catagory_filter) > 0 Then
            'load the catagory list
            Call OpenSV3("SELECT * FROM [tbl_library_asset_catagory] WHERE " & library_catagory_filter & ";")
        End If
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Do
            pos = pos + 1
            ' MaxRowSV is compared inclusively, so it acts as the last valid index. Resetting pos
            ' to -1 lets a rerun start from the first row.
            If pos > MaxRowSV Then
                eArgs.EOF = True
                pos = -1
                Exit Do
            Else
                eArgs.EOF = False
                If Len(library_catagory_filter) > 0 Then
                    ' A row is kept only when the lookup with its asset_id returns at least one
                    ' match. Otherwise Continue Do tries the next row.
                    If DataRow_Retrieve_Data.LRow3("asset_id=" & ViewSV("Asset_id", pos)).length = 0 Then
                        'skip this row if we do not among the chosen catagories
                        Continue Do
                    End If
                End If

                If Format_Filter_Active = True Then
                    'lets see if this person_id is in our master list
                    Dim x As Integer = ViewSV("person_id", pos)
                    Dim found_match As Integer = 0

                    For i As Integer = 0 To Master_Table.Rows.Count - 1
                        ' Matches person_id against column 3 of Master_Table; found_match uses -1
                        ' for found.
                        If x = Master_Table.Rows(i).Item(3) Then
                            found_match = -1
                            Exit For
                        End If
                    Next

                    ' Returning leaves EOF False with pos on the accepted row, which the detail
                    ' section then reads.
                    If found_match <> 0 Then
                        'yes we found it 
                        Exit Sub
                    Else
                        'no we did not let's read in the next row
                    End If

                Else
                    'we don't filter by student so all rows are shown
                    Exit Sub
                End If
            End If
        Loop
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        If pos <> -1 Then
            Title_a.Text = ""
            Id.Text = ""
            borrowed.Text = ""
            returned.Text = ""
            borrowed_by.Text = ""
            period.Text = ""
            Title_a.Text = ViewSV("title", pos)
            Dim x As Integer = ViewSV("asset_id", pos)
            Id.Text = x
            borrowed_by.Text = ViewSV("name", pos) & " " & ViewSV("surname", pos)
            Dim s1 As String = Date_Short_Time(ViewSV("Loan_date", pos))
            Dim s2 As String = Date_Short_Time(ViewSV("Loan_return", pos))
            borrowed.Text = s1
            returned.Text = s2

            ' Counts days inclusively, so a loan on the 3rd returned on the 5th shows 3. A missing
            ' date leaves period blank.
            If Len(s1) > 0 And Len(s2) > 0 Then
                period.Text = DateDiff("d", s1, s2) + 1
            End If
        End If

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
