'*************************************************************************************************************
'* Description: maintain relationships by adding or removing details from the   relationship grid on tbl_people
'*
'* Date 06-07-2011
'* 
'*************************************************************************************************************
Public Class Editor_Relationship_Add_Delete


    ''' <summary>
    ''' Not read or written anywhere in this class.
    ''' </summary>
    Dim relationship_connect() As Integer
    ''' <summary>
    ''' Set to -1 for the whole of the Load event so that setting Group_Filter.SelectedIndex in
    ''' load_list does not trigger a second load_people through Group_Filter_SelectedIndexChanged.
    ''' Load calls load_people itself afterwards.
    ''' </summary>
    Dim loading As Integer   ' this is the loading process ending flag
    Dim Relationship_key As Integer
    ''' <summary>
    ''' Set to -1 by every add, remove or successful move on Relationship_list. FormClosing checks
    ''' it to decide whether the edited list is handed back through Global_listbox.
    ''' </summary>
    Dim change As Integer


    Private Sub Relationship_Add_Delete_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Relationship_Add_Delete_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Global_listbox is both the input and the output of this form. When an edit has been
        ' flagged, it is rebuilt from Relationship_list and pass1 is set to -1 as the changed
        ' signal. The cancel button sets change to 0 before closing, so it skips this copy.
        ' Button2 closes without resetting change, so it keeps the edits.
        If change = -1 Then
            pass1 = -1
            Global_listbox.Items.Clear()
            ' Load the data into the global listbox area
            For item As Integer = 0 To Relationship_list.Items.Count - 1
                Global_listbox.Items.Add(Relationship_list.Items(item))
            Next
        End If
    End Sub
    Private Sub Relationship_Add_Delete_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' The automatic scale mode has to be set before InitializeComponent builds the controls.
        ' The rescale array is set only once they exist.
        Scale_Mode_Auto_Set(Me)   ' set the scale type to automatic
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) ' Set the scale array before usning it 
    End Sub
    Private Sub Relationship_Add_Delete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' pass1 starts at 0 so the caller sees no change unless FormClosing later copies the
            ' list back.
            pass1 = 0
            loading = -1
            LoadHelp(Me)
            Persons_Name.Text = PassA
            ' Order matters. load_list fills and selects the filter, load_people depends on that
            ' selection, and load_Relationships copies the current relationships from
            ' Global_listbox.
            load_list()
            load_people()
            load_Relationships()
            loading = 0
        Catch ex As Exception
            err("Group Relationship Load", ex, "", 0) : End Try
    End Sub
    Public Sub load_Relationships()
        Relationship_list.Items.Clear()
        ' Copies each entry's text and item data, so the ids in Relationship_list match those in
        ' Global_listbox.
        For count As Integer = 0 To Global_listbox.Items.Count - 1
            Dim ItemName As String = ListDesc(Global_listbox, count)
            Dim ItemData As Integer = ListItemD(Global_listbox, count)
            ListBuild(Relationship_list, ItemName, ItemData)
        Next
    End Sub
    Private Sub load_list()
        Try
            ' The six fixed filters sit at indexes 0 to 5 with item data 0 to 5. load_people
            ' relies on that: an index below 6 means a fixed filter, and any later index is a
            ' family group.
            ComboBuild(Me.Group_Filter, "Active Families", 0)
            ComboBuild(Me.Group_Filter, "All Families", 1)
            ComboBuild(Me.Group_Filter, "Privacy Request by Family", 2)
            ComboBuild(Me.Group_Filter, "Active & Privacy Requested", 3)
            ComboBuild(Me.Group_Filter, "Prospect Families", 4)
            ComboBuild(Me.Group_Filter, "Archive Families", 5)
            ' build the family groups into the combobox
            suppress_security_message = -1
            ' With access, each family group is appended after the fixed filters, and its
            ' family_group_id is stored as the item data. Without access, a single "Security
            ' Restriction" entry with data 0 is appended instead.
            If Secure_Test(60) = 0 Then  ' check the level of user access 
                OpenSV("Qry_family_group_list")
                For count As Integer = 0 To MaxRowSV
                    ComboBuild(Me.Group_Filter, ViewSV("Group1", count), ViewSV("family_group_id", count))
                Next
            Else
                ComboBuild(Me.Group_Filter, "Security Restriction", 0)
            End If
            suppress_security_message = 0
            Me.Group_Filter.SelectedIndex = 0
        Catch ex As Exception
            err("Editor Relationship load list", ex, "", 0) : End Try
    End Sub
    Private Sub load_people()
        Try
            Dim relationship_id As Long
            Dim ItemData As Object
            Dim WhereClause As String = ""
            Available_Members.Items.Clear()
            ' For a fixed filter, the item data picks the query. For example, "Prospect Families"
            ' (data 4) selects rows with condition = 2. Only data 1 uses the separate _All query.
            If Me.Group_Filter.SelectedIndex < 6 Then
                ItemData = ComboItemD(Me.Group_Filter, -1)

                If ItemData = 0 Then
                    ' active
                    WhereClause = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 0;"
                ElseIf ItemData = 1 Then
                    ' all families
                    WhereClause = "SELECT * FROM [Qry_Group_Edit_Load_All];"
                ElseIf ItemData = 2 Then
                    ' privacy
                    WhereClause = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 1;"
                ElseIf ItemData = 3 Then
                    ' active and privacy
                    WhereClause = "SELECT * FROM [Qry_Group_Edit_Load] WHERE ([condition] = 1 or [condition] = 0);"
                ElseIf ItemData = 4 Then
                    ' prospect 
                    WhereClause = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 2;"
                ElseIf ItemData = 5 Then
                    ' archive
                    WhereClause = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 3;"
                End If
            Else
                ' At index 6 or above, the item data is the family_group_id stored by load_list,
                ' and it is placed straight into the SQL text.
                relationship_id = ComboItemD(Me.Group_Filter, -1)
                WhereClause = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(relationship_id)) & ";"
            End If

            OpenSV(WhereClause)
            If MaxRowSV > -1 Then
                For count As Integer = 0 To MaxRowSV
                    ' Each entry shows "Surname Name" and carries Person_ID, which btn_add reads
                    ' back as the person's id.
                    Available_Members.Items.Add(New ItemData5(ViewSV("Surname", count) & " " & ViewSV("Name", count), ViewSV("Person_ID", count), 0))
                Next
            End If
            ' set the selection to the first item in the list
            If Available_Members.Items.Count > 0 Then
                Available_Members.SelectedIndex = 0
            End If

        Catch ex As Exception
            err("Editor relationship load people", ex, "", 0) : End Try
    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        If loading <> -1 Then
            ' Resetting the index to 0 below raises this event again, which then reloads the
            ' "Active Families" list.
            If Group_Filter.Items(Group_Filter.SelectedIndex).ToString = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", MsgBoxStyle.Information, Pc)
                Group_Filter.SelectedIndex = 0
            Else

                load_people()

            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Available_Members_DoubleClick(sender As Object, e As EventArgs) Handles Available_Members.DoubleClick
        ' Dummy stands in for the event arguments, since btn_add_Click does not use e.
        btn_add_Click(sender, Dummy)
    End Sub

    Private Sub Available_Members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Members.SelectedIndexChanged
        ' Selecting in one list clears the other and switches the buttons over, so add and remove
        ' are never enabled together. Clearing the other list's selection raises its handler, but
        ' the > -1 guard makes that handler do nothing.
        If Available_Members.SelectedIndex > -1 Then
            btn_add.Enabled = True
            btn_remove.Enabled = False
            Relationship_list.SelectedIndex = -1
            btn_up.Enabled = False
            Btn_Down.Enabled = False
        End If
    End Sub

    Private Sub Relationship_list_DoubleClick(sender As Object, e As EventArgs) Handles Relationship_list.DoubleClick
        btn_remove_Click(sender, Dummy)
    End Sub

    Private Sub Relationship_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Relationship_list.SelectedIndexChanged
        If Relationship_list.SelectedIndex > -1 Then
            btn_add.Enabled = False
            btn_remove.Enabled = True
            Available_Members.SelectedIndex = -1
            btn_up.Enabled = True
            Btn_Down.Enabled = True
        End If
    End Sub

    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click
        Dim WhereClause As String = ""
        If Available_Members.SelectedIndex = -1 Then
            MsgBox("Please choose a person to move to the group first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' The selected person's id, which is checked below and then stored as the item data of the
        ' new relationship entry.
        Dim ItemData As Integer = ListItemD2(Available_Members, 1, -1)
        ' test if last one added or changed
        Try
            ' In cloud mode, a person whose surname record has a Cloud_Edit_File_Name can never be
            ' added here. If the file is still in the upload folder, the person is pending at the
            ' office; if it is not, a restart is needed to refresh the data.
            If Cloud_Active = -1 Then
                OpenSE("SELECT * FROM [tbl_people] WHERE [person_id]=" & ItemData & ";")
                If MaxRowSE > -1 Then
                    Dim surname_id As Integer = ViewSE("surname_id", 0)
                    OpenSE("SELECT * FROM [tbl_surname] WHERE [surname_id]=" & surname_id & ";")
                    WhereClause = ViewSE("Cloud_Edit_File_Name", 0)
                End If
                If Len(WhereClause) > 0 Then
                    If System.IO.File.Exists(Drop_Box_Upload_folder & WhereClause) Then
                        ' has been changed but not updated by the carer back at the church office so no access allowed here.
                        MsgBox("Unable to add the selected person as this person has just been added by yourself and is yet to be updated at the church office master database." & Carriage_R_D & "Once the person has been added at the church office you will be able to add them in this relationship area.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    Else
                        MsgBox("To add this person you need to refresh your Cloud database first by exiting Pastoral Care then re starting the program.", MsgBoxStyle.Information, Pc)
                        Exit Sub ' exit
                    End If

                End If
            End If
        Catch ex As Exception
        End Try
        ' test here for duplicate added items
        For count As Integer = 0 To Relationship_list.Items.Count - 1
            ' Compares person ids rather than names, so two different people with the same name
            ' can both be added.
            If ItemData = ListItemD(Relationship_list, count) Then
                MsgBox("The selected person is already a member of this group")
                Exit Sub
            End If
        Next
        ' pass2 is compared with the selected id to stop a person being related to themselves.
        If pass2 = ItemData Then
            MsgBox("You are unable to add a relationship of the same person to themselves.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        change = -1 ' flag that a change has occured
        ListBuild(Relationship_list, ListDesc(Available_Members, -1), ItemData)
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        If Relationship_list.SelectedIndex = -1 Then
            ' Clicking with nothing selected on an empty list does nothing and shows no message.
            If Relationship_list.Items.Count > 0 Then
                MsgBox("Please choose a person to remove from the group first", MsgBoxStyle.Information, Pc)
            End If
        Else
            change = -1 ' flag that a change has occured
            ListRemove(Relationship_list, -1)
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Closing with change at 0 makes FormClosing skip the copy back, so Global_listbox keeps
        ' what it held when the form opened.
        change = 0 ' the user has elected to cancel and return to the previous relationship information
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        ' change is only flagged when Move_Up reports that an item actually moved, for example not
        ' when the first item is selected.
        If Move_Up(Relationship_list) = True Then
            change = -1 ' flag a change detected
        End If
    End Sub

    Private Sub Btn_Down_Click(sender As Object, e As EventArgs) Handles Btn_Down.Click
        If Move_Down(Relationship_list) = True Then
            change = -1
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Fast_Find_TextChanged(sender As Object, e As EventArgs) Handles Fast_Find.TextChanged
        ' Any error in the search is ignored, and the current selection stays as it is.
        On Error Resume Next
        Dim character As String
        Dim first_try As Integer = 0
        Dim new_start As Integer = 0
        Dim test_process As Integer
        Dim two_letter_compare As Integer
        If Len(Trim(Fast_Find.Text)) > 0 Then
            ' first take a look at the full string if the users wants the same letter for a couple of strokes
            For level As Integer = 1 To Len(Trim(Fast_Find.Text))
                character = UCase(Mid(Fast_Find.Text, level, 1))
                test_process = 0
                For count As Integer = new_start To (Available_Members.Items.Count - 1)
                    If UCase(Mid$(Available_Members.Items(count).ToString, level, 1)) = character Then
                        ' check for 2 letter string
                        If level > 0 Then
                            If UCase(Left1(Trim(Fast_Find.Text), level)) = UCase(Left1(Available_Members.Items(count).ToString, level)) Then
                                two_letter_compare = -1
                            Else
                                two_letter_compare = 0
                            End If
                        Else
                            two_letter_compare = -1
                        End If

                        If two_letter_compare = -1 Then
                            Available_Members.SelectedIndex = (count)
                            new_start = count
                            Fast_Find.Focus()
                            test_process = -1
                            Exit For
                        End If
                    End If
                Next
                ' When a prefix has no match, the search stops and the entry found for the shorter
                ' prefix stays selected.
                If test_process = 0 Then
                    Fast_Find.Focus()
                    Exit Sub
                End If


            Next
        End If
        ' Focus is returned to the search box because setting SelectedIndex on the list can take
        ' focus away while the user is typing.
        Fast_Find.Focus()
    End Sub
End Class
