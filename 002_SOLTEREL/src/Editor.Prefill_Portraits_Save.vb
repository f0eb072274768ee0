Imports System.IO

Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    Private Sub Load_Pre_Family_Data()
        Dim text As String
        Dim index As Integer

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Surname.Text
        Surname.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        File_created.Text = Date_Short_Time(Now)
        File_Last_edit.Text = Date_Short_Time(Now)
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        index = Editor_Pre_fill.Family_Condition.SelectedIndex
        Family_Condition.SelectedIndex = index
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Residential_street.Text
        Residential_street.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Residential_street2.Text
        Residential_street2.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        Dim suburb_id, y As Integer
        Dim item_data As Object

        ' The suburb is matched by the id held in column 1 rather than by index, because the two
        ' combo boxes need not list their items in the same order. If no id matches, the selection
        ' is left unchanged.
        If Editor_Pre_fill.Residential_suburb.SelectedIndex > -1 Then
            ' When pass3 is -1 the suburb list has not been filled yet, so it is loaded before
            ' searching.
            If pass3 = -1 Then
                load_in_suburb()
            End If

            item_data = ComboItemD10(Editor_Pre_fill.Residential_suburb, 1, -1)
            suburb_id = item_data

            For y = 0 To Residential_suburb.Items.Count - 1
                item_data = ComboItemD10(Residential_suburb, 1, y)
                If suburb_id = item_data Then
                    Residential_suburb.SelectedIndex = y
                    Exit For
                End If
            Next y
        End If
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Residential_postcode.Text
        Residential_postcode.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Residential_map.Text
        Residential_map.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Residential_ref.Text
        Residential_ref.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Residential_state.Text
        Residential_state.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Residential_country.Text
        Residential_country.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Family_Phone.Text
        Family_Phone.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Family_Mobile.Text
        Family_Mobile.Text = text
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        text = Editor_Pre_fill.Family_email.Text
        Family_email.Text = text
        '***********************************************************************************************************************************************************************************************************************************
    End Sub

    Private Sub Load_Pre_Personal_Details(ByVal x As Integer, ByVal typ As Integer)
        Dim data(8) As String

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        If typ = 1 Then
            ' typ 1 reads from the pre-fill adult list; any other value reads from the child list.
            ' x must be a valid index in whichever list is chosen.
            data = CType(Editor_Pre_fill.Adult_list.Items.Item(x), Editor_Pre_ItemData).Detail_String
        Else
            data = CType(Editor_Pre_fill.Child_list.Items.Item(x), Editor_Pre_ItemData).Detail_String
        End If
        '***********************************************************************************************************************************************************************************************************************************

        '*******************************************************************************************************We store the EDITOR_PRE data here**************************************************************************************
        If pass4 = True Then load_in_occupation()

        Detail_Data(0) = data(0)                                                           'F Place the surname into the first location of the array
        Detail_Data(1) = data(1)                                                           'F Place the firstname into the second location of the array
        ' A value above zero in slot 2 marks Occupation_change for the current change_position.
        If data(2) > 0 Then Occupation_change(change_position) = True
        Detail_Data(2) = data(2)                                                           'F Place the baptism into the third location of the array
        Detail_Data(3) = data(3)                                                           'F Place the sex into the fourth location of the array
        Detail_Data(4) = data(4)                                                           'F Place the marital status into the fifth location of the array
        ' Source slots 5 to 8 move up by one into Detail_Data 6 to 9, and Detail_Data(5) is not
        ' filled here. Detail_Data therefore needs at least ten entries.
        Detail_Data(6) = data(5)
        Detail_Data(7) = data(6)
        Detail_Data(8) = data(7)
        Detail_Data(9) = data(8)
    End Sub

    Private Sub Btn_Family_Audio_Note_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_Audio_Note.Click
        If Cloud_Active = -1 Then
            ' In cloud mode audio depends on the host's setting, so the handler stops before the
            ' manager dialog opens.
            If Cloud_Audio_Active = 0 Then
                MsgBox("Unable to add any Audio to this family file." & Carriage_R_D &
                "This is because the Cloud Host program operating at the church office does not have Audio enabled within its setup area." & Carriage_R_D &
                "To enable Audio over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        End If

        Try
            PassA = Audio_Note
            ' pass1 is reset so that only a True returned by the dialog counts as accepted.
            ' Cancelling leaves the note and the button unchanged.
            pass1 = Nothing
            Editor_Audio_Manager.ShowDialog()
            If pass1 = True Then
                btn_Play_audio_Note.Enabled = True
                Audio_Note = PassA
                Alter_Change(17)
                ' The play button is enabled first and then disabled again if the returned note
                ' name is empty, so it ends up enabled only when a note exists.
                If Len(PassA) = 0 Then btn_Play_audio_Note.Enabled = False
            End If
        Catch ex As Exception
            err("Editor Add audio note", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Play_audio_Note_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Play_audio_Note.Click
        Try
            Dim my_audio As System.Media.SoundPlayer
            If IO.File.Exists(Audio_Path & Audio_Note) Then
                my_audio = New System.Media.SoundPlayer With {
                    .SoundLocation = Audio_Path & Audio_Note
                }
                ' Load reads the file synchronously before Play, which then plays asynchronously.
                ' SoundPlayer plays only WAV data.
                my_audio.Load()
                my_audio.Play()
            Else
                MsgBox("Unable to locate the audio file on this computer", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            err("Play audio note", ex, "", 0)
        End Try
    End Sub

    Private Sub File_Memo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles File_Memo.TextChanged
        ' Text set while the file is loading must not count as a user change.
        If Loading_Setups <> True Then                                              'K Ensure set-up when starting a new file
            Alter_Change(19)
            If Len(File_Memo.Text) > 0 Then
                Memo_Opening.Enabled = True
                ' Image indexes 2 and 3 mark the memo tab as empty or filled, and only those two
                ' values are swapped.
                If Tab_FileMemo.ImageIndex = 2 Then Tab_FileMemo.ImageIndex = 3
            Else
                ' Opening on the memo only makes sense when there is a memo, so clearing the text
                ' also unchecks the option.
                Memo_Opening.Enabled = False
                Memo_Opening.Checked = False
                If Tab_FileMemo.ImageIndex = 3 Then Tab_FileMemo.ImageIndex = 2
            End If
        End If
    End Sub

    Private Sub Btn_Family_move_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Family_move.Click
        Dim x, y As Integer

        Try
            ' Cloud_Active is an Integer, so comparing it with True means comparing with -1. This
            ' is the same test that the audio handler writes as = -1.
            If Cloud_Active = True Then
                MsgBox("While in Cloud mode you are unable to move a person to another family file, this needs to be done on the church office computer." & Carriage_R_D &
                "A transfer affects many different areas of the program at once, for integrity reasons to ensure the protection of your data this needs to be done at the church office.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Surname.Text)) = 0 Then
                Beep()
                MsgBox("Unable to do a transfer as a surname does not exist on this family file", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Test_If_CarePlus_Files_Exist(2, Adult_list, Child_list, Person_id) = True Then Exit Sub
            If Check_For_Saving_File(8) = True Then Exit Sub

            ' The original family's surname id is kept here because Surname_Id is replaced below
            ' when another file is loaded. Its marital status is reworked afterwards using this
            ' value.
            pass10 = Surname_Id                                                        'K Place the current surname id into pass10, this will be used latter when alerter errors

            '***************************************************************************************************************************************************************************************************************************
            '*************************Here we add the information to all the detail variables ready to do the transfer **************************************************************************************************
            '***************************************************************************************************************************************************************************************************************************
            pass4 = Nothing                                                            'K Reset pass4 to nothing
            ' If both an adult and a child are selected, the child block below runs second and
            ' overwrites PassA and pass1.
            If Adult_list.SelectedIndex > -1 Then                                      'K If an adult is selected then
                PassA = ListDesc(Adult_list, -1)                                       'K Pack the description of the selected adult into passA ready to be transfered
                Family_Editor_Load_person_id(Adult_list, x, Adult_list.SelectedIndex)  'K Load the selected persons unique id
                pass1 = x
                ' pass4 = -1 tells the transfer dialog that the person being moved is the first
                ' adult in the list.
                If Adult_list.SelectedIndex = 0 Then pass4 = -1
            End If

            If Child_list.SelectedIndex > -1 Then                                      'K If a child is selected then
                PassA = ListDesc(Child_list, -1)                                       'K Pack the description of the selected child into passA ready to be transfered
                Family_Editor_Load_person_id(Child_list, x, Child_list.SelectedIndex)  'K Load the selected child unique id
                pass1 = x
            End If

            pass2 = Surname_Id
            pass3 = Transfer_Exists
            PassB = Trim(Surname.Text)                                                 'K Place the surname into passB ready to be transfered
            Editor_Transfer.ShowDialog()
            ' The results below are read from the pass variables set by Editor_Transfer: pass1 =
            ' True means cancelled, pass3 = True means open the file in pass2, pass1 = 2 means
            ' moved into another family, and pass1 = 3 means moved into a new family file whose id
            ' is in pass4.
            If Read_only_test() = False Then Exit Sub
            If pass1 = True Then Exit Sub

            If pass3 = True Then
                address_book_refresh = True
                If Surname_Id = pass2 Then
                    MsgBox("You are already in the file of the person you wish to open", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                If Check_For_Saving_File(9) = True Then Exit Sub
                Surname_Id = pass2                                                     'K Assign the surname id properly so it can be loaded within the editor_novigate module
                ' Load_family_file returning -1 means the family could not be loaded, so a blank
                ' new file is set up instead.
                If Load_family_file() = -1 Then Setup_New_Family_File(True)
                Exit Sub
            End If

            If pass1 = 2 Then
                address_book_refresh = True
                ' Clearing Global_Change before the reload stops the earlier, now stale edits from
                ' being offered for saving.
                Global_Change = 0                                                      'K If any change event took place earlier we do not want to save original file as a new file has been transfered over

                ' This flag is raised only around the reload so that the audio note does not play
                ' while the file is reopened after a transfer.
                Dont_play_audio_note_on_reload = True
                If Load_family_file() = -1 Then Setup_New_Family_File(True)
                Dont_play_audio_note_on_reload = 0

                Rework_Out_Marital_Status(pass10)
                Alter_Change(24)
                Rework_Out_Marital_Status(y)
                MsgBox(PassE & " has now been transferred to the " & PassF & " family file as a " & PassG & Carriage_R_D & " If you need to position " & PassE & " to a different position in the " & PassF & " family then enter the family file and use the positioning arrows to realign the position", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If pass1 = 3 Then
                address_book_refresh = True
                Global_Change = 0                                                      'K Even if we reload the file there is nothing saveabl anyway as the child was the last person in the file
                Surname_Id = pass4                                                     'K Set the surname_id to the newly added surname_id
                If Load_family_file() = -1 Then Setup_New_Family_File(True)
                Rework_Out_Marital_Status(pass10)
                Alter_Change(24)
                MsgBox(PassE & " has now been transferred to their own family file.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        Catch ex As Exception
            err("Editor move person to another file", ex, "", 0)
        End Try
    End Sub

    Private Sub Family_Portrait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_Portrait.Click
        ' The full-size view opens only when both flags are set.
        If Delay_Portrait_Click = True AndAlso Can_Open_Portrait = True Then
            ' Len(...) = Nothing is a test for an empty string, so a blank path or a missing file
            ' both lead to the message.
            If Len(current_portrait_loaded) = Nothing Or IO.File.Exists(current_portrait_loaded) = False Then
                MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family." & Carriage_R_D &
                "If Portraits are not used within your church then it is recommended that you choose the File Memo tab so that each family file you enter the File Memo tab will be displayed instead of the Portrait tab.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            PassA = Surname.Text & " Family File"
            PassB = current_portrait_loaded
            Main_Menu_portrait.ShowDialog()
        End If
    End Sub

    Private Sub Portrait_listbox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Portrait_listbox.SelectedIndexChanged
        If Portrait_listbox.SelectedIndex > -1 Then
            Dim photo As String
            ' Each list item holds the full path of a portrait file.
            photo = Portrait_listbox.Items.Item(Portrait_listbox.SelectedIndex).ToString 'K Pick up the full path of the current photo
            current_portrait_loaded = photo
            load_portrait(Family_Portrait, photo)
            portrait_name_label.Text = ListItemD12(Portrait_listbox, -1)

            ' Only one portrait means nothing to move to. Focus is moved off the arrows because
            ' neither of them is usable.
            If Portrait_listbox.SelectedIndex = 0 And Portrait_listbox.Items.Count = 1 Then
                Portrait_up.Enabled = False
                Portrait_down.Enabled = False
                Surname.Focus()
            ElseIf Portrait_listbox.SelectedIndex = 0 And Portrait_listbox.Items.Count > 1 Then
                Portrait_up.Enabled = False
                Portrait_down.Enabled = True
                Portrait_down.Focus()
            ElseIf Portrait_listbox.SelectedIndex = Portrait_listbox.Items.Count - 1 Then
                Portrait_up.Enabled = True
                Portrait_down.Enabled = False
                Portrait_up.Focus()
            Else
                Portrait_up.Enabled = True
                Portrait_down.Enabled = True
            End If
        End If
    End Sub

    Private Sub Portrait_down_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Portrait_down.Click
        ' Any error in this handler is skipped silently, including failures while writing the
        ' position file or the table.
        On Error Resume Next
        Dim my_file As FileStream
        Dim next_item As Integer

        Dim path As String

        If Blank_photo_active = -1 Then
            blank_positioning_for_main_menu_change = -1

            ' With the blank photos showing, the arrows cycle the blank photo number instead of
            ' the portrait list. The choice is saved in Blank_Position.dat so it survives a
            ' restart.
            Current_Blank_Photo -= 1 : If Current_Blank_Photo < 1 Then Current_Blank_Photo = 9
            Blank_Photos()

            path = local_setting_path & "Blank_Position.dat"
            If File.Exists(path) = True Then
                File.Delete(path)
            End If
            my_file = File.Create(path)
            Dim sw As StreamWriter = New StreamWriter(my_file)
            sw.Write(Current_Blank_Photo)
            sw.Close()
            sw.Dispose()
        Else
            ' Down moves to the next higher index in the list; the selection is not changed past
            ' the last item.
            next_item = Portrait_listbox.SelectedIndex + 1
            If next_item < Portrait_listbox.Items.Count Then
                Portrait_listbox.SelectedIndex = next_item
            End If
            Last_portrait_loaded = next_item

            ' Tbl_Last_Portrait keeps one row per surname_id. It is updated when the row exists
            ' and added otherwise, so a family never gets a second row.
            OpenSE("SELECT * FROM [Tbl_Last_Portrait] where [surname_id] = " & Surname_Id & ";")
            If MaxRowSE > -1 Then
                EditSE("Last_Portrait", 0, Last_portrait_loaded)
            Else
                AddRowSE()
                RowDataSE("Surname_id", Surname_Id)
                RowDataSE("Last_Portrait", Last_portrait_loaded)
                UpdateRowSE()
            End If
            SaveSE()
        End If
    End Sub

    Private Sub Portrait_up_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Portrait_up.Click
        On Error Resume Next
        Dim my_file As FileStream
        Dim next_item As Integer

        Dim path As String

        If Blank_photo_active = -1 Then
            blank_positioning_for_main_menu_change = -1

            Current_Blank_Photo += 1 : If Current_Blank_Photo > 9 Then Current_Blank_Photo = 1
            Blank_Photos()

            path = local_setting_path & "Blank_Position.dat"
            ' File.Create truncates an existing file, so the old position is replaced without
            ' deleting it first.
            my_file = File.Create(path)
            Dim sw As StreamWriter = New StreamWriter(my_file)
            sw.Write(Current_Blank_Photo)
            sw.Close()
            sw.Dispose()
        Else
            ' Up moves to the next lower index; the selection is not changed below the first item.
            next_item = Portrait_listbox.SelectedIndex - 1
            If next_item > -1 Then
                Portrait_listbox.SelectedIndex = next_item
            End If
            Last_portrait_loaded = next_item

            OpenSE("SELECT * FROM [Tbl_Last_Portrait] where [surname_id] = " & Surname_Id & ";")
            If MaxRowSE > -1 Then
                EditSE("Last_Portrait", 0, Last_portrait_loaded)
            Else
                AddRowSE()
                RowDataSE("Surname_id", Surname_Id)
                RowDataSE("Last_Portrait", Last_portrait_loaded)
                UpdateRowSE()
            End If
            SaveSE()
        End If
    End Sub

    Private Sub Details_Tab_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Details_Tab.SelectedIndexChanged
        ' Tab index 1 holds the file memo, so the portrait controls are disabled while it is shown
        ' and focus goes straight to the memo text.
        If Details_Tab.SelectedIndex = 1 Then
            Portrait_box.Enabled = False
            portrait_name_label.Enabled = False
            File_Memo.Focus()
        Else
            Portrait_box.Enabled = True
            portrait_name_label.Enabled = True
        End If
    End Sub

    Private Sub Label69_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label69.Click
    End Sub

    Private Sub Save_Family_data()
        Dim vital_zip_path As String

        Try
            Cancel_all_operations = False

            ' A file with no surname and no adults is treated as untouched. The one-shot
            ' allow_exit_editor flag lets the editor close without saving or prompting, and it is
            ' cleared before closing so the close is not repeated.
            If Len(Trim(Surname.Text)) = 0 And Adult_list.Items.Count = Nothing Then
                If allow_exit_editor = True Then
                    allow_exit_editor = False
                    Dont_Save_Data = True
                    Me.Close()
                    Cancel_all_operations = True
                End If
                Exit Sub
            End If
            '***********************************************************************************************************************************************************************************************************************************

            '***********************************************************************************************************************************************************************************************************************************
            '*************************Here we check that the file is connected to the cloud program in order for it to be setup and saved *********************************************************************************
            '***********************************************************************************************************************************************************************************************************************************
            If Test_Cloud_Ability_To_Save() = False Then
                Cancel_all_operations = False
                Exit Sub
            End If

            '***********************************************************************************************************************************************************************************************************************************
            If Len(Trim(Residential_postcode.Text)) > 0 And Residential_suburb.SelectedIndex = -1 Then         'K Check that if a post code is added a suburb must also be selected
                MsgBox("Before continuing you need to enter a 'Residential Suburb', as you cannot enter a post code without a suburb selection", MsgBoxStyle.Information, Pc)
                Cancel_all_operations = True
                Exit Sub
            End If

            If Len(Trim(Postal_postcode.Text)) > 0 And Postal_suburb.SelectedIndex = -1 Then                   'K Check that if a post code is added a suburb must also be selected
                MsgBox("Before continuing you need to enter a 'Postal Suburb', as you cannot enter a post code without a suburb selection", MsgBoxStyle.Information, Pc)
                Cancel_all_operations = True
                Exit Sub
            End If

            ' Answering Yes closes without saving. Either way Cancel_all_operations is set, so
            ' callers stop whatever they were about to do after the save.
            If Len(Trim(Surname.Text)) = 0 Then                                                             'K Check that a surname has been entered for this file and if not a message is given telling user that all will be lost if the program is now exited.
                If MsgBox("Before continuing you need to enter a 'Surname' into this family file" & Carriage_R_D & "Do you wish to exit the family editor without saving the file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    Dont_Save_Data = True
                    Me.Close()
                End If
                Cancel_all_operations = True
                Exit Sub
            End If


            ' Count = Nothing compares against zero here, so this fires when the adult list is
            ' empty.
            If Adult_list.Items.Count = Nothing Then                                                            'K Check that a personal has been entered for this file on the far left box and if not a message is given telling user that all will be lost if the program is now exited.
                If MsgBox("Before continuing you need to enter at least one persons 'Given' name into this family file" & Carriage_R_D & "Do you wish to exit the family editor without saving the file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    Dont_Save_Data = True
                    Me.Close()
                End If
                Cancel_all_operations = True
                Exit Sub
            End If

            ' In evaluation mode the warning appears only when something changed. The change flags
            ' are reset anyway, so the same warning is not raised again on the next attempt.
            If evaluation = True Then
                If Global_Change = True Then
                    MsgBox("Unable to save this family file while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                End If
                Reset_change_objects()
                Exit Sub
            End If
            If Read_only_test() = False Then
                Reset_change_objects()
                Exit Sub
            End If
            '***********************************************************************************************************************************************************************************************************************************

            Get_People_Personal_Id()                                                            'K First group together the adult and child id's 


            '***********************************************************************************************************************************************************************************************************************************
            '************************Allow other computers to Connect into your Cloud Program to get an updated Family File Saved for them*************************************************************************
            '***********************************************************************************************************************************************************************************************************************************

            Prepare_Cloud_File_Saving()

            ' Mode 1 is a new family and mode 2 is an existing one; any other value skips both
            ' routines but still runs the personal, family and memo saves below.
            Select Case Family_File_Mode                                                        'K Work out if new or existing family
                Case 1
                    Save_New_Family()
                Case 2
                    Save_Exisiting_family()
            End Select

            Try
                ' This builds the surname followed by the first adult's description, and adds the
                ' second adult after " & " only when there are exactly two adults. Any failure
                ' here is swallowed so that it never blocks the save.
                Visitation_Test = Trim(Surname.Text) & " " & ListDesc(Adult_list, 0)
                If Adult_list.Items.Count = 2 Then
                    Visitation_Test = Visitation_Test & " & " & ListDesc(Adult_list, 1)
                End If

            Catch ex As Exception

            End Try

            Save_personal_information()                                                    'K Run this module now to save all the personal details
            Save_Family_Information()                                                      'K Save the family information that is stored away in the file detail database
            Save_file_memo()                                                               'K Save the file memo information that is stored away in the file detail database
            vital_zip_path = Church_Path & "Loaded.dat"
            ' This marker file is written only once; later saves leave an existing one untouched.
            If File.Exists(vital_zip_path) = False Then                                     'K If the file does not exist
                Dim my_file As FileStream = File.Create(vital_zip_path)
                Dim sw As StreamWriter = New StreamWriter(my_file)
                sw.Write("DataBase Loaded")
                sw.Close()
                sw.Dispose()
            End If

            '***********************************************************************************************************************************************************************************************************************************
            '********************* Confirm save on the information that has been added *****************************************************************************************************************************************
            '***********************************************************************************************************************************************************************************************************************************
            File_Last_edit.Text = Date_Short_Time(Now)
            '***********************************************************************************************************************************************************************************************************************************

            Rebuild_personal_details = 0
            Reset_change_objects()                                                                          'K Reset all the change positions to false ready to detect any changes that will be made after this file is saved.

            ' Once a save succeeds the file counts as existing, so a later save in the same
            ' session updates it instead of adding it again.
            Family_File_Mode = 2
            Work_out_birthday_age(BirthDate.Text)               'K Update the age within birthdays

            ' The selection handlers are re-run with a Nothing sender so the displayed person
            ' details are refreshed from the data that was just saved. The save left Detail_Data
            ' on the last person it wrote, so no row is remembered: the screen is not written back.
            List_Box_Memory_Postion = -1
            Dim no_sender As Object
            no_sender = Nothing
            If Adult_list.SelectedIndex > -1 Then Adult_list_SelectedIndexChanged(no_sender, Dummy)
            If Child_list.SelectedIndex > -1 Then Child_list_SelectedIndexChanged(no_sender, Dummy)

        Catch ex As Exception
            err("Editor Save Family", ex, "", 0)
        End Try
    End Sub

    Private Sub Get_People_Personal_Id()
        Dim total_file_ids, x, previous_person_id, current_change_id, y As Integer
        Dim my_listbox As System.Windows.Forms.ListBox


        ' Builds three parallel arrays indexed by one running position: adults first, then
        ' children. With 2 adults and 3 children, total_file_ids is 4, so every array runs 0 to 4,
        ' and the second child sits at position 3 with Id_position(3,0) = 2 and Id_position(3,1) =
        ' 1.
        total_file_ids = Adult_list.Items.Count + Child_list.Items.Count - 1
        ReDim Id_Used(total_file_ids)
        ReDim Id_position(total_file_ids, 1)                    'K Id_position is used to store the relevant index point of each id_use

        ReDim Change_position_order(total_file_ids)


        x = -1

        For y = 0 To Adult_list.Items.Count - 1                                                         'K Count through the adult listbox
            x += 1
            my_listbox = Adult_list
            Family_Editor_Load_person_id(my_listbox, previous_person_id, y)
            Adult_list = my_listbox
            Id_Used(x) = previous_person_id                                                             'K Place the id of each adult
            ' Column 0 records which list the person came from (1 for adults, 2 for children), and
            ' column 1 records their index within that list, so a position can be traced back to
            ' its row.
            Id_position(x, 0) = 1
            Id_position(x, 1) = y

            my_listbox = Adult_list
            Family_Editor_Load_change_pos(my_listbox, current_change_id, y)
            Adult_list = my_listbox
            ' Change_position_order stays aligned with Id_Used, so the same x refers to the same
            ' person in all three arrays.
            Change_position_order(x) = current_change_id
        Next y

        For y = 0 To Child_list.Items.Count - 1                                                         'K Count through the child listbox
            x += 1
            my_listbox = Child_list
            Family_Editor_Load_person_id(my_listbox, previous_person_id, y)
            Child_list = my_listbox
            Id_Used(x) = previous_person_id                                                             'K Place the id of each child
            Id_position(x, 0) = 2
            Id_position(x, 1) = y

            my_listbox = Child_list
            Family_Editor_Load_change_pos(my_listbox, current_change_id, y)
            Child_list = my_listbox
            Change_position_order(x) = current_change_id
        Next y
    End Sub

End Class
