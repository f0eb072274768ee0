' Handles the editor form's family-member list and its Status, Group, Ministry and Medical tabs,
' and records which parts of a record have been edited. Moving a person up or down, switching tabs
' or picking a family member all lead to panels_control, which enables or disables the detail
' panels as one group and then refreshes the description field. Most add, delete and move handlers
' go through the shared Editor_* helpers, which call Alter_Change only after the step succeeds or
' is confirmed. Alter_Change then sets a per-person or family-level change flag together with
' Global_Change. Flags use -1 as their set value, which equals VB's True, and moving_list at -1
' makes the family selection handler skip its work while a move is under way. Each tab's GotFocus
' handlers stop the available list and the assigned list from holding selections at the same time,
' and enable only the buttons that fit the focused list.
Partial Public Class Editor
	Inherits Form

	Private Sub Btn_Family_up_Click(sender As Object, e As EventArgs) Handles Btn_Family_up.Click
		Try
			' moving_list = -1 equals True, so Family_Members_SelectedIndexChanged skips its
			' syncing while the lists are rearranged. It is reset to 0 before the selection
			' handlers are re-run below.
			moving_list = -1
			Family_Entry_list_Memory = -1
			' A return of -1 sets the record-wide change flags and clears the remembered family
			' highlight. Any other value leaves them as they were.
			Dim Return_value As Integer = Editor_Control.Editor_Family_Move_Up(Child_list, Adult_list, Family_Members, primary_name_Ch, User_Family_Members)
			If Return_value = -1 Then
				Global_Change = -1
				personal_information_change = -1
				Family_Members_Highlight_Memory = -1
			End If
			' Remembers the selected position and which list holds it (1 adult, 2 child). If both
			' lists have a selection, the child check runs last and wins. Only an adult selection
			' requests an address book refresh.
			If Adult_list.SelectedIndex > -1 Then
				address_book_refresh = -1
				List_Box_Memory_Postion = Adult_list.SelectedIndex
				list_type = 1
			End If
			If Child_list.SelectedIndex > -1 Then
				List_Box_Memory_Postion = Child_list.SelectedIndex
				list_type = 2
			End If
			' Marks Name_change plus personal_information_change and Global_Change, subject to the
			' gates in Alter_Change.
			Alter_Change(Change_Type.Name)
			moving_list = 0
			' With moving_list back at 0, this re-runs the handler for whichever list now holds
			' the selection so the details reload. Child_list's handler runs whenever no adult is
			' selected, even if no child is selected either.
			If Adult_list.SelectedIndex > -1 Then
				Adult_list_SelectedIndexChanged(sender, Dummy)
			Else
				Child_list_SelectedIndexChanged(sender, Dummy)
			End If
		Catch ex As Exception
			err("Editor move person up", ex, "", 0)
		End Try
	End Sub

	''' <summary>
	''' Mirrors Btn_Family_up_Click but calls Editor_Family_Move_down, keeping the same flag order
	''' and re-selection.
	''' </summary>
	Private Sub Btn_Family_down_Click(sender As Object, e As EventArgs) Handles Btn_Family_down.Click
		Try
			moving_list = -1
			Family_Entry_list_Memory = -1
			Dim Return_value As Integer = Editor_Control.Editor_Family_Move_down(Child_list, Adult_list, Family_Members, primary_name_Ch, User_Family_Members)
			If Return_value = -1 Then
				Global_Change = -1
				personal_information_change = -1
				Family_Members_Highlight_Memory = -1
			End If
			If Adult_list.SelectedIndex > -1 Then
				address_book_refresh = -1
				List_Box_Memory_Postion = Adult_list.SelectedIndex
				list_type = 1
			End If
			If Child_list.SelectedIndex > -1 Then
				List_Box_Memory_Postion = Child_list.SelectedIndex
				list_type = 2
			End If
			Alter_Change(Change_Type.Name)
			moving_list = 0
			If Adult_list.SelectedIndex > -1 Then
				Adult_list_SelectedIndexChanged(sender, Dummy)
			Else
				Child_list_SelectedIndexChanged(sender, Dummy)
			End If
		Catch ex As Exception
			err("Editor move person down", ex, "", 0)
		End Try
	End Sub

	Private Sub Main_Tab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Main_Tab.SelectedIndexChanged
		' Tabs 1 to 10 use the family member list; tab 0 and any tab from 11 up grey it out and
		' remember its highlight. Each branch first checks the current Enabled state, so repeated
		' tab changes within one range don't overwrite the remembered values.
		If Main_Tab.SelectedIndex > 0 And Main_Tab.SelectedIndex < 11 Then
			If Family_Members.Enabled = False Then
				Family_Members.Enabled = True
				Family_Members.BackColor = Color.White
				' Records which list and position held the selection. As in the move handlers, a
				' child selection overrides an adult one.
				If Adult_list.SelectedIndex > -1 Then
					Family_Entry_list_Memory = 1
					Family_Entry_position_Memory = Adult_list.SelectedIndex
				End If
				If Child_list.SelectedIndex > -1 Then
					Family_Entry_list_Memory = 2
					Family_Entry_position_Memory = Child_list.SelectedIndex
				End If
				If Family_Members_Highlight_Memory > -1 Then
					' Restores the remembered highlight only when the current selection is at or
					' past it. For example, remembered 1 with current 3 moves it back to 1, while
					' current 0 is left alone. A remembered highlight enables the panels; without
					' one they are disabled.
					If Family_Members.SelectedIndex >= Family_Members_Highlight_Memory Then Family_Members.SelectedIndex = Family_Members_Highlight_Memory
					panels_control(-1)
				Else
					panels_control(0)
				End If
			End If
		Else
			If Family_Members.Enabled = True Then
				Family_Members_Highlight_Memory = Family_Members.SelectedIndex
				Family_Members.Enabled = False
				Family_Members.BackColor = Color.LightGray
			End If
			' Drops a remembered position that no longer fits the list, for example position 3
			' once the list holds only 3 items.
			If Family_Entry_position_Memory >= Family_Members.Items.Count Then Family_Entry_position_Memory = -1
			' Off the family tabs, the panels are offered only while the family has members, and
			' panels_control additionally requires adults.
			If Family_Members.Items.Count = 0 Then
				panels_control(0)
			Else
				panels_control(-1)
			End If
		End If
	End Sub

	''' <summary>
	''' act = -1 enables the sixteen detail panels, but only when Adult_list has entries; any other
	''' act, or an empty Adult_list, disables them. For example, panels_control(-1) with no adults
	''' takes the disable branch. Status_Panel.Enabled stands for the whole set, so the panels
	''' change only as a group, and fill_description_field runs after either branch.
	''' </summary>
	Public Sub panels_control(act As Integer)
		If act = -1 And Adult_list.Items.Count > 0 Then
			If Status_Panel.Enabled = False Then
				Detail_panel.Enabled = True
				Status_Panel.Enabled = True
				In_Group_Panel.Enabled = True
				Ministry_Panel.Enabled = True
				Medical_panel.Enabled = True
				Relationship_Panel.Enabled = True
				In_date_panel.Enabled = True
				Flexi_panel.Enabled = True
				Sms_panel.Enabled = True
				Email_panel.Enabled = True
				Family_group_panel.Enabled = True
				Family_date_Panel.Enabled = True
				Event_date_panel.Enabled = True
				Other_contact_Panel.Enabled = True
				Visitation_panel.Enabled = True
				Address_panel.Enabled = True
			End If
		Else
			If Status_Panel.Enabled = True Then
				Detail_panel.Enabled = False
				Status_Panel.Enabled = False
				In_Group_Panel.Enabled = False
				Ministry_Panel.Enabled = False
				Medical_panel.Enabled = False
				Relationship_Panel.Enabled = False
				In_date_panel.Enabled = False
				Flexi_panel.Enabled = False
				Sms_panel.Enabled = False
				Email_panel.Enabled = False
				Family_group_panel.Enabled = False
				Family_date_Panel.Enabled = False
				Event_date_panel.Enabled = False
				Other_contact_Panel.Enabled = False
				Visitation_panel.Enabled = False
				Address_panel.Enabled = False
			End If
		End If
		fill_description_field()
	End Sub

	''' <summary>
	''' Copies Family_Members' Enabled state to User_Family_Members and lets
	''' Turn_master_family_list_enable_on_off apply it, except while records are being updated.
	''' </summary>
	Private Sub Family_Members_EnabledChanged(sender As Object, e As EventArgs) Handles Family_Members.EnabledChanged
		If Updating_Records_Dont_Change_Anything <> True Then
			User_Family_Members.Enabled = Family_Members.Enabled
			Turn_master_family_list_enable_on_off(User_Family_Members)
		End If
	End Sub

	Private Sub Family_Members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Family_Members.SelectedIndexChanged
		Try
			If Family_Members.SelectedIndex > -1 Then
				' The grid row with the same index as the selected family member is selected.
				' automatic_family_list_change is -1 only for the duration of that selection.
				automatic_family_list_change = -1
				If User_Family_Members.Rows.Count > 0 Then User_Family_Members.Rows(Family_Members.SelectedIndex).Selected = True
				automatic_family_list_change = 0
			End If
			' While a move is under way (moving_list -1) nothing below runs.
			' moving_list_automatically at -1 skips only the adult/child selection step, and the
			' reset below still happens.
			If moving_list <> True Then
				If Family_Members.SelectedIndex > -1 Then
					If moving_list_automatically <> True Then
						' Maps the family index onto the adult and child lists. Index 0 is the
						' first adult, and index 1 is the second adult when there are two, else
						' the first child. Higher indexes subtract the adult count: index 3
						' selects child 1 with two adults and child 2 with one adult.
						If Family_Members.SelectedIndex = 0 Then
							If Adult_list.Items.Count > 0 Then Adult_list.SelectedIndex = 0
						Else
							If Family_Members.SelectedIndex = 1 Then
								If Adult_list.Items.Count = 2 Then
									Adult_list.SelectedIndex = 1
								Else
									Child_list.SelectedIndex = 0
								End If
							Else
								If Family_Members.SelectedIndex > 1 Then
									If Adult_list.Items.Count = 1 Then Child_list.SelectedIndex = Family_Members.SelectedIndex - 1
									If Adult_list.Items.Count = 2 Then Child_list.SelectedIndex = Family_Members.SelectedIndex - 2
								End If
							End If
						End If
					End If
100:
					' Every accepted selection clears the medical notes and relationship controls,
					' refreshes the individual status menu and asks for the panels to be enabled.
					' panels_control still refuses that when there are no adults.
					Medical_Notes.BackColor = Color.LightGray
					Medical_Notes.Text = ""
					Btn_Add_relationship.Enabled = False
					Relationship_To.Items.Clear()
					Relationship_To.Enabled = False
					Relationship_To.BackColor = Color.LightGray
					relationship_label.Enabled = False
					work_main_menu_Individual_status()
					panels_control(-1)
				End If
			End If
		Catch ex As Exception
			err("Editor Family members selection change", ex, "", 0)
		End Try
	End Sub

	''' <summary>
	''' Clears both status selections and disables all four status buttons without touching the list
	''' contents.
	''' </summary>
	Private Sub Reset_Panel_Objects()
		Available_Status.SelectedIndex = -1
		Status_list.SelectedIndex = -1
		btn_Status_add.Enabled = False
		btn_Status_up.Enabled = False
		btn_Status_down.Enabled = False
		Btn_Status_Delete.Enabled = False
	End Sub

	''' <summary>What Alter_Change marks as changed; the callers also pass these numbers as they stand.</summary>
	Public Enum Change_Type
		''' <summary>
		''' In Alter_Change, values 1 to 11, 25 and 26 are per-person and are written to an array
		''' slot at change_position; the rest each set one family-level flag.
		''' </summary>
		Status = 1
		Group = 2
		Active_Ministry = 3
		Potential_Ministry = 4
		Medical = 5
		Relationship_Board = 6
		Individual_date = 7
		Flexi_data = 8
		Sms_change = 9
		Email_change = 10
		Details = 11
		Family_Group = 12
		Family_date = 13
		Family_Event = 14
		Other_Contact = 15
		Visitation = 16
		Address = 17
		Date_edit_Create = 18
		File_Memo = 19
		Surname = 20
		Family_Condition_Changed = 21
		primary_name = 22
		Date_Last_Edit = 23
		Name = 24
		Pin_number = 25
		Occupation = 26
		Visitation_Target = 27
		Family_Makeup = 28
	End Enum

	''' <summary>
	''' Nothing is marked while alter_Change_allowed is 0, while Loading_Setups is -1, or while
	''' records are being updated. Type_change is a plain Integer, so a value outside Change_Type
	''' falls through the Select with no effect.
	''' </summary>
	Public Sub Alter_Change(Type_change As Integer)
		If alter_Change_allowed <> 0 AndAlso Loading_Setups <> -1 Then
			If Updating_Records_Dont_Change_Anything <> True Then
				Select Case Type_change
					' Per-person types write -1 into the array slot for change_position and also
					' raise personal_information_change. When change_position is -1, nothing is
					' marked, not even Global_Change. For example, Medical with change_position 2
					' sets medical_change(2).
					Case Change_Type.Status
						If change_position <> -1 Then
							status_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Group
						If change_position <> -1 Then
							In_group_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Active_Ministry
						If change_position <> -1 Then
							Active_Ministry_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Potential_Ministry
						If change_position <> -1 Then
							Potential_ministry_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Medical
						If change_position <> -1 Then
							medical_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Relationship_Board
						If change_position <> -1 Then
							relationship_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Individual_date
						If change_position <> -1 Then
							Individual_date_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Flexi_data
						If change_position <> -1 Then
							flexi_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Sms_change
						If change_position <> -1 Then
							Sms_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Email_change
						If change_position <> -1 Then
							Email_Change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Details
						If change_position <> -1 Then
							Detail_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Family_Group
						' Family-level types set a single flag plus Global_Change and ignore
						' change_position.
						family_group_change = -1
						Global_Change = -1
					Case Change_Type.Family_date
						family_date_change = -1
						Global_Change = -1
					Case Change_Type.Family_Event
						family_event_change = -1
						Global_Change = -1
					Case Change_Type.Other_Contact
						Other_contacts_change = -1
						Global_Change = -1
					Case Change_Type.Visitation
						Visitation_change = -1
						Global_Change = -1
					Case Change_Type.Address
						Address_change = -1
						Global_Change = -1
					Case Change_Type.Date_edit_Create
						Date_Edit_Create_Change = -1
						Global_Change = -1
					Case Change_Type.File_Memo
						File_memo_change = -1
						Global_Change = -1
					Case Change_Type.Surname
						Surname_changed = -1
						Global_Change = -1
					Case Change_Type.Family_Condition_Changed
						' A change in family condition also requests an address book refresh.
						address_book_refresh = -1
						Family_condition_changed = -1
						Global_Change = -1
					Case Change_Type.primary_name
						primary_name_Ch = -1
						Global_Change = -1
					Case Change_Type.Date_Last_Edit
						Date_last_edit_Change = -1
						Global_Change = -1
					Case Change_Type.Name
						' Name has no per-person slot but still counts as personal information.
						Name_change = -1
						personal_information_change = -1
						Global_Change = -1
					Case Change_Type.Pin_number
						If change_position <> -1 Then
							Pin_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Occupation
						If change_position <> -1 Then
							Occupation_change(change_position) = -1
							personal_information_change = -1
							Global_Change = -1
						End If
					Case Change_Type.Visitation_Target
						Visitation_Target_change = -1
						Global_Change = -1
					Case Change_Type.Family_Makeup
						Family_Makeup_Change = -1
						Global_Change = -1
				End Select
			End If
		End If
	End Sub

	''' <summary>
	''' Marks the change only when Move_Up reports True, so a refused move leaves the flags alone.
	''' </summary>
	Public Sub Editor_up_position(To_List As ListBox, Type_change As Integer)
		If Move_Up(To_List) = True Then Alter_Change(Type_change)
	End Sub

	Public Sub Editor_Down_Position(To_List As ListBox, Type_change As Integer)
		If Move_Down(To_List) = True Then Alter_Change(Type_change)
	End Sub

	''' <summary>
	''' Adds the selected item of From_list to To_List unless an entry with the same ListItemD id is
	''' already there. An empty selection or a duplicate only shows a message, so nothing is marked
	''' changed; desc fills in the message text.
	''' </summary>
	Public Sub Editor_add_list_item(From_list As ListBox, To_List As ListBox, desc As String, Type_change As Integer)
		If From_list.SelectedIndex = -1 Then
			MsgBox("Please choose a " & desc & " to add first", MsgBoxStyle.Information, Pc)
		Else
			Dim item_id As Integer = ListItemD(From_list, From_list.SelectedIndex)
			For i8 = 0 To To_List.Items.Count - 1
				If item_id = ListItemD(To_List, i8) Then
					MsgBox("The selected " & desc & " has already been added", MsgBoxStyle.Information, Pc)
					Exit Sub
				End If
			Next i8
			ListBuild(To_List, ListDesc(From_list, -1), item_id)
			Alter_Change(Type_change)
		End If
	End Sub

	''' <summary>
	''' Asks for confirmation, naming the selected entry. No leaves the list and flags untouched,
	''' while Yes removes the entry and marks Type_change.
	''' </summary>
	Public Sub Editor_delete_list_item(To_list As ListBox, desc As String, Type_change As Integer)
		If To_list.SelectedIndex = -1 Then
			MsgBox("Please select which " & desc & " you would like to remove first", MsgBoxStyle.Information, Pc)
		Else
			If MsgBox("Please confirm that you wish to remove the '" & To_list.SelectedItem.ToString & "' " & desc, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
			Else
				To_list.Items.RemoveAt(To_list.SelectedIndex)
				Alter_Change(Type_change)
			End If
		End If
	End Sub

	Private Sub btn_Status_add_Click(sender As Object, e As EventArgs) Handles btn_Status_add.Click
		' Refresh_Groups is raised before the add is attempted, so it stays set even when the add
		' is refused.
		Refresh_Groups = -1
		Editor_add_list_item(Available_Status, Status_list, "Status", Change_Type.Status)
	End Sub

	Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_Status_up.Click
		Editor_up_position(Status_list, Change_Type.Status)
	End Sub

	Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_Status_down.Click
		Editor_Down_Position(Status_list, Change_Type.Status)
	End Sub

	Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Status_Delete.Click
		' An empty list returns before any message or flag.
		If Status_list.Items.Count = 0 Then Exit Sub
		Refresh_Groups = -1
		Editor_delete_list_item(Status_list, "Status", Change_Type.Status)
		' Once the list is empty, Turn_status_off disables every status button, add included;
		' focusing Available_Status turns add back on.
		Turn_status_off()
	End Sub

	Public Sub Turn_status_off()
		If Status_list.Items.Count = 0 Then
			btn_Status_add.Enabled = False
			btn_Status_up.Enabled = False
			btn_Status_down.Enabled = False
			Btn_Status_Delete.Enabled = False
		End If
	End Sub

	Private Sub Available_Status_DoubleClick(sender As Object, e As EventArgs) Handles Available_Status.DoubleClick
		' Double-clicking an available status adds it, with the same checks as the button.
		btn_Status_add_Click(sender, Dummy)
	End Sub

	Private Sub Available_Status_GotFocus(sender As Object, e As EventArgs) Handles Available_Status.GotFocus
		' Focus on the available list clears the assigned list's selection and leaves only add and
		' members usable. Status_list_GotFocus does the reverse.
		Status_list.SelectedIndex = -1
		btn_Status_add.Enabled = True
		btn_status_members.Enabled = True
		btn_Status_up.Enabled = False
		btn_Status_down.Enabled = False
		Btn_Status_Delete.Enabled = False
	End Sub

	Private Sub Available_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Status.SelectedIndexChanged
	End Sub

	Private Sub Status_list_DoubleClick(sender As Object, e As EventArgs) Handles Status_list.DoubleClick
		' Double-clicking an assigned status starts a delete, which still asks for confirmation.
		Btn_Delete_Click(sender, Dummy)
	End Sub

	Private Sub Status_list_GotFocus(sender As Object, e As EventArgs) Handles Status_list.GotFocus
		Available_Status.SelectedIndex = -1
		btn_Status_add.Enabled = False
		' The members button is switched off first, then back on if the list has entries.
		btn_status_members.Enabled = False
		If Status_list.Items.Count > 0 Then
			btn_Status_up.Enabled = True
			btn_Status_down.Enabled = True
			Btn_Status_Delete.Enabled = True
			btn_status_members.Enabled = True
		Else
			btn_Status_up.Enabled = False
			btn_Status_down.Enabled = False
			Btn_Status_Delete.Enabled = False
			btn_status_members.Enabled = False
		End If
	End Sub

	Private Sub btn_In_group_add_Click(sender As Object, e As EventArgs) Handles btn_In_group_add.Click
		' Follows the status tab's pattern, using group_list and Change_Type.Group.
		Refresh_Groups = -1
		Editor_add_list_item(Available_In_Group, group_list, "Group", Change_Type.Group)
	End Sub

	Private Sub btn_In_group_up_Click(sender As Object, e As EventArgs) Handles btn_In_group_up.Click
		Editor_up_position(group_list, Change_Type.Group)
	End Sub

	Private Sub btn_In_Group_down_Click(sender As Object, e As EventArgs) Handles btn_In_Group_down.Click
		Editor_Down_Position(group_list, Change_Type.Group)
	End Sub

	Private Sub Btn_In_group_Delete_Click(sender As Object, e As EventArgs) Handles Btn_In_group_Delete.Click
		If group_list.Items.Count = 0 Then Exit Sub
		Refresh_Groups = -1

		Editor_delete_list_item(group_list, "Group", Change_Type.Group)

		Turn_group_off()
	End Sub

	''' <summary>
	''' Disables the group buttons, add included, only once group_list is empty.
	''' </summary>
	Public Sub Turn_group_off()
		If group_list.Items.Count = 0 Then
			btn_In_group_add.Enabled = False
			btn_In_group_up.Enabled = False
			btn_In_Group_down.Enabled = False
			Btn_In_group_Delete.Enabled = False
		End If
	End Sub

	Private Sub Active_Choice_CheckedChanged(sender As Object, e As EventArgs) Handles Active_Choice.CheckedChanged
		' Acts only when switching, because the Active_Image visibility check makes a repeat call
		' do nothing. The white list is the one that add, move and delete will target.
		If Active_Image.Visible = False Then
			Potential_Image.Visible = False
			Active_Image.Visible = True
			Potential_list.BackColor = Color.LightGray
			Active_list.BackColor = Color.White
		End If
	End Sub

	Private Sub Potential_Choice_CheckedChanged(sender As Object, e As EventArgs) Handles Potential_Choice.CheckedChanged
		If Potential_Image.Visible = False Then
			Potential_Image.Visible = True
			Active_Image.Visible = False
			Potential_list.BackColor = Color.White
			Active_list.BackColor = Color.LightGray
		End If
	End Sub

	Private Sub Active_Choice_Click(sender As Object, e As EventArgs) Handles Active_Choice.Click
		' Click calls the CheckedChanged handler directly, so the display switch also runs when
		' the choice was already checked.
		Active_Choice_CheckedChanged(sender, Dummy)
	End Sub

	Private Sub Potential_list_Click(sender As Object, e As EventArgs) Handles Potential_list.Click
		' Clicking either assigned list checks its radio choice, which decides where add, move and
		' delete go.
		Potential_Choice.Checked = True
	End Sub

	Private Sub Potential_list_DoubleClick(sender As Object, e As EventArgs) Handles Potential_list.DoubleClick
		' Deletes only when the matching choice is checked.
		If Potential_Choice.Checked = True Then btn_ministry_delete_Click(sender, Dummy)
	End Sub

	''' <summary>
	''' Focus on an assigned ministry list clears the other two selections and turns off add. Move,
	''' delete and members are enabled only if the list has entries.
	''' </summary>
	Private Sub Potential_list_GotFocus(sender As Object, e As EventArgs) Handles Potential_list.GotFocus
		Available_Ministry.SelectedIndex = -1
		Active_list.SelectedIndex = -1
		btn_ministry_add.Enabled = False
		If Potential_list.Items.Count > 0 Then
			btn_ministry_up.Enabled = True
			btn_ministry_down.Enabled = True
			btn_ministry_delete.Enabled = True
			btn_ministry_members.Enabled = True
		Else
			btn_ministry_up.Enabled = False
			btn_ministry_down.Enabled = False
			btn_ministry_delete.Enabled = False
			btn_ministry_members.Enabled = False
		End If
	End Sub

	Private Sub Potential_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Potential_list.SelectedIndexChanged
	End Sub

	Private Sub Active_list_Click(sender As Object, e As EventArgs) Handles Active_list.Click
		Active_Choice.Checked = True
	End Sub

	Private Sub Active_list_DoubleClick(sender As Object, e As EventArgs) Handles Active_list.DoubleClick
		If Active_Choice.Checked = True Then btn_ministry_delete_Click(sender, Dummy)
	End Sub

	Private Sub Active_list_GotFocus(sender As Object, e As EventArgs) Handles Active_list.GotFocus
		Available_Ministry.SelectedIndex = -1
		Potential_list.SelectedIndex = -1
		btn_ministry_add.Enabled = False
		If Active_list.Items.Count > 0 Then
			btn_ministry_up.Enabled = True
			btn_ministry_down.Enabled = True
			btn_ministry_delete.Enabled = True
			btn_ministry_members.Enabled = True
		Else
			btn_ministry_up.Enabled = False
			btn_ministry_down.Enabled = False
			btn_ministry_delete.Enabled = False
			btn_ministry_members.Enabled = False
		End If
	End Sub

	Private Sub Active_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Active_list.SelectedIndexChanged
	End Sub

	Private Sub Available_In_Group_DoubleClick(sender As Object, e As EventArgs) Handles Available_In_Group.DoubleClick
		btn_In_group_add_Click(sender, Dummy)
	End Sub

	Private Sub Available_In_Group_GotFocus(sender As Object, e As EventArgs) Handles Available_In_Group.GotFocus
		' Focus on the available groups clears group_list's selection, enables add, members, edit
		' and history, and disables move and delete.
		group_list.SelectedIndex = -1
		If Available_In_Group.Items.Count > -1 Then
			btn_In_group_add.Enabled = True
			btn_in_group_members.Enabled = True
			btn_Group_Edit.Enabled = True
			btn_Group_History.Enabled = True
		End If
		btn_In_group_up.Enabled = False
		btn_In_Group_down.Enabled = False
		Btn_In_group_Delete.Enabled = False
	End Sub

	Private Sub group_list_DoubleClick(sender As Object, e As EventArgs) Handles group_list.DoubleClick
		Btn_In_group_Delete_Click(sender, Dummy)
	End Sub

	Private Sub group_list_GotFocus(sender As Object, e As EventArgs) Handles group_list.GotFocus
		' Edit and history are disabled first, then re-enabled together with move, delete and
		' members when group_list has entries.
		Available_In_Group.SelectedIndex = -1
		btn_In_group_add.Enabled = False
		btn_Group_Edit.Enabled = False
		btn_Group_History.Enabled = False
		If group_list.Items.Count > 0 Then
			btn_In_group_up.Enabled = True
			btn_In_Group_down.Enabled = True
			Btn_In_group_Delete.Enabled = True
			btn_in_group_members.Enabled = True
			btn_Group_Edit.Enabled = True
			btn_Group_History.Enabled = True
		Else
			btn_In_group_up.Enabled = False
			btn_In_Group_down.Enabled = False
			Btn_In_group_Delete.Enabled = False
			btn_in_group_members.Enabled = False
			btn_Group_Edit.Enabled = False
			btn_Group_History.Enabled = False
		End If
	End Sub

	Private Sub btn_ministry_add_Click(sender As Object, e As EventArgs) Handles btn_ministry_add.Click
		Refresh_Groups = -1
		' Active_Choice picks the target list, with Potential as the fallback. Every ministry
		' handler follows the radio choice, not which list has focus.
		If Active_Choice.Checked = True Then
			Editor_add_list_item(Available_Ministry, Active_list, "Active Ministry", Change_Type.Active_Ministry)
		Else
			Editor_add_list_item(Available_Ministry, Potential_list, "Potential Ministry", Change_Type.Potential_Ministry)
		End If
	End Sub

	Private Sub btn_ministry_up_Click(sender As Object, e As EventArgs) Handles btn_ministry_up.Click
		If Active_Choice.Checked = True Then
			Editor_up_position(Active_list, Change_Type.Active_Ministry)
		Else
			Editor_up_position(Potential_list, Change_Type.Potential_Ministry)
		End If
	End Sub

	Private Sub btn_ministry_down_Click(sender As Object, e As EventArgs) Handles btn_ministry_down.Click
		If Active_Choice.Checked = True Then
			Editor_Down_Position(Active_list, Change_Type.Active_Ministry)
		Else
			Editor_Down_Position(Potential_list, Change_Type.Potential_Ministry)
		End If
	End Sub

	Private Sub btn_ministry_delete_Click(sender As Object, e As EventArgs) Handles btn_ministry_delete.Click
		' Exits only when both lists are empty. If just the chosen list is empty,
		' Editor_delete_list_item finds no selection and asks the user to pick one.
		If Active_list.Items.Count = 0 And Potential_list.Items.Count = 0 Then Exit Sub
		Refresh_Groups = -1
		If Active_Choice.Checked = True Then
			Editor_delete_list_item(Active_list, "Active Ministry", Change_Type.Active_Ministry)
		Else
			Editor_delete_list_item(Potential_list, "Potential Ministry", Change_Type.Potential_Ministry)
		End If
		Turn_ministry_off()
	End Sub

	''' <summary>
	''' Disables the ministry buttons, add included, only when both lists are empty.
	''' </summary>
	Public Sub Turn_ministry_off()
		If Active_list.Items.Count = 0 And Potential_list.Items.Count = 0 Then
			btn_ministry_add.Enabled = False
			btn_ministry_up.Enabled = False
			btn_ministry_down.Enabled = False
			btn_ministry_delete.Enabled = False
		End If
	End Sub

	Private Sub Available_Ministry_DoubleClick(sender As Object, e As EventArgs) Handles Available_Ministry.DoubleClick
		btn_ministry_add_Click(sender, Dummy)
	End Sub

	Private Sub Available_Ministry_GotFocus(sender As Object, e As EventArgs) Handles Available_Ministry.GotFocus
		Active_list.SelectedIndex = -1
		Potential_list.SelectedIndex = -1
		btn_ministry_add.Enabled = True
		btn_ministry_members.Enabled = True
		btn_ministry_up.Enabled = False
		btn_ministry_down.Enabled = False
		btn_ministry_delete.Enabled = False
	End Sub

	Private Sub Available_Ministry_MouseCaptureChanged(sender As Object, e As EventArgs) Handles Available_Ministry.MouseCaptureChanged
	End Sub

	Private Sub Available_Ministry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Ministry.SelectedIndexChanged
	End Sub

	Private Sub Active_Image_Click(sender As Object, e As EventArgs) Handles Active_Image.Click
		' Clicking either image flips the choice between Active and Potential, and the
		' CheckedChanged handlers then swap the images and colours.
		If Active_Choice.Checked = True Then
			Potential_Choice.Checked = True
		Else
			If Potential_Choice.Checked = True Then Active_Choice.Checked = True
		End If
	End Sub

	Private Sub Potential_Image_Click(sender As Object, e As EventArgs) Handles Potential_Image.Click
		' Uses the same toggle as Active_Image_Click.
		If Active_Choice.Checked = True Then
			Potential_Choice.Checked = True
		Else
			If Potential_Choice.Checked = True Then Active_Choice.Checked = True
		End If
	End Sub

	Private Sub Btn_medical_add_Click(sender As Object, e As EventArgs) Handles Btn_medical_add.Click
		' Works like Editor_add_list_item, but compares ids through ListItemD10(Medical_list, 1,
		' i8) and builds entries with ListBuild10, passing an empty last argument. Unlike the
		' status, group and ministry adds, Refresh_Groups is raised only after the duplicate check
		' passes.
		If Available_Medical.SelectedIndex = -1 Then
			MsgBox("Please choose a medical group to add first", MsgBoxStyle.Information, Pc)
		Else
			Dim item_id As Integer = ListItemD(Available_Medical, Available_Medical.SelectedIndex)
			For i8 = 0 To Medical_list.Items.Count - 1

				If item_id = ListItemD10(Medical_list, 1, i8) Then
					MsgBox("This medical group has already been added", MsgBoxStyle.Information, Pc)
					Exit Sub
				End If
			Next i8
			Refresh_Groups = -1
			ListBuild10(Medical_list, ListDesc(Available_Medical, -1), ListItemD(Available_Medical, -1), "")
			Alter_Change(Change_Type.Medical)
		End If
	End Sub

	Private Sub Btn_medical_up_Click(sender As Object, e As EventArgs) Handles Btn_medical_up.Click
		Editor_up_position(Medical_list, Change_Type.Medical)
	End Sub

	Private Sub Btn_medical_down_Click(sender As Object, e As EventArgs) Handles Btn_medical_down.Click
		Editor_Down_Position(Medical_list, Change_Type.Medical)
	End Sub

	Private Sub Btn_medical_delete_Click(sender As Object, e As EventArgs) Handles Btn_medical_delete.Click
		' The notes field is cleared and disabled after the delete step, even when the user
		' answered No.
		If Medical_list.Items.Count = 0 Then Exit Sub
		Refresh_Groups = -1
		Editor_delete_list_item(Medical_list, "Medical Group", Change_Type.Medical)
		medical_label.Enabled = False
		Medical_Notes.Text = ""
		Medical_Notes.Enabled = False
		Medical_Notes.BackColor = Color.LightGray
		Turn_medical_off()
	End Sub

	''' <summary>
	''' Disables the medical buttons, add included, once Medical_list is empty.
	''' </summary>
	Public Sub Turn_medical_off()
		If Medical_list.Items.Count = 0 Then
			Btn_medical_add.Enabled = False
			Btn_medical_up.Enabled = False
			Btn_medical_down.Enabled = False
			Btn_medical_delete.Enabled = False
		End If
	End Sub

	Private Sub Available_Medical_DoubleClick(sender As Object, e As EventArgs) Handles Available_Medical.DoubleClick
		Btn_medical_add_Click(sender, Dummy)
	End Sub


	Private Sub Available_Medical_GotFocus(sender As Object, e As EventArgs) Handles Available_Medical.GotFocus
		' Focus on the available medical groups also clears and greys the notes, since no assigned
		' group is then selected.
		Medical_list.SelectedIndex = -1
		Btn_medical_add.Enabled = True
		btn_medical_members.Enabled = True
		Btn_medical_up.Enabled = False
		Btn_medical_down.Enabled = False
		Btn_medical_delete.Enabled = False
		Medical_Notes.Enabled = False
		Medical_Notes.BackColor = Color.LightGray
		Medical_Notes.Text = ""
		medical_label.Enabled = False
	End Sub

	Private Sub Medical_list_DoubleClick(sender As Object, e As EventArgs) Handles Medical_list.DoubleClick
		' Double-clicking an assigned medical group deletes it after confirmation.
		Btn_medical_delete_Click(sender, Dummy)
	End Sub


End Class
