' Runs a pastoral visitation window with three tabs, picked from Item_list: visit requests, team
' management and reports. On load it fills two team lists from one query, builds the report tree
' and sets up the tabs. The team tab builds a people list and adds, removes and reorders team
' members in Tbl_visitation_team_members, where position1 holds the list order. Each team edit
' sets team_change to -1, so going back to tab 0 reloads visit_team2. Data passes to and from the
' modal dialogs through shared variables such as pass3, pass14 and PassA to PassC. When
' Cloud_Active is -1, each change is also sent through Cloud_Visitation.
Imports TXTextControl
Imports SOLTEREL.TXTextControl

Partial Public Class Pastoral_Visitation
    Inherits Form

    ''' <summary>
    ''' Runs once when the form loads. The tab list must be created before Prepare_Tab selects tab
    ''' 0. Target_Year starts as the current year until the Load button replaces it with the year
    ''' the user picks.
    ''' </summary>
    Private Sub School_Year_Manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            PictureBox1.Image = My.Resources.Report_Background
            Target_Year = Now.Year

            Call Visitation_Report_Tree_Build.Build_Visitation_Report_tree(Report_tree, ImageList1)
            Call CommonSub.Setup_Window_Size(Me)

            Call MainMenu_Launch_Return.Setup_Caption(Me)
            Call Help_Setup.LoadHelp(Me)


            ' These are parallel arrays: each caption is paired with an ID.
            ' Item_list_SelectedIndexChanged reads the ID back as Value1 and uses it directly as
            ' TabControl.SelectedIndex, so the IDs must match the order of the tab pages.
            Dim PlunderArraySample(2) As String
            Dim PlunderArrayID(2) As Integer

            PlunderArraySample(0) = "Visitation Requests"
            PlunderArraySample(1) = "Team Management"
            PlunderArraySample(2) = "Reports"
            PlunderArrayID(0) = 0
            PlunderArrayID(1) = 1
            PlunderArrayID(2) = 2

            Call Tab_Control.Create_List(PlunderArraySample, PlunderArrayID, Item_list)
            Call Tab_Control.Prepare_Tab(TabControl, 0)

            'load in the visitation teams

            Call DB_Family_View_Single.OpenSV("Qry_Visitation_Team_Load")

            ' The loop runs from 0 to MaxRowSV inclusive. The code elsewhere treats -1 as "no
            ' rows", and with -1 the loop body never runs.
            For Me_Count = 0 To MaxRowSV
                ' The same rows fill both team lists: the team tab's Visit_Team and the request
                ' tab's visit_team2. Each entry shows the Team text and carries the Team_id value.
                Call CommonClass.ListBuild(Visit_Team, DB_Family_View_Single.ViewSV("Team", Me_Count), DB_Family_View_Single.ViewSV("Team_id", Me_Count))
                Call CommonClass.ListBuild(visit_team2, DB_Family_View_Single.ViewSV("Team", Me_Count), DB_Family_View_Single.ViewSV("Team_id", Me_Count))
            Next Me_Count

            If Visit_Team.Items.Count > 0 Then
                Visit_Team.Enabled = True
                label_team.Enabled = True
                Team_Members.Enabled = True
                label_members.Enabled = True
            Else
                ' With no teams, Item_list is disabled as well, so the user cannot switch away
                ' from the first tab.
                Team_Members.Enabled = False
                label_members.Enabled = False
                Visit_Team.Enabled = False
                label_team.Enabled = False
                Item_list.Enabled = False
            End If

            Call Common_Scaling.Change_To_Arial_10_Font(Visit_people)

            Requested_by.Text = Security_Visitation_name

            If Visit_email_load_memory = 0 Then
                Send_email.Checked = False
            Else
                Send_email.Checked = True
            End If

            ' Column 3 is labelled with the current year at first. The Load button relabels it
            ' with whatever year the user picks.
            Visit_people.Columns(3).HeaderText = Now.Year & " Visits"
            ' Keeps the selected report node highlighted after the tree loses focus.
            Report_tree.HideSelection = False
        Catch ex As Exception

            Call Error_Control.err("visit manager load event", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Refills only visit_team2; Visit_Team is not reloaded here. It then restores the remembered
    ''' selection if that index still exists. For example, a saved index of 4 with only 3 teams
    ''' falls back to index 0. Setting SelectedIndex fires visit_team2_SelectedIndexChanged, which
    ''' loads the members and saves the index again.
    ''' </summary>
    Public Sub load_in_teams()

        visit_team2.Items.Clear()
        Call DB_Family_View_Single.OpenSV("Qry_Visitation_Team_Load")

        For Me_Count = 0 To MaxRowSV
            Call CommonClass.ListBuild(visit_team2, DB_Family_View_Single.ViewSV("Team", Me_Count), DB_Family_View_Single.ViewSV("Team_id", Me_Count))
        Next Me_Count

        ' Any exception raised while setting the selection is ignored, so the refresh still
        ' completes.
        Try
            If visit_team2.Items.Count > 0 Then

                If Visit_team_load_memory < visit_team2.Items.Count Then
                    visit_team2.SelectedIndex = Visit_team_load_memory
                Else
                    visit_team2.SelectedIndex = 0
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        Call Tools_Control.ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Call Tools_Control.Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Call Tools_Control.Toolbox_Manual_specific_page(7)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        Call Tools_Control.ToolBox_Navigate(Me, 18)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Call Tools_Control.Toolbox_Close(0)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Call Tools_Control.ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        Call Tools_Control.ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        Call Tools_Control.ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        Call Tools_Control.ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        Call Tools_Control.ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Call Tools_Control.Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        Call Tools_Control.ToolBox_Scribble_Pad()
    End Sub

    ''' <summary>
    ''' After the filter dialog closes, the toolbar icon shows "active" if any of the three filter
    ''' flags is nonzero. If the dialog set Format_Load_Now to -1, the flag is reset first and then
    ''' the current tab's data is rebuilt. Tabs 0 and 1 go through Load; any other tab goes through
    ''' Process.
    ''' </summary>
    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click

        Format_Filters.ShowDialog()

        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            If Item_list.SelectedIndex = 0 Or Item_list.SelectedIndex = 1 Then
                ToolStripButton_Load_Click(sender, Dummy)
            Else
                ToolStripButton_Process_Click(sender, Dummy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' What this does depends on the position in Item_list. Position 0 loads the people to visit
    ''' into Visit_people. Position 1 fills the team tab's people list. Other positions do nothing
    ''' except bring the form to the front.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click

        Try
            If Item_list.SelectedIndex = 0 Then

                focus_box.Focus()
                ' pass14 is cleared before the setup dialog. The dialog sets it to -1 when the
                ' user cancels, and that ends the load here.
                pass14 = 0

                Visitation_Load_Setup.ShowDialog()

                If pass14 = -1 Then

                    Exit Sub
                End If

                ' PassB carries the chosen year as text. Val reads its leading digits, so text
                ' with no digits gives a target year of 0.
                Target_Year = Val(PassB)
                Visit_people.Columns(3).HeaderText = Trim(PassB) & " Visits"

                ' pass3 = -1 means family mode: the first column is headed "Family", and
                ' family_mode is set to -1 before the data dialog runs. Any other value means
                ' per-person mode with a "Name" header.
                If pass3 = -1 Then
                    Visit_people.Columns(0).HeaderText = "Family"
                Else
                    Visit_people.Columns(0).HeaderText = "Name"
                End If

                ' Format_Progress_Run is set to 1 before the master table is built.
                ' Visitation_Load_data then fills Master_Table2, and its first five columns are
                ' copied into the grid.
                Format_Progress_Run = 1

                Build_Master_Table_Progress.ShowDialog()

                If pass3 = -1 Then
                    family_mode = -1
                Else
                    family_mode = 0
                End If

                Visitation_Load_data.ShowDialog()

                Visit_people.Rows.Clear()
                For Me_Count = 0 To Master_Table2.Rows.Count - 1
                    Visit_people.Rows.Add(Master_Table2.Rows(Me_Count)(0), Master_Table2.Rows(Me_Count)(1), Master_Table2.Rows(Me_Count)(2), Master_Table2.Rows(Me_Count)(3), Master_Table2.Rows(Me_Count)(4))
                Next Me_Count

                If Visit_people.Rows.Count > 0 Then
                    Visitation_panel.Enabled = True
                    Visit_people.Enabled = True
                    btn_Complete.Enabled = True
                    Btn_View.Enabled = True
                    btn_View_visits.Enabled = True
                    btn_Target.Enabled = True
                Else
                    Visitation_panel.Enabled = False
                    Visit_people.Enabled = False
                    btn_Complete.Enabled = False
                    Btn_View.Enabled = False
                    btn_View_visits.Enabled = False
                    btn_Target.Enabled = False
                End If

                ' Restores the remembered team in visit_team2 in the same way as load_in_teams.
                ' Setting the index also reloads that team's member grid.
                Try
                    If visit_team2.Items.Count > 0 Then

                        If Visit_team_load_memory < visit_team2.Items.Count Then
                            visit_team2.SelectedIndex = Visit_team_load_memory
                        Else
                            visit_team2.SelectedIndex = 0
                        End If

                    End If

                Catch ex As Exception

                End Try

                ' View and Complete depend on column 2 of the current row. Val turns a blank or
                ' non-numeric cell into 0, and 0 disables both buttons.
                If Visit_people.Rows.Count > 0 Then
                    If Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value) = 0 Then
                        Btn_View.Enabled = False
                        btn_Complete.Enabled = False
                    Else
                        Btn_View.Enabled = True
                        btn_Complete.Enabled = True
                    End If
                End If

                If Visit_people.Rows.Count = 0 Then
                    MsgBox("No people found for loading in", vbInformation, Pc)
                End If

                ' Leaves early, so BringToFront below runs only for the other tabs.
                Exit Sub

            End If

            ' Rebuilds the master table, then lists each row as its column 0 and column 1 text
            ' joined by a space. Column 3 is the value that btn_visit_add saves as person_id. The
            ' Add button stays disabled until a person is selected.
            If Item_list.SelectedIndex = 1 Then

                Format_Progress_Run = 1

                Build_Master_Table_Progress.ShowDialog()

                people.Items.Clear()
                btn_visit_add.Enabled = False

                For Me_Count = 0 To Master_Table.Rows.Count - 1

                    Call CommonClass.ListBuild(people, Master_Table.Rows(Me_Count)(0) & " " & Master_Table.Rows(Me_Count)(1), Master_Table.Rows(Me_Count)(3))

                Next Me_Count

                If people.Items.Count > 0 Then
                    label_people.Enabled = True
                    people.Enabled = True
                Else
                    label_people.Enabled = False
                    people.Enabled = False
                End If

            End If

            BringToFront()

        Catch ex As Exception

            Call Error_Control.err("visit load family files", ex, "", 0)

        End Try


    End Sub

    ''' <summary>
    ''' Value1 of the chosen item becomes the tab index. Returning to tab 0 after a team edit
    ''' (team_change = -1) reloads visit_team2. Only the reports tab (2) enables Process and Format;
    ''' every other tab enables Load instead.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        Dim Count As Integer

        Dim temp As Common_ListItem.ItemData = Item_list.SelectedItem
        Count = temp.Value1

        TabControl.SelectedIndex = Count

        If Count = 0 And team_change = -1 Then
            Call load_in_teams()
        End If

        If Count = 2 Then
            ToolStripButton_Process.Enabled = True
            ToolStripButton_format.Enabled = True
            ToolStripButton_Load.Enabled = False
        Else
            ToolStripButton_Process.Enabled = False
            ToolStripButton_Load.Enabled = True
            ToolStripButton_format.Enabled = False
        End If

    End Sub

    Private Sub people_DoubleClick(sender As Object, e As EventArgs) Handles people.DoubleClick

        btn_visit_add.PerformClick()

    End Sub

    Private Sub people_GotFocus(sender As Object, e As EventArgs) Handles people.GotFocus

    End Sub

    ''' <summary>
    ''' Selecting a person switches the buttons into "add" mode and clears the member selection. The
    ''' check on btn_visit_add.Enabled means this happens only on the change of mode, not on every
    ''' new selection.
    ''' </summary>
    Private Sub people_SelectedIndexChanged(sender As Object, e As EventArgs) Handles people.SelectedIndexChanged

        If people.SelectedIndex > -1 Then
            If btn_visit_add.Enabled = False Then
                Team_Members.SelectedIndex = -1
                btn_visit_add.Enabled = True
                btn_up.Enabled = False
                btn_down.Enabled = False
                Btn_Delete.Enabled = False
                btn_History.Enabled = False
            End If
        End If

    End Sub

    Private Sub Team_Members_DoubleClick(sender As Object, e As EventArgs) Handles Team_Members.DoubleClick

        btn_History.PerformClick()
    End Sub

    ''' <summary>
    ''' Focusing the member list clears the people selection. This keeps the two lists from both
    ''' having an active choice.
    ''' </summary>
    Private Sub Team_Members_GotFocus(sender As Object, e As EventArgs) Handles Team_Members.GotFocus

        people.SelectedIndex = -1
        btn_visit_add.Enabled = False

    End Sub

    ''' <summary>
    ''' Enables the member actions the first time a member is selected. btn_up acts as the marker
    ''' for that state.
    ''' </summary>
    Private Sub Team_Members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Team_Members.SelectedIndexChanged

        If Team_Members.SelectedIndex > -1 Then
            If btn_up.Enabled = False Then
                btn_up.Enabled = True
                btn_down.Enabled = True
                Btn_Delete.Enabled = True
                btn_History.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds the selected person to the selected team. CommonClass.ListItemD is called with -1 for
    ''' the selected entry and with an index inside loops. A person whose ID already appears in
    ''' Team_Members is rejected with a message before anything is saved.
    ''' </summary>
    Private Sub btn_visit_add_Click(sender As Object, e As EventArgs) Handles btn_visit_add.Click

        Dim Memory_ID, Memory_Team As Integer
        Try
            If people.SelectedIndex = -1 Then
                MsgBox("Please select the person that you would like to add to the visitation team", vbInformation, Pc)
                Exit Sub
            End If

            If Visit_Team.SelectedIndex = -1 Then
                MsgBox("Please select which visitation team you would like this person attached to", vbInformation, Pc)
                Exit Sub
            End If

            Memory_ID = CommonClass.ListItemD(people, -1)

            For Me_Count = 0 To Team_Members.Items.Count - 1
                If Memory_ID = CommonClass.ListItemD(Team_Members, Me_Count) Then
                    MsgBox("This person is already a member of this visitation team", vbInformation, Pc)
                    Exit Sub
                End If
            Next Me_Count

            ' The person is added to the list before the row is written, so position1 takes the
            ' new count. For example, with 3 members the new one gets position 4, which fits the
            ' numbering from 1 that the move buttons use.
            Call CommonClass.ListBuild(Team_Members, CommonClass.ListDesc(people, -1), Memory_ID)

            Call DB_Family_Edit_Single.OpenSE("Tbl_visitation_team_members")
            Call DB_Family_Edit_Single.AddRowSE()

            Memory_Team = CommonClass.ListItemD(Visit_Team, -1)

            Call DB_Family_Edit_Single.RowDataSE("team_id", Memory_Team)
            Call DB_Family_Edit_Single.RowDataSE("person_id", Memory_ID)
            Call DB_Family_Edit_Single.RowDataSE("position1", Team_Members.Items.Count)

            Call DB_Family_Edit_Single.UpdateRowSE()
            Call DB_Family_Edit_Single.SaveSE()


            ' Tells the request tab to reload visit_team2 the next time tab 0 is selected.
            team_change = -1

            If Cloud_Active = -1 Then
                ' The add handler sends action 1 and the remove handler sends action 2. The last
                ' argument carries the request-removal choice, which is 0 for an add.
                Call Cloud_Visitation.Create_Cloud_Visitation_Team_Add(1, Memory_Team, Memory_ID, 0)
            End If


        Catch ex As Exception

            Call Error_Control.err("visitation add team member", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads Team_Members whenever another team is picked. Each entry shows "Surname name" and
    ''' carries person_id. The loop reads MaxRowSV through Startup_Shutdown.
    ''' </summary>
    Private Sub Visit_Team_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Visit_Team.SelectedIndexChanged
        If Visit_Team.SelectedIndex <> -1 Then
            Team_Members.Items.Clear()

            Dim Memory_ID As Integer
            Memory_ID = CommonClass.ListItemD(Visit_Team, -1)

            Call DB_Family_View_Single.OpenSV("SELECT * FROM qry_visitation_team_members WHERE team_id=" & Memory_ID & ";")

            For Me_Count = 0 To Startup_Shutdown.MaxRowSV
                Call CommonClass.ListBuild(Team_Members, DB_Family_View_Single.ViewSV("Surname", Me_Count) & " " & DB_Family_View_Single.ViewSV("name", Me_Count),
                                           DB_Family_View_Single.ViewSV("person_id", Me_Count))
            Next Me_Count
        End If
    End Sub

    ''' <summary>
    ''' Asks twice. The first answer decides whether to remove at all. The second decides whether
    ''' the person's requests are deleted too, and that choice is sent to the cloud as 1 or 0.
    ''' </summary>
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click

        Try
            If Visit_Team.SelectedIndex = -1 Then Exit Sub

            If Team_Members.SelectedIndex = -1 Then
                MsgBox("Please select which team member you would like to remove first", vbInformation, Pc)
                Exit Sub
            End If

            If MsgBox("Please confirm that you wish to remove this person from the visitation team", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub

            Dim Memory_Request_Remove As Integer

            Memory_Request_Remove = MsgBox("Do you wish to remove all 'Visitation Requests' attached to this person after removing them from the visitation team?", vbQuestion + vbYesNo, Pc)

            Dim Cloud_Request_Remove, Memory_Team, Memory_Person As Integer

            If Memory_Request_Remove = vbYes Then Cloud_Request_Remove = 1 Else Cloud_Request_Remove = 0

            Memory_Team = CommonClass.ListItemD(Visit_Team, -1)
            Memory_Person = CommonClass.ListItemD(Team_Members, -1)

            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM Tbl_visitation_team_members WHERE team_id=" & Memory_Team & " AND Person_id=" & Memory_Person & ";")

            ' The table row is deleted only if the lookup found one, but the list entry below is
            ' removed either way.
            If MaxRowSE > -1 Then

                Call DB_Family_Edit_Single.DeleteRowSE(0)
                Call DB_Family_Edit_Single.SaveSE()

            End If
            Team_Members.Items.RemoveAt(Team_Members.SelectedIndex)

            If Memory_Request_Remove = vbYes Then
                ' This filter has no team_id, so every request row for the person is deleted,
                ' whatever team it belongs to.
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM Tbl_visitation_request WHERE Person_id=" & Memory_Person & ";")

                Call DB_Family_Edit_Single.DeleteAllRowsSE()
                Call DB_Family_Edit_Single.SaveSE()
            End If
            team_change = -1

            If Cloud_Active = -1 Then
                Call Cloud_Visitation.Create_Cloud_Visitation_Team_Add(2, Memory_Team, Memory_Person, Cloud_Request_Remove)
            End If


        Catch ex As Exception

            Call Error_Control.err("visitation delete team member", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected member up. CommonClass.Move_Up returns True only when the list changed,
    ''' and then every member's position1 is renumbered from 1 in list order. For example, members
    ''' 5, 9 and 12 with 12 moved up become 5, 12, 9 with positions 1, 2 and 3. temp collects the
    ''' IDs as "5,12,9," for the cloud message.
    ''' </summary>
    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click

        Dim start, Team_ID As Integer
        Dim temp, Text_Now As String

        Dim temp_ID As Integer


        Dim Idx As Object
        'reorder the team members
        temp = ""
        Text_Now = ""
        Try
            If Visit_Team.SelectedIndex = -1 Then
                MsgBox("Please select a visitation team first", vbInformation, Pc)
                Exit Sub
            End If

            If CommonClass.Move_Up(Team_Members) = True Then

                start = 0
                Team_ID = CommonClass.ListItemD(Visit_Team, -1)

                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM Tbl_visitation_team_members WHERE team_id=" & Team_ID & ";")

                If MaxRowSE > -1 Then
                    For Me_count = 0 To Team_Members.Items.Count - 1

                        temp_ID = CommonClass.ListItemD(Team_Members, Me_count)
                        ' Looks up the member's row among those just opened, through table QRY_1
                        ' of Dtset_S_E. Changing the row's position1 marks it for SaveSE.
                        Idx = Dtset_S_E.Tables("QRY_1").Select("person_id = " & temp_ID)
                        temp = temp & temp_ID & ","
                        If IsNothing(Idx) = False Then
                            start = start + 1
                            Idx(0)("position1") = start
                        End If

                    Next Me_count
                    Call DB_Family_Edit_Single.SaveSE()
                    team_change = -1
                End If

                If Cloud_Active = -1 Then
                    Text_Now = CommonClass.ListDesc(Visit_Team, -1)
                    Call Cloud_Visitation.Create_Cloud_Visitation_Team_Move(Team_ID, temp, Text_Now)
                End If

            End If
        Catch ex As Exception
            Call Error_Control.err("visitation move up", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as btn_up_Click, but uses CommonClass.Move_Down. It renumbers position1 from 1
    ''' in the new list order and sends the comma-separated ID list with the team name to the cloud.
    ''' </summary>
    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click

        Dim start, Team_ID As Integer
        Dim temp, Text_Now As String
        Dim Idx As Object
        ' reorder team members
        Dim temp_ID As Integer

        temp = ""
        Text_Now = ""
        Try
            If Visit_Team.SelectedIndex = -1 Then
                MsgBox("Please select a visitation team first", vbInformation, Pc)
                Exit Sub
            End If
            If CommonClass.Move_Down(Team_Members) = True Then

                start = 0
                Team_ID = CommonClass.ListItemD(Visit_Team, -1)

                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM Tbl_visitation_team_members WHERE team_id=" & Team_ID & ";")

                If MaxRowSE > -1 Then
                    For Me_count = 0 To Team_Members.Items.Count - 1

                        temp_ID = CommonClass.ListItemD(Team_Members, Me_count)
                        Idx = Dtset_S_E.Tables("QRY_1").Select("person_id = " & temp_ID)
                        temp = temp & temp_ID & ","
                        If IsNothing(Idx) = False Then
                            start = start + 1
                            Idx(0)("position1") = start
                        End If

                        team_change = -1
                    Next Me_count

                    Call DB_Family_Edit_Single.SaveSE()
                End If
                If Cloud_Active = -1 Then
                    Text_Now = CommonClass.ListDesc(Visit_Team, -1)
                    Call Cloud_Visitation.Create_Cloud_Visitation_Team_Move(Team_ID, temp, Text_Now)
                End If
            End If
        Catch ex As Exception
            Call Error_Control.err("visitation move down", ex, "", 0)
        End Try
    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub


    ''' <summary>
    ''' Looks up the selected member's name. It passes the full name in PassA, the ID in pass1, the
    ''' surname in PassB and the first name in PassC to the history dialog. The dialog opens only if
    ''' the person is found.
    ''' </summary>
    Private Sub btn_History_Click(sender As Object, e As EventArgs) Handles btn_History.Click

        Try
            If Team_Members.SelectedIndex = -1 Then

                MsgBox("Please select the team member you would like to view their history with", vbInformation, Pc)

                Exit Sub

            End If
            Dim person_ID As Integer

            person_ID = CommonClass.ListItemD(Team_Members, -1)

            Call DB_Family_View_Single.OpenSV("SELECT * FROM qry_search_names WHERE person_id=" & person_ID & ";")

            If MaxRowSV > -1 Then

                Dim LastName, FirstName As String

                LastName = DB_Family_View_Single.ViewSV("Surname", 0)
                FirstName = DB_Family_View_Single.ViewSV("name", 0)

                PassA = LastName & " " & FirstName
                pass1 = person_ID
                PassB = LastName
                PassC = FirstName

                Pastoral_Visitation_View_Visits.ShowDialog()
            End If
        Catch ex As Exception

            Call Error_Control.err("visitation view history", ex, "", 0)

        End Try
    End Sub


    ''' <summary>
    ''' Runs when the request tab's team changes. It loads that team's member grid, then saves the
    ''' team index and the email checkbox into the memory variables that are read back at load time.
    ''' It also rebuilds the email template file. Panel2 is usable only when the team has members.
    ''' </summary>
    Private Sub visit_team2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles visit_team2.SelectedIndexChanged

        Try
            If visit_team2.SelectedIndex = -1 Then
                Exit Sub
            End If
            Call load_Team_Members()

            'registry settings
            Visit_team_load_memory = visit_team2.SelectedIndex
            Visit_email_load_memory = Send_email.Checked

            'create email template for email
            Call Visitation.Visitation_Send_Email_Create_File()

            If Team_member.Rows.Count > 0 Then

                Panel2.Enabled = True

            Else

                Panel2.Enabled = False

            End If
        Catch ex As Exception
            Call Error_Control.err("visit manager load team", ex, "", 0)
        End Try


    End Sub

    ''' <summary>
    ''' Fills the member grid for the team chosen in visit_team2. For each member it counts the rows
    ''' in tbl_Visitation_request, opened by OpenSV2, whose person_id matches. A member with two
    ''' request rows shows 2 in the first column. The columns are: count, display name, ID, surname
    ''' and first name.
    ''' </summary>
    Public Sub load_Team_Members()


        Dim Person_ID, Unreviewed As Integer
        Dim LastName, FirstName As String
        Team_member.Rows.Clear()
        Dim Team_ID As Integer
        Team_ID = CommonClass.ListItemD(visit_team2, -1)
        Call DB_Family_View_Single.OpenSV("SELECT * FROM qry_visitation_team_members WHERE team_id=" & Team_ID & ";")
        Call DB_Family_View_Single2.OpenSV2("tbl_Visitation_request")

        For Me_Count = 0 To MaxRowSV
            Person_ID = DB_Family_View_Single.ViewSV("person_id", Me_Count)
            Unreviewed = 0
            'count the Unreviewed values attached to this team
            For Each rw In DataRow_Retrieve_Data.LRow2("person_id =" & Person_ID)

                Unreviewed = Unreviewed + 1
            Next

            LastName = DB_Family_View_Single.ViewSV("Surname", Me_Count)
            FirstName = DB_Family_View_Single.ViewSV("name", Me_Count)

            Team_member.Rows.Add(Unreviewed, LastName & " " & FirstName, Person_ID, LastName, FirstName)

        Next Me_Count

    End Sub

    Private Sub Team_member_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Team_member.CellContentClick

    End Sub

    Private Sub Team_member_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Team_member.CellDoubleClick
        ' A double-click opens the assigned view only when a selected row has already enabled that
        ' button.
        If btn_View_Assigned.Enabled = True Then btn_View_Assigned.PerformClick()
    End Sub

    Private Sub Team_member_SelectionChanged(sender As Object, e As EventArgs) Handles Team_member.SelectionChanged
        ' Stops while the grid is empty, before CurrentRow is read. Once any row is current, View
        ' Assigned stays enabled.
        If Team_member.Rows.Count = 0 Then Exit Sub

        If Team_member.CurrentRow.Index > -1 Then
            btn_View_Assigned.Enabled = True
        End If

    End Sub

End Class
