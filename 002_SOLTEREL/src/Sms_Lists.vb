''' <summary>
''' Manages saved SMS recipient lists. It fills a list box with every list of type 2 from
''' tbl_list_name, and the user can load, create, re-save, extend, edit or delete a list, with
''' members written to tbl_list_groups from the people ticked in column 0 of Datagridview_Global.
''' Each list box entry carries its list id, which ListItemD reads back. Every changing action, and
''' the edit action, first stops if check_locked_family returns -1. get_load_order must run before a
''' list record is written, because it fills list_order and list_active from Global_Checklist.
''' Results reach the caller through shared globals (pass1, Get_list_ID, Sms_Mode, PassA,
''' Sms_list_refresh), and when Cloud_Active is -1 each change is also passed to Create_New_list,
''' Create_Redo_list or Create_Updated_list.
''' </summary>
Public Class Sms_Lists
    Dim list_order As String
    Dim list_active As String
    Dim list_hidden As Integer
    Dim list_other_surname As Integer
    Dim list_type As Integer

#Region "Help"

    ''' <summary>
    ''' Passes every key press on the form, together with the form's Tag, to the help loader, so the
    ''' help topic shown depends on that Tag value.
    ''' </summary>
    Private Sub Email_Lists_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

#End Region

    ''' <summary>
    ''' The automatic scale mode is set before InitializeComponent creates the controls and the
    ''' rescale is applied after they exist, so these three calls should keep this order.
    ''' </summary>
    Public Sub New()
        ' Scaling.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Scaling.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Lists_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Help
            Help_Setup.LoadHelp(Me)

            ' pass1 is cleared each time the form loads, so after the dialog closes the caller
            ' sees 0 unless Btn_load_Click succeeds and sets it to 1.
            pass1 = 0

            ' Only lists with list_type 2 are shown; btn_save_new_Click writes that same type, so
            ' a newly saved list matches this filter the next time the form loads.
            OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;")

            ' MaxRowSV is used as the last row index, so the loop covers rows 0 to MaxRowSV; when
            ' it is -1 the body does not run and the box stays empty.
            For idx1 = 0 To MaxRowSV
                ' Each entry keeps list_name as its text and list_id as its data, and every other
                ' handler recovers the id with ListItemD on the selected index.
                ListBuild(List_Name, ViewSV("list_name", idx1), ViewSV("list_id", idx1))
            Next
        Catch ex As Exception
            err("SMS Lists load event", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_load_Click(sender As System.Object, e As System.EventArgs) Handles Btn_load.Click
        Try
            ' In Visual Basic the first = assigns and the second compares, so pass35 receives the
            ' tick state of Ignore_p.
            pass35 = Ignore_p.Checked = True
            Dim order As Integer
            ' Exit if the user did not select a list.
            If List_Name.SelectedIndex = -1 Then  ' If no list selected then.
                MsgBox("Please select a list to load first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' order is the list_id stored with the selected entry, not the entry's position in the
            ' box.
            order = ListItemD(List_Name, List_Name.SelectedIndex)
            PassA = List_Name.SelectedItem.ToString
            ' If load_Sms_List returns -1, the handler ends with the form still open and without
            ' setting Sms_Mode, Get_list_ID or pass1.
            If Sms_Module.load_Sms_List(order) = -1 Then
                Exit Sub
            End If
            ' These three globals are the handler's result: Sms_Mode becomes 4, Get_list_ID the
            ' loaded list id and pass1 the success value 1.
            Sms_Mode = 4
            Get_list_ID = order
            pass1 = 1
            ' Closing the dialog leaves the window undisposed, so pass1, Get_list_ID and Sms_Mode stay
            ' set.
            Me.Close()
        Catch ex As Exception
            err("SMS list load list", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the membership of the selected existing list with the currently tagged grid rows
    ''' and rewrites the list record's send mode, flags and order strings.
    ''' </summary>
    Private Sub btn_re_save_Click(sender As System.Object, e As System.EventArgs) Handles btn_re_save.Click
        Try
            Dim found As Integer
            Dim answer As Integer
            Dim hidden As Integer
            Dim i As Integer
            Dim name As String
            Dim list As Integer
            Dim other_surname As Integer
            Dim next_idx As Integer
            ' Check to see if files locked.
            If check_locked_family() = -1 Then
                Exit Sub
            End If
            ' Check to see if any people tagged for adding to the list
            If Datagridview_Global.Rows.Count = 0 Then
                answer = MsgBox("Please load people into the SMS program before attempting to re save a list", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' The scan stops at the first row whose column 0 holds True; found starts at 0 and
            ' becomes -1 only if such a row exists.
            For i = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global.Item(0, i).Value = True Then
                    found = -1
                    Exit For
                End If
            Next
            If found = 0 Then
                answer = MsgBox("Nobody has been tagged for adding to the list", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If List_Name.SelectedIndex = -1 Then  ' If no list selected then.
                answer = MsgBox("To re save a list first select the list name to re save it to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            name = List_Name.SelectedItem.ToString
            answer = MsgBox("Please confirm that you wish to re save the list under the name '" & name & "'", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If answer = vbNo Then Exit Sub
            ' get_load_order must run before the list record is edited, because list_order and
            ' list_active are written from the fields it fills.
            list = ListItemD(List_Name, List_Name.SelectedIndex)
            ' get order
            get_load_order()

            CursorBusy()

            ' Update the list name record.
            OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(list) & ";")

            ' A MaxRowSE of -1 means the query matched no record for this id, so the handler frees
            ' the cursor and stops before any member rows are deleted or written.
            If MaxRowSE = -1 Then
                CursorFree()
                MsgBox("Unable to re save under this list name as all data attached to this list has been remove. It is suggested you delete this list then create a new one", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Row 0 is the record matched by list_id; the hidden and surname flags are stored
            ' directly from the check boxes' Checked values.
            EditSE("list_Send", 0, list_Family_Mode)
            EditSE("list_hidden", 0, Global_Sms_Hidden_Checkbox.Checked)
            EditSE("list_other_surname", 0, Global_Sms_Surname_Checkbox.Checked)
            EditSE("list_order", 0, list_order)
            EditSE("list_order_active", 0, list_active)
            SaveSE()

            ' Delete all previous records for this list group name
            OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list) & ";")
            ' The open set holds only this list's member rows, so deleting and saving them first
            ' makes the rows added below replace the old membership instead of adding to it.
            DeleteAllRowsSE()
            SaveSE()
            ' Add all the selected people.
            For i = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global.Item(0, i).Value = True Then
                    ' Else selected for adding to the list.
                    next_idx = next_idx + 1
                    ' New rows go into the same open set of tbl_list_groups that was just emptied,
                    ' and the single SaveSE after the loop writes them together.
                    AddRowSE()
                    ' Grid column layout depends on list_Family_Mode: in mode 1 the person id,
                    ' forced list and forced person are in columns 5, 6 and 7, and in any other
                    ' mode they are in columns 6, 7 and 8.
                    If list_Family_Mode = 1 Then
                        RowDataSE("list_id", list)
                        RowDataSE("person_id", Datagridview_Global.Item(5, i).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(6, i).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(7, i).Value)
                        ' Each written member's person id is also passed, with the code 10, to
                        ' Individual_Tagging_TimeStamp.
                        Individual_Tagging_TimeStamp(Val(Datagridview_Global.Item(5, i).Value), 10)
                    Else
                        RowDataSE("list_id", list)
                        RowDataSE("person_id", Datagridview_Global.Item(6, i).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(7, i).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(8, i).Value)
                        Individual_Tagging_TimeStamp(Val(Datagridview_Global.Item(6, i).Value), 10)
                    End If
                    UpdateRowSE()
                End If
            Next
            SaveSE()

            ' For the cloud copy the check box states are converted to -1 or 0 instead of being
            ' passed as Checked values.
            If Cloud_Active = -1 Then
                If Global_Sms_Hidden_Checkbox.Checked = True Then
                    hidden = -1
                Else
                    hidden = 0
                End If
                If Global_Sms_Surname_Checkbox.Checked = True Then
                    other_surname = -1
                Else
                    other_surname = 0
                End If

                ' next_idx counts the rows written, so next_idx - 1 is the last zero-based index;
                ' with three tagged people it passes 2.
                Create_Redo_list(next_idx - 1, list_Family_Mode, list, hidden, other_surname, list_order, list_active)
            End If


            CursorFree()
            MsgBox("List has been Re Saved", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            err("SMS list save list", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Encodes Global_Checklist as two strings with one entry per item, in item order. For example,
    ''' items whose stored ids are 0, 2 and 1, with the first and third ticked, give list_order
    ''' "132" and list_active "101".
    ''' </summary>
    Sub get_load_order()
        ' Calculate people order.
        list_order = ""
        list_active = ""
        ' Str puts a leading space before a positive number and Trim removes it, so each stored id
        ' plus one is appended as bare digits with no separator.
        For idx1 = 0 To Global_Checklist.Items.Count - 1
            ' Need to decrement the list counter since the checklists start inumbering from zero.
            list_order = list_order & Trim(Str(ListItemD(Global_Checklist, idx1) + 1))
            If Global_Checklist.GetItemChecked(idx1) = True Then
                list_active = list_active & "1"
            Else
                list_active = list_active & "0"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns -1 as soon as any item is ticked. Only when none is ticked does it show the message
    ''' and return 0, which btn_save_new_Click treats as a reason to stop.
    ''' </summary>
    Private Function test_order() As Integer
        ' Confirm at least one item is ticked.
        For idx1 = 0 To Global_Checklist.Items.Count - 1
            If Global_Checklist.GetItemChecked(idx1) = True Then
                Return -1
            End If
        Next
        MsgBox("Unable to save any files until you 'Check' at least one SMS option to load in", MsgBoxStyle.Information, Pc)
        Return 0
    End Function

    ''' <summary>
    ''' Creates a new type 2 list named from list_title and containing the tagged grid rows, then
    ''' adds it to the list box and resets the buttons.
    ''' </summary>
    Private Sub btn_save_new_Click(sender As System.Object, e As System.EventArgs) Handles btn_save_new.Click
        Try
            Dim answer As Integer
            Dim name As String
            Dim found As Integer
            Dim list As Integer
            Dim i As Integer
            Dim count As Integer
            ' Check to see if files locked.
            If check_locked_family() = -1 Then
                Exit Sub
            End If
            ' Check to see if the check boxes have been checked.
            If test_order() = 0 Then
                Exit Sub
            End If
            ' Check to see if any people tagged for adding to the list
            If Datagridview_Global.Rows.Count = 0 Then
                answer = MsgBox("Please load people into the SMS program before attempting to save a list", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' To save to a new list name need to make sure there are people available to save to a new group name.
            For i = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global.Item(0, i).Value = True Then
                    found = -1
                    Exit For
                End If
            Next
            If found = 0 Then
                answer = MsgBox("Nobody has been tagged for adding to the list", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(list_title.Text)) = 0 Then
                answer = MsgBox("To save a new list you need to enter a new list name for it to be saved to", MsgBoxStyle.Information, Pc)
                list_title.Focus()
                Exit Sub
            End If

            ' Check the name entered is not already in use.
            For i = 0 To List_Name.Items.Count - 1
                ' The comparison ignores case and trims the typed name, so "Youth" and " youth "
                ' count as the same; only names already in List_Name, that is type 2 lists, are
                ' checked.
                If UCase(List_Name.Items.Item(i).ToString) = UCase(Trim(list_title.Text)) Then
                    answer = MsgBox("The name you entered for the new list is already being used", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next
            ' Save people to a new list name .
            If get_unique_id(list, 57) = 0 Then Exit Sub
            CursorBusy()
            ' Sms_list_refresh is set to -1 here and in Btn_delete_Click, after a list has been
            ' added or removed.
            Sms_list_refresh = -1
            ' get order
            get_load_order()

            name = Trim(list_title.Text)
            ' list holds the id obtained from get_unique_id(list, 57), and a return of 0 from that
            ' call has already stopped the save. This opens the table by name rather than a query
            ' and adds one record carrying the name, id, type 2 and the settings that
            ' btn_re_save_Click also writes.
            OpenSE("tbl_list_name")
            AddRowSE()
            RowDataSE("list_name", name)
            RowDataSE("list_id", list)
            RowDataSE("list_type", 2)
            RowDataSE("list_Send", list_Family_Mode)
            RowDataSE("list_hidden", Global_Sms_Hidden_Checkbox.Checked)
            RowDataSE("list_other_surname", Global_Sms_Surname_Checkbox.Checked)
            RowDataSE("list_order", list_order)
            RowDataSE("list_order_active", list_active)
            UpdateRowSE()
            SaveSE()
            ' Add all the selected people.
            OpenSE("tbl_list_groups")
            ' count is reset here and increases once per tagged row, so count - 1 passed to
            ' Create_New_list is the last zero-based index.
            count = 0
            For i = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global.Item(0, i).Value = True Then
                    ' Else selected for adding to the list.
                    count = count + 1
                    AddRowSE()
                    ' The column layout is the same as in btn_re_save_Click: columns 5 to 7 in
                    ' family mode 1, and columns 6 to 8 otherwise.
                    If list_Family_Mode = 1 Then
                        RowDataSE("list_id", list)
                        RowDataSE("person_id", Datagridview_Global.Item(5, i).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(6, i).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(7, i).Value)
                        Individual_Tagging_TimeStamp(Val(Datagridview_Global.Item(5, i).Value), 10)
                    Else
                        RowDataSE("list_id", list)
                        RowDataSE("person_id", Datagridview_Global.Item(6, i).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(7, i).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(8, i).Value)
                        Individual_Tagging_TimeStamp(Val(Datagridview_Global.Item(6, i).Value), 10)
                    End If
                    UpdateRowSE()
                End If
            Next
            SaveSE()
            If Cloud_Active = -1 Then
                Create_New_list(count - 1, list_Family_Mode, name, list, 2, email_list_hidden, email_list_other_surname, list_order, list_active)
            End If

            list_title.Text = ""
            ' The new entry is added with its id so it can be loaded, edited or deleted without
            ' reopening the form; clearing the selection and calling list_Name_deactive then
            ' leaves only btn_save_new enabled.
            ListBuild(List_Name, name, list)
            List_Name.SelectedIndex = -1
            list_Name_deactive()
            CursorFree()
            answer = MsgBox("The New List '" & name & "' has been saved", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            err("SMS list save2", ex, "", 0)
        End Try

    End Sub

    Private Sub Btn_delete_Click(sender As System.Object, e As System.EventArgs) Handles Btn_delete.Click
        Try
            Dim name As String
            Dim list As Integer
            Dim answer As Integer
            ' Check to see if files locked.
            If check_locked_family() = -1 Then
                Exit Sub
            End If
            ' Exit if the user did not select a list.
            If List_Name.SelectedIndex = -1 Then  ' If no list selected then.
                MsgBox("Please select the list you wish to remove", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            name = List_Name.SelectedItem.ToString
            answer = MsgBox("Please confirm that you wish to remove this list '" & name & "' from Pastoral Care", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If answer = vbNo Then Exit Sub

            ' Do the deletion. 
            ' Get list ID
            list = ListItemD(List_Name, List_Name.SelectedIndex)
            ' Remove from list table. 
            OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(list) & ";")
            DeleteAllRowsSE()
            SaveSE()
            If Cloud_Active = -1 Then
                ' Cloud change messages are ☺-separated strings whose first field gives the kind:
                ' here 2 followed by the list id, and in Btn_add_Click 1 followed by the member
                ' details.
                Create_Updated_list("2☺" & list)
            End If
            ' Update the list of names
            List_Name.Items.Remove(List_Name.SelectedItem)
            ' Reset the ListIndex of the list of names to -1.
            List_Name.SelectedIndex = -1
            answer = MsgBox("The list '" & name & "' has been deleted", MsgBoxStyle.Information, Pc)
            list_Name_deactive()
            Sms_list_refresh = -1
        Catch ex As Exception
            err("SMS List delete", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds tagged people who are not yet on the selected list, keeping its existing members, and
    ''' saves each new member as soon as it is added.
    ''' </summary>
    Private Sub Btn_add_Click(sender As System.Object, e As System.EventArgs) Handles Btn_add.Click
        Try
            Dim answer As Integer
            Dim person As Integer
            Dim name As String
            Dim found As Integer
            Dim list As Integer
            Dim i As Integer
            Dim test As Integer
            Dim forced_list As Integer
            Dim forced_person As Integer
            Dim hidden As Integer
            ' Check to see if files locked.
            If check_locked_family() = -1 Then
                Exit Sub
            End If
            ' Check to see if any people tagged for adding to the list
            If Datagridview_Global.Rows.Count = 0 Then
                answer = MsgBox("Please load people into the email program before attempting to add new people to the list", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            For i = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global.Item(0, i).Value = True Then
                    found = -1
                    Exit For
                End If
            Next
            If found = 0 Then
                answer = MsgBox("Nobody has been tagged for adding to the list", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If List_Name.SelectedIndex = -1 Then  ' If no list selected then.
                answer = MsgBox("Please select the list you wish to add people to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            answer = MsgBox("Please confirm that you wish to add people to the selected list", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If answer = vbNo Then Exit Sub
            CursorBusy()
            list = ListItemD(List_Name, List_Name.SelectedIndex)

            ' The inner Try swallows any error while reading or updating the list record, so a
            ' missing record or an unreadable list_hidden value does not stop people being added.
            Try
                OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(list) & ";")
                ' The flag is written only while the stored value is 0. A ticked box is stored as
                ' True, which CInt turns into -1, so once the flag is set, later adds do not clear
                ' it.
                If CInt(ViewSE("list_hidden", 0)) = 0 Then
                    ' Update to the hidden state.
                    EditSE("list_hidden", 0, Global_Sms_Hidden_Checkbox.Checked)
                    SaveSE()
                End If
            Catch ex As Exception
            End Try

            ' found is reused here: it is reset to 0 and now records whether at least one new
            ' member was written, which decides the final message.
            found = 0
            For i = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global.Item(0, i).Value = True Then
                    ' So person is first column in datagridview
                    ' Determine of the selected person is already on the list.
                    If list_Family_Mode = 1 Then
                        person = Datagridview_Global.Item(5, i).Value
                    Else
                        person = Datagridview_Global.Item(6, i).Value
                    End If
                    ' One query per tagged person looks for a row with this list and person. A new
                    ' row is added only when MaxRowSE is -1, so running the handler twice does not
                    ' add anyone twice.
                    OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list) & " AND [Person_id]=" & Str(person) & ";")
                    If MaxRowSE = -1 Then
                        found = -1
                        AddRowSE()
                        If list_Family_Mode = 1 Then
                            RowDataSE("list_id", list)
                            RowDataSE("person_id", Datagridview_Global.Item(5, i).Value)
                            RowDataSE("forced_list", Datagridview_Global.Item(6, i).Value)
                            RowDataSE("forced_person", Datagridview_Global.Item(7, i).Value)
                            test = Datagridview_Global.Item(5, i).Value
                            forced_list = Datagridview_Global.Item(6, i).Value
                            forced_person = Datagridview_Global.Item(7, i).Value

                        Else
                            RowDataSE("list_id", list)
                            RowDataSE("person_id", Datagridview_Global.Item(6, i).Value)
                            RowDataSE("forced_list", Datagridview_Global.Item(7, i).Value)
                            RowDataSE("forced_person", Datagridview_Global.Item(8, i).Value)
                            test = Datagridview_Global.Item(6, i).Value
                            forced_list = Datagridview_Global.Item(7, i).Value
                            forced_person = Datagridview_Global.Item(8, i).Value
                        End If
                        UpdateRowSE()
                        ' Each new member is saved on its own, unlike the single save after the
                        ' loop in the re-save and save-new handlers.
                        SaveSE()
                        If Cloud_Active = -1 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                hidden = -1
                            Else
                                hidden = 0
                            End If

                            ' test holds the same person id as person, so the id appears twice.
                            ' The fields are list, hidden, person, family mode, person id, forced
                            ' list and forced person.
                            Create_Updated_list("1☺" & list & "☺" & hidden & "☺" & person & "☺" & list_Family_Mode & "☺" & test & "☺" & forced_list & "☺" & forced_person)
                        End If
                    End If
                End If
            Next
            name = List_Name.SelectedItem.ToString
            CursorFree()
            If found = -1 Then
                answer = MsgBox("The selected people have been added to the '" & name & "' list", MsgBoxStyle.Information, Pc)
            Else
                answer = MsgBox("No new people have been selected to add to the '" & name & "' list, all selected people where already on this list", MsgBoxStyle.Information, Pc)
            End If

        Catch ex As Exception
            err("SMS list add to list", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the selected list id to Sms_Lists_Edit through pass1 and shows that form modally.
    ''' </summary>
    Private Sub Btn_edit_Click(sender As System.Object, e As System.EventArgs) Handles Btn_edit.Click
        Try
            ' Check to see if files locked.
            If check_locked_family() = -1 Then
                Exit Sub
            End If
            ' Exit if the user did not select a list.
            If List_Name.SelectedIndex = -1 Then  ' If no list selected then.
                MsgBox("Please select the list you wish to edit first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Form calls Sms_Lists_Edit Form.
            pass1 = ListItemD(List_Name, List_Name.SelectedIndex)
            Sms_Lists_Edit.ShowDialog()
        Catch ex As Exception
            err("SMS list edit list", ex, "", 0)
        End Try
    End Sub

    Private Sub List_Name_Click(sender As System.Object, e As System.EventArgs) Handles List_Name.Click
        list_Name_Active()
    End Sub

    Private Sub List_Name_DoubleClick(sender As System.Object, e As System.EventArgs) Handles List_Name.DoubleClick
        ' Double-clicking a list loads it the same way the Load button does; Dummy is passed as
        ' the event arguments, which Btn_load_Click does not use.
        Btn_load_Click(sender, Dummy)
    End Sub
    Private Sub List_Name_GotFocus(sender As System.Object, e As System.EventArgs) Handles List_Name.GotFocus
    End Sub
    Private Sub List_Name_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles List_Name.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' With no selection this changes nothing. With a selection, saving a new list is disabled and
    ''' load, edit and delete are enabled, while re-save and add are enabled only if
    ''' Datagridview_Global has rows, because both write from those rows.
    ''' </summary>
    Private Sub list_Name_Active()
        If List_Name.SelectedIndex > -1 Then
            ' Activate all buttons.
            btn_save_new.Enabled = False
            Btn_load.Enabled = True
            Btn_edit.Enabled = True
            Btn_delete.Enabled = True
            ' Activate buttons that require the Global_data to be populated.
            If Datagridview_Global.Rows.Count = 0 Then
                btn_re_save.Enabled = False
                Btn_add.Enabled = False
                Exit Sub
            End If
            btn_re_save.Enabled = True
            Btn_add.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Returns the buttons to the no-selection state, in which only btn_save_new is enabled, and
    ''' clears the selection.
    ''' </summary>
    Private Sub list_Name_deactive()
        btn_save_new.Enabled = True
        Btn_load.Enabled = False
        Btn_edit.Enabled = False
        Btn_delete.Enabled = False
        btn_re_save.Enabled = False
        Btn_add.Enabled = False
        List_Name.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Entering the name box clears any selected list, so saving a new list is the only save action
    ''' available while a name is typed.
    ''' </summary>
    Private Sub list_title_GotFocus(sender As System.Object, e As System.EventArgs) Handles list_title.GotFocus
        ' If a list has been selected for loading de-activate it before trying to save.
        list_Name_deactive()
    End Sub
    Private Sub list_title_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles list_title.KeyPress
        ' ChrW(13) is the Enter key; a blank or all-space name is ignored, so pressing Enter does
        ' not bring up the empty-name message.
        If e.KeyChar = ChrW(13) Then
            ' Save the new group name
            If Len(Trim(list_title.Text)) > 0 Then
                btn_save_new_Click(sender, Dummy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens help for the topic chosen by the form's Tag, the same value the key handler uses.
    ''' </summary>
    Private Sub btn_help_Click(sender As System.Object, e As System.EventArgs) Handles btn_help.Click
        ' Help
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

End Class
