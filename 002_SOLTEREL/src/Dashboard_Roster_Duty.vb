' Lists the people and teams attached to one roster duty in two list boxes, with a button that
' closes the form. On load, two queries filtered by pass1 fill the lists through ListBuild, each
' item getting a display text and an id, and any list left empty is disabled. Giving focus to one
' list clears the other's selection, so at most one item across both is selected.
Imports System.ComponentModel

Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlConnection
Imports System.IO.StringReader
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Color
Imports System.Security.Cryptography
Public Class Dashboard_Roster_Duty

    ''' <summary>
    ''' Closing raises FormClosing, which disposes the form.
    ''' </summary>
    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    Private Sub Dashboard_Roster_Duty_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    ''' <summary>
    ''' pass1 is placed directly into both WHERE clauses, so it must hold the duty id before the
    ''' form loads.
    ''' </summary>
    Private Sub Dashboard_Roster_Duty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim fullname, err_msg As String
        Try

            Display_Field_A.Text = PassA
            available_people.Items.Clear()
            Call OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & pass1 & ";")

            ' The loop runs from 0 to MaxRowSV inclusive.
            For iC = 0 To MaxRowSV

                fullname = Dash_Roster_Surname(iC) & " " & Given_Name("QRY_1", iC, Dtset_S_V)
                ' An add_family value of 1 turns "Surname Given" into "Surname Given + Family".
                If ViewSV("add_family", iC) = 1 Then fullname = fullname & " + Family"
                ListBuild(available_people, fullname, ViewSV("roster_people_id", iC))

            Next
            ''load teams

            available_teams.Items.Clear()
            Call OpenSV("SELECT * FROM [qry_roster_load_team] WHERE [duty_id] = " & pass1 & ";")

            For iC = 0 To MaxRowSV

                ListBuild(available_teams, ViewSV("team", iC), ViewSV("team_id", iC))

            Next

            If available_people.Items.Count = 0 Then available_people.Enabled = False
            ' An empty teams list is also greyed out and its label disabled, while an empty people
            ' list is only disabled.
            If available_teams.Items.Count = 0 Then

                available_teams.BackColor = LightGray
                available_teams.Enabled = False
                Label6.Enabled = False

            End If

        Catch ex As Exception

            ' err_msg is left blank, so err gets no extra text.
            err_msg = ""
            Call err("Dashboard Roster Duty Load", ex, err_msg, 0)

        End Try

    End Sub

    Public Sub New()

        ' Auto scaling is set before InitializeComponent and rescaling after it, so this order
        ' must be kept.
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub available_people_GotFocus(sender As Object, e As EventArgs) Handles available_people.GotFocus

        available_teams.SelectedIndex = -1

    End Sub

    Private Sub available_people_SelectedIndexChanged(sender As Object, e As EventArgs) Handles available_people.SelectedIndexChanged


    End Sub
    Private Sub available_teams_GotFocus(sender As Object, e As EventArgs) Handles available_teams.GotFocus

        available_people.SelectedIndex = -1

    End Sub
    Private Sub available_teams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles available_teams.SelectedIndexChanged


    End Sub
End Class
