''' <summary>
''' Copies people and teams of one duty into another duty of the roster project. In: pass1 the
''' index of the project and pass2 that of the duty in the roster's lists (both built from the same
''' queries here). A person already in the target duty is kept; with Copy_Info ticked their
''' absences and settings from the source duty replace those in the target. A team is copied as a
''' new team of the target duty holding the same people. The cloud gets the copy as the roster
''' update lines 43 (person) and 44 (team) that the cloud program applies the same way. pass1 comes
''' back -1 when anything was copied.
''' </summary>
Public Class Roster_Copy_Duties
    Dim start_project As Integer
    Dim start_duty As Integer
    Dim copied As Boolean
    ReadOnly Setting_Columns() As String = {"absent_1st", "absent_2nd", "absent_3rd", "absent_4th", "absent_5th", "absent_day", "people_priority_frequency", "Display",
        "people_max", "every_week", "every_day", "every_monday", "every_tuesday", "every_wednesday", "every_thursday", "every_Friday", "every_Saturday", "every_Sunday", "every_start", "add_family"}

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Copy_Duties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        pass1 = If(copied, -1, 0)
        Me.Dispose()
    End Sub

    Private Sub Roster_Copy_Duties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        start_project = pass1
        start_duty = pass2
        OpenSV("Qry_roster_load_project")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("roster_project", i), ViewSV("roster_project_id", i))
        Next
        If start_project > -1 And start_project < Project.Items.Count Then Project.SelectedIndex = start_project
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        From_Duty.Items.Clear()
        To_Duty.Items.Clear()
        OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & ComboItemD(Project, -1) & ";")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(From_Duty, Duty_Fix(ViewSV("duty", i)), ViewSV("duty_id", i))
            ComboBuild(To_Duty, Duty_Fix(ViewSV("duty", i)), ViewSV("duty_id", i))
        Next
        If start_duty > -1 And start_duty < From_Duty.Items.Count Then From_Duty.SelectedIndex = start_duty : start_duty = -1
    End Sub

    Private Sub From_Duty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles From_Duty.SelectedIndexChanged
        People.Items.Clear()
        Teams.Items.Clear()
        If From_Duty.SelectedIndex = -1 Then Exit Sub
        OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & ComboItemD(From_Duty, -1) & ";")
        For i As Integer = 0 To MaxRowSV
            ListBuild2(People, Dash_Roster_Surname(i) & " " & Given_Name("QRY_1", i, Dtset_S_V), ViewSV("person_id", i), ViewSV("roster_people_id", i))
        Next
        OpenSV("SELECT * FROM [qry_roster_load_team] WHERE [duty_id] = " & ComboItemD(From_Duty, -1) & ";")
        For i As Integer = 0 To MaxRowSV
            ListBuild(Teams, ViewSV("team", i), ViewSV("team_id", i))
        Next
    End Sub

    ''' <summary>Puts the person in the target duty (a new tbl_roster_people row, id from get_unique_id 26,
    ''' unless they are there) and, with info, copies their settings and absences; returns their row id there.</summary>
    Private Function Copy_Person(person_id As Integer, from_duty As Integer, to_duty As Integer, info As Boolean) As Integer
        Dim target_id As Integer
        OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & to_duty & " AND [person_id]= " & person_id & ";")
        If MaxRowSE > -1 Then
            target_id = ViewSE("roster_people_id", 0)
        ElseIf get_unique_id(target_id, 26) = -1 Then
            AddRowSE()
            RowDataSE("roster_people_id", target_id)
            RowDataSE("person_id", person_id)
            RowDataSE("position1", 999)
            RowDataSE("duty_id", to_duty)
            UpdateRowSE()
            SaveSE()
        Else
            Return 0
        End If
        If info Then
            OpenSV("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & from_duty & " AND [person_id]= " & person_id & ";")
            If MaxRowSV > -1 Then
                Dim source_id As Integer = ViewSV("roster_people_id", 0)
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id] = " & target_id & ";")
                For Each c As String In Setting_Columns
                    EditSE(c, 0, ViewSV(c, 0))
                Next
                SaveSE()
                OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & source_id & ";")
                OpenSE("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & target_id & ";")
                DeleteAllRowsSE()
                For i As Integer = 0 To MaxRowSV
                    AddRowSE()
                    RowDataSE("roster_people_id", target_id)
                    RowDataSE("absent_from", ViewSV("absent_from", i))
                    RowDataSE("absent_to", ViewSV("absent_to", i))
                    UpdateRowSE()
                Next
                SaveSE()
            End If
        End If
        Return target_id
    End Function

    Private Sub btn_Copy_Click(sender As Object, e As EventArgs) Handles btn_Copy.Click
        If From_Duty.SelectedIndex = -1 Or To_Duty.SelectedIndex = -1 Then MsgBox("Please choose the duty to copy from and the duty to copy to", vbInformation, Pc) : Exit Sub
        Dim source_duty As Integer = ComboItemD(From_Duty, -1), target_duty As Integer = ComboItemD(To_Duty, -1)
        If source_duty = target_duty Then MsgBox("Please choose another duty to copy to", vbInformation, Pc) : Exit Sub
        Try
            CursorBusy()
            For Each i As Integer In People.CheckedIndices
                Dim person As Integer = ListItemD2(People, 1, i)
                Dim id As Integer = Copy_Person(person, source_duty, target_duty, Copy_Info.Checked)
                If Cloud_Active = -1 Then Create_Cloud_Roster_Record_Update("43☺" & person & "☺" & source_duty & "☺" & target_duty & "☺" & Copy_Info.Checked & "☺" & id)
                copied = True
            Next
            For Each i As Integer In Teams.CheckedIndices
                Dim old_team As Integer = ListItemD(Teams, i), new_team As Integer
                If get_unique_id(new_team, 27) <> -1 Then Continue For
                OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & new_team & ";")
                AddRowSE()
                RowDataSE("team_id", new_team)
                RowDataSE("duty_id", target_duty)
                RowDataSE("team", Teams.Items(i).ToString)
                UpdateRowSE()
                SaveSE()
                If Cloud_Active = -1 Then Create_Cloud_Roster_Record_Update("44☺" & new_team & "☺" & target_duty & "☺" & Teams.Items(i).ToString & "☺" & old_team & "☺" & Copy_Info.Checked & "☺" & source_duty)
                OpenSV4("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & old_team & ";")
                For m As Integer = 0 To MaxRowSV4
                    Dim member As Integer = Copy_Person(ViewSV4("person_id", m), source_duty, target_duty, Copy_Info.Checked)
                    OpenSE("SELECT * FROM [tbl_roster_team_setup] WHERE [team_id] = " & new_team & " AND [roster_people_id]= " & member & ";")
                    If MaxRowSE = -1 Then
                        AddRowSE()
                        RowDataSE("roster_people_id", member)
                        RowDataSE("team_id", new_team)
                        UpdateRowSE()
                        SaveSE()
                    End If
                Next
                copied = True
            Next
            CursorFree()
            MsgBox("The chosen people and teams have been copied to '" & To_Duty.Text & "'", vbInformation, Pc)
        Catch ex As Exception
            CursorFree()
            err("Roster Copy Duties", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Close()
    End Sub
End Class
