' An ActiveReports section report that prints one detail band for each team row whose Team_id
' appears in locked_Listbox, listing that team's members. ReportStart sets up the layout and data
' tables, attaches a new subreport and opens the team query. Each Detail1 Format moves the shared
' pos cursor past unlisted teams, then fills the module-level Report_ arrays from a member query
' matched against Master_Table. FetchData passes pos to Retrieve_Report_End on every fetch, and
' ReportEnd disposes the subreport.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Team_Members_With_Personal2

    ''' <summary>
    ''' Starts at -1 so the first increment in Detail1_Format reads row 0.
    ''' </summary>
    Private pos As Integer = -1
    ''' <summary>
    ''' Kept as a field so ReportEnd can dispose the same instance and its document.
    ''' </summary>
    Private groupSubReport As Team_Members_With_Personal_Sub2 = Nothing

    Private Sub Group_All_Details_with_Personal_Details1_PageEnd(sender As Object, e As EventArgs) Handles Me.PageEnd
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Report(Me, 1, 1, title, Logo, header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Detail1.KeepTogether = False

        Table_Switch(0) = -1
        Table_Switch(1) = -1
        Table_Switch(2) = -1
        Report_Setup.Setup_Report_Data_Tables()

        groupSubReport = New Team_Members_With_Personal_Sub2
        SubReport1.Report = groupSubReport

        DB_Family_View_Single.OpenSV("Qry_Visitation_Team_Load")

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Retrieve_Report_End(pos, eArgs)
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub


    Private Sub ReportHeader1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format


        Dim intResult, i, member_count As Integer
        Dim result_name As String

        ' Each pass empties the arrays with ReDim(-1), which gives zero-length arrays, so the
        ' first append below lands at index 0. Example: if rows 0 and 1 are unlisted and row 2 is
        ' listed, pos ends at 2.
        Do
            ReDim Report_Given_Name(-1)
            ReDim Report_person_id(-1)
            ReDim Report_Given_Position(-1)
            ReDim Report_surname_multiple(-1)
            Group_Active.Text = ""

            pos = pos + 1
            ' Past the last row, every control is hidden and the arrays stay empty.
            If pos > MaxRowSV Then
                Make_All_Objects_Invisible(Me)

                Exit Sub
            End If

            member_count = DB_Family_View_Single.ViewSV("Team_id", pos)

            intResult = 0

            For i = 0 To locked_Listbox.Items.Count - 1
                If member_count = ListItemD(locked_Listbox, i) Then
                    ' True stored in an Integer becomes -1, which is nonzero and ends the loop.
                    intResult = True
                    Exit For
                End If
            Next
        Loop Until intResult


        DB_Family_View_Single2.OpenSV2("SELECT * FROM " & "[" & "qry_visitation_team_members" & "] " & "WHERE [team_id] =" & member_count & " order by [Surname], [Name] ;")
        ' For each member, Master_Table is searched for a row whose column 3 equals person_id.
        ' Only the first match is used, and members with no match are skipped, so the arrays can
        ' be shorter than the member row count.
        For j = 0 To MaxRowSV2

            i = DB_Family_View_Single2.ViewSV2("person_id", j)
            For k = 0 To Master_Table.Rows.Count - 1
                If Master_Table.Rows(k).Item(3) = i Then

                    result_name = Master_Table.Rows(k).Item(1)
                    Check_Title(result_name, i)


                    ' All four arrays grow together so that one index refers to the same member in
                    ' each.
                    ReDim Preserve Report_Given_Name(UBound(Report_Given_Name) + 1)
                    ReDim Preserve Report_surname_multiple(UBound(Report_surname_multiple) + 1)
                    ReDim Preserve Report_person_id(UBound(Report_person_id) + 1)
                    ReDim Preserve Report_Given_Position(UBound(Report_Given_Position) + 1)
                    Report_Given_Name(Report_Given_Name.GetUpperBound(0)) = result_name & " " & Master_Table.Rows(k).Item(0)
                    Report_person_id(Report_Given_Name.GetUpperBound(0)) = i
                    Report_Given_Position(Report_Given_Position.GetUpperBound(0)) = DB_Family_View_Single2.ViewSV2("position1", j)
                    Report_surname_multiple(Report_surname_multiple.GetUpperBound(0)) = DB_Family_View_Single2.ViewSV2("surname_id", j)

                    Exit For
                End If

            Next
        Next

        Group_Active.Text = DB_Family_View_Single.ViewSV("Team", pos)

        If pass4 = 0 Then PageBreak1.Enabled = False
        ' No page break after the last selected team, so no blank page is added at the end.
        If Not More_Selected_Teams(pos + 1) Then PageBreak1.Enabled = False


    End Sub

    ''' <summary>
    ''' True when a team at or after fromPos has its id in locked_Listbox.
    ''' </summary>
    Private Function More_Selected_Teams(ByVal fromPos As Integer) As Boolean
        ' If fromPos is past MaxRowSV, the loop does not run and the result is False.
        For r As Integer = fromPos To MaxRowSV
            Dim teamId As Integer = DB_Family_View_Single.ViewSV("Team_id", r)
            For i As Integer = 0 To locked_Listbox.Items.Count - 1
                If teamId = ListItemD(locked_Listbox, i) Then Return True
            Next
        Next
        Return False
    End Function


    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub Group_All_Details_with_Personal_Details1_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

        ' The subreport's document is disposed before the subreport itself.
        groupSubReport.Document.Dispose()
        groupSubReport.Dispose()
        groupSubReport = Nothing

    End Sub
End Class
