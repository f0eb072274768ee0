''' <summary>
''' Fills a view of one roster team with a heading, a leader line and a member list. Load takes the
''' team id from pass1 and a label from PassA, and reads the team record and team report through
''' OpenSV/ViewSV.
''' </summary>
Public Class Pre_Flight_Roster_Team_Setup_Members
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        '\\ Close and unload
        Me.Close()
    End Sub

    Private Sub Pre_Flight_Roster_Team_Setup_Members_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '\\ Close and unload
        Me.Dispose()
    End Sub
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Roster_Team_Setup_Members_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Team_ID As Integer = pass1
        Dim Person_ID As Integer = 0
        Dim Name As String = ""
        Dim Surname As String = ""
        Dim Info As String = ""
        Dim Team As String = ""
        '\\ Team members...
        Dim Members As String = ""
        Dim Status As String = ""
        Dim Phone As String = ""

        OpenSV("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & Team_ID & ";")
        ' A leader from outside the group is held as a person id on the team record. If it is
        ' blank, Person_ID stays 0 and the lookup is skipped.
        If Len(ViewSV("team_leader_out_of_group", 0)) > 0 Then Person_ID = ViewSV("team_leader_out_of_group", 0)
        If Person_ID > 0 Then
            OpenSV("SELECT * FROM [qry_roster_team_leader_setup] WHERE [person_id] = " & Person_ID & ";")
            If MaxRowSV > -1 Then
                Name = ViewSV("name", 0)
                Surname = ViewSV("surname", 0)
            End If
            OpenSV("SELECT * FROM [qry_roster_team_report] WHERE [Team_id]=" & Team_ID & ";")
            If MaxRowSV > -1 Then
                '\\ Show them the parent!...
                Team = ViewSV("team", 0)
                Info = ViewSV("info", 0)
            End If
            ' Chr(160) is a non-breaking space, so the leader's name won't split across lines.
            Status = "Leader : " & Name & Chr(160) & Surname
            ' Phone comes from row 0 of the team report just opened, not from the leader lookup.
            Phone = ViewSV("team_leader_phone", 0)
            If Len(Phone) > 0 Then Status = Status & " (Ph." & Phone & ")"
        End If

        ' A row flagged team_leader = -1 overwrites Status, so an in-group leader replaces an
        ' out-of-group one. Team and Info keep the last row's values.
        OpenSV("SELECT * FROM [qry_roster_team_report] WHERE [Team_id]=" & Team_ID & ";")
        For R = 0 To MaxRowSV
            Name = ViewSV("name", R)
            Surname = ViewSV("surname", R)
            Team = ViewSV("team", R)
            Info = ViewSV("info", R)
            If ViewSV("team_leader", R) = -1 Then
                Status = "Leader : " & Name & Chr(160) & Surname
                Phone = ViewSV("team_leader_phone", R)
                If Len(Phone) > 0 Then Status = Status & " (Ph." & Phone & ")"
            Else
                Members = Name & " " & Surname
                Team_list.Items.Add(Members)
            End If
        Next

        ' Example: team "Blue" with PassA "Sat" gives "Blue (Sat)", followed by the leader line
        ' and then the info, separated by Carriage_R.
        Team_Leader.Text = Team & " (" & PassA & ")" & Carriage_R & Status & Carriage_R & Info

    End Sub
End Class
