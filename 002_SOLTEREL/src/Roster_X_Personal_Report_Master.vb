' Drives a roster report that makes one detail pass per row of the shared Master_Table and gives
' each printed person or family a fresh Roster_X_Personal_Report_Sub in SubReport1. ReportStart
' swaps two display flags when needed and lays out the page through Startup_Roster. FetchData and
' Detail1_Format share the pos cursor: FetchData keeps the report running while pos has not passed
' the last row, and Detail1_Format advances pos and stores the row's ids and name in shared
' globals before building the subreport. ReportEnd undoes the flag swap and disposes the last
' subreport.
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Roster_X_Personal_Report_Master

    ''' <summary>
    ''' Row cursor into Master_Table; it starts at -1 so the first increment in Detail1_Format reads
    ''' row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Roster_Sub_Report As Roster_X_Personal_Report_Sub = Nothing
    ''' <summary>
    ''' Zero until the first detail pass sets it to -1; from then on each pass disposes the previous
    ''' subreport before creating a new one.
    ''' </summary>
    Dim Second_time_in As Integer
    ''' <summary>
    ''' Family id of the last printed row, used to print each family once when the format is 0.
    ''' </summary>
    Dim family_id_memory As Integer

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
50:
        ' GoTo 50 jumps back here to skip rows. Past the last row the section is hidden instead:
        ' with 3 rows, FetchData still allows a pass when pos is 2, which moves pos to 3 and
        ' prints nothing.
        pos = pos + 1
        If pos > Master_Table.Rows.Count - 1 Then
            Make_All_Objects_Invisible(Me)
            Exit Sub
        End If
        Personal_Roster_Id = Master_Table.Rows(pos).Item(3)

        Family_Roster_Id = Master_Table.Rows(pos).Item(2)         'should be the same for all
        If Roster_Personal_Individual_Format = 0 Then
            ' Only rows next to each other with the same family id are skipped, so a family whose
            ' rows are not adjacent prints again.
            If family_id_memory = Family_Roster_Id Then
                GoTo 50
            End If
            family_id_memory = Family_Roster_Id
        End If

        Roster_Personal_Name = Master_Table.Rows(pos).Item(0) & " " & Master_Table.Rows(pos).Item(1)
        If newpage_needed = 0 Then
            Me.Detail1.NewPage = NewPage.After
        End If

        ' Errors from disposing are swallowed, so a new subreport is still attached below.
        Try
            If Second_time_in = -1 Then
                Roster_Sub_Report.Document.Dispose()
                Roster_Sub_Report.Dispose()
                Roster_Sub_Report = Nothing
            Else
                Second_time_in = -1
                Me.Detail1.NewPage = NewPage.After
            End If
        Catch ex As Exception
        End Try

        Roster_Sub_Report = New Roster_X_Personal_Report_Sub
        Me.SubReport1.Report = Roster_Sub_Report

    End Sub


    Private Sub Roster_Personal_Report_Master_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' This runs before Detail1_Format advances pos, so it tests the cursor left by the
        ' previous pass.
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub PageHeader1_BeforePrint(sender As Object, e As EventArgs) Handles PageHeader1.BeforePrint
        Call Setup_Report_Header(Me.Title, Me.Logo, Me.Header_line)
    End Sub

    Private Sub Roster_X_Personal_Report_Master_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart
        ' Every page start sets -1, so Detail1_Format forces a page break after the detail only
        ' when newpage_needed is 0 at that moment.
        newpage_needed = -1
    End Sub

    Private Sub Roster_X_Personal_Report_Master_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        Dim temp As Integer
        ' ReportStart makes the same swap, so the two flags hold their original values again after
        ' the run.
        If Roster_Design_Duty_Top = -1 Then
            temp = Roster_Personal_Show_All_Duties
            Roster_Personal_Show_All_Duties = Roster_Personal_Show_All_Events
            Roster_Personal_Show_All_Events = temp
        End If
        If Roster_Sub_Report IsNot Nothing Then
            Roster_Sub_Report.Document.Dispose()
            Roster_Sub_Report.Dispose()
            Roster_Sub_Report = Nothing
        End If
    End Sub

    Private Sub Roster_X_Personal_Report_Master_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim temp As Integer
        If Roster_Design_Duty_Top = -1 Then
            temp = Roster_Personal_Show_All_Duties
            Roster_Personal_Show_All_Duties = Roster_Personal_Show_All_Events
            Roster_Personal_Show_All_Events = temp
        End If
        Roster_first_time_in = 0
        Startup_Roster()
    End Sub

    Public Sub Startup_Roster()
        Dim A_Size, room_needed_under As Integer

        Try
            A_Size = Roster_Page_Size
            ' Sizes 2 and 3 also set Roster_Report_A3. Any other size leaves room_needed_under at
            ' 0 and PrintWidth unchanged.
            Select Case A_Size
                Case 0
                    room_needed_under = 1
                Case 1
                    room_needed_under = 0
                Case 2
                    Roster_Report_A3 = 1
                    room_needed_under = 1
                Case 3
                    Roster_Report_A3 = 1
                    room_needed_under = 0
                Case Else

            End Select
            Setup_Roster_Personal_Report(Me, room_needed_under, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, PageHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
            Select Case A_Size
                Case 0
                    Me.PrintWidth = CentimetersToInches(28.5)
                Case 1
                    Me.PrintWidth = CentimetersToInches(19.8)
                Case 2
                    Me.PrintWidth = CentimetersToInches(40.8)
                Case 3
                    Me.PrintWidth = CentimetersToInches(28.5)
                Case Else
            End Select
            ' The lines, footer and subreport all take this width in inches. For example, size 1
            ' gives 19.8 cm, about 7.8 in. The logo sits flush right with a 0.03 inch gap, and the
            ' title fills the width left of it.
            Personal_Roster_PrintWidth = Me.PrintWidth
            Me.thick_line.X2 = Me.PrintWidth
            Me.thin_line.X2 = Me.PrintWidth
            Me.Logo.Left = (Me.PrintWidth - Me.Logo.Width) - 0.03
            Me.Title.Width = (Me.PrintWidth - Me.Logo.Width) - 0.03
            Me.Footer_vision.Width = Me.PrintWidth
            Roster_Duty_Total = Roster_Duty_Count()
            Me.SubReport1.Left = 0
            Me.SubReport1.Width = Personal_Roster_PrintWidth
            Me.SubReport1.Height = 0.03
            Me.Detail1.Height = 0
            ' The footer height is the vision text height plus a 0.08 inch margin; with no text
            ' only the margin remains.
            If Len(Me.Footer_vision.Text) > 0 Then
                Me.PageFooter1.Height = Roster_Vision_Find_Height() + 0.08
            Else
                Me.PageFooter1.Height = 0.08
            End If

        Catch ex As Exception
            ' Any failure is reported through err, and the layout steps after the failing line are
            ' skipped.
            Call err("Church Personal Roster Startup Roster", ex, "", 0)
        End Try
    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format

    End Sub

End Class
