''' <summary>
''' Who is rostered on one date: PassB is the date as the date lists show it and pass3 the roster
''' project. Each duty of the project gets a row for each of its comments, people (as the Dashboard's
''' duty view names them) and teams for that date, the duty named on the first. pass1 says who opened it (0 Dashboard,
''' 1 Rosters); both get the same view.
''' </summary>
Public Class Dashboard_Roster_Day
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Dashboard_Roster_Day_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Dashboard_Roster_Day_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Display_Field_A.Text = "Roster for " & PassB
            Dim date_id As Integer = 0
            OpenSV("SELECT * FROM [qry_roster_date_load] WHERE [roster_project_id]=" & pass3 & ";")
            For x As Integer = 0 To MaxRowSV
                If Date_Short_Time(ViewSV("Date1", x)) = PassB Then date_id = ViewSV("date_id", x)
            Next
            Dim duties As New List(Of KeyValuePair(Of Integer, String))
            OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & pass3 & ";")
            For x As Integer = 0 To MaxRowSV
                duties.Add(New KeyValuePair(Of Integer, String)(ViewSV("duty_id", x), Roster_Module.Duty_Fix(ViewSV("duty", x))))
            Next
            For Each duty In duties
                Dim names As New List(Of String)
                Dim teams As New List(Of Integer)
                OpenSV("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & date_id & " AND [duty_id] = " & duty.Key & ";")
                For x As Integer = 0 To MaxRowSV
                    names.Add(ViewSV("comment", x))
                Next
                OpenSV("SELECT * FROM [qry_roster_load_build] WHERE [date_id]=" & date_id & " AND [duty_id] = " & duty.Key & ";")
                For x As Integer = 0 To MaxRowSV
                    Dim roster_name As String = Dash_Roster_Surname(x) & " " & Given_Name("QRY_1", x, Dtset_S_V)
                    If ViewSV("add_family", x) = 1 Then roster_name = roster_name & " + Family"
                    names.Add(roster_name)
                    For y As Integer = 1 To 5
                        Dim t As Integer = ViewSV("team_memory" & y, x)
                        If t > 0 AndAlso Not teams.Contains(t) Then teams.Add(t)
                    Next
                Next
                If teams.Count > 0 Then
                    OpenSV("SELECT * FROM [qry_roster_load_team] WHERE [Team_id] IN (" & String.Join(",", teams) & ");")
                    For x As Integer = 0 To MaxRowSV
                        names.Add(ViewSV("team", x))
                    Next
                End If
                If names.Count = 0 Then names.Add("") ' a duty with no one on it keeps its row
                For i As Integer = 0 To names.Count - 1 ' a row each: under Mono a row stays one line high
                    Day_Grid.Rows.Add(If(i = 0, duty.Value, ""), names(i))
                Next
            Next
        Catch ex As Exception
            err("Dashboard Roster Day Load", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub
End Class
