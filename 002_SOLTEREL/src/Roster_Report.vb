Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The church roster (1101): the roster grid of Pre_Flight_Create_Roster (Access_Form_Roster_Grid) as it
''' stands, a date a row (the grid's row headers, as Roster_X_Personal_Report_Sub reads them) with each duty
''' (column header) and who is on it, printed landscape. The launcher sets Roster_Print_Active, so the viewer
''' keeps the printed roster in the print history. After the grid: the teams ticked in Team Setup with "Display Team Members
''' after the Grid", then Roster Setup's message with "Include Message", each in the alignment chosen there.
''' </summary>
Public Class Roster_Report
    Inherits People_List_Report

    Private ReadOnly Teams_Text As New TextBox With {.Name = "Teams_Text", .Top = 0.1!, .Width = 9.5!, .Height = 0.2!}
    Private ReadOnly Message_Text As New TextBox With {.Name = "Message_Text", .Top = 0.4!, .Width = 9.5!, .Height = 0.2!}

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
        Landscape = 1
        Details.Width = 9.5!
        ReportFooter1.Controls.AddRange(New ARControl() {Teams_Text, Message_Text})
    End Sub

    Protected Overrides Sub Open_Tables()
        Dim Grid As DataGridView = Access_Form_Roster_Grid.roster_Grid
        Stat_Rows = New List(Of String())
        ' Only the first 300 rows keep their people, as in the personal roster.
        For r As Integer = 0 To Math.Min(Grid.Rows.Count - 1, 299)
            Dim duties As New List(Of String)
            For c As Integer = 0 To Grid.Columns.Count - 1
                Dim cell As String = CStr(Grid.Rows(r).Cells(c).Value & "")
                If Len(Trim(cell)) > 0 Then duties.Add(Grid.Columns(c).HeaderText & ": " & cell)
            Next
            Stat_Rows.Add(New String() {CStr(Grid.Rows(r).HeaderCell.Value), "", "", String.Join(vbCrLf, duties)})
        Next
        Dim teams As New List(Of String)
        For i = 0 To If(Roster_Team_Display_Active(), Roster_Team_Report_Count(), -1)
            If Roster_Team_Report_Active(i) Then teams.Add(Team_Lines(i))
        Next
        Teams_Text.Text = String.Join(vbCrLf & vbCrLf, teams)
        Teams_Text.Alignment = Roster_Team_Alignment() - 1
        Teams_Text.Visible = teams.Count > 0
        Message_Text.Text = If(Roster_Comment_Active_Setup(), Roster_Comment_Text(), "")
        Message_Text.Alignment = Roster_Comment_Alignment() - 1
        Message_Text.Visible = Len(Message_Text.Text) > 0
    End Sub

    ''' <summary>Team Setup's team at pos: its name (after its event's with "Include Roster Event name"), its leader and phone, and its
    ''' members, as Team Setup's Members reads them (the outside leader first, a member who leads after).</summary>
    Private Function Team_Lines(pos As Integer) As String
        Dim command As New OleDb.OleDbCommand("SELECT t.[team], l.[Name], l.[surname], -1 AS [team_leader], t.[team_leader_phone] FROM [tbl_roster_team] AS t INNER JOIN [qry_roster_team_leader_setup] AS l ON t.[team_leader_out_of_group] = l.[person_id] WHERE t.[team_id]=? " &
                                              "UNION ALL SELECT [team], [Name], [surname], [team_leader], [team_leader_phone] FROM [qry_roster_team_report] WHERE [team_id]=?;", adoconnection)
        command.Parameters.AddWithValue("@team_id", Roster_Team_Report_Item_Data(pos))
        command.Parameters.AddWithValue("@team_id2", Roster_Team_Report_Item_Data(pos))
        Dim table As New DataTable, name As String = "", leader As String = "", members As New List(Of String)
        Call New OleDb.OleDbDataAdapter(command).Fill(table)
        For Each row As DataRow In table.Rows
            name = row("team") & ""
            If row("team_leader") = -1 Then
                leader = "  (Leader : " & row("Name") & Chr(160) & row("surname") & If(Len(row("team_leader_phone") & "") > 0, " Ph." & row("team_leader_phone"), "") & ")"
            Else
                members.Add(row("Name") & Chr(160) & row("surname"))
            End If
        Next
        If Roster_Team_Report_Event_Include() Then name = Roster_Team_Report_Event_Name(pos) & " \ " & name
        Return name & leader & vbCrLf & String.Join(", ", members)
    End Function
End Class
