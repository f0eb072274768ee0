''' <summary>
''' Edits one cell of the roster view: who is rostered on duty pass3 (PassA its name) on date
''' roster_date_id (PassB) of roster pass4. People of the duty are added through build_person,
''' the roster module's own add (its checks, teams and cloud line 13), and removed as the Rosters
''' form removes them (cloud line 15). reset_roster_grid comes back -1 when the cell changed.
''' </summary>
Public Class Roster_View_Edit
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_View_Edit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Roster_View_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Text = PassA & " - " & PassB
            roster_Duty_Id = pass3
            ComboBuild(Project, "", pass4)
            Project.SelectedIndex = 0
            OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & roster_Duty_Id & ";")
            For i As Integer = 0 To MaxRowSV
                ListBuild(available_people, Roster_Surname(i) & " " & Given_Name("QRY_1", i, Dtset_S_V), ViewSV("roster_people_id", i))
            Next
            update_build_list2(selected_people, selected_Teams)
        Catch ex As Exception
            err("Roster View Edit Load", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click, available_people.DoubleClick
        If available_people.SelectedIndex = -1 Then Exit Sub
        Dim id As Integer = ListItemD(available_people, -1)
        For i As Integer = 0 To selected_people.Items.Count - 1
            If ListItemD(selected_people, i) = id Then MsgBox("This person has already been selected", MsgBoxStyle.Information, Pc) : Exit Sub
        Next
        Roster_Name = ListDesc(available_people, -1)
        build_person(1, id, 0, roster_date_actual, selected_people, selected_Teams, Project)
        reset_roster_grid = -1
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        If selected_people.SelectedIndex = -1 Then Exit Sub
        Dim id As Integer = ListItemD(selected_people, -1)
        Dim comment As String = ""
        If id = 0 Then
            comment = ListDesc(selected_people, -1)
            OpenSE("SELECT * FROM [tbl_roster_comment] WHERE [date_id]=" & roster_date_id & " AND [duty_id] = " & roster_Duty_Id & ";")
            For i As Integer = 0 To MaxRowSE
                If ViewSE("comment", i) = comment Then DeleteRowSE(i) : Exit For
            Next
        Else
            OpenSE("SELECT * FROM [tbl_roster_build] WHERE [date_id] = " & roster_date_id & " AND [Roster_people_id]= " & id & ";")
            If MaxRowSE > -1 Then DeleteRowSE(0)
        End If
        SaveSE()
        If Cloud_Active = -1 Then Create_Cloud_Roster_Record_Update(If(id = 0, "14", "15") & "☺" & id & "☺" & roster_Duty_Id & "☺☺" & comment & "☺" & pass4 & "☺" & roster_date_id)
        update_build_list2(selected_people, selected_Teams)
        reset_roster_grid = -1
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Close()
    End Sub
End Class
