' Lays out a pickup report that prints one detail line per row of Master_Table that passes the
' classroom tagging filter. An optional portrait subreport and a details subreport are attached to
' it. ReportStart creates the subreports, sets up the layout and contact queries, marks
' Table_Switch entries from the pass options and then builds the data. FetchData moves pos to the
' next row that passes the filter. Detail1_Format reads that row and passes pos on to the
' subreports. ReportEnd disposes of the subreports.
Imports GrapeCity.ActiveReports

Public Class Pickup_Detail_Report
    ''' <summary>
    ''' Index into Master_Table of the current row; it is -1 before the first fetch and after the
    ''' last one.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Portrait_SubReport As Pickup_1_Portrait = Nothing
    Dim Details_SubReport As Pickup_1_Details = Nothing

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        'dispose of the report objects to free resources

        On Error GoTo end_final

        ' The portrait subreport exists only when pass19 = -1, so it is disposed under the same
        ' test; On Error skips any remaining disposal if a step fails.
        If pass19 = -1 Then
            Portrait_SubReport.Document.Dispose()
            Portrait_SubReport.Dispose()
            Portrait_SubReport = Nothing
        End If

        ' The details subreport is always created in ReportStart, so it is disposed without a
        ' test.
        Details_SubReport.Document.Dispose()
        Details_SubReport.Dispose()
        Details_SubReport = Nothing

end_final:
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'create new instances of the sub reports
        'bind report to subreport objects


        If pass19 = -1 Then

            Portrait_SubReport = New Pickup_1_Portrait
            SubReport_Portrait.Report = Portrait_SubReport
            Me.SubReport_Portrait.Visible = True
        End If

        Details_SubReport = New Pickup_1_Details
        Me.SubReport_Detail.Report = Details_SubReport

        Report_Setup.Setup_Report(Me,
                0, 0,
                Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)


        Report_Setup.Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = 0 Then

            Report_Name.Text = "Pickup Report - '" & Sign_Class_Name & "'"

        End If

        ' These contact queries are opened before the data tables are set up.
        If pass3 = -1 Or pass4 = -1 Then          'find contacts data
            OpenSV3("Qry_Sign_Contact_Parent_OnLine")
            OpenSV4("Qry_Sign_SMS_Email_Load")              'Find all the contacts e-mail and SMS_numbers
            OpenSV6("Qry_Sign_Contact_Parent_OffLine")
        End If

        ' Table_Switch entries are only ever set to -1 here, so options that share an entry can
        ' overlap in any order.
        If pass25 = -1 Then
            Table_Switch(2) = -1
            Table_Switch(8) = -1
        End If

        If pass10 = -1 Or pass11 = -1 Or pass26 = -1 Or pass18 = -1 Then
            Table_Switch(8) = -1
            Table_Switch(15) = -1
        End If


        If pass13 = -1 Then

            Table_Switch(8) = -1
            Table_Switch(3) = -1
            Table_Switch(4) = -1

        End If


        If pass14 = -1 Or pass18 = -1 Then

            Table_Switch(3) = -1
            Table_Switch(8) = -1

        End If


        If pass15 = -1 Then

            Table_Switch(9) = -1
            Table_Switch(10) = -1
            Table_Switch(11) = -1
            Table_Switch(12) = -1
            Table_Switch(13) = -1
            Table_Switch(14) = -1

        End If

        ' Runs after every Table_Switch entry is set, so it sees the combined options.
        Call Setup_Class_Report_Data_Tables()                      'setup the data

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData                      'NEED THIS SUB

    Label1:
        ' Loops back to Label1 until a row passes the filter or the rows run out; with 3 rows and
        ' row 1 filtered out, the fetches give rows 0 and 2, then pos = 3 ends the data.
        pos = pos + 1

        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
            ' Resetting pos lets a later run start again at row 0.
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
        End If
        ' Rows whose adult_Id gives 0 from the filter are skipped.
        If Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("adult_Id")))) = 0 Then
            GoTo Label1
        End If

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

        Report_Setup.Report_Page_Number(Page_Number, Me)

    End Sub


    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint                ' NEED THIS SUB

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

        Dim str1 As String
        Dim Contact_str As String = ""
        Dim Title_Str As String = ""

        Class_Student.Text = ""

        ' With no current row, the line stays blank.
        If pos <> -1 Then

            progress_bar += 1


            If pass3 = -1 Or pass4 = -1 Or pass14 = -1 Then    'Find parents details
                Contact_str = Pickup_Details_Report_Contact_Details(pos)

            End If

            If pass25 = -1 Then                                                         'find Student's title

                Find_Pickup_Report_Title(pos, Title_Str)

            End If

            ' With Surname "Smith", Name "John" and no title, the line reads "Smith John".
            str1 = Master_Table.Rows(pos).Item("Surname") & " " & Title_Str & Master_Table.Rows(pos).Item("Name")               'FIND the line 1 detail

            Class_Student.Text = str1 & Contact_str

            ' The subreports read the current row from this value.
            Class_Room_Report_Position = pos                   'used in subreports

            ' The details subreport is shown only when one of these options is set.
            If pass25 = -1 Or pass10 = -1 Or pass11 = -1 Or pass13 = -1 Or pass15 = -1 Or pass26 = -1 Or pass18 = -1 Then
                Me.SubReport_Detail.Visible = True
            Else
                Me.SubReport_Detail.Visible = False
            End If


        End If

    End Sub

End Class
