' Fills a report's detail rows one per FetchData call, moving a shared row index through rows 0 to
' Startup_Shutdown.MaxRowSV2 and writing a backslash-separated project, duty, given name and
' surname line into to_a. The index goes back to -1 at the end, so a later run starts from the
' first row again.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class Association_Report_Sub1
    ' Basic report samples can be found at http://help.grapecity.com/activereports/Webframe.htm#SampleCodeLanding.html.
    ' Advanced topics may be found in the Programming Guide, and information
    '               on specific controls is available in the Control Reference.

    Private pos As Integer = -1

    ''' <summary>
    ''' Left empty: all row text is set in FetchData.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' Each call advances pos and builds one row. With MaxRowSV2 = 2, the calls at pos 0, 1 and 2
    ''' give rows, and the fourth call, at pos 3, sets EOF.
    ''' </summary>
    Private Sub Roster_Build_Report_Sub_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Duty_Allocation As String

        ' Cleared before the bounds check, so the ending call leaves it blank.
        to_a.Text = ""         ' ""GIVEN fname \\ SURNAME     I_No_Member


        pos = pos + 1
        If pos > Startup_Shutdown.MaxRowSV2 Then
            eArgs.EOF = True
            ' Reset so that running the report again begins at row 0.
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False

        End If

        Dim Associate As String

        ' ViewSV2, Roster_Surname3 and Given_Name all share one pos, so their rows must line up.
        Duty_Allocation = DB_Family_View_Single2.ViewSV2("tbl_roster_project.roster_project", pos) & " \\ " & DB_Family_View_Single2.ViewSV2("tbl_roster_duty.duty", pos) & " \\ To Associate with "
        Associate = Roster_Module_Add_Records.Roster_Surname3(pos)

        Dim fname As String
        fname = Given_Name("QRY_1", pos, Dtset_S_V2)

        ' When the flag is -1, the output is "P \\ D \\ To Associate with P1 \\ D1 \\ given
        ' surname"; otherwise P1 is left out.
        If Startup_Shutdown.Include_Event_Roster_Report = -1 Then
            Duty_Allocation = Duty_Allocation & DB_Family_View_Single2.ViewSV2("tbl_roster_project_1.roster_project", pos) & " \\ " & DB_Family_View_Single2.ViewSV2("tbl_roster_duty_1.duty", pos) & " \\ " & fname & " " & Associate
        Else
            Duty_Allocation = Duty_Allocation & DB_Family_View_Single2.ViewSV2("tbl_roster_duty_1.duty", pos) & " \\ " & fname & " " & Associate
        End If

        to_a.Text = Duty_Allocation


    End Sub

    Private Sub Association_Report_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    End Sub
End Class
