''' <summary>
''' Edits a list of venues, each carrying its own room, event and administrator lists, and writes
''' them back to the database when the form closes. Load_Venue builds one Venue_Setup_ItemData per
''' project row from three sub-queries. Selecting a venue copies its three lists into the panel list
''' boxes. Update_Venue writes the panel back into the item at Venue_Memory_Postion before another
''' venue is shown. The flags use -1 for set and 0 for clear: change decides whether closing saves,
''' Venue_change whether the panel must be written back, and updating_list mutes
''' SelectedIndexChanged while the code rearranges the venue list.
''' </summary>
Public Class Venue_Setup
    ''' <summary>
    ''' Opened in append mode only when Cloud_Active is -1, and handed to every save call; the form
    ''' closes it and deletes its file if nothing was written.
    ''' </summary>
    Dim Cloud_Writer As System.IO.StreamWriter
    Dim Stream_File As String
    ''' <summary>
    ''' Set to -1 only while a venue is being removed, so SelectedIndexChanged neither writes the
    ''' panel back nor reloads it over the shifted list.
    ''' </summary>
    Dim Deletion_Venue As Integer
    ''' <summary>
    ''' Set to -1 by Button2 so that closing skips the save.
    ''' </summary>
    Dim cancel As Integer
    ''' <summary>
    ''' While -1, SelectedIndexChanged exits at once, so the index changes made by the
    ''' remove/append/insert steps load nothing.
    ''' </summary>
    Dim updating_list As Integer
    ''' <summary>
    ''' Any edit that must reach the database sets this to -1; FormClosing saves only then.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Marks the panel lists as differing from the stored venue item, which makes Update_Venue run
    ''' before the selection moves or a save starts.
    ''' </summary>
    Dim Venue_change As Integer
    ''' <summary>
    ''' Index of the venue whose lists are in the panel, or -1 for none; Update_Venue writes back to
    ''' this slot, not to the new selection.
    ''' </summary>
    Dim Venue_Memory_Postion As Integer = -1
    ''' <summary>
    ''' 0 means no list has been chosen yet, 1 the venue list, and 2, 3 and 4 the room, event and
    ''' administrator lists; move, delete and sort act on this list.
    ''' </summary>
    Dim Venue_Listbox_choice As Integer
    ''' <summary>
    ''' Makes the Shown work run once.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Venue_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim update As String
        Try
            ' Cancel skips the save, but the unlock and the writer cleanup below still run.
            If cancel = 0 Then

                If change = -1 Then Save_Venue()
            End If
            ' Network and cloud cleanup run even when the save throws nothing, and they come after
            ' the save so the save can still write to Cloud_Writer.
            If Network = -1 Then unlock_area(10)
            If Cloud_Active = -1 Then
                ' Errors here are swallowed, so a writer that was never opened does not stop the
                ' form from disposing.
                Try
                    Cloud_Writer.Close()
                    Cloud_Writer.Dispose()
                    ' An empty stream file means no change was logged this session, so it is
                    ' removed rather than kept.
                    If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                        IO.File.Delete(Stream_File)
                    End If
                Catch ex As Exception
                End Try
            End If
            MyBase.Dispose()
        Catch ex As Exception
            update = ""
            err("Venue Save Setup", ex, update, 0)
        End Try
    End Sub


    Public Sub Save_Venue()
        ' Commits pending panel edits into the venue item first; otherwise the last venue shown
        ' would be saved with its old lists.
        If Venue_Memory_Postion > -1 And Venue_change = -1 Then
            Update_Venue()
        End If
        Dim qry As String
        Dim qry_project_id As Integer
        Dim Temp_listbox_Room As New ListBox
        Dim Temp_listbox_Event As New ListBox
        Dim Temp_listbox_Administrator As New ListBox
        ' The venue list is saved first so that the reopened query below returns the project ids,
        ' including those of newly added venues.
        Save_Venue_Project(Venue_Project, "tbl_venue_project_Setup", "Venue_project_id", "Venue_project_Name", "Position1", 76, Cloud_Writer)
        OpenSV("Qry_venue_load_project")
        ' Row i of the query is paired with item i of Venue_Project by index, so both must be in
        ' the same order for each venue's lists to go under the right id.
        For i = 0 To MaxRowSV
            ' The three scratch list boxes are reused for every venue, so they are cleared before
            ' each one is filled.
            Temp_listbox_Room.Items.Clear()
            Temp_listbox_Event.Items.Clear()
            Temp_listbox_Administrator.Items.Clear()
            qry_project_id = ViewSV("venue_project_id", i)
            Venue_Project_Load_List(Venue_Project, Temp_listbox_Room, i, 1)
            Venue_Project_Load_List(Venue_Project, Temp_listbox_Event, i, 2)
            Venue_Project_Load_List(Venue_Project, Temp_listbox_Administrator, i, 3)
            ' The id is an Integer, so the concatenated SQL holds only digits.
            qry = "SELECT * FROM [tbl_Venue_Room_Setup] WHERE [Venue_project_id]=" & qry_project_id & ";"
            Save_Venue_Setup1(Temp_listbox_Room, qry, 2, qry_project_id, 77, Cloud_Writer)
            qry = "SELECT * FROM [tbl_Venue_Event_Setup] WHERE [Venue_project_id]=" & qry_project_id & ";"
            Save_Venue_Setup2(Temp_listbox_Event, qry, 2, qry_project_id, 78, Cloud_Writer)
            qry = "SELECT * FROM [tbl_Venue_Administrator_Setup] WHERE [Venue_project_id]=" & qry_project_id & ";"
            Save_Venue_Setup3(Temp_listbox_Administrator, qry, 2, qry_project_id, 79, Cloud_Writer)
        Next
    End Sub
    Private Sub Venue_Setup_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Cloud_Active = -1 Then
            ' Each session opens its own stream file, and the True argument appends to it rather
            ' than overwriting it.
            Stream_File = Cloud_File_Venue_Setup()
            Cloud_Writer = New System.IO.StreamWriter(Stream_File, True)
        End If
        Load_Venue()
        ' Loading is not an edit, so both flags start clear and an untouched form does not save on
        ' close.
        change = 0
        Venue_change = 0
    End Sub

    Public Sub Load_Venue()
        Dim temp_project As Integer
        Dim temp_name As String

        OpenSV("Qry_Venue_Load_Project")
        For i = 0 To MaxRowSV
            ' Fresh list boxes on each pass give every venue item its own three lists rather than
            ' one shared set.
            Dim Temp_Listbox_Room As New ListBox
            Dim Temp_Listbox_Event As New ListBox
            Dim Temp_Listbox_Administrator As New ListBox
            Temp_Listbox_Room.Items.Clear()
            Temp_Listbox_Event.Items.Clear()
            Temp_Listbox_Administrator.Items.Clear()
            temp_project = ViewSV("Venue_project_id", i)
            temp_name = ViewSV("Venue_project_Name", i)
            ' OpenSV2 holds the child rows while OpenSV still holds the project rows, so the outer
            ' loop keeps reading ViewSV for row i.
            OpenSV2("SELECT * FROM [qry_Venue_Load_Room] WHERE [Venue_Project_Id]=" & temp_project & ";")
            For X = 0 To MaxRowSV2
                ListBuild(Temp_Listbox_Room, ViewSV2("Room_Name", X), ViewSV2("Room_Id", X))
            Next
            OpenSV2("SELECT * FROM [Qry_Venue_Load_Event] WHERE [Venue_Project_Id]=" & temp_project & ";")
            For X = 0 To MaxRowSV2
                ListBuild(Temp_Listbox_Event, ViewSV2("Event_Name", X), ViewSV2("Event_Id", X))
            Next
            OpenSV2("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & temp_project & ";")
            For X = 0 To MaxRowSV2
                ListBuild(Temp_Listbox_Administrator, ViewSV2("Administrator_Name", X), ViewSV2("Administrator_Id", X))
            Next
            Venue_Project.Items.Add(New Venue_Setup_ItemData(temp_name, temp_project, Temp_Listbox_Room, Temp_Listbox_Event, Temp_Listbox_Administrator))
        Next
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        cancel = -1
        Me.Close()
    End Sub

    Private Sub Venue_Project_Click(sender As Object, e As EventArgs) Handles Venue_Project.Click
        Venue_Listbox_choice = 1  'Project Venues
        Enabled_Venue_Group()
    End Sub

    Private Sub Venue_Project_GotFocus(sender As Object, e As EventArgs) Handles Venue_Project.GotFocus
        Venue_Listbox_choice = 1  'Project Venues
        Enabled_Venue_Group()
    End Sub
    Public Sub Enabled_Venue_Group()
        ' Clears every child selection and text box on entering the venue list, so a later delete
        ' or move cannot act on a stale child item.
        Table_Room.SelectedIndex = -1
        Table_Event.SelectedIndex = -1
        Table_Administrator.SelectedIndex = -1
        Room_in.Text = ""
        Event_in.Text = ""
        Administrator_in.Text = ""
        ' The panel and import button are enabled only when a venue is selected, because the child
        ' lists have nowhere to be stored otherwise.
        If Venue_Project.SelectedIndex > -1 Then
            Venue_Panel.Enabled = True
            Btn_Imports.Enabled = True
        Else
            Venue_Panel.Enabled = False
            Btn_Imports.Enabled = False
        End If
    End Sub
    Private Sub Venue_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Venue_Project.SelectedIndexChanged
        Dim Menu_Position As Integer
        Dim Menu_id As Integer
        Dim update As String
        Try

            ' Skipped during programmatic list changes; without this, Update_Venue's own index
            ' changes would call it again.
            If updating_list = -1 Then Exit Sub
            ' Venue_Memory_Postion still holds the previous venue here, so that venue's edited
            ' lists are stored before the new venue overwrites the panel.
            If Venue_Memory_Postion > -1 And Venue_change = -1 And Deletion_Venue = 0 Then
                Update_Venue()
            End If
            Menu_Position = Venue_Project.SelectedIndex
            ' With no venue selected the panel is emptied and marked changed.
            If Menu_Position = -1 Then
                Table_Room.Items.Clear()
                Table_Event.Items.Clear()
                Table_Administrator.Items.Clear()
                Venue_change = -1
            End If
            'STOP SCREEN GOING BLANK AFTER DELETION OF VENUE ITEM *****
            If (Venue_Memory_Postion <> Menu_Position And Menu_Position > -1) Or Deletion_Venue = 0 Then
                Table_Room.Items.Clear()
                Table_Event.Items.Clear()
                Table_Administrator.Items.Clear()
                Room_in.Text = ""
                Event_in.Text = ""
                Administrator_in.Text = ""
                Venue_project_Load_id(Venue_Project, Menu_id, Menu_Position)
                ' Menu_id is the id that Venue_project_Load_id gives for the selected row; a new,
                ' unsaved venue carries 0.
                Venue_id.Text = CInt(Menu_id)
                Venue_Project_Load_List(Venue_Project, Table_Room, Menu_Position, 1)
                Venue_Project_Load_List(Venue_Project, Table_Event, Menu_Position, 2)
                Venue_Project_Load_List(Venue_Project, Table_Administrator, Menu_Position, 3)
                Venue_change = 0
            End If
            If Venue_Project.SelectedIndex > -1 Then
                Venue_In.Text = Venue_Project.SelectedItem.ToString
            End If
            ' Recorded last, so the next change writes back to the venue now on screen.
            Venue_Memory_Postion = Venue_Project.SelectedIndex
        Catch ex As Exception
            update = ""
            err("Venue Setup Select index change", ex, update, 0)
        End Try
    End Sub

    Public Sub Update_Venue()
        Try
            Dim venue_name As String
            Dim Venue_id_selection As Integer
            Dim Venue_Selection As Integer
            Dim Venue_Current_Selection As Integer

            ' Not cleared by the Catch, so SelectedIndexChanged stays muted if this method throws.
            updating_list = -1
            Venue_Current_Selection = Venue_Project.SelectedIndex
            ' Writes back to the venue whose lists are on screen, which after a click may differ
            ' from the current selection.
            If Venue_Memory_Postion > -1 Then
                Venue_Selection = Venue_Memory_Postion
            Else
                Venue_Selection = Venue_Project.SelectedIndex
            End If
            Venue_id_selection = Val(Venue_id.Text)
            venue_name = Trim(Venue_In.Text)
            ' Replaces the item in place by a detour. With [A,B,C] and slot 1: removing gives
            ' [A,C], appending B' gives [A,C,B'], inserting the selected B' at 1 gives
            ' [A,B',C,B'], and removing the last gives [A,B',C].
            Venue_Project.Items.RemoveAt(Venue_Selection)
            ' The new item is built from the panel's own Table_Room, Table_Event and
            ' Table_Administrator controls, not from copies of their items.
            Venue_Project.Items.Add(New Venue_Setup_ItemData(venue_name, Venue_id_selection, Table_Room, Table_Event, Table_Administrator))
            Venue_Project.SelectedIndex = Venue_Project.Items.Count - 1
            Venue_Project.Items.Insert(Venue_Selection, Venue_Project.SelectedItem)
            Venue_Project.Items.RemoveAt(Venue_Project.Items.Count - 1) ' the appended copy (Mono keeps SelectedIndex where Insert put it)
            ' Restores the selection the user was on; SelectedIndexChanged is still muted, so the
            ' panel is not reloaded.
            Venue_Project.SelectedIndex = Venue_Current_Selection
            Venue_change = 0
            updating_list = 0
        Catch ex As Exception
            Dim update As String
            update = ""
            err("Venue Setup - Update Venue", ex, update, 0)
        End Try
    End Sub

    Private Sub Venue_In_GotFocus(sender As Object, e As EventArgs) Handles Venue_In.GotFocus
    End Sub

    Private Sub Venue_In_KeyDown(sender As Object, e As KeyEventArgs) Handles Venue_In.KeyDown
        ' Muting the selection handler while Enter adds or renames a venue stops the list rebuild
        ' from loading or writing back lists.
        updating_list = -1
        Add_Edit_Venue_Project(Venue_Project, Venue_In, e)
        updating_list = 0
    End Sub

    Private Sub Venue_In_TextChanged(sender As Object, e As EventArgs) Handles Venue_In.TextChanged
        Cap_Toggle(Venue_In)
        Add_Button_active(Venue_In, Venue_add)
    End Sub

    Public Sub Add_Edit_Venue_Project(list_box As ListBox, text_box As TextBox, e As KeyEventArgs)
        Dim Selection As Integer
        Dim Id As Integer
        Dim update As String
        Try

            ' Only Enter acts. SuppressKeyPress keeps the key out of the text box, and blank text
            ' changes nothing in the list.
            If e.KeyCode = Keys.Enter Then
                Venue_change = -1
                e.SuppressKeyPress = True
                If Len(Trim(text_box.Text)) > 0 Then
                    change = -1
                    ' With no venue selected, a new venue is added with id 0 and empty lists,
                    ' because the panel lists are cleared just before they are passed in.
                    If list_box.SelectedIndex = -1 Then
                        Table_Room.Items.Clear()
                        Table_Event.Items.Clear()
                        Table_Administrator.Items.Clear()
                        list_box.Items.Add(New Venue_Setup_ItemData(Trim(text_box.Text), 0, Table_Room, Table_Event, Table_Administrator))
                        text_box.Text = ""
                    Else
                        ' Renaming keeps the venue's id and goes through the same
                        ' remove/append/insert/remove steps as Update_Venue, so the item keeps its
                        ' place.
                        Selection = list_box.SelectedIndex
                        Venue_project_Load_id(list_box, Id, list_box.SelectedIndex)
                        list_box.Items.RemoveAt(list_box.SelectedIndex)
                        list_box.Items.Add(New Venue_Setup_ItemData(Trim(text_box.Text), Id, Table_Room, Table_Event, Table_Administrator))
                        list_box.SelectedIndex = list_box.Items.Count - 1
                        list_box.Items.Insert(Selection, list_box.SelectedItem)
                        list_box.Items.RemoveAt(list_box.Items.Count - 1)
                        list_box.SelectedIndex = Selection
                        ' After the rename the selection and panel are cleared, and
                        ' Venue_Memory_Postion goes to -1 so the emptied panel is never written
                        ' back over a venue.
                        list_box.SelectedIndex = -1
                        text_box.Text = ""
                        Table_Room.Items.Clear()
                        Table_Event.Items.Clear()
                        Table_Administrator.Items.Clear()
                        Venue_Panel.Enabled = False
                        Btn_Imports.Enabled = False
                        Room_in.Text = ""
                        Event_in.Text = ""
                        Administrator_in.Text = ""
                        Venue_Memory_Postion = -1
                    End If
                End If
            End If
        Catch ex As Exception
            update = ""
            err("Venue Setup - Add/Edit Venue Project", ex, update, 0)
        End Try
    End Sub

    Private Sub Venue_add_Click(sender As Object, e As EventArgs) Handles Venue_add.Click
        ' Routes the button through Venue_In_KeyDown by sending Enter to the focused box, so both
        ' paths share one code path.
        Venue_In.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Table_Room_Click(sender As Object, e As EventArgs) Handles Table_Room.Click
        Venue_Listbox_choice = 2  'Table Room
    End Sub

    Private Sub Table_Room_GotFocus(sender As Object, e As EventArgs) Handles Table_Room.GotFocus
        Venue_Listbox_choice = 2  'Table Room
        ' Only one child list keeps a selection, matching the single list that
        ' Venue_Listbox_choice names for move, delete and sort.
        Table_Event.SelectedIndex = -1
        Event_in.Text = ""
        Table_Administrator.SelectedIndex = -1
        Administrator_in.Text = ""
    End Sub
    Private Sub Table_Room_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Table_Room.SelectedIndexChanged
        If Table_Room.SelectedIndex > -1 Then
            Room_in.Text = Table_Room.SelectedItem.ToString
        End If
    End Sub
    Private Sub Table_Event_Click(sender As Object, e As EventArgs) Handles Table_Event.Click
        Venue_Listbox_choice = 3  'Table Event
    End Sub
    Private Sub Table_Event_GotFocus(sender As Object, e As EventArgs) Handles Table_Event.GotFocus
        Venue_Listbox_choice = 3  'Table Event
        Table_Room.SelectedIndex = -1
        Room_in.Text = ""
        Table_Administrator.SelectedIndex = -1
        Administrator_in.Text = ""
    End Sub
    Private Sub Table_Event_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Table_Event.SelectedIndexChanged
        If Table_Event.SelectedIndex > -1 Then
            Event_in.Text = Table_Event.SelectedItem.ToString
        End If
    End Sub

    Private Sub Table_Administrator_Click(sender As Object, e As EventArgs) Handles Table_Administrator.Click
        Venue_Listbox_choice = 4  'Table Administrator
    End Sub
    Private Sub Table_Administrator_GotFocus(sender As Object, e As EventArgs) Handles Table_Administrator.GotFocus
        Venue_Listbox_choice = 4  'Table Administrator
        Table_Room.SelectedIndex = -1
        Room_in.Text = ""
        Table_Event.SelectedIndex = -1
        Event_in.Text = ""
    End Sub

    Private Sub Table_Administrator_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Table_Administrator.SelectedIndexChanged
        If Table_Administrator.SelectedIndex > -1 Then
            Administrator_in.Text = Table_Administrator.SelectedItem.ToString
        End If
    End Sub

    Private Sub Room_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Room_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter means the room list is about to change, so the venue item will need rewriting;
            ' AddEditListboxItem receives change as well.
            Venue_change = -1
        End If
        AddEditListboxItem(Table_Room, Room_in, change, e)
    End Sub

    Private Sub Room_in_TextChanged(sender As Object, e As EventArgs) Handles Room_in.TextChanged
        Cap_Toggle(Room_in)
        Add_Button_active(Room_in, Room_add)
    End Sub

    Private Sub Event_in_GotFocus(sender As Object, e As EventArgs) Handles Event_in.GotFocus
    End Sub
    Private Sub Event_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Event_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Venue_change = -1
        End If
        AddEditListboxItem(Table_Event, Event_in, change, e)
    End Sub
    Private Sub Event_in_TextChanged(sender As Object, e As EventArgs) Handles Event_in.TextChanged
        Cap_Toggle(Event_in)
        Add_Button_active(Event_in, Event_add)
    End Sub

    Private Sub Administrator_in_KeyDown(sender As Object, e As KeyEventArgs) Handles Administrator_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            Venue_change = -1
        End If
        AddEditListboxItem(Table_Administrator, Administrator_in, change, e)
    End Sub
    Private Sub Administrator_in_TextChanged(sender As Object, e As EventArgs) Handles Administrator_in.TextChanged
        Cap_Toggle(Administrator_in)
        Add_Button_active(Administrator_in, Administrator_add)
    End Sub

    Private Sub Room_add_Click(sender As Object, e As EventArgs) Handles Room_add.Click
        Room_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Event_add_Click(sender As Object, e As EventArgs) Handles Event_add.Click
        Event_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub Administrator_add_Click(sender As Object, e As EventArgs) Handles Administrator_add.Click
        Administrator_in.Focus()
        SendKeys.Send(vbCr)
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Venue_Listbox_choice = 0 Then
            MsgBox("Please select which item that you wish to move first", vbInformation, Pc)
            Exit Sub
        End If
        ' Muted so that moving a venue does not trigger a write-back or reload halfway through the
        ' move.
        updating_list = -1
        If Move_Up(Find_Listbox_Active()) = True Then
            change = -1
            ' When a venue moves, its new index is recorded so that Update_Venue writes back to
            ' the slot that holds it now.
            Venue_Memory_Postion = Venue_Project.SelectedIndex
        End If
        updating_list = 0
    End Sub

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Venue_Listbox_choice = 0 Then
            MsgBox("Please select which item that you wish to move first", vbInformation, Pc)
            Exit Sub
        End If
        updating_list = -1
        If Move_Down(Find_Listbox_Active()) = True Then
            change = -1
            Venue_Memory_Postion = Venue_Project.SelectedIndex
        End If
        updating_list = 0
    End Sub

    Public Function Find_Listbox_Active() As ListBox
        ' Choosing a child list also sets Venue_change, since any move, delete or sort there
        ' alters the venue's stored lists; the venue list itself (case 1) does not.
        Select Case Venue_Listbox_choice
            Case 1
                Find_Listbox_Active = Venue_Project
            Case 2
                Venue_change = -1
                Find_Listbox_Active = Table_Room
            Case 3
                Venue_change = -1
                Find_Listbox_Active = Table_Event
            Case 4
                Venue_change = -1
                Find_Listbox_Active = Table_Administrator
            Case Else
                Find_Listbox_Active = Nothing
        End Select
    End Function
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim msg_title As String
        Dim update As String
        Try

            msg_title = ""
            If Venue_Listbox_choice = 0 Then
                MsgBox("Please select which item that you wish to remove first", vbInformation, Pc)
                Exit Sub
            End If
            If Venue_Listbox_choice = 1 Then
                If Venue_project.SelectedIndex > -1 Then
                    msg_title = "Please confirm that you wish to remove the Venue item " & Venue_project.SelectedItem.ToString
                    ' Turned on before removal so the selection change that Remove_Item may cause
                    ' neither writes the panel onto a neighbouring venue nor reloads the panel.
                    Deletion_Venue = -1
                Else
                    MsgBox("Please choose which venue project that you wish to remove first.", vbInformation, Pc)
                    Exit Sub
                End If
            End If
            If Venue_Listbox_choice = 2 Then
                If table_room.SelectedIndex > -1 Then
                    msg_title = "Please confirm that you wish to remove the Room item " & table_room.SelectedItem.ToString
                Else
                    MsgBox("Please choose which room that you wish to remove first.", vbInformation, Pc)
                    Exit Sub
                End If
            End If
            If Venue_Listbox_choice = 3 Then
                If Table_Event.SelectedIndex > -1 Then
                    msg_title = "Please confirm that you wish to remove the attendance item " & Table_Event.SelectedItem.ToString
                Else
                    MsgBox("Please choose which event that you wish to remove first.", vbInformation, Pc)
                    Exit Sub
                End If
            End If
            If Venue_Listbox_choice = 4 Then
                If Table_Administrator.SelectedIndex > -1 Then
                    msg_title = "Please confirm that you wish to remove the administrator item " & Table_Administrator.SelectedItem.ToString
                Else
                    MsgBox("Please choose which administrator that you wish to remove first.", vbInformation, Pc)
                    Exit Sub
                End If
            End If

            ' Set before Remove_Item, so the flag is raised even when the user declines the
            ' confirmation.
            Venue_change = -1
            If Remove_Item(Find_Listbox_Active(), Find_TextBox_Active(), msg_title) = True Then
                change = -1
            End If
            ' Cleared whatever the outcome of Remove_Item, so later selection changes act
            ' normally.
            Deletion_Venue = 0
            If Venue_Listbox_choice = 1 Then
                ' If removing the venue left nothing selected, the panel still shows the removed
                ' venue's lists, so it is cleared and disabled.
                If Find_Listbox_Active.SelectedIndex = -1 Then
                    Table_Room.Items.Clear()
                    Table_Event.Items.Clear()
                    Table_Administrator.Items.Clear()
                    Venue_Panel.Enabled = False
                    Btn_Imports.Enabled = False
                End If
            End If
        Catch ex As Exception
            update = ""
            err("Venue Setup Delete", ex, update, 0)
        End Try
    End Sub
    Public Function Find_TextBox_Active() As TextBox
        ' Pairs each list with its input box under the same numbering as Find_Listbox_Active; 0
        ' gives Nothing.
        Select Case Venue_Listbox_choice
            Case 1
                Find_TextBox_Active = Venue_In
            Case 2
                Find_TextBox_Active = Room_in
            Case 3
                Find_TextBox_Active = Event_in
            Case 4
                Find_TextBox_Active = Administrator_in
            Case Else
                Find_TextBox_Active = Nothing
        End Select

    End Function

    Private Sub Btn_sorted_Click(sender As Object, e As EventArgs) Handles Btn_sorted.Click
        If Venue_Listbox_choice = 0 Then
            MsgBox("Please choose which list you would like ordered first", vbInformation, Pc)
            Exit Sub
        End If
        Dim response As Integer
        Select Case Venue_Listbox_choice
            Case 1
                response = MsgBox("Would you like to order Venue alphabetically?", vbYesNo + vbQuestion, Pc)
            Case 2
                response = MsgBox("Would you like to order Room alphabetically?", vbYesNo + vbQuestion, Pc)
            Case 3
                response = MsgBox("Would you like to order Event alphabetically?", vbYesNo + vbQuestion, Pc)
            Case 4
                response = MsgBox("Would you like to order Administrator alphabetically?", vbYesNo + vbQuestion, Pc)
        End Select
        ' 7 is the value MsgBox returns for No; any other answer sorts.
        If response <> 7 Then
            ' Turning Sorted on sorts the items once, and turning it off again keeps later
            ' additions in the order entered.
            Find_Listbox_Active.Sorted = True
            Find_Listbox_Active.Sorted = False
            change = -1
            ' Sorting the venue list can move the selected venue, so its index is recorded again.
            Venue_Memory_Postion = Venue_Project.SelectedIndex
        End If
    End Sub

    Private Sub Venue_Setup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If loaded = 0 Then
            loaded = -1
            If Venue_Project.Items.Count > 0 Then
                ' Selecting the first venue fires SelectedIndexChanged, which fills the panel; the
                ' flags are then cleared so this automatic load does not count as an edit.
                Venue_Project.SelectedIndex = 0
                Venue_Project.Focus()
            End If
            change = 0
            Venue_change = 0
        End If
    End Sub

    Private Sub Btn_Imports_Click(sender As Object, e As EventArgs) Handles Btn_Imports.Click
        Venue_Setup_People.ShowDialog()
        ' The import is merged only when pass1 is -1 after the dialog closes.
        If pass1 = -1 Then
            Administrator_in.Text = ""
            Table_Administrator.SelectedIndex = -1
            For i = 0 To Global_listbox.Items.Count - 1
                Dim Global_result As String
                Dim Global_check As Integer
                ' Names are compared in upper case, so "Smith" is skipped when "SMITH" is already
                ' listed; Global_check goes to -1 on the first match.
                Global_result = UCase(Global_listbox.Items(i).ToString)
                Global_check = 0
                For X = 0 To Table_Administrator.Items.Count - 1
                    If UCase(Table_Administrator.Items(X).ToString) = Global_result Then
                        Global_check = -1
                        Exit For
                    End If
                Next
                If Global_check = 0 Then
                    ' Imported administrators get id 0, like any other new entry.
                    ListBuild(Table_Administrator, Global_listbox.Items(i).ToString, 0)
                End If
            Next
            Venue_change = -1
            change = -1
        End If
    End Sub
End Class
