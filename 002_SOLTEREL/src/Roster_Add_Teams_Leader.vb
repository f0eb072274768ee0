''' <summary>
''' The leader of the team chosen on the owning Roster_Add_Teams: one of its members
''' (tbl_roster_team.team_leader, their roster people id) or someone outside the team
''' (team_leader_out_of_group, a person id, chosen with Registry_Family_Add), the leader's phone
''' and notes for the team (info). PassA comes back as the cloud line for the change (35), or
''' empty when nothing was saved.
''' </summary>
Public Class Roster_Add_Teams_Leader
    Dim team_id As Integer
    Dim outside_person As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Add_Teams_Leader_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Roster_Add_Teams_Leader_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PassA = ""
        Dim teams As Roster_Add_Teams = CType(Owner, Roster_Add_Teams)
        team_id = ListItemD(teams.team_list)
        Text = "Leader of " & ListDesc(teams.team_list, -1)
        ListBuild(Leader, "(no leader from the team)", 0)
        For i As Integer = 0 To teams.teams_attached.Items.Count - 1
            ListBuild(Leader, teams.teams_attached.Items(i).ToString, ListItemD(teams.teams_attached, i))
        Next
        Leader.SelectedIndex = 0
        OpenSV("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & team_id & ";")
        If MaxRowSV = -1 Then Exit Sub
        For i As Integer = 1 To Leader.Items.Count - 1
            If ListItemD(Leader, i) = Val(ViewSV("team_leader", 0) & "") Then Leader.SelectedIndex = i
        Next
        outside_person = Val(ViewSV("team_leader_out_of_group", 0) & "")
        Leader_Phone.Text = ViewSV("team_leader_phone", 0) & ""
        Team_Info.Text = ViewSV("info", 0) & ""
        If outside_person > 0 Then
            OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [Person_ID]=" & outside_person & ";")
            If MaxRowSV > -1 Then Outside_Name.Text = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
        End If
    End Sub

    Private Sub btn_Outside_Click(sender As Object, e As EventArgs) Handles btn_Outside.Click
        pass4 = outside_person
        pass5 = 0
        Registry_Family_Add.ShowDialog()
        If pass3 = -1 Then Exit Sub
        outside_person = pass1
        OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [Person_ID]=" & outside_person & ";")
        Outside_Name.Text = If(MaxRowSV > -1, ViewSV("Name", 0) & " " & ViewSV("Surname", 0), "")
        Leader.SelectedIndex = 0
    End Sub

    Private Sub btn_Clear_Outside_Click(sender As Object, e As EventArgs) Handles btn_Clear_Outside.Click
        outside_person = 0
        Outside_Name.Text = ""
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Dim member As Integer = ListItemD(Leader, -1)
        OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & team_id & ";")
        If MaxRowSE = -1 Then Close() : Exit Sub
        EditSE("team_leader", 0, member)
        EditSE("team_leader_out_of_group", 0, If(member > 0, 0, outside_person))
        EditSE("team_leader_phone", 0, Trim(Leader_Phone.Text))
        EditSE("info", 0, Team_Info.Text)
        SaveSE()
        PassA = "35☺" & team_id & "☺" & member & "☺" & If(member > 0, 0, outside_person) & "☺" & Trim(Leader_Phone.Text) & "☺" & Team_Info.Text.Replace(vbCrLf, " ")
        Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Close()
    End Sub
End Class
