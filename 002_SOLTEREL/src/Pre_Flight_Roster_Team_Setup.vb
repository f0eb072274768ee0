''' <summary>
''' Lets the user choose which team details appear on the Roster report, and records the result in
''' the shared flag Roster_Team_Active. On close, the choices are checked: showing team members
''' needs at least one duty ticked in team_output. Any chosen team option then sets the flag to -1,
''' and disposing the form sets it back to 0. The first Load registers the form in
''' Access_Form_Roster_Team_Setup. The Up and Down buttons reorder the duties. The members button
''' passes the selected duty to the members dialog through pass1 and PassA.
''' </summary>
Public Class Pre_Flight_Roster_Team_Setup
    Dim loaded As Integer

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Closing is blocked while team members are to be shown but no duty is ticked; the message
        ' box only informs, so its result is ignored.
        If Display_team_members.Checked Then
            If team_output.CheckedItems.Count = 0 Then
                Select Case MsgBox("Currently you are yet to choose which duties to display the team names for at the end of the Roster report", MsgBoxStyle.OkOnly + vbInformation, Pc)
                End Select
                Exit Sub
            End If
        End If
        ' Any one of these choices marks the team section active; if none applies,
        ' Roster_Team_Active keeps its previous value.
        If teams.Checked Then Roster_Team_Active = -1
        If Display_team_members.Checked Then
            If team_event.Checked Then Roster_Team_Active = -1
            If team_output.CheckedItems.Count > 0 Then Roster_Team_Active = -1
        End If
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Pre_Flight_Roster_Team_Setup_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Roster_Team_Active = 0
    End Sub

    Private Sub Pre_Flight_Roster_Team_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Public Sub Pre_Flight_Roster_Team_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' loaded becomes -1 only in Shown, so a later Load just centres the form and skips the
        ' setup below.
        If loaded = -1 Then
            Me.StartPosition = FormStartPosition.CenterScreen
            Exit Sub
        End If
        Access_Form_Roster_Team_Setup = Me

        ' Left is set to ten form widths, for example 4000 for a form 400 wide.
        Me.Left = (Me.Width * 10)
        LoadHelp(Me)
        Change_To_Arial_10_Font(team_output)
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Move_Up(team_output) = True Then
        End If
    End Sub

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Move_Down(team_output) = True Then
        End If
    End Sub

    Private Sub team_members_CheckedChanged(sender As Object, e As EventArgs) Handles Display_team_members.CheckedChanged
        If Display_team_members.Checked Then
            Panel2.Enabled = True
        Else
            Panel2.Enabled = False
        End If
    End Sub

    Public Sub Pre_Flight_Roster_Team_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub team_output_SelectedIndexChanged(sender As Object, e As EventArgs) Handles team_output.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so the members button is usable only while
        ' a duty is selected.
        If team_output.SelectedIndex > -1 Then
            btn_members.Enabled = True
        Else
            btn_members.Enabled = False
        End If
    End Sub

    Private Sub btn_members_Click(sender As Object, e As EventArgs) Handles btn_members.Click
        ' pass1 and PassA are shared values that the members dialog reads, so they must be set
        ' before ShowDialog.
        pass1 = ListItemD(team_output, -1)
        ' event_team_list is read at team_output's selected index, so the two lists must keep
        ' their items in the same order.
        PassA = ListDesc(event_team_list, team_output.SelectedIndex)
        Pre_Flight_Roster_Team_Setup_Members.ShowDialog()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
