''' <summary>
''' Compares groups of people: once groups are in Selected_Group, picking one lists its members, and
''' every other group that shares at least one member with it is listed in Relationship_Group.
''' Picking one of those related groups then lists its members, and both_groups gets the people who
''' are in both groups. Entries are matched only by integer fields: ListItemD13 reads fields 1 and 2
''' and the member list (field 3) of a Selected_Group entry, and ListItemD2 reads fields 1 and 2 of
''' entries in the other lists. The shared pass1 value, set by the Group_Selection and Group_Report
''' dialogs, decides whether loading and reporting go ahead. Focus handlers leave a selection in
''' only one member list at a time, and the link action needs that selection.
''' </summary>
Public Class Group_To_Group
    Public Sub New()
        ' This call is required by the Windows Form Designer.

        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Common_Scaling is called on both sides of InitializeComponent, once before the controls
        ' are created and once after, so keep that order when editing the constructor.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub People_tp_Group_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Group_Selection is shown again on each Load click, so it is disposed only here, when the
        ' form closes, before control goes back to the main menu.
        Group_Selection.Dispose()
        Return_To_Main_Menu(Me)
    End Sub

    Private Sub People_tp_Group_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag is the help key for this screen, and the help button and the menu
        ' handlers below pass the same Tag.
        LoadHelpKey(e, CStr(Me.Tag))
    End Sub

    Private Sub People_tp_Group_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            LoadHelp(Me)
        Catch ex As Exception
            ' A failure in any of the three setup calls is passed to err, so the form still opens
            ' rather than throwing out of Load.
            Call err("Group Relationship load", ex)
        End Try
    End Sub
    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click

        LoadHelpButton(Me.Tag)

    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click

        Me.Close()

    End Sub
    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click

        ToolBox_Family(Me)

    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub
    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click

        Toolbox_Manual_specific_page(13)

    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click

        ToolBox_Navigate(Me, 12)

    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click

        ToolBox_Close(Nothing)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click

        ToolBox_Help(Me.Tag, 1)

    End Sub
    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click

        ToolBox_Help(Me.Tag, 2)

    End Sub
    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click

        ToolBox_Help(Me.Tag, 3)

    End Sub
    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click

        ToolBox_Help(Me.Tag, 4)

    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click

        ToolBox_Help(Me.Tag, 5)

    End Sub
    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub
    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click

        ToolBox_Scribble_Pad()

    End Sub

    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click

        Group_Selection.ShowDialog(Me)

        ' pass1 is set by the Group_Selection dialog, and only the value -1 lets the load go
        ' ahead; any other value leaves the current lists as they are.
        If pass1 <> -1 Then Exit Sub

        Label2.Enabled = False
        Relationship_Group.Enabled = False
        Label3.Enabled = False
        both_groups.Enabled = False
        Label4.Enabled = False
        All_members_Selected.Enabled = False
        Label5.Enabled = False
        All_members_Relationship.Enabled = False
        ' Every list that depends on the old selection is cleared and disabled before the new
        ' groups are loaded, so no stale members or relationships stay on screen.
        Relationship_Group.Items.Clear()
        both_groups.Items.Clear()
        All_members_Selected.Items.Clear()
        All_members_Relationship.Items.Clear()
        Tool_Report.Enabled = False

        Group_Load.ShowDialog(Me)
        ' Group_Load is disposed right after its modal use, so each Load click works with a new
        ' instance.
        Group_Load.Dispose()

        ToolStripButton_Link.Enabled = False
        All_label.Text = ""
        relationship_label.Text = ""
        ' The link button and both captions are reset because no group is selected yet after a
        ' fresh load.
        Label1.Enabled = True

    End Sub

    Private Sub Selected_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Selected_Group.SelectedIndexChanged
        'Group 1 is the selected group, group 2 is the members group and group 3 is the members family
        Dim desc As String
        Dim Grp2desc As String
        Dim Grp1, Grp2, Grp3, Grp4 As Integer
        Dim Both_present As Integer

        Try
            desc = ""
            ' The relationship caption is cleared at once because any earlier related group no
            ' longer applies to the newly chosen group.
            relationship_label.Text = ""

            ' SelectedIndex is -1 when the selection is cleared, for example by Items.Clear, and
            ' in that case the lists are left untouched.
            If Selected_Group.SelectedIndex >= 0 Then
                Label2.Enabled = True
                All_label.Text = ListDesc(Selected_Group, -1)
                Dim temp_group As New ListBox

                ' All three dependent lists are emptied and disabled first, so a failure later in
                ' the scan cannot leave members from the previously selected group on screen.
                ToolStripButton_Link.Enabled = False
                Label3.Enabled = False
                both_groups.Enabled = False
                both_groups.Items.Clear()
                both_groups.SelectedIndex = -1
                both_groups.Enabled = False
                Label4.Enabled = False
                All_members_Selected.Items.Clear()
                All_members_Selected.SelectedIndex = -1
                All_members_Selected.Enabled = False
                Relationship_Group.Items.Clear()
                Relationship_Group.SelectedIndex = -1
                Relationship_Group.Enabled = False
                Label5.Enabled = False
                All_members_Relationship.Items.Clear()
                All_members_Relationship.SelectedIndex = -1
                All_members_Relationship.Enabled = False

                ' Field 3 of a Selected_Group entry is a ListBox of its members, and it is copied
                ' into All_members_Selected item by item.
                temp_group = ListItemD13(Selected_Group, 3, Selected_Group.SelectedIndex)
                For co = 0 To temp_group.Items.Count - 1
                    All_members_Selected.Items.Add(temp_group.Items(co))
                Next

                'Get the next group for the first person
                For co = 0 To Selected_Group.Items.Count - 1
                    ' Both_present is reset for each candidate group, and it goes to -1 once that
                    ' group has been added or found already listed, so each group is added at most
                    ' once however many members it shares.
                    Both_present = 0
                    ' The selected group is skipped, so it is never listed as related to itself.
                    If co <> Selected_Group.SelectedIndex Then
                        ''''''For all cases of the first group,not including itself 
                        For co2 = 0 To All_members_Selected.Items.Count - 1
                            'need to find everyone in the "1st" group ie group 3 and see if they are in the "2nd" group ie group 2.
                            Grp2 = ListItemD2(All_members_Selected, 2, co2)
                            Dim person As New ListBox
                            ' Each member of the selected group is compared by its field 2 value
                            ' against every member of candidate group co. For example, if the
                            ' selected group has members 5 and 7 and group B has 7 and 9, member 7
                            ' matches and B is added, while a group with only member 3 is never
                            ' added.
                            temp_group = ListItemD13(Selected_Group, 3, co)

                            For co3 = 0 To temp_group.Items.Count - 1
                                'need to check id of 2nd group against all of the 1st group
                                If Grp2 = ListItemD2(temp_group, 2, co3) Then
                                    If Both_present = 0 Then
                                        Grp1 = ListItemD13(Selected_Group, 1, co) 'convert to integer here to speed up later operation
                                        Grp3 = ListItemD13(Selected_Group, 2, co)
                                        ' desc, Grp1 and Grp3 are read only on the first match for
                                        ' this group, because after that Both_present is -1 and
                                        ' neither block below runs.
                                        desc = ListDesc(Selected_Group, co)
                                        'check that this group is not already loaded into the "both groups" grid
                                        'if it is not then add it
                                        'But lets do an iindex check first
                                        For co4 = 0 To Relationship_Group.Items.Count - 1
                                            If Grp3 = ListItemD2(Relationship_Group, 2, co4) Then
                                                If Grp1 = ListItemD2(Relationship_Group, 1, co4) Then
                                                    Both_present = -1
                                                    Exit For
                                                End If
                                            End If
                                        Next
                                    End If
                                    If Both_present = 0 Then
                                        Both_present = -1
                                        ' The pair is stored in the same order that
                                        ' Relationship_Group_SelectedIndexChanged reads it back
                                        ' and matches against Selected_Group fields 1 and 2.
                                        ListBuild2(Relationship_Group, desc, Grp1, Grp3, -7)
                                    End If
                                End If
                            Next co3
                        Next co2
                    End If
                Next co

                If Relationship_Group.Items.Count > 0 Then
                    Relationship_Group.Enabled = True
                Else
                    Relationship_Group.Enabled = False
                End If

                ' The report button depends only on the selected group having members, not on
                ' whether any related group was found.
                If All_members_Selected.Items.Count > 0 Then
                    Tool_Report.Enabled = True
                    All_members_Selected.Enabled = True
                    Label4.Enabled = True
                Else
                    All_members_Selected.Enabled = False
                    Tool_Report.Enabled = False
                    Label4.Enabled = False
                End If

            End If

        Catch ex As Exception
            Call err("Group Relationship Selected Group Selectedindex", ex)
        End Try
    End Sub

    Private Sub Relationship_Group_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Relationship_Group.DoubleClick
        If Tool_Report.Enabled = True Then
            Tool_Report_Click(sender, Dummy)
        End If
    End Sub
    Private Sub Relationship_Group_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Relationship_Group.SelectedIndexChanged
        'this is selecting the next group in relationship to the existing group.
        'Grp1,Grp2 are relating a group id of 1 to the group id of 2
        Dim Grp1, Grp2, Grp3 As Integer
        Dim valid As Integer
        Dim desc As String
        Dim ISbutton As Object
        Try
            ' Both dependent lists are cleared on every change, including when the selection is
            ' cleared, so they never show the previous related group.
            both_groups.Items.Clear()
            All_members_Relationship.Items.Clear()
            If Relationship_Group.SelectedIndex >= 0 Then
                Dim Member_of_group As New ListBox
                relationship_label.Text = ListDesc(Relationship_Group, -1)
                ' Field 1 and field 2 of the chosen entry hold the pair copied from Selected_Group
                ' fields 1 and 2 when the entry was built, so both are matched below to find the
                ' source group.
                Grp1 = ListItemD2(Relationship_Group, 1, Relationship_Group.SelectedIndex)
                Grp2 = ListItemD2(Relationship_Group, 2, Relationship_Group.SelectedIndex)

                For co = 0 To Selected_Group.Items.Count - 1
                    'Find the correct group by searching for this objects group id
                    If Grp2 = ListItemD13(Selected_Group, 2, co) Then
                        If Grp1 = ListItemD13(Selected_Group, 1, co) Then
                            ' If no Selected_Group entry matches the pair, Member_of_group stays
                            ' as the new empty ListBox, and both member lists below stay empty and
                            ' disabled.
                            Member_of_group = ListItemD13(Selected_Group, 3, co)
                            Exit For
                        End If
                    End If
                Next

                'we have the members of the next group, which should be placed in the (3rd) group all members
                For co = 0 To Member_of_group.Items.Count - 1
                    All_members_Relationship.Items.Add(Member_of_group.Items(co))
                Next

                'get the first selected group and check to see what members of that group are
                'also members of this selected group
                For co = 0 To All_members_Selected.Items.Count - 1
                    Grp2 = ListItemD2(All_members_Selected, 2, co) 'get the group id
                    For co2 = 0 To Member_of_group.Items.Count - 1 'loop through the 2nd selected groups members
                        If Grp2 = ListItemD2(Member_of_group, 2, co2) Then 'if we have a person thar is also in group 1
                            'Make sure a person is not already placed in the both groups all ready
                            valid = 0
                            For co3 = 0 To both_groups.Items.Count - 1
                                If ListItemD2(both_groups, 2, co3) = Grp2 Then
                                    valid = -1
                                    Exit For
                                End If
                            Next

                            If valid = 0 Then
                                Grp3 = ListItemD2(All_members_Selected, 1, co) 'get the family group
                                desc = ListDesc(All_members_Selected, co)
                                ' Each entry keeps field 1 from the first group's member entry and
                                ' the matched field 2 value, and desc is the name shown.
                                ListBuild2(both_groups, desc, Grp3, Grp2, -7)
                            End If
                        End If
                    Next
                Next

                If both_groups.Items.Count > 0 Then
                    both_groups.Enabled = True
                    Label3.Enabled = True
                Else
                    both_groups.Enabled = False
                    Label3.Enabled = False
                End If

                If All_members_Relationship.Items.Count > 0 Then
                    Label5.Enabled = True
                    All_members_Relationship.Enabled = True
                Else
                    Label5.Enabled = False
                    All_members_Relationship.Enabled = False
                End If


                ' Items.Clear has just reset both_groups and All_members_Relationship to no
                ' selection, so here only a selection kept in All_members_Selected can enable
                ' linking.
                If both_groups.SelectedIndex > -1 Or All_members_Selected.SelectedIndex > -1 Or All_members_Relationship.SelectedIndex > -1 Then
                    ToolStripButton_Link.Enabled = True
                Else
                    ToolStripButton_Link.Enabled = False
                End If


            End If

        Catch ex As Exception
            Call err("Group Relationship Relationship Group", ex)
        End Try

    End Sub
    Private Sub both_groups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles both_groups.DoubleClick

        ' Double-click opens the link dialog only when the list has items, and Dummy is passed as
        ' the event argument.
        If both_groups.Items.Count > 0 Then
            ToolStripButton_Link_Click(sender, Dummy)
        End If

    End Sub
    Private Sub both_groups_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles both_groups.GotFocus

        ' On focus the selections in the other two member lists are cleared, so only this list can
        ' hold the person the link action works on.
        All_members_Selected.SelectedIndex = -1
        All_members_Relationship.SelectedIndex = -1

        If both_groups.Items.Count > 0 Then
            ToolStripButton_Link.Enabled = True
        Else
            ToolStripButton_Link.Enabled = False
        End If

    End Sub
    Private Sub both_groups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles both_groups.SelectedIndexChanged


    End Sub
    Private Sub All_members_Selected_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_members_Selected.DoubleClick

        If All_members_Selected.Items.Count > 0 Then
            ToolStripButton_Link_Click(sender, Dummy)
        End If

    End Sub
    Private Sub All_members_Selected_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_members_Selected.GotFocus

        ' Same rule as both_groups_GotFocus: getting focus clears the other two member lists'
        ' selections.
        both_groups.SelectedIndex = -1
        All_members_Relationship.SelectedIndex = -1

        If All_members_Selected.Items.Count > 0 Then
            ToolStripButton_Link.Enabled = True
        Else
            ToolStripButton_Link.Enabled = False
        End If

    End Sub
    Private Sub All_members_Selected_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_members_Selected.SelectedIndexChanged

    End Sub
    Private Sub All_members_Relationship_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_members_Relationship.DoubleClick

        If All_members_Relationship.Items.Count > 0 Then
            ' Double-clicking a member runs the same path as the link button, including its check
            ' that a name is selected.
            ToolStripButton_Link_Click(sender, Dummy)
        End If

    End Sub
    Private Sub All_members_Relationship_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_members_Relationship.GotFocus

        ' Clears the selections in the other two lists, so only this list holds a selection.
        both_groups.SelectedIndex = -1
        All_members_Selected.SelectedIndex = -1

        If All_members_Relationship.Items.Count > 0 Then
            ToolStripButton_Link.Enabled = True
        Else
            ToolStripButton_Link.Enabled = False
        End If

    End Sub
    Private Sub All_members_Relationship_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_members_Relationship.SelectedIndexChanged

    End Sub
    Private Sub Tool_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tool_Report.Click

        ' Group_Report sets pass1: 0 cancels, and 1, 2 and 3 pick both_groups,
        ' All_members_Selected or All_members_Relationship as the source.
        Group_Report.ShowDialog(Me)

        If pass1 = 0 Then Exit Sub
        Try
            Dim Trail_Mode As Integer = 1 'trail mode are we doing the trail or using a finished tree

            ' Make_Master_Table returning True stops the report before the tree is shown; any
            ' other non-zero pass1 builds no table here and goes straight on to the floating tree.
            If pass1 = 1 AndAlso Make_Master_Table(both_groups, Trail_Mode) = True Then Exit Sub
            If pass1 = 2 AndAlso Make_Master_Table(All_members_Selected, Trail_Mode) = True Then Exit Sub
            If pass1 = 3 AndAlso Make_Master_Table(All_members_Relationship, Trail_Mode) = True Then Exit Sub

            Floating_Tree_Control.ShowDialog()

        Catch ex As Exception
            Call err("Launching floating tree from Group to Group Relationship", ex)
        End Try
    End Sub

    Private Sub ToolStripButton_Link_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Link.Click
        ' The link needs a selected person in at least one of the three member lists; the focus
        ' handlers leave at most one of them selected.
        If both_groups.SelectedIndex = -1 And All_members_Selected.SelectedIndex = -1 And All_members_Relationship.SelectedIndex = -1 Then
            MsgBox("Please select a persons name first", vbOKOnly + vbInformation, Pc)
            Exit Sub
        End If
        ' The busy cursor is set before the modal Group_Link dialog opens and is not reset in this
        ' handler.
        CursorBusy()
        Group_Link.ShowDialog(Me)

    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before ToolBox_Help is called with mode 7, so these
        ' assignments must stay ahead of that call.
        Tutor_Location(0) = 15
        Tutor_Location(1) = 10
        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
