''' <summary>
''' Lets the user load, create, re-save, extend, edit or delete stored email lists (list_type 1)
''' using the people tagged in Datagridview_Global. On load, the names and IDs of the stored lists
''' are read from tbl_list_name into List_Name. A tagged person is a grid row whose column 0 is
''' True; the person and forced values start at column 5 when list_Family_Mode is 1 and at column 6
''' otherwise. Saving writes the list settings and the load order from get_load_order to
''' tbl_list_name, and one tbl_list_groups row per tagged person; when Cloud_Active is -1, the same
''' data also goes to Create_New_list, Create_Redo_list or Create_Updated_list. Which buttons are
''' enabled follows the List_Name selection through list_Name_Active and list_Name_deactive.
''' </summary>
Public Class Email_Lists
    ''' <summary>
    ''' Built by get_load_order and read by both save handlers: one entry per Global_Checklist item,
    ''' giving the number ListItemD returns plus one.
    ''' </summary>
    Dim list_order As String
    ''' <summary>
    ''' Built alongside list_order, with one character per Global_Checklist item: "1" if the item is
    ''' checked, "0" if not.
    ''' </summary>
    Dim list_active As String
    Dim list_hidden As Integer
    Dim list_other_surname As Integer
    Dim list_type As Integer

    Private Sub Email_Lists_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub Email_Lists_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes every key press on the form, together with the form's Tag, to LoadHelpKey.
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Email_Lists_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Call LoadHelp(Me)

            ' pass1 starts at 0 and only a successful load sets it to 1, so after the dialog
            ' closes it shows whether a list was loaded.
            pass1 = 0
            ' Only rows with list_type 1 are read, which matches the type btn_save_new writes.
            OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;")
            ' If the query finds no rows, MaxRowSV is -1 and the loop does not run, so List_Name
            ' stays empty.
            For X = 0 To MaxRowSV
                ' Each entry stores its list_id next to the displayed name; the other handlers
                ' read it back with ListItemD.
                ListBuild(List_Name, ViewSV("list_name", X), ViewSV("list_id", X))
            Next X


        Catch ex As Exception
            ' Any failure while loading is reported through err with this label, and the form
            ' stays open.
            Call err("Email Lists load event", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        'This closes this form
        Me.Close()
    End Sub

    Private Sub Btn_load_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_load.Click
        Try

            ' CInt of a Boolean gives -1 for True and 0 for False, so pass35 is -1 when Ignore_p
            ' is checked.
            pass35 = CInt(Ignore_p.Checked)

            If List_Name.SelectedIndex = -1 Then MsgBox("Please select a list to load first", vbInformation, Pc) : Exit Sub
            'alternate family view
            Dim Get_ID As Integer = ListItemD(List_Name, List_Name.SelectedIndex)
            PassA = List_Name.SelectedItem.ToString
            ' If load_Email_List returns -1, the handler exits before Email_Mode, Get_list_ID and
            ' pass1 are set, and the form stays open.
            If load_Email_List(Get_ID) = -1 Then Exit Sub

            ' These three values are set only after load_Email_List succeeds.
            Email_Mode = 4
            Get_list_ID = Get_ID
            pass1 = 1

            ' Closing the dialog leaves the form undisposed, so a caller can still reach it after a list is
            ' loaded.
            Me.Close()

        Catch ex As Exception
            Call err("Email list load list", ex, "", 0)
        End Try

    End Sub
    Private Sub btn_re_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_re_save.Click
        Dim X3, CS, ID, count As Integer, Selected_Title As String
        Try
            ' When Allow_family_to_be_added_to_list is 0, check_locked_family decides the outcome;
            ' a result of -1 stops the change. btn_save_new, Btn_delete, Btn_add and Btn_edit
            ' begin with the same test.
            If Allow_family_to_be_added_to_list = 0 Then If check_locked_family() = -1 Then Exit Sub
            If Datagridview_Global.Rows.Count = 0 Then X3 = MsgBox("Please load people into the email program before attempting to re save a list", vbInformation, Pc) : Exit Sub
            CS = 0
            ' The scan stops at the first tagged row; CS only records whether at least one row is
            ' tagged.
            For X3 = 0 To (Datagridview_Global.RowCount) - 1
                If Datagridview_Global.Item(0, X3).Value = True Then CS = -1 : Exit For
            Next
            If CS = 0 Then X3 = MsgBox("Nobody has been tagged for adding to the list", vbInformation, Pc) : Exit Sub

            'check if they are selected
            If List_Name.SelectedIndex = -1 Then X3 = MsgBox("To re save a list first select the list name to re save it to", vbInformation, Pc) : Exit Sub

            'set list_name
            Selected_Title = List_Name.SelectedItem.ToString

            ' The result is kept in X3, which is also the loop variable, so only the vbNo test
            ' below reads it.
            X3 = MsgBox("Please confirm that you wish to re save the list under the name '" & Selected_Title & "'", vbQuestion + vbYesNo, Pc)
            If X3 = vbNo Then Exit Sub

            ' The list_id of the selected name becomes the key for both the settings update and
            ' the membership rewrite.
            ID = ListItemD(List_Name, List_Name.SelectedIndex)


            ' Fills list_order and list_active from Global_Checklist, so they must be built before
            ' the EditSE calls below read them.
            get_load_order()
            'resave the list
            CursorBusy()

            'Update Email list
            OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(ID) & ";")
            ' A MaxRowSE of -1 means no tbl_list_name row has this list_id, so the cursor is freed
            ' and nothing is written.
            If MaxRowSE = -1 Then CursorFree() : MsgBox("Unable to re save under this list name as all data attached to this list has been remove. It is suggested you delete this list then create a new one", vbInformation, Pc) : Exit Sub
            ' Only row 0 of the query result is edited, and its settings are replaced with the
            ' current mode, visibility, other-surname flag and load order.
            EditSE("list_Send", 0, list_Family_Mode)
            EditSE("list_hidden", 0, email_list_hidden)
            EditSE("list_other_surname", 0, email_list_other_surname)
            EditSE("list_order", 0, list_order)
            EditSE("list_order_active", 0, list_active)
            SaveSE()
            ' All existing members of the list are deleted before the tagged rows are added again,
            ' so afterwards the list holds exactly the people tagged now.
            OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(ID) & ";")
            DeleteAllRowsSE()
            SaveSE()

            count = 0
            'Add Entries
            For X3 = 0 To (Datagridview_Global.RowCount) - 1
                If Datagridview_Global.Item(0, X3).Value = True Then
                    count += 1
                    AddRowSE()
                    ' When list_Family_Mode is 1, the person, forced_list and forced_person values
                    ' come from columns 5, 6 and 7; otherwise they come from columns 6, 7 and 8.
                    If list_Family_Mode = 1 Then
                        'tbl_list_name
                        RowDataSE("list_id", ID)
                        RowDataSE("person_id", Datagridview_Global.Item(5, X3).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(6, X3).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(7, X3).Value)

                        ' Each person written to the list gets a tagging time stamp with the code
                        ' 11; btn_save_new does the same.
                        Individual_Tagging_TimeStamp(Val(Datagridview_Global.Item(5, X3).Value), 11)
                    Else
                        'tbl_list_name
                        RowDataSE("list_id", ID)
                        RowDataSE("person_id", Datagridview_Global.Item(6, X3).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(7, X3).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(8, X3).Value)

                        Individual_Tagging_TimeStamp(Val(Datagridview_Global.Item(6, X3).Value), 11)
                    End If
                    UpdateRowSE()
                End If
            Next X3
            SaveSE()

            ' count - 1 is passed, so three tagged people give 2.
            If Cloud_Active = -1 Then Create_Redo_list(count - 1, list_Family_Mode, ID, email_list_hidden, email_list_other_surname, list_order, list_active)


            CursorFree()
            MsgBox("List has been Re Saved", vbInformation, Pc)


        Catch ex As Exception
            Call err("Email list save list", ex, "", 0)
        End Try
    End Sub
    Sub get_load_order()
        ' Both strings are reset first, because the loop below appends to them.
        list_order = ""
        list_active = ""
        Dim X As Integer

        For X = 0 To Global_Checklist.Items.Count - 1
            ' Str puts a leading space before a positive number and Trim removes it. For example,
            ' if ListItemD gives 2, 0 and 1 for three items and the first and third are checked,
            ' list_order becomes "312" and list_active becomes "101".
            list_order = list_order & Trim(Str(ListItemD(Global_Checklist, X) + 1))
            If Global_Checklist.GetItemChecked(X) Then
                list_active = list_active & "1"
            Else
                list_active = list_active & "0"
            End If
        Next
    End Sub
    Private Function test_order() As Integer
        Dim X As Integer

        For X = 0 To Global_Checklist.Items.Count - 1
            ' Returns -1 as soon as any option is checked; with no options, or none checked, it
            ' shows the message and returns 0.
            If Global_Checklist.GetItemChecked(X) Then Return -1
        Next
        'no items checked
        MsgBox("Unable to save any files until you 'Check' at least one email option to load in", vbInformation, Pc)
        Return 0

    End Function
    Private Sub btn_save_new_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save_new.Click
        Dim X3, CS, ID, count As Integer, New_Name As String
        Try
            If Allow_family_to_be_added_to_list = 0 Then If check_locked_family() = -1 Then Exit Sub
            'check an order has been set
            If test_order() = 0 Then Exit Sub

            If Datagridview_Global.Rows.Count = 0 Then X3 = MsgBox("Please load people into the email program before attempting to save a list", vbInformation, Pc) : Exit Sub
            CS = 0
            For X3 = 0 To (Datagridview_Global.RowCount) - 1
                If Datagridview_Global.Item(0, X3).Value = True Then CS = -1 : Exit For
            Next
            If CS = 0 Then X3 = MsgBox("Nobody has been tagged for adding to the list", vbInformation, Pc) : Exit Sub

            'check if txt box length is greater than zero
            If Len(Trim(list_title.Text)) = 0 Then X3 = MsgBox("To save a new list you need to enter a new list name for it to be saved to", vbInformation, Pc) : list_title.Focus() : Exit Sub

            'check if this name is already being used
            For X3 = 0 To (List_Name.Items.Count) - 1
                ' Names are compared after upper-casing, and the typed name is trimmed, so " news
                ' " clashes with an existing "NEWS".
                If UCase(List_Name.Items(X3).ToString) = UCase(Trim(list_title.Text)) Then X3 = MsgBox("The name you entered for the new list is already being used", vbInformation, Pc) : Exit Sub
            Next X3

            ' get_unique_id has to give a result other than 0 before anything is written; the ID
            ' it returns becomes the new list_id.
            If get_unique_id(ID, 57) = 0 Then Exit Sub
            CursorBusy()
            'refresh email list at exit
            email_list_refresh = -1

            get_load_order()

            New_Name = Trim(list_title.Text)

            'Open tbl_list_name
            OpenSE("tbl_list_name")
            AddRowSE()
            'tbl_list_name
            RowDataSE("list_name", New_Name)
            RowDataSE("list_id", ID)
            ' list_type 1 is the type the form's Load handler reads, so the new list appears there
            ' next time the form opens.
            RowDataSE("list_type", 1)
            RowDataSE("list_Send", list_Family_Mode)
            RowDataSE("list_hidden", email_list_hidden)
            RowDataSE("list_other_surname", email_list_other_surname)
            RowDataSE("list_order", list_order)
            RowDataSE("list_order_active", list_active)
            UpdateRowSE()
            SaveSE()

            'Open empty tbl_list_group
            OpenSE("tbl_list_groups")
            ' count tracks how many tagged rows are written; Create_New_list receives count - 1.
            count = 0
            For X3 = 0 To (Datagridview_Global.RowCount) - 1
                If Datagridview_Global.Item(0, X3).Value = True Then
                    count += 1
                    AddRowSE()
                    If list_Family_Mode = 1 Then
                        'tbl_list_name
                        RowDataSE("list_id", ID)
                        RowDataSE("person_id", Datagridview_Global.Item(5, X3).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(6, X3).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(7, X3).Value)

                        Individual_Tagging_TimeStamp(Datagridview_Global.Item(5, X3).Value, 11)
                    Else
                        'tbl_list_name
                        RowDataSE("list_id", ID)
                        RowDataSE("person_id", Datagridview_Global.Item(6, X3).Value)
                        RowDataSE("forced_list", Datagridview_Global.Item(7, X3).Value)
                        RowDataSE("forced_person", Datagridview_Global.Item(8, X3).Value)

                        Individual_Tagging_TimeStamp(Datagridview_Global.Item(6, X3).Value, 11)
                    End If
                    UpdateRowSE()
                End If
            Next X3
            SaveSE()

            If Cloud_Active = -1 Then Create_New_list(count - 1, list_Family_Mode, New_Name, ID, 1, email_list_hidden, email_list_other_surname, list_order, list_active)

            'Cls & update list_name
            list_title.Text = ""
            ' The new name is added to List_Name straight away with its ID, so the form does not
            ' need to reload the table.
            ListBuild(List_Name, New_Name, ID)
            List_Name.SelectedIndex = -1
            ' Clears the selection and sets the buttons back to the new-list state.
            list_Name_deactive()

            CursorFree()
            X3 = MsgBox("The New List '" & New_Name & "' has been saved", vbInformation, Pc)

        Catch ex As Exception
            Call err("Email list save2", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_delete.Click

        'This will delete a entry from the database
        Dim Del_Name As String, ID As Integer
        Try
            If Allow_family_to_be_added_to_list = 0 Then If check_locked_family() = -1 Then Exit Sub
            If List_Name.SelectedIndex = -1 Then MsgBox("Please select the list you wish to remove", vbInformation, Pc) : Exit Sub

            Del_Name = List_Name.SelectedItem.ToString

            ' Nothing is deleted unless the user answers Yes.
            If MsgBox("Please confirm that you wish to remove this list '" & Del_Name & "' from Pastoral Care", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub

            'get ID and delete row from database as well as listname
            ID = ListItemD(List_Name, List_Name.SelectedIndex)

            ' Deletes every tbl_list_name row with the selected list_id.
            OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(ID) & ";")
            DeleteAllRowsSE()
            SaveSE()

            ' The cloud message is "2☺" followed by the list ID; Btn_add sends messages that start
            ' with "1☺".
            If Cloud_Active = -1 Then Create_Updated_list("2☺" & ID)

            'remove name from list
            List_Name.Items.Remove(List_Name.SelectedItem)
            List_Name.SelectedIndex = -1

            MsgBox("The list '" & Del_Name & "' has been deleted", vbInformation, Pc)

            list_Name_deactive()

            'reset email list
            email_list_refresh = -1

        Catch ex As Exception
            Call err("Email List delete", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_add.Click
        Dim Added_Name As String, ID As Integer, X3, CS As Integer, Person_ID, Person_ID1, Person_ID2, Fpar As Integer
        Try
            If Allow_family_to_be_added_to_list = 0 Then If check_locked_family() = -1 Then Exit Sub
            If Datagridview_Global.Rows.Count = 0 Then X3 = MsgBox("Please load people into the email program before attempting to add new people to the list", vbInformation, Pc) : Exit Sub
            CS = 0
            For X3 = 0 To (Datagridview_Global.RowCount) - 1
                If Datagridview_Global.Item(0, X3).Value = True Then CS = -1 : Exit For
            Next
            If CS = 0 Then X3 = MsgBox("Nobody has been tagged for adding to the list", vbInformation, Pc) : Exit Sub

            If List_Name.SelectedIndex = -1 Then X3 = MsgBox("Please select the list you wish to add people to", vbInformation, Pc) : Exit Sub

            X3 = MsgBox("Please confirm that you wish to add people to the selected list", vbQuestion + vbYesNo, Pc)
            If X3 = vbNo Then Exit Sub
            CursorBusy()
            'get ID
            ID = ListItemD(List_Name, List_Name.SelectedIndex)

            'force this dcid to be visible
            Try
                ' Only when the stored list_hidden is 0 is it replaced with email_list_hidden. Any
                ' exception in this step is caught and ignored, so adding people still goes ahead.
                OpenSE("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(ID) & ";")
                If CInt(ViewSE("list_hidden", 0)) = 0 Then
                    EditSE("list_hidden", 0, email_list_hidden)
                    SaveSE()
                End If
            Catch

            End Try

            'loop through grid adding if availevle
            CS = 0
            For X3 = 0 To (Datagridview_Global.RowCount) - 1
                If Datagridview_Global.Item(0, X3).Value = True Then
                    'Find Person ID in database
                    If list_Family_Mode = 1 Then
                        Person_ID = Datagridview_Global.Item(5, X3).Value
                    Else
                        Person_ID = Datagridview_Global.Item(6, X3).Value
                    End If
                    'check if this person is already on the database list
                    OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(ID) & " AND [Person_id]=" & Str(Person_ID) & ";")
                    If MaxRowSE = -1 Then
                        CS = -1
                        AddRowSE()
                        'tbl_list_name
                        If list_Family_Mode = 1 Then
                            'tbl_list_name
                            RowDataSE("list_id", ID)
                            RowDataSE("person_id", Datagridview_Global.Item(5, X3).Value)
                            RowDataSE("forced_list", Datagridview_Global.Item(6, X3).Value)
                            RowDataSE("forced_person", Datagridview_Global.Item(7, X3).Value)

                            ' These values are kept only for the cloud message below, and they
                            ' come from the same columns as the row just written.
                            Person_ID1 = Datagridview_Global.Item(5, X3).Value
                            Person_ID2 = Datagridview_Global.Item(6, X3).Value
                            Fpar = Datagridview_Global.Item(7, X3).Value
                        Else
                            'tbl_list_name
                            RowDataSE("list_id", ID)
                            RowDataSE("person_id", Datagridview_Global.Item(6, X3).Value)
                            RowDataSE("forced_list", Datagridview_Global.Item(7, X3).Value)
                            RowDataSE("forced_person", Datagridview_Global.Item(8, X3).Value)

                            Person_ID1 = Datagridview_Global.Item(6, X3).Value
                            Person_ID2 = Datagridview_Global.Item(7, X3).Value
                            Fpar = Datagridview_Global.Item(8, X3).Value
                        End If
                        UpdateRowSE()
                        ' Each new member is saved on its own, so people added before a failure
                        ' stay on the list.
                        SaveSE()

                        ' The fields are joined with "☺" in this order: 1, list ID, hidden flag,
                        ' person ID, mode, the two column values, and the forced_person value.
                        If Cloud_Active = -1 Then Create_Updated_list("1☺" & ID & "☺" & email_list_hidden & "☺" & Person_ID & "☺" & list_Family_Mode & "☺" & Person_ID1 & "☺" & Person_ID2 & "☺" & Fpar)
                    End If
                End If
            Next X3
            Added_Name = List_Name.SelectedItem.ToString
            CursorFree()
            If CS = -1 Then
                X3 = MsgBox("The selected people have been added to the '" & Added_Name & "' list", vbInformation, Pc)
            Else
                X3 = MsgBox("No new people have been selected to add to the '" & Added_Name & "' list, all selected people where already on this list", vbInformation, Pc)
            End If

        Catch ex As Exception
            Call err("Email list add to list", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_edit.Click
        Try
            If Allow_family_to_be_added_to_list = 0 Then If check_locked_family() = -1 Then Exit Sub
            'This will edit a entry from the database
            If List_Name.SelectedIndex = -1 Then MsgBox("Please select the list you wish to edit first", vbInformation, Pc) : Exit Sub

            'get ID
            pass1 = ListItemD(List_Name, List_Name.SelectedIndex)

            Email_Lists_Edit.ShowDialog()
        Catch ex As Exception
            Call err("Email list edit list", ex, "", 0)
        End Try
    End Sub


    Private Sub List_Name_Click(sender As Object, e As EventArgs) Handles List_Name.Click
        list_Name_Active()
    End Sub

    Private Sub List_Name_DoubleClick(sender As Object, e As EventArgs) Handles List_Name.DoubleClick
        'call load list
        Btn_load_Click(sender, Dummy)
    End Sub

    Private Sub List_Name_GotFocus(sender As Object, e As EventArgs) Handles List_Name.GotFocus

    End Sub

    Private Sub List_Name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List_Name.SelectedIndexChanged

    End Sub

    Private Sub list_Name_Active()
        ' With nothing selected, the buttons stay as they are.
        If List_Name.SelectedIndex <= -1 Then Exit Sub
        btn_save_new.Enabled = False
        Btn_load.Enabled = True
        Btn_edit.Enabled = True
        Btn_delete.Enabled = True
        ' Re-saving and adding people need people in the grid, so both buttons stay disabled while
        ' the grid is empty.
        If Datagridview_Global.Rows.Count = 0 Then
            btn_re_save.Enabled = False
            Btn_add.Enabled = False
        Else
            btn_re_save.Enabled = True
            Btn_add.Enabled = True
        End If
    End Sub
    Private Sub list_Name_deactive()
        btn_save_new.Enabled = True
        Btn_load.Enabled = False
        Btn_edit.Enabled = False
        Btn_delete.Enabled = False
        btn_re_save.Enabled = False
        Btn_add.Enabled = False
        ' Clearing the selection here keeps every list button disabled until a list is clicked
        ' again.
        List_Name.SelectedIndex = -1
    End Sub

    Private Sub list_title_GotFocus(sender As Object, e As EventArgs) Handles list_title.GotFocus
        ' Entering the title box clears any list selection, because a typed name is only used for
        ' saving a new list.
        list_Name_deactive()
    End Sub

    Private Sub list_title_KeyPress(sender As Object, e As KeyPressEventArgs) Handles list_title.KeyPress
        ' Pressing Enter with a non-blank title runs the same path as the Save New button.
        If e.KeyChar = Chr(Keys.Return) Then
            If Len(Trim(list_title.Text)) > 0 Then
                btn_save_new_Click(sender, Dummy)
            End If
        End If
    End Sub
    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        ' Opens help for the topic held in the form's Tag, the same value the F-key path passes to
        ' LoadHelpKey.
        LoadHelpButton(Me.Tag)
    End Sub
End Class
