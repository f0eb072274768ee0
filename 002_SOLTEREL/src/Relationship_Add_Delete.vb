' A dialog for editing which people are linked to one relationship record. Loading reads the
' current links for the key in pass1 into Relationship_list and fills Available_Members from the
' filter chosen in Group_Filter. The add, remove and move buttons change only the on-screen list
' and set change to -1. On FormClosing a set flag makes save_records replace the stored links with
' the list as it stands, and write a cloud line when Cloud_Active is -1. The loading flag stops
' Group_Filter's change event from reloading people while the form is still being filled.
Imports System.IO
Public Class Relationship_Add_Delete

    ''' <summary>
    ''' Opened only when Cloud_Active is -1, and used by save_records alone.
    ''' </summary>
    Private Cloud_Writer As StreamWriter
    Private relationship_connect() As Integer
    Private loading As Integer
    ''' <summary>
    ''' Set by load_Relationships from pass1. save_records relies on it, so a save is only
    ''' meaningful after the form has loaded.
    ''' </summary>
    Private Relationship_key As Integer
    ''' <summary>
    ''' -1 means the list was edited and must be saved when the form closes, and 0 means no save is
    ''' wanted.
    ''' </summary>
    Private change As Integer

    Public Sub save_records()
        Dim errortext As String
        Try
            Dim Cloud_File As String
            Dim Connected_people As String
            Dim connect_person As String
            Dim x As Integer

            Cloud_File = ""
            If Cloud_Active = -1 Then
                Cloud_File = Cloud_In_Groups_Details.Cloud_File_Group_Change_Update()
                ' The second argument opens the file for appending, so earlier lines in the same
                ' cloud file are kept.
                Cloud_Writer = New StreamWriter(Cloud_File, True)
            End If

            'This section clears all person data from the Relationship Table
            DB_Family_Edit_Single_NW.OpenSE_NW("SELECT * FROM [Tbl_Relationship_People] WHERE [Relationship_Key_ID]=" & Relationship_key & ";")
            ' The rows are cleared first and then rebuilt from the list, so removals take effect
            ' and the stored row order follows the current list order.
            DB_Family_Edit_Single_NW.DeleteAllRowsSE_NW()
            'This puts in person names into the table
            Connected_people = ""
            ' An empty list leaves no rows for this key. The loop body is skipped, so the
            ' relationship ends with no connected people.
            For x = 0 To Relationship_list.Items.Count - 1
                DB_Family_Edit_Single_NW.AddRowSE_NW()
                DB_Family_Edit_Single_NW.RowDataSE_NW("Relationship_Key_ID", Relationship_key)
                DB_Family_Edit_Single_NW.RowDataSE_NW("Person_Connected_ID", ListItemD(Relationship_list, x))
                DB_Family_Edit_Single_NW.UpdateRowSE_NW()
                ' Each row is saved as soon as it is added, rather than once after the loop.
                DB_Family_Edit_Single_NW.SaveSE_NW()
                'Build cloud file string.
                If Cloud_Active = -1 Then
                    If Len(Connected_people) = 0 Then
                        Connected_people = ListItemD(Relationship_list, x)
                    Else
                        Connected_people = Connected_people & "#" & ListItemD(Relationship_list, x)
                    End If
                End If
            Next x
            DB_Family_Edit_Single_NW.Close_NW()

            'Write out Cloud File
            If Cloud_Active = -1 Then
                ' With key 12 and people 5 and 9 the line is "6☺3☺12☺5#9". An empty list
                ' gives "6☺3☺12☺", so the cloud drops the removed links too.
                Cloud_Data = "6☺3☺" & Relationship_key & "☺" & Connected_people
                ' Cloud_Data is written here after the database work has finished, so the cloud
                ' line is produced only when every row was saved without an exception.
                Cloud_Writer.WriteLine(Cloud_Data)

                'Close off the cloud file
                Try
                    Cloud_Writer.Close()
                    Cloud_Writer.Dispose()
                    ' Closing first flushes the writer, so the length check sees what was actually
                    ' written. Errors during this clean-up are swallowed, so they never reach the
                    ' outer handler.
                    If My.Computer.FileSystem.GetFileInfo(Cloud_File).Length = 0 Then
                        File.Delete(Cloud_File)
                    End If
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            ' The writer may still be open if the failure happened part way through. Disposing it
            ' here releases the file before the error is reported.
            If Cloud_Writer IsNot Nothing Then
                Cloud_Writer.Dispose()
            End If
            errortext = ""
            err("Group Relationship Save", ex, errortext, 0)
        End Try
    End Sub

    Private Sub Relationship_Add_Delete_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Relationship_Add_Delete_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close, including the Close called by Button2. Button4 sets change to
        ' 0 before disposing, so its path never saves.
        If change = -1 Then
            save_records()
        End If
    End Sub


    Private Sub Relationship_Add_Delete_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Relationship_Add_Delete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim errortext As String
        Try
            ' -1 marks the form as loading, so setting Group_Filter.SelectedIndex inside load_list
            ' does not run load_people a second time. load_people is then called once, explicitly.
            loading = -1
            LoadHelp(Me)
            Persons_Name.Text = PassB & " Relationships for " & PassA

            'load the combobox
            load_list()
            ' load_list must run before load_people, because load_people reads the selected
            ' Group_Filter entry.
            load_people()
            load_Relationships()
            loading = 0

        Catch ex As Exception
            errortext = ""
            err("Group Relationship Load", ex, errortext, 0)
        End Try
    End Sub

    Private Sub load_Relationships()
        Dim x As Integer

        'load the combobox
        Relationship_list.Items.Clear()

        Relationship_key = pass1
        DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Relationship_People_View] WHERE [Relationship_Key_ID]=" & Trim(Str(Relationship_key)) & ";")
        ' An empty result leaves MaxRowSV at -1, so the loop is skipped and the list stays empty.
        ' Each entry shows "Surname Name" and carries Person_Connected_ID, which btn_add and
        ' save_records read back.
        For x = 0 To MaxRowSV
            ListBuild(Relationship_list, DB_Family_View_Single.ViewSV("Surname", x) & " " & DB_Family_View_Single.ViewSV("Name", x), DB_Family_View_Single.ViewSV("Person_Connected_ID", x))
        Next x
    End Sub

    Private Sub load_list()
        Dim x As Integer

        'load the selection combobox
        ComboBuild(Group_Filter, "Active Families", 0)
        ' These six fixed entries carry values 0 to 5 and always sit at indexes 0 to 5.
        ' load_people depends on that to tell them apart from the family groups added after them.
        ComboBuild(Group_Filter, "All Families", 1)
        ComboBuild(Group_Filter, "Privacy Request by Family", 2)
        ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
        ComboBuild(Group_Filter, "Prospect Families", 4)
        ComboBuild(Group_Filter, "Archive Families", 5)

        ' The flag is raised only around Secure_Test and cleared straight after. When the test
        ' does not return 0, the family-group entries are left out and only the six fixed filters
        ' remain.
        suppress_security_message = -1
        If Secure_Test(60) = 0 Then
            DB_Family_View_Single.OpenSV("Qry_family_group_list")
            For x = 0 To MaxRowSV
                ComboBuild(Group_Filter, DB_Family_View_Single.ViewSV("Group1", x), DB_Family_View_Single.ViewSV("family_group_id", x))
            Next x
        End If
        suppress_security_message = 0

        Group_Filter.SelectedIndex = 0
    End Sub

    Private Sub load_people()
        'First we need to load the available Member list
        'Select which table to build the query from
        Dim temp As Long
        Dim temp_connect As Object
        Dim current_select As String
        Dim x As Integer

        current_select = ""
        Available_Members.Items.Clear()
        ' The filter value picks the condition. For example, "Active & Privacy Requested" has
        ' value 3, which selects rows whose condition is 0 or 1, while value 1 reads the whole
        ' unfiltered query.
        If Group_Filter.SelectedIndex < 6 Then
            'If index is less than 6, then we are filtering on condition flag in family table
            temp_connect = ComboItemD(Group_Filter, -1)
            If temp_connect = 0 Then
                current_select = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 0;"
            ElseIf temp_connect = 1 Then
                current_select = "SELECT * FROM [Qry_Group_Edit_Load_All];"
            ElseIf temp_connect = 2 Then
                current_select = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 1;"
            ElseIf temp_connect = 3 Then
                current_select = "SELECT * FROM [Qry_Group_Edit_Load] WHERE ([condition] = 1 or [condition] = 0);"
            ElseIf temp_connect = 4 Then
                current_select = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 2;"
            ElseIf temp_connect = 5 Then
                current_select = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 3;"
            End If
        Else
            'If Index is 6 or above then we are filtering on individual family groups
            temp = ComboItemD(Group_Filter, -1)
            current_select = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(temp)) & ";"
        End If

        DB_Family_View_Single.OpenSV(current_select)
        If MaxRowSV > -1 Then
            For x = 0 To MaxRowSV
                ' Each item stores Person_ID, which btn_add later reads back as the ID of the
                ' person to connect.
                Available_Members.Items.Add(New Common_ListItem.ItemData5(DB_Family_View_Single.ViewSV("Surname", x) & " " & DB_Family_View_Single.ViewSV("Name", x), DB_Family_View_Single.ViewSV("Person_ID", x), 0))
            Next x
        End If

        If Available_Members.Items.Count > 0 Then
            Available_Members.SelectedIndex = 0
        End If

    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Group_Filter.SelectedIndexChanged
        If loading <> -1 Then
            load_people()
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Close, not Dispose: FormClosing saves the changes.
        Close()
    End Sub

    Private Sub Available_Members_DoubleClick(sender As Object, e As EventArgs) Handles Available_Members.DoubleClick
        btn_add_Click(sender, Dummy)
    End Sub

    Private Sub Available_Members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Members.SelectedIndexChanged
        ' Choosing a candidate clears the selection in Relationship_list, so only one list is ever
        ' selected at a time. The > -1 guard stops the cleared list's own event from switching the
        ' buttons back.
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
        Dim x As Integer
        Dim temp_connected As Integer

        If Available_Members.SelectedIndex = -1 Then
            MsgBox("Please choose a person to move to the group first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        'Set the connected person
        temp_connected = ListItemD2(Available_Members, 1, -1)
        'Catch duplicate person errors
        For x = 0 To Relationship_list.Items.Count - 1
            ' Duplicates are found by ID, not by display name. Two people with the same name can
            ' therefore both be added.
            If temp_connected = ListItemD(Relationship_list, x) Then
                MsgBox("The selected person is already a member of this group")
                Exit Sub
            End If
        Next x

        'Catch the events of Pass2 = temp_connected. You can't have this relationship
        If pass2 = temp_connected Then
            MsgBox("You are unable to add a relationship of the same person to themselves.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        change = -1
        ListBuild(Relationship_list, ListDesc(Available_Members, -1), temp_connected)
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        If Relationship_list.SelectedIndex = -1 Then
            ' With nothing selected and an empty list, the click does nothing and shows no
            ' message.
            If Relationship_list.Items.Count > 0 Then
                MsgBox("Please choose a person to remove from the group first", MsgBoxStyle.Information, Pc)
            End If
        Else
            change = -1
            ListRemove(Relationship_list, -1)
        End If
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        change = 0
        ' Clearing change before disposing makes sure nothing is saved, even if a close event
        ' still fires.
        Dispose()
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        ' Move_Up returns True only when the item actually moved, so a click at the top of the
        ' list leaves change untouched. Because save_records rewrites the rows in list order,
        ' reordering alone is enough to trigger a save.
        If Move_Up(Relationship_list) = True Then
            change = -1
        End If
    End Sub

    Private Sub Btn_Down_Click(sender As Object, e As EventArgs) Handles Btn_Down.Click
        ' Same as btn_up, but for moving the selected item down.
        If Move_Down(Relationship_list) = True Then
            change = -1
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        LoadHelpButton(Me.Tag)
    End Sub

End Class
