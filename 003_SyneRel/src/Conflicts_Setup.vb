''' <summary>
''' Lets the user choose how sync conflicts are resolved, either by one global rule or per data
''' category, and saves the choice to Conflict_Decisions.dat and the shared decision variables when
''' the form closes. Load fills the Specific list from Conflict_Decisions, Shown restores the global
''' controls and selects the first item, and each selection change shows that item's decision in the
''' Conflict1-4 radio buttons. When the user leaves an edited item, Update_Conflict writes the
''' chosen option back into its list entry. FormClosing then writes the global line and one line per
''' list entry, unless Cancel was pressed.
''' </summary>
Public Class Conflicts_Setup
    ''' <summary>
    ''' Cancel sets this to -1 so FormClosing skips saving; at 0 both Close and the window's own
    ''' close button save.
    ''' </summary>
    Dim cancel_exit As Integer
    ''' <summary>
    ''' -1 means the user changed a radio button for the shown item after it was loaded, so it must
    ''' be written back before another item is shown or the form closes.
    ''' </summary>
    Dim Conflict_change As Integer
    ''' <summary>
    ''' List index of the item now shown in the detail controls; it stays -1 until the first
    ''' selection, so no write-back happens before anything has been loaded.
    ''' </summary>
    Dim Conflict_Memory_Postion As Integer = -1
    Dim pos_memory As Integer
    ''' <summary>
    ''' Held at -1 while Update_Conflict removes, adds and reselects items, so the
    ''' SelectedIndexChanged events those steps raise return at once instead of loading or writing
    ''' back again.
    ''' </summary>
    Dim updating_list As Integer
    Dim Specific_change As Integer
    ''' <summary>
    ''' Starts at -1 so radio button changes made while loading an item are not taken as user edits.
    ''' </summary>
    Dim loading_conflict As Integer = -1

    Private Sub Conflicts_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If cancel_exit = 0 Then
            ' Commits a pending edit on the last shown item first, or it would be lost from both
            ' the file and Conflict_Decisions.
            If Conflict_Memory_Postion > -1 AndAlso Conflict_change = -1 Then
                Update_Conflict()
            End If
            Dim my_reader As IO.StreamWriter
            Dim global_txt As String
            Dim specific_id As Integer
            Dim specific_type As Integer
            ' The file is recreated on each saving close, so it only ever holds the current list.
            my_reader = New IO.StreamWriter(local_setting_path & "Conflict_Decisions.dat")
            If RadioButton1.Checked Then
                global_txt = "0" & ","
                Conflict_Decision_Global = 0
            Else
                global_txt = "1" & ","
                Conflict_Decision_Global = 1
            End If
            ' The file stores these choices as 1, 2 or 3, while Conflict_Decision_Global_How holds
            ' 0, 1 or 2; if none is checked the field is left out of the line.
            If R_Conflict.Checked Then
                global_txt = global_txt & "1" & ","
                Conflict_Decision_Global_How = 0
            End If
            If r_Add.Checked Then
                global_txt = global_txt & "2" & ","
                Conflict_Decision_Global_How = 1
            End If
            If R_Delete.Checked Then
                global_txt = global_txt & "3" & ","
                Conflict_Decision_Global_How = 2
            End If
            If Append.Checked Then
                global_txt = global_txt & "1"
                Conflict_Decision_Global_Append = 1
            Else
                global_txt = global_txt & "0"
                Conflict_Decision_Global_Append = 0
            End If
            ' The first line starts with 0 and then the global fields, e.g. per-item mode with
            ' r_Add and Append checked gives "0,1,2,1".
            my_reader.WriteLine("0" & "," & global_txt)
            ' Each entry gives an "id,type" line and also updates Conflict_Decisions at that id,
            ' so the rest of the program sees the new choice without rereading the file.
            For x = 0 To Specific.Items.Count - 1
                Conflict_Load_ID(Specific,specific_id,x)
                Conflict_Load_Type(Specific,specific_type,x)
                my_reader.WriteLine(specific_id & "," & specific_type)
                Conflict_Decisions(specific_id) = specific_type
            Next
            my_reader.Close()
            my_reader.Dispose()
        End If
        ' Runs on both the save and cancel paths.
        Dispose()
    End Sub

    Private Sub Conflicts_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Conflicts_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Help_Setup.LoadHelp(Me)
        ' List order is display order, not id order; each entry's decision comes from
        ' Conflict_Decisions at its id, and its last argument is 1 only for ids 7, 6 and 8, which
        ' enables the fourth option for them.
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Surname & Family Condition", 1, Conflict_Decisions(1), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Name & Condition", 2, Conflict_Decisions(2), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Address", 3, Conflict_Decisions(3), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Other Contacts", 7, Conflict_Decisions(7), 1))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Groups", 4, Conflict_Decisions(4), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Events", 6, Conflict_Decisions(6), 1))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Dates", 5, Conflict_Decisions(5), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Visitation", 8, Conflict_Decisions(8), 1))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Visitation Target", 9, Conflict_Decisions(9), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("File Memo", 10, Conflict_Decisions(10), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Details", 11, Conflict_Decisions(11), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Occupation", 12, Conflict_Decisions(12), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Status", 14, Conflict_Decisions(14), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Groups", 15, Conflict_Decisions(15), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Ministry Active", 16, Conflict_Decisions(16), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Ministry Potential", 17, Conflict_Decisions(17), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Medical", 18, Conflict_Decisions(18), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Relationship", 19, Conflict_Decisions(19), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Date", 22, Conflict_Decisions(22), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Flexi Field", 23, Conflict_Decisions(23), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual SMS List", 20, Conflict_Decisions(20), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Email List", 21, Conflict_Decisions(21), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Portrait A", 24, Conflict_Decisions(24), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Portrait B", 30, Conflict_Decisions(30), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Family Portrait C", 31, Conflict_Decisions(31), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Individual Portrait", 25, Conflict_Decisions(25), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Notebook - General", 27, Conflict_Decisions(27), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Notebook - Visitation", 28, Conflict_Decisions(28), 0))
        Specific.Items.Add(New Conflict_Setup_ItemData("Notebook - Individual", 26, Conflict_Decisions(26), 0))
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        cancel_exit = -1
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Global mode enables Panel1 and disables the per-item controls in Panel2; RadioButton2 does
    ''' the reverse.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            Panel1.Enabled = True
            Panel2.Enabled = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            Panel1.Enabled = False
            Panel2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves any edit to the item being left, then loads the new item's id, decision and append
    ''' flag into the detail controls.
    ''' </summary>
    Private Sub Specific_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Specific.SelectedIndexChanged
        Dim new_postion As Integer
        Dim temp_id As Integer
        Dim temp_type As Integer
        Dim temp_append As Integer
        If updating_list = -1 Then Exit Sub
        ' Conflict_Memory_Postion still points at the item being left, so its edit is written back
        ' before the controls are overwritten.
        If Conflict_Memory_Postion > -1 AndAlso Conflict_change = -1 Then
            Update_Conflict()
        End If
        new_postion = Specific.SelectedIndex
        ' Update_Conflict may reselect the same index; reloading it then would only repeat the
        ' same values.
        If Conflict_Memory_Postion = new_postion Then Exit Sub
        If new_postion < 0 Then Exit Sub

        ' Suppresses the Conflict1-4 handlers so setting the radio buttons below does not mark the
        ' item as changed.
        loading_conflict = -1
        Conflict_Load_ID(Specific, temp_id, new_postion)
        Current_id.Text = temp_id
        Conflict_Load_Type(Specific, temp_type, new_postion)
        ' Decision codes 0 to 3 map to Conflict1 to Conflict4; any other value leaves the previous
        ' button checked.
        Select Case temp_type
            Case 0 : Conflict1.Checked = True
            Case 1 : Conflict2.Checked = True
            Case 2 : Conflict3.Checked = True
            Case 3 : Conflict4.Checked = True
        End Select
        Conflict_Load_append(Specific, temp_append, new_postion)
        If temp_append = 1 Then
            Conflict4.Enabled = True
        Else
            Conflict4.Enabled = False
        End If
        ' The item now shown has no edits, and later radio clicks count as user changes again.
        Conflict_change = 0
        loading_conflict = 0
        Conflict_Memory_Postion = Specific.SelectedIndex
    End Sub

    ''' <summary>
    ''' Replaces the list entry at the remembered position with one carrying the checked decision,
    ''' keeping its text, id and append flag, then restores the user's selection.
    ''' </summary>
    Sub Update_Conflict()
        Dim memory_postion As Integer
        Dim new_data As Integer
        Try
            updating_list = -1
            ' Remembers where the user has just clicked, so the selection can be restored after
            ' the list is rebuilt.
            pos_memory = Specific.SelectedIndex
            If Conflict_Memory_Postion > -1 Then
                memory_postion = Conflict_Memory_Postion
            Else
                memory_postion = Specific.SelectedIndex
            End If
            If Conflict1.Checked Then new_data = 0
            If Conflict2.Checked Then new_data = 1
            If Conflict3.Checked Then new_data = 2
            If Conflict4.Checked Then new_data = 3
            ' The id comes from the label set when the item was loaded, not from the list entry,
            ' which may already be a different one.
            Dim temp_id As Integer = Val(Current_id.Text)
            Dim temp_text As String = Specific.Items(memory_postion).ToString
            Dim temp_append As Integer
            ' The append flag is recovered from whether Conflict4 was enabled when the item was
            ' loaded.
            If Conflict4.Enabled = False Then
                temp_append = 0
            Else
                temp_append = 1
            End If
            ' Example: editing index 2 of 29 items removes it (28 left), adds the new entry at
            ' index 28, selects it, inserts that selected entry back at index 2 (30 items) and
            ' removes the trailing copy, leaving 29 with the new entry at index 2.
            Specific.Items.RemoveAt(memory_postion)
            Specific.Items.Add(New Conflict_Setup_ItemData(temp_text, temp_id, new_data, temp_append))
            Specific.SelectedIndex = Specific.Items.Count - 1

            Specific.Items.Insert(memory_postion, Specific.SelectedItem)
            Specific.Items.RemoveAt(Specific.Items.Count - 1)

            ' Goes back to the item the user clicked; updating_list is still -1, so this does not
            ' start a load.
            Specific.SelectedIndex = pos_memory
            Specific_change = 0
            updating_list = 0
        Catch ex As Exception
            Dim function_name As String
            function_name = ""
            err("Conflict Setup - Update conflict", ex, Function_name, 0)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Each of the four buttons only marks the shown item as changed; the value itself is read
    ''' later in Update_Conflict.
    ''' </summary>
    Private Sub Conflict1_CheckedChanged(sender As Object, e As EventArgs) Handles Conflict1.CheckedChanged
        If loading_conflict = -1 Then Exit Sub
        Conflict_change = -1
    End Sub

    Private Sub Conflict2_CheckedChanged(sender As Object, e As EventArgs) Handles Conflict2.CheckedChanged
        If loading_conflict = -1 Then Exit Sub
        Conflict_change = -1
    End Sub

    Private Sub Conflict3_CheckedChanged(sender As Object, e As EventArgs) Handles Conflict3.CheckedChanged
        If loading_conflict = -1 Then Exit Sub
        Conflict_change = -1
    End Sub

    Private Sub Conflict4_CheckedChanged(sender As Object, e As EventArgs) Handles Conflict4.CheckedChanged
        If loading_conflict = -1 Then Exit Sub
        Conflict_change = -1
    End Sub

    ''' <summary>
    ''' Restores the global controls from the shared variables after the form is visible.
    ''' </summary>
    Private Sub Conflicts_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Conflict_Decision_Global = 0 Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If
        Select Case Conflict_Decision_Global_How
            Case 0 : R_Conflict.Checked = True
            Case 1 : r_Add.Checked = True
            Case 2 : R_Delete.Checked = True
        End Select
        ' Append is only ever checked here, never cleared, so a value of 0 leaves the designer
        ' default.
        If Conflict_Decision_Global_Append = 1 Then Append.Checked = True
        ' Selecting index 0 raises SelectedIndexChanged, which loads the first item into the
        ' detail controls.
        Specific.SelectedIndex = 0
    End Sub

    Private Sub R_Conflict_CheckedChanged(sender As Object, e As EventArgs) Handles R_Conflict.CheckedChanged
    End Sub

End Class
