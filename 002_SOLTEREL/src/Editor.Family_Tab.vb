' Manages the members of a family in the editor: typing names to add or rename adults and
' children, selecting a member to load their stored details into the editing controls, and
' deleting a member along with their library loans, portrait and notes files. Selecting an entry
' in Adult_list or Child_list first saves the pending edits of the previously shown person through
' Update_Individual, then unpacks the new entry through Family_Editor_Load_Individual_Data and
' Load_Detail_Data. A new person gets an id from DB_Unique_ID and a new slot in the change arrays,
' which Redim_change_objects grows. Form-level flags such as updating_list, moving_list,
' dont_update_focus and personal_information_change stop selection changes made in code, and focus
' lost to message boxes, from setting off reloads or focus handling.
Imports Tx = TXTextControl
Imports TXTextControl
Imports System.IO
Imports System.Data.OleDb
Imports System.ComponentModel


Partial Public Class Editor
    Inherits System.Windows.Forms.Form

#Region "Family entry Setup"


    ''' <summary>
    ''' Handles Enter in the name box in three ways. With a blank name it selects the first adult
    ''' instead. With an adult or child selected it renames that person. Otherwise it creates a new
    ''' person and files them as an adult or a child.
    ''' </summary>
    Sub Add_Person()
        Dim New_id, B_position As Integer
        Try
            name_memory = ""
            ' A blank name adds nobody; when adults exist, the first adult is selected and focused
            ' instead. With no adults, control falls through and nothing is added.
            If Len(Trim(Enter_Name.Text)) = 0 Then
                If Adult_list.Items.Count > 0 Then
                    Adult_list.SelectedIndex = 0
                    Adult_list.Focus()
                    Exit Sub
                End If
            End If
            If Len(Trim(Enter_Name.Text)) > 0 Then
                personal_information_change = True
                Alter_Change(24)
                '***  person added
                If Adult_list.SelectedIndex > -1 Then
                    '***  adult added to family
                    address_book_refresh = True
                    If Adult_list.SelectedIndex = 0 Then
                        ' Renaming the primary person at index 0 also raises change 22, on top of
                        ' the change 24 raised above.
                        If CommonClass.ListDesc(Adult_list, 0) <> Enter_Name.Text Then Alter_Change(22)
                    End If
                    ' Update_Individual can move the selection, so the index is saved here and
                    ' restored afterwards. Then the family members grid handler is called directly
                    ' to refresh it.
                    B_position = Adult_list.SelectedIndex
                    Update_Individual(YES)
                    Adult_list.SelectedIndex = B_position
                    Dim dummy_object As Object = Nothing
                    User_Family_Members_SelectionChanged(dummy_object, Dummy)
                    Exit Sub
                End If

                If Child_list.SelectedIndex > -1 Then
                    '***  child added to family
                    B_position = Child_list.SelectedIndex
                    Update_Individual(YES)
                    Child_list.SelectedIndex = B_position
                    Dim dummy_object As Object = Nothing
                    User_Family_Members_SelectionChanged(dummy_object, Dummy)
                    Exit Sub
                End If

                If Len(Trim(Enter_Name.Text)) = 0 Then
                    dont_update_focus = YES
                    MsgBox("Please enter the given name you wish to add to the family before pressing the enter key", MsgBoxStyle.Information, Pc)
                    dont_update_focus = 0
                    Exit Sub
                End If
                Reset_B_Objects()

                ' A return of 0 means no id could be made, so the person is not added and the
                ' typed name stays in the box for a retry.
                If DB_Unique_ID.get_unique_id(New_id, 2) = 0 Then
                    MsgBox("Unable to create a unique person ID, please try entering this persons name again", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                Person_id = New_id
                ' Each new person takes the next change slot. The logging arrays are grown to
                ' cover it before Detail_change is marked for that slot.
                master_change_position = master_change_position + 1
                Redim_change_objects()
                change_position = master_change_position
                Detail_change(change_position) = YES
                Reset_B_Objects()
                ' Chooses between the two lists. With 0 adults the person is always an adult. With
                ' 1 adult and no children the user is asked, and No jumps to the child branch.
                ' With 1 adult and any children, or with 2 or more adults, the person is a child.
                ' Example: Adult=1, Child=0 gives (True) And (True), so the prompt appears.
                ' Adult=1, Child=2 gives (False Or False), so the person becomes a child.
                If (Adult_list.Items.Count = 0 Or Child_list.Items.Count = 0) And Adult_list.Items.Count < 2 Then
                    '***  this is the first person entered and it is a chlid 
                    '     that a parent/adult has to follow in the first instance
                    If Adult_list.Items.Count = 1 Then
                        '***  check to see if this person should be added as a 
                        '     parent/adult 
                        dont_update_focus = YES
                        ' dont_update_focus is set around the dialog so that Enter_Name_LostFocus,
                        ' fired when the dialog takes focus, returns without touching the lists.
                        Dim R As MsgBoxResult = MsgBox("Do you wish to add " + Trim(Enter_Name.Text) + " as an Adult", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc)
                        dont_update_focus = 0
                        If R = MsgBoxResult.No Then GoTo add_child
                    End If
                    address_book_refresh = True
                    Add_New_Person(YES, Person_id, change_position, Adult_list, Family_Members, _
                    Enter_Name, B_Status, B_Group, B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, B_Flexi, _
                    B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
                Else
add_child:
                    '***  At least one parent is present in the current family and so this is a child 
45:                 Add_New_Person(NO, Person_id, change_position, Child_list, Family_Members, _
                    Enter_Name, B_Status, B_Group, B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, B_Flexi, _
                    B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
                End If
            End If
            ' Runs after every successful path that reaches here. The first adult added turns on
            ' the toolbar, and the members list enable state is updated.
            Turn_Toolbar_On()
            Turn_master_family_list_enable_on_off(User_Family_Members)
        Catch ex As Exception
            err("Editor Add person", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Turns the toolbar on only once, on the first call where Save is still disabled and at least
    ''' one adult exists. Later calls do nothing because Save is already enabled.
    ''' </summary>
    Sub Turn_Toolbar_On()
        '*** this sub turns personal information entry 
        '    on and adds an entry to the change lists
        '*****************************************************************************************************
        If Tool_Save.Enabled = False And Adult_list.Items.Count > 0 Then
            Tool_Save.Enabled = True
            Tool_Delete.Enabled = True
            Tool_Notes.Enabled = True
            Tool_Portrait.Enabled = True
            Tool_library.Enabled = True
            Tool_Sms.Enabled = True
            Tool_Email.Enabled = True
            Tool_Map.Enabled = True
            Btn_Family_Audio_Note.Enabled = True
            ToolStripButton1_Visitation.Enabled = True
            Btn_Transfer.Enabled = True
            Marital_Status.Enabled = True
            Btn_Family_Audio_Note.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Enter in the name box adds or renames a person. Other keys pass through untouched.
    ''' </summary>
    Private Sub Enter_Name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Enter_Name.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops the Enter press from reaching the text box as input.
            e.SuppressKeyPress = True
            If Cloud_Active = YES Then
                ' In cloud mode a family is capped at 11 people. Example: 7 adults + 5 children =
                ' 12 > 11, so the add is refused before Add_Person runs.
                If Adult_list.Items.Count + Child_list.Items.Count > 11 Then
                    MsgBox("Unable to add any more people to this family file while in Cloud Mode. If you wish to add more people this must be done at the church office.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            Add_Person()

            e.SuppressKeyPress = True
            ' Moving focus to the selected list and then back raises Enter_Name's LostFocus
            ' handler. The cursor ends in the name box, ready for the next name.
            If Adult_list.SelectedIndex > -1 Then Adult_list.Focus()
            If Child_list.SelectedIndex > -1 Then Child_list.Focus()
            Enter_Name.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' All thirteen change arrays are resized to the same upper bound, so any change_position up to
    ''' master_change_position is a valid index in every array. Preserve keeps the flags already
    ''' recorded.
    ''' </summary>
    Sub Redim_change_objects()
        '*** this sub increases the sizes of the change 
        '    logging arrays when a change is initiated
        '********************************************************************************************
        ReDim Preserve Detail_change(master_change_position)
        ReDim Preserve status_change(master_change_position)
        ReDim Preserve Pin_change(master_change_position)
        ReDim Preserve Occupation_change(master_change_position)
        ReDim Preserve In_group_change(master_change_position)
        ReDim Preserve Active_Ministry_change(master_change_position)
        ReDim Preserve Potential_ministry_change(master_change_position)
        ReDim Preserve medical_change(master_change_position)
        ReDim Preserve relationship_change(master_change_position)
        ReDim Preserve Individual_date_change(master_change_position)
        ReDim Preserve flexi_change(master_change_position)
        ReDim Preserve Sms_change(master_change_position)
        ReDim Preserve Email_Change(master_change_position)
    End Sub

    ''' <summary>
    ''' Replaces one list entry with a new Editor_ItemData built from the given controls and arrays,
    ''' keeping its position in the list. The entry's text is the name box text if it isn't blank,
    ''' and the old entry's text otherwise.
    ''' </summary>
    Sub Update_Indiviudal_Details(ByVal list_box As ListBox, ByVal text_box As TextBox, ByVal Person_id As Integer, ByVal change_position As Integer, ByVal Status_list As ListBox, ByVal Group_list As ListBox, _
    ByVal Active_list As ListBox, ByVal Potential_list As ListBox, ByVal Medical_list As ListBox, ByVal Relationship_list As ListBox, ByVal In_date_list As DataGridView, _
    ByVal flexi_list As DataGridView, ByVal Sms_list As ListBox, ByVal Email_list As ListBox, ByVal String_Data As String(), ByVal Integer_Data As Integer())
        '*** this sub updates named list entries (such as family member names) but does not update calendar 
        '    and other non array list entries
        '*********************************************************************************************************************************************************************************
        Dim B_position As Integer
        ' A memr value above -1 overrides the current selection as the entry to rebuild. Otherwise
        ' the selected entry is used, and with nothing selected the method does nothing.
        If memr > -1 Then
            B_position = memr
        Else
            B_position = list_box.SelectedIndex
        End If

        If B_position > -1 Then
            Dim text As String
            If Len(Trim(text_box.Text)) > 0 Then
                text = Trim(text_box.Text)
            Else
                text = list_box.Items(B_position).ToString
            End If
            Dim repositioned_entry As Integer
            ' Records whether the rebuilt entry is the one currently selected, so that the
            ' selection can be restored or cleared at the end.
            If list_box.SelectedIndex = B_position Then
                repositioned_entry = True
            Else
                repositioned_entry = NO
            End If
            list_box.Items.RemoveAt(B_position)
            list_box.Items.Add(New Editor_Class.Editor_ItemData(text, Person_id, change_position, Status_list, _
                            Group_list, Active_list, Potential_list, Medical_list, Relationship_list, In_date_list, flexi_list, Sms_list, Email_list, String_Data, Integer_Data))
            ' Moves the new entry into the old entry's place: it is added at the end, selected,
            ' inserted at B_position, and the copy at the end is removed. Example: with 3 entries
            ' and B_position 1, the counts go 3 → 2 → 3 → 4 → 3, and the new entry ends at index
            ' 1.
            list_box.SelectedIndex = list_box.Items.Count - 1
            list_box.Items.Insert(B_position, list_box.SelectedItem)
            list_box.Items.RemoveAt(list_box.Items.Count - 1)
            text_box.Text = ""
            ' The selection is put back only if the rebuilt entry was the selected one before the
            ' update; otherwise the list is left with none (Mono would keep it on the last entry).
            list_box.SelectedIndex = If(repositioned_entry = True, B_position, -1)
        End If
    End Sub

    ''' <summary>
    ''' Saves the typed name into name_memory. It then restores any adult or child selection held in
    ''' ad_mem/ch_mem, and resets both to -1 so each is applied only once.
    ''' </summary>
    Private Sub Enter_Name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enter_Name.LostFocus
        ' Errors in this handler, such as an index out of range on restore, are ignored so that
        ' losing focus never shows an error.
        On Error Resume Next
        ' Set while a message box is open in Add_Person, so the focus change caused by the dialog
        ' is ignored.
        If dont_update_focus = YES Then
            Exit Sub
        End If
        name_memory = Trim(Enter_Name.Text)
        If ad_mem > -1 Then Adult_list.SelectedIndex = ad_mem
        If ch_mem > -1 Then Child_list.SelectedIndex = ch_mem
        ad_mem = -1
        ch_mem = -1
    End Sub

    Private Sub Enter_Name_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Enter_Name.PreviewKeyDown

    End Sub

    Private Sub Enter_Name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enter_Name.TextChanged
        Cap_Toggle(Enter_Name)
    End Sub


    '*** Details alteration and data entries
    Private Sub Surname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Surname.KeyDown
        ' Enter moves to the next field for the active tab: the name box on tab 0, Title on tab 1.
        ' On other tabs Enter is only swallowed.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True

            If Main_Tab.SelectedIndex = 0 Then
                Enter_Name.Focus()
            End If
            If Main_Tab.SelectedIndex = 1 Then
                Title.Focus()
            End If
            Exit Sub
        End If
    End Sub

    Private Sub Surname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Surname.TextChanged
        Cap_Toggle(Surname)
        ' Surname belongs to the family record, so a change raises the family change 20.
        Alter_Change(20)
    End Sub

#End Region

#Region "Chaning of family list data"

    Private Sub Adult_list_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Adult_list.Click

    End Sub

    Private Sub Adult_list_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Adult_list.DoubleClick
        Btn_Family_Edit.PerformClick()
    End Sub

    ''' <summary>
    ''' Keeps at most one list selected. Add_Person, Btn_Family_Edit_Click and
    ''' Btn_Family_Delete_Click all test the adult list first and then the child list.
    ''' </summary>
    Private Sub Adult_list_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Adult_list.GotFocus
        If Adult_list.SelectedIndex > -1 Then
            Child_list.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Saves the shown person's unsaved edits, if any, when a person is loaded
    ''' (List_Box_Memory_Postion &gt; -1). Uses the same test as the start of both list selection
    ''' handlers.
    ''' </summary>
    Private Sub update_current_person_data()
        If List_Box_Memory_Postion > -1 Then
            If personal_information_change = YES Then
                Update_Individual(NO)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected adult into the editor. The previous person's edits are saved first, and
    ''' the family members list is kept on the same index.
    ''' </summary>
    Private Sub Adult_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Adult_list.SelectedIndexChanged
        '*** this subroutine sets up creates a new individual to be added into the family
        '********************************************************************************************
        Try
            ' The name box is cleared before the guards, so a stale edited name can't later be
            ' taken as a rename of the newly selected person.
            Enter_Name.Text = ""
            If Adult_list.SelectedIndex = -1 Then Exit Sub
            ' Returns early while either flag holds -1, which keeps selection changes made during
            ' a move or reload from reloading a person partway through.
            If moving_list = -1 Then Exit Sub
            If updating_list = -1 Then Exit Sub
            If Adult_list.SelectedIndex > -1 Then
                Child_list.SelectedIndex = -1
                People_Editor_Buttons(YES)
            End If

            Dim B_new_position As Integer = Adult_list.SelectedIndex
            ' The previous person's edits must be saved before the load below, because loading
            ' overwrites Person_id, change_position and the detail arrays those edits belong to.
            If List_Box_Memory_Postion > -1 Then
                If personal_information_change = YES Then
                    Update_Individual(NO)
                End If
            End If
            memr = -1

            ' list_type 1 marks the shown person as an adult; the child handler sets 2.
            list_type = 1
            updating_list = YES
            Adult_list.SelectedIndex = B_new_position
            Family_Editor_Load_Individual_Data(Adult_list)
            updating_list = NO
            personal_information_change = NO

            List_Box_Memory_Postion = Adult_list.SelectedIndex
            moving_list_automatically = YES
            First_time_load_new_file = YES
            If Family_Members.Items.Count > 0 Then
                ' Adults come first in Family_Members, so the adult index is the same in both
                ' lists. When the index already matches, assigning it would not change the
                ' selection, so the status routine is called directly instead.
                If Family_Members.SelectedIndex = Adult_list.SelectedIndex Then
                    work_main_menu_Individual_status()
                Else
                    Family_Members.SelectedIndex = Adult_list.SelectedIndex
                End If
            End If
            First_time_load_new_file = NO
            moving_list_automatically = NO
        Catch ex As Exception
            err("Editor Adult Select change", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Copies every stored piece of the selected entry into the editor controls through
    ''' Editor_Class. The numeric argument picks which list (1 to 8) or grid (1 to 2) of the entry
    ''' to load. Loading_Setups is set for the whole load.
    ''' </summary>
    Sub Family_Editor_Load_Individual_Data(List_box As ListBox)
        Dim B_new_position As Integer = List_box.SelectedIndex
        If B_new_position = -1 Then
            Exit Sub
        End If
        Loading_Setups = YES

        Editor_Class.Family_Editor_Load_person_id(List_box, Person_id, B_new_position)
        Editor_Class.Family_Editor_Load_change_pos(List_box, change_position, B_new_position)
        Editor_Class.Family_Editor_Load_List(List_box, Status_list, B_new_position, 1)
        Editor_Class.Family_Editor_Load_List(List_box, group_list, B_new_position, 2)
        Editor_Class.Family_Editor_Load_List(List_box, Active_list, B_new_position, 3)
        Editor_Class.Family_Editor_Load_List(List_box, Potential_list, B_new_position, 4)
        Editor_Class.Family_Editor_Load_List(List_box, Medical_list, B_new_position, 5)
        Editor_Class.Family_Editor_Load_List(List_box, Relationship_list, B_new_position, 6)
        Editor_Class.Family_Editor_Load_List(List_box, Sms_list, B_new_position, 7)
        Editor_Class.Family_Editor_Load_List(List_box, Email_list, B_new_position, 8)

        Editor_Class.Family_Editor_Load_Grid(List_box, In_date_list, B_new_position, 1)
        Editor_Class.Family_Editor_Load_Grid(List_box, Flexi_List, B_new_position, 2)
        ' The date and flexi labels are enabled only when their grid has at least one row.
        If In_date_list.Rows.Count > 0 Then
            date_label.Enabled = True
        Else
            date_label.Enabled = False
        End If
        If Flexi_List.Rows.Count > 0 Then
            flexi_label.Enabled = True
        Else
            flexi_label.Enabled = False
        End If
        ' The arrays are reset before loading, so values the entry doesn't supply can't carry over
        ' from the person shown before.
        Editor_Class.Reset_Family_Editor_Arrays(Detail_Data, Detail_Hidden)
        Editor_Class.Family_Editor_Load_String_Array(List_box, Detail_Data, B_new_position) 'Detail_Data
        Editor_Class.Family_Editor_Load_Integer_Array(List_box, Detail_Hidden, B_new_position) 'Detail_Hidden

        Load_Detail_Data()
        personal_information_change = NO
        Loading_Setups = 0
    End Sub

    ''' <summary>
    ''' Puts the values in Detail_Data and Detail_Hidden into the detail controls, by fixed
    ''' positions: 0 to 14 for text and 0 to 10 for the hidden checkboxes. It ends by working out
    ''' the age from the birth date.
    ''' </summary>
    Sub Load_Detail_Data()

        Individual_Condition.SelectedIndex = CInt(Val(Detail_Data(0)))
        Gender.SelectedIndex = CInt(Val(Detail_Data(1)))

        '*** Occupation Box
        If Val(Detail_Data(2)) > -1 Then
            ' Occupation is stored as an item data value, not as a list index, so the combo is
            ' searched for the matching value. If nothing matches, the combo keeps its previous
            ' selection.
            For Control_Count As Integer = 0 To Occupation.Items.Count - 1
                If Val(Detail_Data(2)) = ComboItemD(Occupation, Control_Count) Then
                    Occupation.SelectedIndex = Control_Count
                    Exit For
                End If
            Next
        Else
            Occupation.SelectedIndex = -1
        End If
        '***  Title
        Title.Text = Detail_Data(3)
        Preffered_Name.Text = Detail_Data(4)
        Middle_Name.Text = Detail_Data(5)
        BirthDate.Text = Detail_Data(6)
        Try
            If Len(BirthDate.Text) > 6 Then
                ' A birth date whose last four characters are "1800" is shown with those four
                ' characters replaced by "XXXX". The Try protects the string slicing.
                If Right1(BirthDate.Text, 4) = "1800" Then
                    BirthDate.Text = Left1(BirthDate.Text, Len(BirthDate.Text) - 4) + "XXXX"
                End If
            End If
        Catch ex As Exception
        End Try


        Other_Surname.Text = Detail_Data(7)
        Mobile_Phone.Text = Detail_Data(8)
        Personal_Email.Text = Detail_Data(9)
        Business_phone.Text = Detail_Data(10)
        Business_Fax.Text = Detail_Data(11)
        Business_Email.Text = Detail_Data(12)
        Pin.Text = Detail_Data(13)

        ' A school year whose value is 0 is shown as blank.
        If Val(Detail_Data(14)) <> 0 Then
            School_year.Text = Detail_Data(14)
        Else
            School_year.Text = ""
        End If

        Hidden_occupation.Checked = Detail_Hidden(0)
        Hidden_Title.Checked = Detail_Hidden(1)
        Hidden_preferred_name.Checked = Detail_Hidden(2)
        Hidden_Middle_name.Checked = Detail_Hidden(3)
        Hidden_Birthdate.Checked = Detail_Hidden(4)
        Hidden_other_surname.Checked = Detail_Hidden(5)
        Hidden_personal_mobile.Checked = Detail_Hidden(6)
        Hidden_personal_email.Checked = Detail_Hidden(7)
        Hidden_Business_phone.Checked = Detail_Hidden(8)
        Hidden_business_fax.Checked = Detail_Hidden(9)
        Hidden_Business_email.Checked = Detail_Hidden(10)

        Work_out_birthday_age(BirthDate.Text)
    End Sub


    ''' <summary>
    ''' A double click on a child edits the name, the same as on the adult list.
    ''' </summary>
    Private Sub Child_list_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Child_list.DoubleClick
        Btn_Family_Edit.PerformClick()
    End Sub

    Private Sub Child_list_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Child_list.GotFocus
        If Child_list.SelectedIndex > -1 Then
            Adult_list.SelectedIndex = -1
        End If
    End Sub

    Private Sub Child_list_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Child_list.LostFocus
        name_memory = ""
    End Sub

    ''' <summary>
    ''' Loads the selected child into the editor. It mirrors the adult handler, but maps the child
    ''' index into Family_Members after all the adults.
    ''' </summary>
    Private Sub Child_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Child_list.SelectedIndexChanged
        '*** this subroutine sets up (creates) a new individual to be added into the family
        '********************************************************************************************
        Try
            Enter_Name.Text = ""
            If Child_list.SelectedIndex = -1 Then Exit Sub
            If moving_list = -1 Then Exit Sub
            If updating_list = -1 Then Exit Sub
            If Child_list.SelectedIndex > -1 Then
                Adult_list.SelectedIndex = -1
                People_Editor_Buttons(YES)
            End If
            Dim B_new_position As Integer = Child_list.SelectedIndex
            If List_Box_Memory_Postion > -1 Then
                If personal_information_change = YES Then
                    Update_Individual(NO)
                End If
            End If
            list_type = 2
            memr = -1
            updating_list = YES
            Child_list.SelectedIndex = B_new_position
            Family_Editor_Load_Individual_Data(Child_list)
            updating_list = NO
            personal_information_change = NO
            List_Box_Memory_Postion = Child_list.SelectedIndex
            moving_list_automatically = YES
            First_time_load_new_file = YES
            ' Family_Members lists the adults first and then the children. Example: with 2 adults
            ' and child index 1 selected, Family_Members index 3 is selected.
            Family_Members.SelectedIndex = Adult_list.Items.Count + Child_list.SelectedIndex
            First_time_load_new_file = NO
            moving_list_automatically = NO
        Catch ex As Exception
            err("Editor child select change", ex, "", 0)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' YES enables the edit, delete, up, down and move buttons. Any other value disables them all.
    ''' </summary>
    Sub People_Editor_Buttons(tg As Integer)
        '*** This sub enables buttonws to add, edit, delete or move future family members in the 
        '    family editor
        '*****************************************************************************************
        If tg = YES Then
            Btn_Family_Edit.Enabled = True
            Btn_Family_Delete.Enabled = True
            Btn_Family_up.Enabled = True
            Btn_Family_down.Enabled = True
            Btn_Family_move.Enabled = True
        Else
            Btn_Family_Edit.Enabled = False
            Btn_Family_Delete.Enabled = False
            Btn_Family_up.Enabled = False
            Btn_Family_down.Enabled = False
            Btn_Family_move.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Puts the selected person's name into the name box for editing. Because the list entry stays
    ''' selected, pressing Enter then goes down Add_Person's rename path. The buttons stay off until
    ''' the next selection.
    ''' </summary>
    Private Sub Btn_Family_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_Edit.Click
        '*** to edit a name entry for a family member
        '*************************************************************************************************************
        If Adult_list.SelectedIndex > -1 Then
            Editor_Edit_Given_Name(Adult_list, Enter_Name)
        End If
        If Child_list.SelectedIndex > -1 Then
            Editor_Edit_Given_Name(Child_list, Enter_Name)
        End If
        People_Editor_Buttons(NO)
    End Sub



    ''' <summary>
    ''' Deletes the selected person after the checks and the confirmation. It returns any library
    ''' loans, removes the person's files, rebuilds the family members list and reselects the first
    ''' entry.
    ''' </summary>
    Private Sub Btn_Family_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_Delete.Click
        Try
            If Adult_list.SelectedIndex = -1 And Child_list.SelectedIndex = -1 Then
                MsgBox("Please select which person you would like to remove first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim S As String = ""
            If Adult_list.SelectedIndex > -1 Then
                S = Adult_list.SelectedItem.ToString
                ' Index 0 of the adult list is the primary person and can never be deleted here.
                If Adult_list.SelectedIndex = 0 Then
                    MsgBox("It is not permitted to remove the 'Primary' person from the family file. If you wish to remove this person then move another person into this persons position or delete the entire family file if you wish to remove all data", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            If Child_list.SelectedIndex > -1 Then
                S = Child_list.SelectedItem.ToString
            End If
            If Test_Cant_Delete_Person() = YES Then Exit Sub
            Dim R As Integer = MsgBox("Please confirm that you wish to delete " + S, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc)
            If R = MsgBoxResult.No Then Exit Sub

            address_book_refresh = True

            ' This check comes after the confirmation and before anything is changed, so it
            ' returning YES leaves the family untouched.
            If Test_If_CarePlus_Files_Exist(2, Adult_list, Child_list, Person_id) = YES Then Exit Sub
            ' Person_id is reloaded from the selected entry, so the loan query and the file paths
            ' below use the person being deleted, not the person last edited.
            If Adult_list.SelectedIndex > -1 Then Editor_Class.Family_Editor_Load_person_id(Adult_list, Person_id, Adult_list.SelectedIndex)
            If Child_list.SelectedIndex > -1 Then Editor_Class.Family_Editor_Load_person_id(Child_list, Person_id, Child_list.SelectedIndex)
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_library_loan] WHERE [person_id] =" + CStr(Person_id) + ";")
            ' MaxRowSE above -1 means the query returned at least one loan row.
            If MaxRowSE > -1 Then
                R = MsgBox("This person has at least one asset on loan from the Library, if you continue to delete the person the loaned assets will be assumed to have been returned, " + _
                                          "for further information on loaned assets 'Cancel' the operation of deleting this person and enter the library program or view information of loaned assets by pressing the 'Library' button in the toolbar of the family editor." + Carriage_R_D + _
                                          "Do you wish to continue with deleting this family?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc)
                If R = MsgBoxResult.No Then Exit Sub
            End If
            ' Stays set while entries are removed, so the list selection handlers return early
            ' instead of loading people midway through the deletion.
            moving_list = YES
            Dim Remove_person_id As Integer
            If Adult_list.SelectedIndex > -1 Then
                address_book_refresh = True
                Editor_Class.Family_Editor_Load_person_id(Adult_list, Person_id, Adult_list.SelectedIndex)
                Adult_list.Items.Remove(Adult_list.SelectedItem)
                Reset_Menu_Master_personal_colour()
            End If

            If Child_list.SelectedIndex > -1 Then
                Editor_Class.Family_Editor_Load_person_id(Child_list, Person_id, Child_list.SelectedIndex)
                Child_list.Items.Remove(Child_list.SelectedItem)
                Family_Members.SelectedIndex = -1
                Reset_Menu_Master_personal_colour()
            End If
            Rebuild_Family_Members_List(Adult_list, Child_list, Family_Members, User_Family_Members)
            ' The loan query is run again after the lists change. Each loaned asset's status field
            ' is updated and saved, and then all of this person's loan rows are deleted.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_library_loan] WHERE [person_id] =" + CStr(Person_id) + ";")
            If MaxRowSE > -1 Then
                For R = 0 To MaxRowSE
                    Remove_person_id = DB_Family_Edit_Single.ViewSE("asset_id", R)
                    DB_Family_Edit_Single2.OpenSE2("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" + CStr(Remove_person_id) + ";")
                    DB_Family_Edit_Single2.EditSE2("status", 0, 1)
                    DB_Family_Edit_Single2.SaveSE2()
                Next
                DB_Family_Edit_Single.DeleteAllRowsSE()
                DB_Family_Edit_Single.SaveSE()
            End If

'*** remove any portrait and not bible notes
            Dim Portrait As String = Portrait_Path + CStr(Person_id) + ".jpg"
            If IO.File.Exists(Portrait) Then IO.File.Delete(Portrait)

            Dim Bnotes As String = Nbpath + CStr(Person_id) + ".fll"
            If IO.File.Exists(Bnotes) Then IO.File.Delete(Bnotes)

            ' The name column is 146 wide when the grid has more than 8 rows, and 162 otherwise.
            If User_Family_Members.Rows.Count > 8 Then
                User_Family_Members.Columns(1).Width = 146
            Else
                User_Family_Members.Columns(1).Width = 162
            End If

            If Cloud_Active = YES Then Cloud_Remove_Person_From_File(Person_id)

            ' Clears the remembered positions, so the next selection has no previous person to
            ' save edits for.
            List_Box_Memory_Postion = -1
            People_Editor_Buttons(NO)
            Family_Entry_list_Memory = -1
            moving_list = NO

            Alter_Change(24)
            ' Selects the first entry of the family members list after the deletion.
            Family_Members.SelectedIndex = 0
        Catch ex As Exception
            err("Editor Delete Person", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' The family condition is saved with the family record (Condition column), so a change
    ''' flags the family fields like the surname does.
    ''' </summary>
    Private Sub Family_Condition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Family_Condition.SelectedIndexChanged
        Alter_Change(20)
    End Sub

End Class
