' Builds one "Not Associate with" line per FetchData call from the ViewSV3 columns,
' Roster_Surname4 and Dtset_S_V3, for rows 0 to Startup_Shutdown.MaxRowSV3. The row index is kept
' between calls and set back to -1 when the rows run out.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class Association_Report_Sub2
    ' Basic report samples can be found at http://help.grapecity.com/activereports/Webframe.htm#SampleCodeLanding.html.
    ' Advanced topics may be found in the Programming Guide, and information
    '               on specific controls is available in the Control Reference.

    Private pos As Integer = -1
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
    ''' <summary>
    ''' The row limit is inclusive: EOF is set only once pos passes MaxRowSV3, so MaxRowSV3 = 0
    ''' still yields one row.
    ''' </summary>
    Private Sub Roster_Build_Report_Sub_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Duty_Allocation As String

        to_a.Text = ""         ' ""GIVEN fname \\ SURNAME     I_No_Member


        pos = pos + 1
        If pos > Startup_Shutdown.MaxRowSV3 Then
            eArgs.EOF = True
            ' Without this reset, the next run would start past the last row and end at once.
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False

        End If

        Dim Associate As String

        ' This index must match the rows read by Roster_Surname4 and Given_Name below.
        Duty_Allocation = DB_Family_View_Single3.ViewSV3("tbl_roster_project.roster_project", pos) & " \\ " & DB_Family_View_Single3.ViewSV3("tbl_roster_duty.duty", pos) & " \\ Not Associate with "
        Associate = Roster_Module_Add_Records.Roster_Surname4(pos)

        Dim fname As String
        fname = Given_Name("QRY_1", pos, Dtset_S_V3)

        ' With the flag at -1, the paired project goes before the paired duty. Any other value
        ' puts the duty right after "Not Associate with".
        If Startup_Shutdown.Include_Event_Roster_Report = -1 Then
            Duty_Allocation = Duty_Allocation & DB_Family_View_Single3.ViewSV3("tbl_roster_project_1.roster_project", pos) & " \\ " & DB_Family_View_Single3.ViewSV3("tbl_roster_duty_1.duty", pos) & " \\ " & fname & " " & Associate
        Else
            Duty_Allocation = Duty_Allocation & DB_Family_View_Single3.ViewSV3("tbl_roster_duty_1.duty", pos) & " \\ " & fname & " " & Associate
        End If

        to_a.Text = Duty_Allocation

       
    End Sub

    ''' <summary>
    ''' Empty: pos starts at -1 from its declaration and from the EOF reset.
    ''' </summary>
    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

    End Sub


End Class
