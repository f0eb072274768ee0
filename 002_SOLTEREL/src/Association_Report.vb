' Builds a roster report with one detail section per person who has rows in either of two
' association subreports. ReportStart creates both subreports, stores the shared association
' filter in PassB and opens the main people query. Each Detail1 format walks forward through those
' rows, skipping unwanted ones, and the shared pos cursor is also read by FetchData to end the
' report. ReportEnd disposes both subreports once the run finishes.
Imports GrapeCity.ActiveReports

Public Class Association_Report

    Dim position As Integer
    Dim current_id As Integer
    ''' <summary>
    ''' Row cursor into the main query, starting at -1 so the first increment lands on row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim ReportSubReport1 As Association_Report_Sub1 = Nothing
    Dim ReportSubReport2 As Association_Report_Sub2 = Nothing

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Advances pos until it reaches a new person who passes the filters and has data in at
        ' least one subreport, or until the rows run out.
        Do
            pos = pos + 1
            ' With MaxRowSV = 4, pos reaches 5 here, so the detail prints blank and FetchData then
            ' ends the report.
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If
            Dim this_id As Integer = ViewSV("person_id", pos)
            ' Only consecutive rows with the same person_id are merged, so this relies on the
            ' query's ordering.
            If current_id = this_id Then
            Else
                current_id = this_id
                Dim found As Integer = 0
                ' Flags use -1 for active; when any is on, the person must appear in column 3 of
                ' Master_Table or is skipped.
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    found = 0

                    For i As Integer = 0 To Master_Table.Rows.Count - 1
                        If this_id = Master_Table.Rows(i)(3) Then
                            found = -1
                            Exit For
                        End If
                    Next
                    If found = 0 Then GoTo trap_2
                End If

                Dim found_sub_report As Integer = 0

                ' PassC narrows the shared PassB filter to this person for both subreport queries.
                PassC = " AND [Person_id]=" & this_id

                '**************
                ' Sub report #1
                '**************
                OpenSV2("SELECT * FROM [qry_roster_association_get_people1] WHERE (" & PassB & ")" & PassC & ";")
                If MaxRowSV2 > -1 Then
                    found_sub_report = -1
                    SubReport1.Visible = True
                Else
                    SubReport1.Visible = False
                End If

                '**************
                ' Sub report #2
                '**************
                OpenSV3("SELECT * FROM [qry_roster_association_get_people2] WHERE (" & PassB & ")" & PassC & ";")
                If MaxRowSV3 > -1 Then
                    found_sub_report = -1
                    SubReport2.Visible = True
                Else
                    SubReport2.Visible = False
                End If
                ' If neither subreport has rows, the loop moves on without printing this person.
                If found_sub_report = -1 Then
                    Exit Do
                End If
            End If
trap_2:
        Loop
        ' The names come from the first row of the person's group.
        surname.Text = Roster_Surname(pos)
        Given.Text = Given_Name("QRY_1", pos, Dtset_S_V)

    End Sub

    Private Sub Duty_Order_By_Person_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Each subreport's document is disposed before the subreport itself.
        ReportSubReport1.Document.Dispose()
        ReportSubReport1.Dispose()
        ReportSubReport1 = Nothing

        ReportSubReport2.Document.Dispose()
        ReportSubReport2.Dispose()
        ReportSubReport2 = Nothing

    End Sub

    Private Sub Roster_build_Report_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_label, 0)
        Call Setup_Report_Data_Tables()

        ReportSubReport1 = New Association_Report_Sub1
        SubReport1.Report = ReportSubReport1

        ReportSubReport2 = New Association_Report_Sub2
        SubReport2.Report = ReportSubReport2

        Dim Item_string As String = Roster_Output_Project
        Dim Item_string3 As String
        PassB = Roster_Output_Association_Project
        ' A value of -1 selects ordering by sort_surname and name, otherwise by Surname and
        ' primary_name.
        If Roster_surnames = -1 Then
            Item_string3 = " ORDER BY [sort_surname], [name], [Position1]"
        Else
            Item_string3 = " ORDER BY [Surname], [primary_name], [Position1]"
        End If

        OpenSV("SELECT * FROM [qry_roster_report_association_people] WHERE " & Item_string & Item_string3 & ";")

    End Sub

    Private Sub Roster_build_Report_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Resetting pos to -1 lets a later run start again from the first row.
        If pos > MaxRowSV Then
            pos = -1
            eArgs.EOF = True
            Exit Sub
        End If
        eArgs.EOF = False

    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
