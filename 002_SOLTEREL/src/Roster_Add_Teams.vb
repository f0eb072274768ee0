''' <summary>
''' Maintains the teams of a roster duty. The user picks an event (Project) and a duty, then
''' creates, renames, reorders and deletes teams, sets each team's frequency and maximum, and adds
''' people from that duty to a team or removes them. Selection cascades downward: Shown selects the
''' event from pass1, which loads the duties (optionally preselecting pass2), which loads the duty's
''' people and teams, and selecting a team loads its members and settings. Each change is saved
''' locally through the SE helpers first and then, when Cloud_Active is -1, appended as a coded line
''' to a cloud update file that is opened at Load and closed at FormClosing. The field loading_f is
''' -1 while the form fills controls itself, so the frequency, maximum and Not_Auto handlers do not
''' write back values they have just read.
''' </summary>
Public Class Roster_Add_Teams
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 around every programmatic change to team_f, team_m or Not_Auto and back to 0
    ''' afterwards; the three change handlers exit early while it is -1, so loading a team never
    ''' triggers a save.
    ''' </summary>
    Dim loading_f As Integer
    ''' <summary>
    ''' Created only in Load and only when Cloud_Active is -1, in append mode, so lines from earlier
    ''' sessions in the same file are kept; any code that writes to it must first check
    ''' Cloud_Active.
    ''' </summary>
    Dim Update_Cloud_Writer As System.IO.StreamWriter
    ''' <summary>
    ''' Path returned by Cloud_File_Roster_Update; FormClosing removes this file when nothing was
    ''' written to it during the session.
    ''' </summary>
    Dim Stream_File As String

    Private Sub Roster_Add_Teams_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Inside the Try the writer is closed before the file length is read, so buffered lines
        ' are flushed first. A zero-length file is deleted so an unused cloud update file is not
        ' left behind. Any failure here is ignored and the form still closes.
        Application.DoEvents()
        If Cloud_Active = -1 Then
            Try
                Update_Cloud_Writer.Close()
                Update_Cloud_Writer.Dispose()
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    System.IO.File.Delete(Stream_File)
                End If
            Catch ex As Exception

            End Try
        End If
        MyBase.Dispose()
    End Sub

    Private Sub Roster_Add_Teams_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The key event and the form's Tag are passed to the shared help handler, so a help key
        ' pressed anywhere on the form opens the help page matching the Tag.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Add_Teams_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Help_Setup.LoadHelp(Me)
            ' Each row of the project query becomes one Project entry, with roster_project as its
            ' text and roster_project_id as its value; Tool_ComboItemD later reads that value back
            ' to filter duties.
            OpenSV("Qry_roster_load_project")
            Dim Ckrecords2 As Integer
            For Ckrecords2 = 0 To MaxRowSV
                Tool_ComboBuild(Me.Project, ViewSV("roster_project", Ckrecords2), ViewSV("roster_project_id", Ckrecords2))
            Next

            ' loading_f guards the SelectedIndex assignments below, although no team is selected
            ' yet, so the handlers would find nothing to save in any case.
            loading_f = -1
            ' Index 0 is "No Limit" and indexes 1 to 50 hold the numbers themselves, so a combo's
            ' SelectedIndex equals the number shown. For example, selecting "7" gives index 7, and
            ' that index is the value saved as team_priority_frequency.
            team_f.Items.Add("No Limit")
            Dim x As Integer
            For x = 1 To 50
                team_f.Items.Add(x)
            Next
            ' Same layout as team_f but with 1 to 40: index 0 is "No Limit" and index n is the
            ' number n. The stored team_max is used directly as this combo's index.
            team_m.Items.Add("No Limit")
            For x = 1 To 40
                Me.team_m.Items.Add(x)
            Next

            team_f.SelectedIndex = 0
            team_m.SelectedIndex = 0
            loading_f = 0
            If Cloud_Active = -1 Then
                ' The writer is opened after the combos are filled, so only changes the user makes
                ' afterwards are queued.
                Stream_File = Cloud_File_Roster_Update()
                Update_Cloud_Writer = New System.IO.StreamWriter(Stream_File, True)
            End If


        Catch ex As Exception
            err("Roster Add Teams Load", ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Queues one cloud line per change. Fields are separated by "☺", and the first field is the
    ''' record code used by this form: 28 new or renamed team, 29 team order, 30 frequency, 31 max amount, 32
    ''' team deleted, 33 person added, 34 person removed. The writer exists only when Cloud_Active
    ''' is -1, so every caller checks that first. A write failure shows the cloud error message and
    ''' the local save is not undone.
    ''' </summary>
    Public Sub Create_Cloud_Teams_Records(ByVal Data_To_Save As String)
        Try
            Update_Cloud_Writer.WriteLine(Data_To_Save)
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    Sub reset_enabled()
        ' Clears the member list and disables every control that acts on one selected team.
        ' team_list_SelectedIndexChanged treats a disabled Panel1 as the sign that it must
        ' re-enable these controls, so both methods rely on Panel1 being disabled here.
        teams_attached.Items.Clear()
        btn_up.Enabled = False
        btn_down.Enabled = False
        Btn_delete.Enabled = False
        Panel1.Enabled = False
        ToolStripButton_Leader.Enabled = False
        btn_add_people.Enabled = False
        btn_remove_people.Enabled = False
    End Sub

    Private Sub teams_duties_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles teams_duties.SelectedIndexChanged
        Try
            Dim strTemp As String

            If teams_duties.SelectedIndex > -1 Then
                ' Team controls are disabled and both lists are cleared before reloading, so
                ' nothing left over from the previous duty can be acted on while the new lists are
                ' built.
                reset_enabled()
                People_Teams.Items.Clear()


                ' Loads every person attached to the chosen duty; only these people can be added
                ' to the duty's teams. Each entry is "Surname GivenName", with " + Family"
                ' appended when add_family is 1, and its value is roster_people_id.
                OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & ComboItemD(teams_duties) & ";")
                For Ckrecord = 0 To MaxRowSV
                    strTemp = Roster_Surname(Ckrecord) & " " & Given_Name("QRY_1", Ckrecord, Dtset_S_V)
                    If ViewSV("add_family", Ckrecord) = 1 Then strTemp = strTemp & " + Family"
                    ListBuild(Me.People_Teams, strTemp, ViewSV("roster_people_id", Ckrecord))
                Next

                'Load teams section
                team_list.Items.Clear()
                ' Clearing the name box means the next Enter in it creates a team unless a team
                ' gets selected below.
                Team_name.Text = ""
                btn_add_new.Enabled = False

                ' Teams of the duty are listed with team as the text and team_id as the value. The
                ' query order becomes the list order, and the reorder and add code later writes
                ' back to position1 as 1, 2, 3 and so on.
                OpenSV("SELECT * FROM [qry_roster_load_team] WHERE [duty_id] = " & ComboItemD(teams_duties) & ";")

                For Ckrecord = 0 To MaxRowSV
                    ListBuild(Me.team_list, ViewSV("team", Ckrecord), ViewSV("team_id", Ckrecord))
                Next
                If team_list.Items.Count > 0 Then
                    ' Selecting the first team fires team_list_SelectedIndexChanged, which loads
                    ' that team's members and settings and re-enables the team controls.
                    team_list.SelectedIndex = 0
                Else
                    ' When the duty has no teams, the member controls stay disabled and focus
                    ' moves to the name box, so the user's first action is typing a new team name.
                    Team_name.Focus()
                    People_Teams.Enabled = False
                    Label2.Enabled = False
                    members_label.Enabled = False
                    teams_attached.Enabled = False
                End If
            End If

        Catch ex As Exception
            err("Roster Add Teams Duty", ex, "")
        End Try

    End Sub


    Private Sub Roster_Add_Teams_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Try
            ' The field loaded is set here and not read anywhere else in this form.
            loaded = -1
            If Project.Items.Count > 0 Then
                ' pass1 is a shared value holding the index of the event to open. Setting
                ' SelectedIndex fires Project_SelectedIndexChanged, which starts the duty, team
                ' and member cascade. Other handlers in this form reset pass1 to -1 after any team
                ' change.
                Project.SelectedIndex = pass1
            Else
                ' Without at least one event the form has nothing to work on, so it explains where
                ' events are created and closes itself. Any exception in this handler is ignored.
                MsgBox("Unable to Add people as no Events have been added to the Roster Setup area." & _
                       "The Roster Setup area can be accessed from the Main Menu then Choose Setup and select Rosters.", MsgBoxStyle.Information, Pc)
                Me.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Project_Click(sender As System.Object, e As System.EventArgs) Handles Project.Click
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Project.SelectedIndexChanged
        Try

            ' The duty combo is cleared even when no event is selected, so duties from an earlier
            ' event never remain listed.
            teams_duties.Items.Clear()
            If Project.SelectedIndex > -1 Then
                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & Tool_ComboItemD(Project) & ";")
                For Ckrecords = 0 To MaxRowSV
                    ' Duty_Fix is applied to the stored duty text before display; the value kept
                    ' with each entry is duty_id, which the people and team queries filter on.
                    ComboBuild(teams_duties, Duty_Fix(ViewSV("duty", Ckrecords)), ViewSV("duty_id", Ckrecords))
                Next
                If teams_duties.Items.Count > 0 Then
                    ' pass2 preselects a duty only once: it is reset to -1 right after use, so
                    ' later event changes fall back to the first duty. For example, pass2 = 2
                    ' selects the third duty on the first load only.
                    If pass2 > -1 Then
                        teams_duties.SelectedIndex = pass2
                        pass2 = -1
                    Else
                        teams_duties.SelectedIndex = 0
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Team Load Duties", ex)
        End Try

    End Sub

    Private Sub team_list_DoubleClick(sender As System.Object, e As System.EventArgs) Handles team_list.DoubleClick
        ' Double-clicking a team acts exactly like the leader toolbar button, including queuing
        ' any cloud record that the leader dialog leaves in PassA.
        ToolStripButton_Leader.PerformClick()
    End Sub


    Private Sub team_list_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles team_list.SelectedIndexChanged
        Try
            If team_list.SelectedIndex = -1 Then Exit Sub

            Dim Ckrecords2 As Integer
            ' The name box takes the selected team's text, so pressing Enter now renames this team
            ' instead of creating a new one.
            Team_name.Text = team_list.SelectedItem.ToString
            ' Raised before the settings are read so that assigning team_f, team_m and Not_Auto
            ' below does not save them back; it is lowered again once they are set.
            loading_f = -1
            teams_attached.Items.Clear()
            load_people_team()

            ' Ckrecords2 is never assigned, so it stays 0 and the reads below use the first (and
            ' only expected) row for this team_id. A missing row leaves the combos showing the
            ' previous values.
            OpenSV("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list) & ";")
            If MaxRowSV > -1 Then
                ' The stored frequency is used directly as the combo index: 0 selects "No Limit"
                ' and 5 selects "5".
                team_f.SelectedIndex = Val(ViewSV("team_priority_frequency", Ckrecords2))
                Dim LimitS As Integer = Val(ViewSV("team_max", Ckrecords2))
                ' A team_max of 1000 is the marker written when Not_Auto is checked. It shows as
                ' Not_Auto ticked with "No Limit" selected; any other value n selects entry n, for
                ' example 12 selects "12".
                If LimitS = 1000 Then
                    Not_Auto.Checked = True
                    team_m.SelectedIndex = 0
                Else
                    Not_Auto.Checked = False
                    team_m.SelectedIndex = LimitS
                End If

            End If
            loading_f = 0


            ' A disabled Panel1 means reset_enabled ran since the last team selection, so all team
            ' controls are re-enabled together here. When Panel1 is already enabled they are left
            ' as they are.
            If Panel1.Enabled = False Then
                btn_up.Enabled = True
                btn_down.Enabled = True
                Btn_delete.Enabled = True
                Panel1.Enabled = True
                ToolStripButton_Leader.Enabled = True
                People_Teams.Enabled = True
                Label2.Enabled = True
                members_label.Enabled = True
                teams_attached.Enabled = True
            End If
            ' The add button needs a selected person and a selected team, and the remove button
            ' needs a selected member. They are recomputed here because changing team keeps the
            ' People_Teams selection but rebuilds teams_attached.
            If People_Teams.SelectedIndex > -1 Then
                btn_add_people.Enabled = True
            Else
                btn_add_people.Enabled = False
            End If
            If teams_attached.SelectedIndex > -1 Then
                btn_remove_people.Enabled = True
            Else
                btn_remove_people.Enabled = False
            End If
            members_label.Text = team_list.Items.Item(team_list.SelectedIndex).ToString & " Members"
        Catch ex As Exception
            err("Roster Add Teams team list", ex)
        End Try


    End Sub

    Public Sub load_people_team()
        Dim strTemp As String
        ' Without a selected team the method returns early and leaves teams_attached as it was.
        ' The team selection handler and the add-person handler call it to refresh the member list
        ' after a change.
        If team_list.SelectedIndex > -1 Then
            teams_attached.Items.Clear()
            OpenSV("SELECT * FROM [qry_roster_load_people_team] WHERE [team_id] = " & ListItemD(team_list) & ";")
            For Ckrecord = 0 To MaxRowSV
                ' The text format matches People_Teams, so the same person shows identically in
                ' both lists. The value is roster_people_id, which the remove handler uses to find
                ' the link row.
                strTemp = Roster_Surname(Ckrecord) & " " & Given_Name("QRY_1", Ckrecord, Dtset_S_V)
                If ViewSV("add_family", Ckrecord) = 1 Then strTemp = strTemp & " + Family"
                ListBuild(Me.teams_attached, strTemp, ViewSV("roster_people_id", Ckrecord))
            Next
        End If
    End Sub

    Private Sub team_f_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles team_f.SelectedIndexChanged
        Try
            ' Ignored while the form itself sets the value, so it saves only when the user changes
            ' the combo.
            If loading_f = -1 Then Exit Sub
            If team_list.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list) & ";")
                If MaxRowSE > -1 Then
                    ' The combo index is saved as the frequency, so "No Limit" saves 0. Cloud code
                    ' 30 carries team_id and that same index, for example "30☺15☺3".
                    EditSE("team_priority_frequency", 0, team_f.SelectedIndex)
                    SaveSE()
                    If Cloud_Active = -1 Then
                        Create_Cloud_Teams_Records("30☺" & ListItemD(team_list) & "☺" & team_f.SelectedIndex)
                    End If
                End If

            End If
        Catch ex As Exception
            err("Roster Add Frequency", ex)
        End Try

    End Sub

    Private Sub team_m_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles team_m.SelectedIndexChanged
        Try
            If loading_f = -1 Then Exit Sub
            If team_list.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list) & ";")
                If MaxRowSE > -1 Then
                    ' The maximum is saved as the team_m index, so "No Limit" saves 0 and "8"
                    ' saves 8. The Not_Auto marker 1000 is written only by
                    ' Not_Auto_CheckedChanged; cloud code 31 is shared by both handlers.
                    EditSE("team_max", 0, team_m.SelectedIndex)
                    SaveSE()
                    If Cloud_Active = -1 Then
                        Create_Cloud_Teams_Records("31☺" & ListItemD(team_list) & "☺" & team_m.SelectedIndex)
                    End If
                End If

            End If
        Catch ex As Exception
            err("Roster Add Max Amount", ex)
        End Try

    End Sub

    Private Sub ToolStripButton_Close_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub People_Teams_DoubleClick(sender As System.Object, e As System.EventArgs) Handles People_Teams.DoubleClick
        ' Double-clicking a person acts like the add button, including all of its checks and
        ' messages.
        btn_add_people.PerformClick()
    End Sub

    Private Sub People_Teams_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles People_Teams.SelectedIndexChanged
        ' Clearing the selection does nothing. This matters because
        ' teams_attached_SelectedIndexChanged sets this list to -1, and an action here would
        ' bounce back into that handler.
        If People_Teams.SelectedIndex = -1 Then
        Else
            If team_list.SelectedIndex > -1 Then
                btn_add_people.Enabled = True
            Else
                btn_add_people.Enabled = False
            End If
            btn_remove_people.Enabled = False
            ' Only one of the two lists keeps a selection, so at most one of the add and remove
            ' buttons is enabled. Clearing the other list fires its handler, which returns at once
            ' on -1.
            teams_attached.SelectedIndex = -1

        End If
    End Sub

    Private Sub teams_attached_DoubleClick(sender As System.Object, e As System.EventArgs) Handles teams_attached.DoubleClick
        ' Double-clicking a member acts like the remove button, including the confirmation.
        btn_remove_people.PerformClick()
    End Sub

    Private Sub teams_attached_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles teams_attached.SelectedIndexChanged
        If teams_attached.SelectedIndex = -1 Then
        Else
            ' Mirror of People_Teams_SelectedIndexChanged: choosing a member disables adding and
            ' clears the person selection, whose handler then does nothing because the index is
            ' -1.
            btn_remove_people.Enabled = True
            btn_add_people.Enabled = False
            People_Teams.SelectedIndex = -1
        End If
    End Sub

    Sub update_team()
        ' Rewrites position1 for every team in on-screen order, 1-based, and builds one cloud
        ' order line. For example, list ids 12, 7, 30 get positions 1, 2, 3, and the line queued
        ' is "29☺12#7#30". A team whose row is not found keeps no position and is left out of the
        ' line.
        CursorBusy()
        Dim Cloud_Message As String = ""
        For Ckrecords = 0 To team_list.Items.Count - 1
            OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list, Ckrecords) & ";")
            If MaxRowSE > -1 Then
                EditSE("position1", 0, Ckrecords + 1)
                SaveSE()
                If Cloud_Active = -1 Then
                    If Len(Cloud_Message) = 0 Then
                        Cloud_Message = Cloud_Message & ListItemD(team_list, Ckrecords)
                    Else
                        Cloud_Message = Cloud_Message & "#" & ListItemD(team_list, Ckrecords)
                    End If
                End If
            End If
        Next
        ' A single code 29 line carries the whole order instead of one line per team; with an
        ' empty list it is just "29☺".
        If Cloud_Active = -1 Then
            Create_Cloud_Teams_Records("29☺" & Cloud_Message)
        End If
        CursorFree()
    End Sub

    Private Sub btn_up_Click(sender As System.Object, e As System.EventArgs) Handles btn_up.Click
        Try
            ' Positions are rewritten only when Move_Up reports that it moved the item.
            If Move_Up(team_list) = True Then
                update_team()
                pass1 = -1
            End If
        Catch ex As Exception
            err("Roster Team move up", ex)
        End Try

    End Sub

    Private Sub btn_down_Click(sender As System.Object, e As System.EventArgs) Handles btn_down.Click
        Try
            If Move_Down(team_list) = True Then
                update_team()
                pass1 = -1
            End If
        Catch ex As Exception
            err("Roster Team move down", ex)
        End Try

    End Sub

    Private Sub Btn_delete_Click(sender As System.Object, e As System.EventArgs) Handles Btn_delete.Click
        Dim ans As Integer
        Try
            If team_list.SelectedIndex = -1 Then
                ans = MsgBox("Please Select a team before attempting to remove it", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ans = MsgBox("Are you sure that you wish to remove the team " & ListDesc(team_list) & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            If ans = vbNo Then Exit Sub
            pass1 = -1
            CursorBusy()
            ' The id is taken before the list item is removed, because ListItemD reads the current
            ' selection, which changes below.
            Dim delitem As Integer = ListItemD(team_list)
            OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & delitem & ";")
            DeleteAllRowsSE()
            SaveSE()

            If Cloud_Active = -1 Then
                Create_Cloud_Teams_Records("32☺" & delitem)
            End If

            Dim hold As Integer = team_list.SelectedIndex
            ' After removal the previous team is selected, or the first one when the deleted team
            ' was at the top. For example, deleting index 3 selects index 2 and deleting index 0
            ' selects the new index 0. Either choice fires team_list_SelectedIndexChanged to load
            ' that team.
            team_list.Items.RemoveAt(team_list.SelectedIndex)
            If team_list.Items.Count > 0 Then
                If hold - 1 > -1 Then
                    team_list.SelectedIndex = hold - 1
                Else
                    team_list.SelectedIndex = 0
                End If
            Else
                ' With no teams left, every team and member control is disabled and the name box
                ' is emptied, so the next Enter creates a team.
                reset_enabled()
                Team_name.Text = ""
                People_Teams.Enabled = False
                Label2.Enabled = False
                members_label.Enabled = False
                teams_attached.Enabled = False

            End If

            ' Same renumbering as update_team, done inline. Teams after the deleted one move up,
            ' for example positions 1, 2, 4 become 1, 2, 3, and a code 29 line with the new order
            ' is queued.
            Dim Cloud_Message As String = ""
            For Ckrecords = 0 To team_list.Items.Count - 1
                OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list, Ckrecords) & ";")
                If MaxRowSE > -1 Then
                    EditSE("position1", 0, Ckrecords + 1)
                    SaveSE()
                    If Cloud_Active = -1 Then
                        If Len(Cloud_Message) = 0 Then
                            Cloud_Message = Cloud_Message & ListItemD(team_list, Ckrecords)
                        Else
                            Cloud_Message = Cloud_Message & "#" & ListItemD(team_list, Ckrecords)
                        End If
                    End If
                End If
            Next
            If Cloud_Active = -1 Then
                Create_Cloud_Teams_Records("29☺" & Cloud_Message)
            End If
            Dim Updated As Integer
            ' A build row can refer to the deleted team in any of five team_memory slots. Each
            ' matching slot is set to 0 while the row is kept, and the rows are saved once at the
            ' end only if some slot changed.
            OpenSE("SELECT * FROM [tbl_roster_build] WHERE [team_memory1] = " & delitem & " OR [team_memory2] = " & delitem & " OR [team_memory3] = " & delitem & " OR [team_memory4] = " & delitem & " Or [team_memory5] =" & delitem & ";")
            For Ckrecords = 0 To MaxRowSE
                If ViewSE("team_memory1", Ckrecords) = delitem Then
                    EditSE("team_memory1", Ckrecords, 0)
                    Updated = -1
                End If
                If ViewSE("team_memory2", Ckrecords) = delitem Then
                    EditSE("team_memory2", Ckrecords, 0)
                    Updated = -1
                End If
                If ViewSE("team_memory3", Ckrecords) = delitem Then
                    EditSE("team_memory3", Ckrecords, 0)
                    Updated = -1
                End If
                If ViewSE("team_memory4", Ckrecords) = delitem Then
                    EditSE("team_memory4", Ckrecords, 0)
                    Updated = -1
                End If
                If ViewSE("team_memory5", Ckrecords) = delitem Then
                    EditSE("team_memory5", Ckrecords, 0)
                    Updated = -1
                End If
            Next
            If Updated = -1 Then
                SaveSE()
                Updated = 0
            End If
            CursorFree()
        Catch ex As Exception
            err("Roster Add Teams Delete", ex)
        End Try

    End Sub

    Private Sub ToolStripButton_Leader_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Leader.Click
        ' The leader dialog is modal, so the code below runs only after it closes. A non-empty
        ' PassA at that point is queued to the cloud file unchanged.
        Roster_Add_Teams_Leader.ShowDialog(Me)

        If Cloud_Active = -1 Then
            If Len(PassA) > 0 Then
                Create_Cloud_Teams_Records(PassA)
            End If
        End If

    End Sub

    Private Sub Team_name_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Team_name.KeyDown
        Dim dataToSave As Integer
        Try
            If e.KeyCode = Keys.Enter Then
                ' Suppressing the key stops Enter from also reaching the text box. Text that is
                ' empty after trimming is ignored, so no blank team can be saved.
                e.SuppressKeyPress = True
                If Len(Trim(Team_name.Text)) > 0 Then
                    pass1 = -1
                    ' No selected team means a new team; a selected team means a rename. The
                    ' rename path clears the selection at the end, so the following Enter creates
                    ' a team again.
                    If team_list.SelectedIndex = -1 Then
                        OpenSE("tbl_roster_team")
                        ' get_unique_id returns -1 when it has an id for the new team in
                        ' dataToSave, and that id is used as team_id. Any other result leaves the
                        ' method without saving anything.
                        If get_unique_id(dataToSave, 27) = -1 Then
                            AddRowSE()
                            RowDataSE("team_id", dataToSave)
                            RowDataSE("duty_id", ComboItemD(teams_duties))
                            RowDataSE("team", Trim(Team_name.Text))
                            UpdateRowSE()
                            SaveSE()
                            If Cloud_Active = -1 Then
                                ' Code 28 carries team_id, duty_id and name. The rename path below
                                ' sends the same code with the existing id.
                                Create_Cloud_Teams_Records("28☺" & dataToSave & "☺" & ComboItemD(teams_duties) & "☺" & Trim(Team_name.Text))
                            End If
                            ' The new team goes to the end of the list, and the renumbering loop
                            ' below then gives it the highest position1, so the stored order
                            ' matches the screen.
                            team_list.Items.Add(New ItemData(Trim(Team_name.Text), dataToSave))
                            Team_name.Text = ""
                        Else
                            Exit Sub
                        End If

                        Dim Cloud_Message As String = ""
                        For Ckrecords = 0 To team_list.Items.Count - 1
                            OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list, Ckrecords) & ";")
                            If MaxRowSE > -1 Then
                                EditSE("position1", 0, Ckrecords + 1)
                                SaveSE()
                                If Cloud_Active = -1 Then
                                    If Len(Cloud_Message) = 0 Then
                                        Cloud_Message = Cloud_Message & ListItemD(team_list, Ckrecords)
                                    Else
                                        Cloud_Message = Cloud_Message & "#" & ListItemD(team_list, Ckrecords)
                                    End If
                                End If
                            End If
                        Next
                        If Cloud_Active = -1 Then
                            Create_Cloud_Teams_Records("29☺" & Cloud_Message)
                        End If

                        ' reset_enabled disables the team controls because no team is selected
                        ' after an add.
                        reset_enabled()
                    Else
                        ' The rename edits row 0 without checking MaxRowSE, so the selected
                        ' team_id must still exist in tbl_roster_team.
                        OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list) & ";")
                        EditSE("team", 0, Trim(Team_name.Text))
                        SaveSE()
                        If Cloud_Active = -1 Then
                            Create_Cloud_Teams_Records("28☺" & ListItemD(team_list) & "☺" & ComboItemD(teams_duties) & "☺" & Trim(Team_name.Text))
                        End If
                        Dim hold As Integer = team_list.SelectedIndex
                        ' The item is removed and re-added so the ListBox shows the new name. The
                        ' Insert at hold followed by RemoveAt of the last item drops the appended
                        ' copy.
                        Dim holdname As Integer = CType(team_list.Items.Item(team_list.SelectedIndex), ItemData).Value1
                        team_list.Items.RemoveAt(team_list.SelectedIndex)
                        team_list.Items.Add(New ItemData(Trim(Team_name.Text), holdname))

                        team_list.SelectedIndex = team_list.Items.Count - 1
                        team_list.Items.Insert(hold, team_list.SelectedItem)

                        team_list.Items.RemoveAt(team_list.Items.Count - 1)
                        ' Selecting hold and then -1 leaves no team selected; the name box is
                        ' emptied and the team controls are disabled again.
                        team_list.SelectedIndex = hold
                        team_list.SelectedIndex = -1
                        Team_name.Text = ""
                        reset_enabled()
                    End If
                End If
            End If

        Catch ex As Exception
            err("Roster Add Teams Add Edit new Team", ex)
        End Try

    End Sub

    Private Sub Team_name_TextChanged(sender As System.Object, e As System.EventArgs) Handles Team_name.TextChanged
        ' Cap_Toggle and Add_Button_active receive the name box on each edit; the add button's
        ' enabled state is set by the second call.
        Cap_Toggle(Team_name)
        Add_Button_active(Team_name, btn_add_new)

    End Sub

    Private Sub btn_add_new_Click(sender As System.Object, e As System.EventArgs) Handles btn_add_new.Click
        Team_name.Focus()
        ' Sending Enter to the focused name box runs Team_name_KeyDown, so the button and the
        ' Enter key share a single add-or-rename path.
        SendKeys.Send(vbCr)
    End Sub

    Private Sub btn_add_people_Click(sender As System.Object, e As System.EventArgs) Handles btn_add_people.Click
        Try
            ' The three checks give separate messages for no teams, no selected team and no
            ' selected person, in that order.
            If team_list.Items.Count = 0 Then
                MsgBox("Before adding people to a team you need to first create a team and then select it for adding people to it.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If team_list.SelectedIndex = -1 Then
                MsgBox("Before adding people to a team you need to first select which team you wish to add the people to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If People_Teams.SelectedIndex = -1 Then
                MsgBox("Unable to add anybody to a team until you first add people to the selected duty", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If People_Teams.SelectedIndex > -1 And team_list.SelectedIndex > -1 Then
                ' get_duty is "EventName\DutyName". Despite its name, get_team_name holds the
                ' selected person's display text. The person is linked only when both checks
                ' return 0.
                Dim get_duty As String = Tool_ComboDesc(Project) & "\" & ComboDesc(teams_duties)
                Dim get_team_name As String = ListDesc(People_Teams)
                If test_if_person_is_available(ListItemD(People_Teams)) = 0 And _
                               see_if_allowed_to_connect3(ListItemD(People_Teams), teams_attached, get_duty, get_team_name) = 0 Then

                    ' Looking up the team and person pair first keeps a person from being linked
                    ' twice to the same team; an existing link only shows a message.
                    OpenSE("SELECT * FROM [tbl_roster_team_setup] WHERE [team_id] = " & ListItemD(team_list) & " AND [roster_people_id]= " & ListItemD(People_Teams) & ";")
                    If MaxRowSE = -1 Then
                        AddRowSE()
                        Dim value As Integer = ListItemD(People_Teams)
                        RowDataSE("roster_people_id", value)
                        Dim value1 As Integer = ListItemD(team_list)
                        RowDataSE("team_id", value1)
                        UpdateRowSE()
                        SaveSE()
                        If Cloud_Active = -1 Then
                            ' Code 33 carries roster_people_id and then team_id, the same field
                            ' order as removal code 34.
                            Create_Cloud_Teams_Records("33☺" & value & "☺" & value1)
                        End If
                        ' The member list is reloaded from the database, not appended to, so it
                        ' shows the query's order and format.
                        load_people_team()
                    Else
                        MsgBox(ListDesc(People_Teams) & " is already a part of the " & ListDesc(team_list) & " team", MsgBoxStyle.Information, Pc)
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Add New Person", ex)
        End Try


    End Sub

    Private Sub btn_remove_people_Click(sender As System.Object, e As System.EventArgs) Handles btn_remove_people.Click
        Try
            If teams_attached.SelectedIndex > -1 Then
                Dim ans As Integer = MsgBox("Are you sure that you wish to remove " & ListDesc(teams_attached) & _
                                            " from the " & ListDesc(team_list) & " team?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If ans = vbNo Then Exit Sub
                ' The person id is taken before the list item is removed, because ListItemD reads
                ' the current selection.
                Dim value As Integer = ListItemD(teams_attached)

                OpenSE("SELECT * FROM [tbl_roster_team_setup] WHERE [team_id] = " & ListItemD(team_list) & " AND [roster_people_id]= " & ListItemD(teams_attached) & ";")
                If MaxRowSE > -1 Then
                    DeleteAllRowsSE()
                    SaveSE()
                    If Cloud_Active = -1 Then
                        Create_Cloud_Teams_Records("34☺" & value & "☺" & ListItemD(team_list))
                    End If
                End If

                Dim hold As Integer = teams_attached.SelectedIndex
                teams_attached.Items.RemoveAt(teams_attached.SelectedIndex)
                ' After removal the previous member is selected, or the first one when the removed
                ' member was at the top; with no members left nothing is selected.
                If teams_attached.Items.Count > 0 Then
                    If hold - 1 > -1 Then
                        teams_attached.SelectedIndex = hold - 1
                    Else
                        teams_attached.SelectedIndex = 0
                    End If
                End If
                Dim Updated As Integer
                Dim Save As Integer
                Dim teamvalue As Integer = ListItemD(team_list)
                ' Only build rows for this person that refer to this team in any team_memory slot
                ' are read, so each row here has at least one match.
                OpenSE("SELECT * FROM [tbl_roster_build] WHERE [roster_people_id] = " & value & " AND ([team_memory1] = " & teamvalue & " OR [team_memory2] = " & teamvalue & " OR [team_memory3] = " & teamvalue & " OR [team_memory4] = " & teamvalue & " Or [team_memory5] =" & teamvalue & ");")
                For Ckrecords = 0 To MaxRowSE
                    Dim Counter As Integer = 0
                    If ViewSE("team_memory1", Ckrecords) = teamvalue Then
                        EditSE("team_memory1", Ckrecords, 0)
                        Updated = -1
                        Counter = Counter + 1
                    End If
                    If ViewSE("team_memory2", Ckrecords) = teamvalue Then
                        EditSE("team_memory2", Ckrecords, 0)
                        Updated = -1
                        Counter = Counter + 1
                    End If
                    If ViewSE("team_memory3", Ckrecords) = teamvalue Then
                        EditSE("team_memory3", Ckrecords, 0)
                        Updated = -1
                        Counter = Counter + 1
                    End If
                    If ViewSE("team_memory4", Ckrecords) = teamvalue Then
                        EditSE("team_memory4", Ckrecords, 0)
                        Updated = -1
                        Counter = Counter + 1
                    End If
                    If ViewSE("team_memory5", Ckrecords) = teamvalue Then
                        EditSE("team_memory5", Ckrecords, 0)
                        Updated = -1
                        Counter = Counter + 1
                    End If
                    ' Counter counts the slots that matched in this row. With one match (Counter =
                    ' 1) the whole row is deleted, even if other slots hold other teams. With two
                    ' or more, the row is kept with those slots set to 0. For example, memory2
                    ' matching alone deletes the row, while memory1 and memory3 both matching
                    ' keeps it.
                    If Updated = -1 Then
                        If Counter > 1 Then
                            Save = -1
                            Updated = 0
                        Else
                            Save = -1
                            DeleteRowSE(Ckrecords)
                        End If
                    End If
                Next
                ' All deletions and edits are saved once at the end, and only when some row was
                ' changed.
                If Save = -1 Then SaveSE()
            End If
        Catch ex As Exception
            err("Roster Add Teams Remove", ex)
        End Try

    End Sub

    Private Sub ToolStripButton_Help_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Not_Auto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Not_Auto.CheckedChanged
        Try
            ' Checking Not_Auto disables frequency and maximum, and unchecking enables them. This
            ' runs before the loading_f check, so the controls follow the loaded state even when
            ' nothing is saved.
            If Not_Auto.Checked = False Then
                Label6.Enabled = True
                Label7.Enabled = True
                team_f.Enabled = True
                team_m.Enabled = True
            Else
                Label6.Enabled = False
                Label7.Enabled = False
                team_f.Enabled = False
                team_m.Enabled = False
            End If
            If loading_f = -1 Then Exit Sub
            If team_list.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_team] WHERE [team_id] = " & ListItemD(team_list) & ";")
                If MaxRowSE > -1 Then
                    ' Checked saves the marker 1000 as team_max. Unchecked saves the current
                    ' team_m index, so a team left on "No Limit" saves 0. Both cases queue a code
                    ' 31 line with the value written.
                    If Not_Auto.Checked = True Then
                        EditSE("team_max", 0, 1000)
                        SaveSE()
                        If Cloud_Active = -1 Then
                            Create_Cloud_Teams_Records("31☺" & ListItemD(team_list) & "☺" & 1000)
                        End If
                    Else
                        EditSE("team_max", 0, team_m.SelectedIndex)
                        SaveSE()
                        If Cloud_Active = -1 Then
                            Create_Cloud_Teams_Records("31☺" & ListItemD(team_list) & "☺" & team_m.SelectedIndex)
                        End If
                    End If
                End If


            End If
        Catch ex As Exception
            err("Roster Participants1b save frequency", ex)
        End Try

    End Sub
End Class
