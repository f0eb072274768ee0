''' <summary>
''' Shows the teams found for one duty and, when a team is picked, fills a list of its people and a
''' notes box with the leader's details. Load fills the team list and sets a starting selection,
''' which raises SelectedIndexChanged; that handler runs the people and leader queries for the
''' chosen team. Both read shared query results through OpenSV/ViewSV and OpenSV2/ViewSV2.
''' </summary>
Public Class Dashboard_Roster_Teams

    Public Sub New()
        ' Scaling is set around InitializeComponent: one call before the controls are built and
        ' one after.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Dashboard_Roster_Teams_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        MyBase.Dispose()

    End Sub
    Private Sub Dashboard_Roster_Teams_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing line is skipped, so an empty team list leaves the form blank without an
        ' error.
        On Error Resume Next

        Display_Field_A.Text = PassA

        available_teams.Items.Clear()
        Call OpenSV("SELECT * FROM [qry_roster_load_team] WHERE [duty_id] = " & pass2 & ";")

        Dim g As Integer = -1
        Dim x As Integer
        For rowA = 0 To MaxRowSV
            x = ViewSV("team_id", rowA)
            ListBuild(available_teams, ViewSV("team", rowA), x)
            ' Remembers the row whose team_id equals pass2; rowA matches the list index because
            ' the list was cleared first.
            If x = pass2 Then
                g = rowA
            End If
        Next rowA

        ' Setting SelectedIndex raises SelectedIndexChanged, which loads that team's people and
        ' notes.
        If g > -1 Then
            available_teams.SelectedIndex = g
        Else
            available_teams.SelectedIndex = 0
        End If

    End Sub
    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click

        Me.Close()

    End Sub
    Private Sub available_teams_GotFocus(sender As Object, e As EventArgs) Handles available_teams.GotFocus

        ' Clearing the selection also raises SelectedIndexChanged, so the people list is refilled
        ' with no team selected.
        available_teams.SelectedIndex = (-1)

    End Sub
    Private Sub available_teams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles available_teams.SelectedIndexChanged
        Dim Process As String

        Try
            available_people.Items.Clear()
            Team_Notes.Text = ""

            Dim x As Integer = ListItemD(available_teams, -1) 'get the ID of the team for selected team listbox
            Dim names As String
            Call OpenSV("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & x & ";")
            For rowA = 0 To MaxRowSV
                names = Dash_Roster_Surname(rowA) & " " & DB_Common.Given_Name("QRY_1", rowA, Dtset_S_V)
                ' An add_family value of 1 marks the person as coming with family.
                If ViewSV("add_family", rowA) = 1 Then names = names & " + Family"
                ListBuild(available_people, names, ViewSV("roster_people_id", rowA))
            Next rowA

            Dim names2 As String = ""
            Dim names2a As String = ""
            Dim names3 As String = ""
            Dim info As String

            Call OpenSV2("SELECT * FROM [qry_roster_report_team_load] WHERE [team_id] = " & x & ";")
            For rowA = 0 To MaxRowSV2
                ' Only leader rows write the notes, and each one overwrites the last, so the final
                ' leader row is shown.
                If ViewSV2("team_leader", rowA) = -1 Then
                    names3 = ViewSV2("Name", rowA)
                    names2 = Dash_Roster_Surname3(rowA)
                    info = ViewSV2("info", rowA)
                    ' Chr(160) is a non-breaking space between given name and surname.
                    names2a = "Leader : " & names3 & Chr(160) & names2 & Carriage_R
                    Dim phoneno As String = ViewSV2("team_leader_phone", rowA)
                    If Len(phoneno) > 0 Then names2a = names2a & " Ph." & phoneno & Carriage_R
                    If Len(info) > 0 Then names2a = names2a & Carriage_R & "Team Notes:" & info
                    Team_Notes.Text = names2a
                End If
            Next rowA


            ' The notes box is enabled only when a leader row wrote text.
            If Len(Team_Notes.Text) > 0 Then
                Team_Notes.Enabled = True
            Else
                Team_Notes.Enabled = False
            End If

        Catch ex As System.Exception
            Process = ""
            Error_Control.err("Dashboard Roster Teams Change", ex, Process, 0)
        End Try

    End Sub

End Class
