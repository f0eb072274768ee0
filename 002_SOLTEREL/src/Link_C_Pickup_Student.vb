''' <summary>
''' Links one pickup person to a set of students. The person is picked in one of three lists on
''' Pickup_Tab: Pickup, loaded by Manage_load_Pickup_People; Pickup_Pc, built from Master_Table; and
''' Pickup_Visitor, which holds offline visitors. The students are the checked entries of Link_Files
''' and Student_Db. Btn_Create_Link_Click replaces every stored link row for that adult with the
''' checked set, and the selection handlers reload the check marks through
''' Pickup_Link_find_Students4. Check changes set change to -1, and the pickup handlers, Pickup_Tab,
''' both pickup filter buttons and Btn_Close offer to save them first.
''' </summary>
Public Class Link_C_Pickup_Student
    ''' <summary>
    ''' Set to -1 while Pickup_Tab_SelectedIndexChanged moves the tab itself, so the nested tab
    ''' event returns at once instead of prompting again.
    ''' </summary>
    Dim Reset_tab As Integer
    ''' <summary>
    ''' The Pickup_Tab page last settled on. It lets the tab handler go back to the page whose
    ''' pickup still has unsaved check changes.
    ''' </summary>
    Dim Tab_Control_Memory As Integer
    ''' <summary>
    ''' Set to -1 while code clears or resets pickup selections. The three pickup
    ''' SelectedIndexChanged handlers then return before any prompt or reload.
    ''' </summary>
    Dim Resetting_Program As Integer
    ''' <summary>
    ''' Set to -1 by both ItemCheck handlers whenever a student check mark changes, by the user or
    ''' by code. It triggers the offer to attach students before the pickup changes. Code sets it
    ''' back to 0 after saving, after reloading a pickup, and after bulk unchecking.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Set to -1 while a prompted save runs Btn_Create_Link, so that click does not close the form.
    ''' </summary>
    Dim Dont_leave As Integer
    ''' <summary>
    ''' Each Current_loaded_* field holds the last index its list's handler acted on, with -1 for
    ''' none. A handler whose list still shows that index returns at once. Code sets a field to -1
    ''' to force the next selection to be handled, even when it lands on the same index.
    ''' </summary>
    Dim Current_loaded_Student2_index As Integer = -1
    ''' <summary>
    ''' Student1, Student2 and Student3 follow Link_Files, Student_Db and Student_Visitor.
    ''' </summary>
    Dim Current_loaded_Student1_index As Integer = -1
    ''' <summary>
    ''' Pickup1, Pickup2 and Pickup3 follow Pickup, Pickup_Pc and Pickup_Visitor, the lists on
    ''' Pickup_Tab pages 0, 1 and 2 as reset_People maps them.
    ''' </summary>
    Dim Current_loaded_Pickup1_index As Integer = -1
    Dim Current_loaded_Pickup2_index As Integer = -1
    ''' <summary>
    ''' Set to -1 while one selection handler clears the other lists. Their handlers then only
    ''' record the new index and return, so they neither clear this list back nor reload students.
    ''' Shown leaves it at 0.
    ''' </summary>
    Dim Changing_Select_Index As Integer
    Dim Current_loaded_Pickup3_index As Integer = -1
    Dim Current_loaded_Student3_index As Integer = -1
    ''' <summary>
    ''' The first Shown event sets this to -1, so the list building there runs only once.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' The filter code passed to Manage_load_Pickup_People. fix_Filter_Label gives captions for
    ''' codes 0 to 7.
    ''' </summary>
    Dim Pickup_Filter As Integer
    ''' <summary>
    ''' These three settings are passed to Load_Link_Create_Students_Link3. Option 4 is the default
    ''' and has the 'All Students' caption, and No_pickups -1 shows the 'No Pickup Person' label.
    ''' </summary>
    Dim Student_load_Option As Integer
    Dim Student_load_Class_Filter As Integer
    Dim Student_load_No_pickups As Integer
    ''' <summary>
    ''' Refilters Pickup_Pc through the shared format filters and rebuilds it from Master_Table. Any
    ''' unsaved check changes are first offered for saving against the Pickup_Pc person they belong
    ''' to.
    ''' </summary>
    Private Sub btn_filters_Parent_Click(sender As Object, e As EventArgs) Handles btn_filters_Parent.Click
        Try
            If change = -1 Then
                If MsgBox("Do you wish to attach the Students to the previous Pickup Person you have changed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                    ' Reselects the stored Pickup_Pc entry, so Btn_Create_Link links the students
                    ' to the person the changes were made for. Dont_leave keeps the form open
                    ' during that save.
                    Pickup_Pc.SelectedIndex = Current_loaded_Pickup2_index
                    Dont_leave = -1
                    Btn_Create_Link.PerformClick()
                    Dont_leave = 0
                End If
            End If
            ' Hide_Format_Filters_process holds 55 only while the Format_Filters dialog is open.
            Hide_Format_Filters_process = 55
            Format_Filters.ShowDialog()
            Hide_Format_Filters_process = 0
            ' The plain icon appears only when all three format filter flags are 0. Any active
            ' flag shows the active icon.
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                btn_filters_Parent.Image = My.Resources.filters_Small
            Else
                btn_filters_Parent.Image = My.Resources.filters_Small_Active
            End If
            Pickup_Pc.Items.Clear()
            Format_Progress_Run = 1
            ' Sort_Force_Indiviudal_Family_Order is -1 only for the duration of the
            ' Build_Master_Table_Progress dialog, which fills Master_Table.
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            If Master_Table.Rows.Count > 0 Then
                Dim Cnt2 As Integer
                ' Each Master_Table row becomes one entry. Its text is built from columns 0 and 1,
                ' and its data values are columns 2 and 3 passed through Val, which gives 0 for
                ' text that is not numeric. Btn_Pickup_From_DB and Btn_Create_Link later read data
                ' column 2 as the person id.
                For Cnt As Integer = 0 To Master_Table.Rows.Count - 1
                    Cnt2 = Cnt
                    ListBuild2(Pickup_Pc, Master_Table.Rows.Item(Cnt2).Item(0) & " " & Master_Table.Rows.Item(Cnt2).Item(1), Val(Master_Table.Rows.Item(Cnt2).Item(2)), Val(Master_Table.Rows.Item(Cnt2).Item(3)), -7)
                Next
            End If
            ' The list was rebuilt, so the stored index and any pending change no longer apply.
            ' Setting -1 makes the next pick run the handler in full.
            Current_loaded_Pickup2_index = -1
            change = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link Pickup Filters", ex, Frm, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the online pickup properties for the highlighted Pickup_Pc person. pass1 gets data
    ''' column 2, the person id, which is also used to look up the name in PassA. pass2 gets column
    ''' 1.
    ''' </summary>
    Private Sub Btn_Pickup_From_DB_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_From_DB.Click
        Try
            If Pickup_Pc.SelectedIndex > -1 Then
                pass1 = ListItemD2(Pickup_Pc, 2, -1)
                pass2 = ListItemD2(Pickup_Pc, 1, -1)
                PassA = Find_Person_Name_Online(pass1)
                Property_Pickup_Online.ShowDialog()
            Else
                MsgBox("Please highlight a Pickup Person first before accessing the properties area.", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link Pickup from DB", ex, Frm, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Adds an offline visitor pickup through Property_Pickup_Offline. On Error Resume Next means a
    ''' failing step is skipped and the following ones still run.
    ''' </summary>
    Private Sub Btn_Visitor_Add_Click(sender As Object, e As EventArgs) Handles Btn_Visitor_Add.Click
        On Error Resume Next
        ' After the dialog, pass3 = -1 is read as a saved visitor, whose name and id are then
        ' taken from PassA and pass1. New_Offline_Pickup_Id is reset so that only a value set by
        ' the dialog selects the entry below.
        pass3 = 0
        pass2 = 1
        New_Offline_Pickup_Id = -1
        Property_Pickup_Offline.ShowDialog()
        If pass3 = -1 Then
            ListBuild(Pickup_Visitor, PassA, pass1)
            ' Moves the new last entry to the top. With [A, B, N], N is selected and inserted at
            ' 0, giving [N, A, B, N]. The trailing copy is removed and index 0 is selected. A
            ' single entry is just selected.
            If Pickup_Visitor.Items.Count > 1 Then
                Dim NewIndex As Integer = 0
                Pickup_Visitor.SelectedIndex = Pickup_Visitor.Items.Count - 1
                Pickup_Visitor.Items.Insert(NewIndex, Pickup_Visitor.SelectedItem)
                Pickup_Visitor.Items.RemoveAt(Pickup_Visitor.Items.Count - 1)
                Pickup_Visitor.SelectedIndex = NewIndex
            Else
                Pickup_Visitor.SelectedIndex = 0
            End If
            Panel_Pickup_Visitors.Enabled = True
            ' The Pickup list is reloaded with filter 0 so the new visitor also shows there.
            Pickup_Filter = 0
            Manage_load_Pickup_People(Pickup, Pickup_Filter)
        End If
        ' When the dialog reports a new id, the matching entry is selected and scrolled to the
        ' top. Clearing Current_loaded_Pickup3_index makes the selection handler run even if that
        ' index was already stored.
        If New_Offline_Pickup_Id > -1 Then
            For Cnt As Integer = 0 To Pickup_Visitor.Items.Count - 1
                If ListItemD(Pickup_Visitor, Cnt) = New_Offline_Pickup_Id Then
                    Current_loaded_Pickup3_index = -1
                    Pickup_Visitor.SelectedIndex = Cnt
                    Pickup_Visitor.TopIndex = Cnt
                    Exit For
                End If
            Next Cnt
        End If
    End Sub
    ''' <summary>
    ''' Removes the visitor record and its SnP_&lt;id&gt;.jpg portrait. A SaveSE error is reported,
    ''' and the file and list entry are then left in place.
    ''' </summary>
    Private Sub Btn_Visitor_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Visitor_Delete.Click
        Try
            If Pickup_Visitor.SelectedIndex > -1 Then
                Dim VisitorName As String = Pickup_Visitor.Items(Pickup_Visitor.SelectedIndex).ToString
                If MsgBox("Please confirm you wish to remove the visitor " & VisitorName, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' The entry's data value is the adult_id, which selects the
                ' Tbl_Sign_Parent_Offline rows to delete.
                Dim Vistor As Integer = ListItemD(Pickup_Visitor, -1)
                OpenSE("SELECT * FROM [Tbl_Sign_Parent_Offline] WHERE [adult_id] =" & Vistor & ";")
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
                If System.IO.File.Exists(Portrait_Path & "SnP_" & Vistor & ".jpg") = True Then
                    System.IO.File.Delete(Portrait_Path & "SnP_" & Vistor & ".jpg")
                End If
                Pickup_Visitor.Items.RemoveAt(Pickup_Visitor.SelectedIndex)
                ' With the entry gone, nothing is selected in the list, so the visitor panel is
                ' disabled. Pickup is then reloaded with the current filter so the visitor
                ' disappears there too.
                Panel_Pickup_Visitors.Enabled = False
                Manage_load_Pickup_People(Pickup, Pickup_Filter)
                MsgBox(VisitorName & " has been removed", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link Visitor delete", ex, Frm, 0)
        End Try
    End Sub
    Private Sub Btn_Visitor_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Visitor_Properties.Click
        ' Cnt is never changed, so the name is read from the first row found for that adult id.
        Dim Cnt As Integer
        Try
            If Pickup_Visitor.SelectedIndex > -1 Then
                ' The selected entry's data value is the adult id, kept in pass1 for the dialog.
                pass1 = ListItemD(Pickup_Visitor, -1)
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & pass1 & ";")
                Dim Pname1 As String
                Dim Psurname1 As String
                If MaxRowSV > -1 Then
                    Pname1 = ViewSV("Given", Cnt)
                    Psurname1 = ViewSV("Surname", Cnt)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' pass2 and pass3 go in as 0. pass3 = -1 afterwards is read as a changed name, now
                ' held in PassA.
                PassA = Pname1 & " " & Psurname1
                pass2 = 0
                pass3 = 0
                ' Change_Monitor is active only while the dialog is open.
                Change_Monitor.CRN_Activate_Change(0)
                Property_Pickup_Offline.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
                ' Renames the entry in place and keeps its Value1 id. Take index 1 in [A, B, C]: B
                ' is removed, leaving [A, C]. B' is appended and selected, giving [A, C, B']. B'
                ' is inserted at 1, giving [A, B', C, B']. The last copy is removed, leaving [A,
                ' B', C] with index 1 selected.
                If pass3 = -1 Then
                    Dim NewIndex As Integer = Pickup_Visitor.SelectedIndex
                    Dim Col3 As Integer = CType(Pickup_Visitor.Items(Pickup_Visitor.SelectedIndex), Common_ListItem.ItemData).Value1
                    Pickup_Visitor.Items.RemoveAt(Pickup_Visitor.SelectedIndex)
                    Pickup_Visitor.Items.Add(New Common_ListItem.ItemData(PassA, Col3))
                    Pickup_Visitor.SelectedIndex = Pickup_Visitor.Items.Count - 1
                    Pickup_Visitor.Items.Insert(NewIndex, Pickup_Visitor.SelectedItem)
                    Pickup_Visitor.Items.RemoveAt(Pickup_Visitor.Items.Count - 1)
                    Pickup_Visitor.SelectedIndex = NewIndex
                    Manage_load_Pickup_People(Pickup, Pickup_Filter)
                End If
                ' CRM_Pickup_Delete_Change = -1 after the dialog reloads both the Pickup and
                ' visitor lists from the data source.
                If CRM_Pickup_Delete_Change = -1 Then
                    Manage_load_Pickup_People(Pickup, Pickup_Filter)
                    Load_Visiting_Pickup2(Pickup_Visitor)
                End If
            Else
                MsgBox("Please select a Pickup Person Visitor first before accessing the properties area.", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link visitor properties", ex, Frm, 0)
        End Try
    End Sub

    ''' <summary>
    ''' On closing, this disposes the shared Link_G_Student_Class_Pickup_Filters dialog and then
    ''' this form.
    ''' </summary>
    Private Sub Link_Pickups_To_Student2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Link_G_Student_Class_Pickup_Filters.Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the controls are created and Scale_Mode_Rescale_Set after,
    ''' so the scaling wraps InitializeComponent.
    ''' </summary>
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Key presses go to LoadHelpKey together with the form's Tag to open help.
    ''' </summary>
    Private Sub Link_Pickups_To_Student2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Sets fonts and resets each filter to its default. The lists themselves are filled in Shown.
    ''' pass17 starts at 0 here and becomes -1 only after a link is created.
    ''' </summary>
    Private Sub Link_Pickups_To_Student2_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadHelp(Me)
        pass17 = 0
        Call Change_To_Arial_10_Font(Link_Files)
        Call Change_To_Arial_10_Font(Student_Db)
        Call Change_To_Arial_10_Font(Student_Visitor)
        Pickup_Filter = 0
        Student_load_Option = 4
        Student_load_Class_Filter = 0
        Student_load_No_pickups = 0
    End Sub
    ''' <summary>
    ''' Fills every list once. Pickup_Pc and Student_Db come from the same Master_Table rows, and
    ''' the two visitor lists come from their name queries. Link_Files is loaded with the default
    ''' student settings, and Pickup with filter 0.
    ''' </summary>
    Private Sub Link_Pickups_To_Student2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' A repeated Shown event returns here, so lists and selections are not rebuilt.
            If loaded = -1 Then Exit Sub
            loaded = -1
            CursorBusy()
            Student_Db.Items.Clear()
            Pickup_Pc.Items.Clear()
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            If Master_Table.Rows.Count > 0 Then
                Dim Cnt2 As Integer
                ' Each row feeds both lists, so Pickup_Pc and Student_Db hold the same people with
                ' the same data columns.
                For Cnt As Integer = 0 To Master_Table.Rows.Count - 1
                    Cnt2 = Cnt
                    ListBuild2(Pickup_Pc, Master_Table.Rows.Item(Cnt2).Item(0) & " " & Master_Table.Rows.Item(Cnt2).Item(1), Val(Master_Table.Rows.Item(Cnt2).Item(2)), Val(Master_Table.Rows.Item(Cnt2).Item(3)), -7)
                    ListBuild2(Student_Db, Master_Table.Rows.Item(Cnt2).Item(0) & " " & Master_Table.Rows.Item(Cnt2).Item(1), Val(Master_Table.Rows.Item(Cnt2).Item(2)), Val(Master_Table.Rows.Item(Cnt2).Item(3)), -7)
                Next
            End If
            Pickup_Visitor.Items.Clear()
            ' Visitor entries show 'Surname Given' with the id as data. MaxRowSV is -1 when
            ' nothing is found, so the loop does not run.
            OpenSV("Qry_Sign_Offline_Visitor_Pickup_Load_Names")
            For Cnt As Integer = 0 To MaxRowSV
                ListBuild(Pickup_Visitor, ViewSV("Surname", Cnt) & " " & ViewSV("Given", Cnt), ViewSV("Adult_id", Cnt))
            Next Cnt
            Student_Visitor.Items.Clear()
            OpenSV("Qry_Sign_Offline_Visitor_Student_Load_Names")
            For Cnt As Integer = 0 To MaxRowSV
                ListBuild(Student_Visitor, ViewSV("Surname", Cnt) & " " & ViewSV("Given", Cnt), ViewSV("Student_id", Cnt))
            Next Cnt
            Student_load_Option = 4
            Student_load_Class_Filter = 0
            Student_load_No_pickups = 0
            ' Link_Files is loaded with option 4, no class filter and no pickup restriction,
            ' matching the values Load sets.
            Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Pickup_Filter = 0
            Manage_load_Pickup_People(Pickup, Pickup_Filter)
            CursorFree()
            ' False stores 0, so the selection handlers run normally from here.
            Changing_Select_Index = False
        Catch ex As Exception
            Dim strPassO As String = ""
            err("Sign In/Out pickups to student Link Shown", ex, strPassO, 0)
        End Try
    End Sub
    ''' <summary>
    ''' A double-click is a shortcut for the Pickup_Pc properties button.
    ''' </summary>
    Private Sub Pickup_Pc_DoubleClick(sender As Object, e As EventArgs) Handles Pickup_Pc.DoubleClick
        Btn_Pickup_From_DB.PerformClick()
    End Sub
    Private Sub Pickup_Pc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup_Pc.SelectedIndexChanged
        Try
            ' An unchanged index means code has set the list back to an index already handled, for
            ' instance while restoring a selection for a save, so nothing is redone.
            If Current_loaded_Pickup2_index = Pickup_Pc.SelectedIndex Then Exit Sub
            If Resetting_Program = -1 Then Exit Sub
            ' Before moving to another person, unsaved check changes can be saved to the previous
            ' one. The list is set back to the stored index, and that nested event stops at the
            ' first check. Btn_Create_Link then runs with Dont_leave set, so the form stays open.
            If change = -1 Then
                If MsgBox("Do you wish to attach the Students to the previous Pickup Person you have changed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                    Pickup_Pc.SelectedIndex = Current_loaded_Pickup2_index
                    Dont_leave = -1
                    Btn_Create_Link.PerformClick()
                    Dont_leave = 0
                End If
            End If
            ' The new index is recorded before the guard, so this handler still tracks the index
            ' when another handler clears this list.
            Current_loaded_Pickup2_index = Pickup_Pc.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1
            ' Only one pickup list keeps a selection. The other two are cleared under
            ' Changing_Select_Index and their stored indexes reset, so Btn_Create_Link finds just
            ' this person.
            Pickup_Visitor.SelectedIndex = -1
            Pickup.SelectedIndex = -1
            Current_loaded_Pickup1_index = -1
            Current_loaded_Pickup3_index = -1
            ' Only the active list's panel is enabled. Btn_Pickup_Properties serves only the
            ' Pickup list.
            Panel_Pickup_PC.Enabled = True
            Panel_Pickup_Visitors.Enabled = False
            Btn_Pickup_Properties.Enabled = False
            ' Reloads the student check marks for this person. The argument 2 marks Pickup_Pc,
            ' just as 1 and 3 mark Pickup and Pickup_Visitor in the sibling handlers.
            Pickup_Link_find_Students4(Pickup_Pc, 2, Link_Files, Student_Db, Student_Visitor)
            Changing_Select_Index = 0
            ' The freshly loaded marks count as the saved state, so nothing is pending.
            change = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Pickup to Student2 pickups_PC selectedindex", ex, Frm, 0)
        End Try
    End Sub
    ''' <summary>
    ''' A double-click opens the visitor properties.
    ''' </summary>
    Private Sub Pickup_Visitor_DoubleClick(sender As Object, e As EventArgs) Handles Pickup_Visitor.DoubleClick
        Btn_Visitor_Properties.PerformClick()
    End Sub

    Private Sub Pickup_Visitor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup_Visitor.SelectedIndexChanged
        Try
            ' Follows the same steps as Pickup_Pc_SelectedIndexChanged, for Pickup_Visitor with
            ' list type 3.
            If Current_loaded_Pickup3_index = Pickup_Visitor.SelectedIndex Then Exit Sub
            If Resetting_Program = -1 Then Exit Sub
            If change = -1 Then
                If MsgBox("Do you wish to attach the Students to the previous Pickup Person you have changed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                    ' Going back to the stored visitor index lets the save link the students to
                    ' the visitor whose checks were changed.
                    Pickup_Visitor.SelectedIndex = Current_loaded_Pickup3_index
                    Dont_leave = -1
                    Btn_Create_Link.PerformClick()
                    Dont_leave = 0
                End If
            End If
            Current_loaded_Pickup3_index = Pickup_Visitor.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1
            Pickup_Pc.SelectedIndex = -1
            Pickup.SelectedIndex = -1
            Current_loaded_Pickup1_index = -1
            Current_loaded_Pickup2_index = -1
            ' Enables only the visitor panel and keeps Btn_Pickup_Properties off.
            Panel_Pickup_PC.Enabled = False
            Panel_Pickup_Visitors.Enabled = True
            Btn_Pickup_Properties.Enabled = False
            Pickup_Link_find_Students4(Pickup_Visitor, 3, Link_Files, Student_Db, Student_Visitor)
            Changing_Select_Index = 0
            change = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Pickup to Student2 pickup_visitor selectedindex", ex, Frm, 0)
        End Try
    End Sub
    ''' <summary>
    ''' A double-click opens the Pickup properties.
    ''' </summary>
    Private Sub Pickup_DoubleClick(sender As Object, e As EventArgs) Handles Pickup.DoubleClick
        Btn_Pickup_Properties.PerformClick()
    End Sub
    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup.SelectedIndexChanged
        Try
            ' Follows the same steps for the Pickup list with type 1. This is the only list that
            ' enables Btn_Pickup_Properties.
            If Current_loaded_Pickup1_index = Pickup.SelectedIndex Then Exit Sub
            If Resetting_Program = -1 Then Exit Sub
            If change = -1 Then
                If MsgBox("Do you wish to attach the Students to the previous Pickup Person you have changed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                    ' Restores the previous Pickup entry so the prompted save links to it.
                    Pickup.SelectedIndex = Current_loaded_Pickup1_index
                    Dont_leave = -1
                    Btn_Create_Link.PerformClick()
                    Dont_leave = 0
                End If
            End If
            Current_loaded_Pickup1_index = Pickup.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1
            Pickup_Pc.SelectedIndex = -1
            Pickup_Visitor.SelectedIndex = -1
            Current_loaded_Pickup2_index = -1
            Current_loaded_Pickup3_index = -1
            Panel_Pickup_PC.Enabled = False
            Panel_Pickup_Visitors.Enabled = False
            Btn_Pickup_Properties.Enabled = True
            Pickup_Link_find_Students4(Pickup, 1, Link_Files, Student_Db, Student_Visitor)
            Changing_Select_Index = 0
            change = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Pickup to Student2 pickups selectedindex", ex, Frm, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens properties for the selected Pickup entry, using the online or offline dialog according
    ''' to the entry's kind.
    ''' </summary>
    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click
        Dim Personid As Integer
        Dim Cnt As Integer
        Try
            If Pickup.SelectedIndex = -1 Then
                MsgBox("Please Select a Pickup person first before entering the pickup area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Data column 1 is the adult id and column 3 the kind. A kind of 1 opens the online
            ' dialog, and any other value opens the offline one.
            Dim SelectID As Integer = ListitemD15(Pickup, 1, -1)
            Dim SelectID2 As Integer = ListitemD15(Pickup, 3, -1)
            Dim Pname1, Psurname1 As String
            Pname1 = ""
            Psurname1 = ""
            If SelectID2 = 1 Then
                ' Cnt stays 0, so values come from the first row found for that adult.
                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & SelectID & ";")
                Dim ID As Integer
                If MaxRowSV > -1 Then
                    Personid = ViewSV("Person_id", Cnt)
                    ID = ViewSV("Surname_Id", Cnt)
                    Pname1 = ViewSV("Name", Cnt)
                    Psurname1 = ViewSV("Surname", Cnt)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' The online dialog receives the person id in pass1, the surname id in pass2 and
                ' the adult id in pass3. pass20 is cleared before it opens.
                pass1 = Personid
                pass2 = ID
                pass3 = SelectID
                PassA = Pname1 & " " & Psurname1
                pass20 = 0
                Property_Pickup_Online.ShowDialog()
            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & SelectID & ";")
                If MaxRowSV > -1 Then
                    Pname1 = ViewSV("Given", Cnt)
                    Psurname1 = ViewSV("Surname", Cnt)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                PassA = Pname1 & " " & Psurname1
                ' Offline pickups pass the adult id in pass1, with pass2, pass3 and pass20 at 0.
                pass1 = SelectID
                pass2 = 0
                pass3 = 0
                pass20 = 0
                Change_Monitor.CRN_Activate_Change(0)
                Property_Pickup_Offline.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
                ' pass20 = -1 afterwards is read as a rename. The entry is rebuilt with the new
                ' name plus ' (v)' and the same ids, then moved back to its old position with the
                ' append, insert and remove steps used for visitor renames. Personid is still 0 on
                ' this path.
                If pass20 = -1 Then
                    Dim NewIndex As Integer = Pickup.SelectedIndex
                    Pickup.Items.RemoveAt(Pickup.SelectedIndex)
                    ListBuild15(Pickup, PassA & " (v)", SelectID, Personid, SelectID2)
                    Pickup.SelectedIndex = Pickup.Items.Count - 1
                    Pickup.Items.Insert(NewIndex, Pickup.SelectedItem)
                    Pickup.Items.RemoveAt(Pickup.Items.Count - 1)
                    Pickup.SelectedIndex = NewIndex
                    ListDesc(Pickup, -1)
                End If
                ' After a deletion, both the Pickup and visitor lists reload.
                If CRM_Pickup_Delete_Change = -1 Then
                    Manage_load_Pickup_People(Pickup, Pickup_Filter)
                    Load_Visiting_Pickup2(Pickup_Visitor)
                End If
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Manage Pickup up properties", ex, Frm, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save pending check changes before closing. The changed pickup is still selected,
    ''' so no index is restored first. Dont_leave stops that click from closing the form before
    ''' Me.Close runs.
    ''' </summary>
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If change = -1 Then
            If MsgBox("Do you wish to attach the Students to the previous Pickup Person you have changed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                Dont_leave = -1
                Btn_Create_Link.PerformClick()
                Dont_leave = 0
            End If
        End If
        Me.Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Opens the student class filter dialog with pass3 and pass4 cleared. pass4 = -1 afterwards
    ''' leaves everything as it was. Otherwise pass1, pass2 and pass3 carry the option, the class
    ''' filter and the no-pickups flag.
    ''' </summary>
    Private Sub Btn_All_link_filter_Click(sender As Object, e As EventArgs) Handles Btn_All_link_filter.Click
        pass3 = 0
        pass4 = 0
        Link_G_Student_Class_Pickup_Filters.ShowDialog()
        If pass4 = -1 Then
        Else
            Student_load_Option = pass1
            ' Option 4 shows every student, so only that option gets the plain icon.
            If Student_load_Option = 4 Then
                Btn_All_link_filter.Image = My.Resources.filters_Small
            Else
                Btn_All_link_filter.Image = My.Resources.filters_Small_Active
            End If
            Student_load_Class_Filter = pass2
            Student_load_No_pickups = pass3
            Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            ' Link_Files was reloaded, so its stored index is cleared.
            Current_loaded_Student1_index = -1
            ' Options 1 to 4 each set a caption. Any other value leaves the label as it was.
            Select Case Student_load_Option
                Case 1
                    Label_All_Student.Text = "Students in all Classes"
                Case 2
                    Label_All_Student.Text = "Students in a specific Class"
                Case 3
                    Label_All_Student.Text = "Students not in a Class"
                Case 4
                    Label_All_Student.Text = "All Students"
            End Select
            If Student_load_No_pickups = -1 Then
                Label_no_pickup.Text = "No Pickup Person"
            Else
                Label_no_pickup.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens properties for the highlighted Link_Files student. Column 3 = 1 marks an online
    ''' student, whose person id is found from the column 1 student id. Any other value opens the
    ''' offline dialog with the student id itself.
    ''' </summary>
    Private Sub Btn_All_Link_Filters_Click(sender As Object, e As EventArgs) Handles Btn_All_Link_Filters.Click
        Try
            If Link_Files.SelectedIndex = -1 Then
                MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
            Else
                Dim SelectID2 As Integer = ListItemD4(Link_Files, 3, -1)
                Dim SelectID As Integer = ListItemD4(Link_Files, 1, -1)
                If SelectID2 = 1 Then
                    If Link_Files.SelectedIndex > -1 Then
                        pass1 = Find_Student_Person_Id(SelectID)
                        PassA = Find_Person_Name_Online(pass1)
                        Change_Monitor.CRN_Activate_Change(0)
                        Property_Student_OnLine.ShowDialog()
                        Change_Monitor.CRN_Deactivate_Change(0)
                        ' A deleted student reloads Link_Files and reapplies the current pickup's
                        ' check marks through reset_People.
                        If CRM_Student_Delete_Change = -1 Then
                            Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                            reset_People()
                        End If
                    Else
                        MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
                    End If
                Else
                    pass1 = SelectID
                    PassA = Find_Person_Name_Offline(SelectID)
                    pass2 = 0
                    pass3 = 0
                    Change_Monitor.CRN_Activate_Change(0)
                    Property_Student_OffLine.ShowDialog()
                    Change_Monitor.CRN_Deactivate_Change(0)
                    ' An offline name change or deletion reloads Link_Files. A deletion also runs
                    ' the next block, which reloads it again and refreshes Student_Visitor.
                    If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
                        Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                        reset_People()
                    End If
                    If CRM_Student_Delete_Change = -1 Then
                        Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                        Load_Visiting_Students(Student_Visitor)
                        reset_People()
                    End If
                End If
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link All link filters", ex, Frm, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds Student_Db the same way btn_filters_Parent rebuilds Pickup_Pc, but with no save
    ''' prompt. Afterwards the first entry is selected if the list is not empty.
    ''' </summary>
    Private Sub btn_Filter_Student_Click(sender As Object, e As EventArgs) Handles btn_Filter_Student.Click
        Try
            Hide_Format_Filters_process = 55
            Format_Filters.ShowDialog()
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                btn_Filter_Student.Image = My.Resources.filters_Small
            Else
                btn_Filter_Student.Image = My.Resources.filters_Small_Active
            End If
            Student_Db.Items.Clear()
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            If Master_Table.Rows.Count > 0 Then
                Dim Cnt2 As Integer
                For Cnt As Integer = 0 To Master_Table.Rows.Count - 1
                    Cnt2 = Cnt
                    ListBuild2(Student_Db, Master_Table.Rows.Item(Cnt2).Item(0) & " " & Master_Table.Rows.Item(Cnt2).Item(1), Val(Master_Table.Rows.Item(Cnt2).Item(2)), Val(Master_Table.Rows.Item(Cnt2).Item(3)), -7)
                Next
            End If
            If Student_Db.Items.Count > 0 Then Student_Db.SelectedIndex = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link Filter Student", ex, Frm, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a visiting student through Property_Student_OffLine. On Error Resume Next lets the
    ''' later steps run if one fails.
    ''' </summary>
    Private Sub btn_Student_Add_Click(sender As Object, e As EventArgs) Handles btn_Student_Add.Click
        On Error Resume Next
        ' pass3, New_Visiting_Student and New_Offline_Student_Id are set before the dialog opens.
        ' A new id left in New_Offline_Student_Id afterwards selects that student.
        pass3 = 0
        New_Visiting_Student = -1
        New_Offline_Student_Id = -1
        Change_Monitor.CRN_Activate_Change(0)
        Property_Student_OffLine.ShowDialog()
        Change_Monitor.CRN_Deactivate_Change(0)
        ' A name change or deletion reported by the dialog reloads both student lists and
        ' reapplies the current pickup's marks.
        If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
            Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Load_Visiting_Students(Student_Visitor)
            reset_People()
        End If
        If Student_Visitor.SelectedIndex > -1 Then
            Panel_Student_Visitor.Enabled = True
        End If
        ' Finds the new student in Student_Visitor, selects it and scrolls it to the top. Clearing
        ' Current_loaded_Student3_index makes the handler run even on an index it already stored.
        If New_Offline_Student_Id > -1 Then
            For Cnt As Integer = 0 To Student_Visitor.Items.Count - 1
                If ListItemD(Student_Visitor, Cnt) = New_Offline_Student_Id Then
                    Current_loaded_Student3_index = -1
                    Student_Visitor.SelectedIndex = Cnt
                    Student_Visitor.TopIndex = Cnt
                    Exit For
                End If
            Next Cnt
            MsgBox("The new student has been added to the Step 2 list." & Carriage_R_D & "Please select this student at Step 2 if you wish to connect them to a Pickup person in Step 1.", MsgBoxStyle.Information, Pc)
        End If
    End Sub
    ''' <summary>
    ''' Reapplies the student check marks for the pickup selected on the current Pickup_Tab page: 0
    ''' for Pickup, 1 for Pickup_Pc, 2 for Pickup_Visitor. When nothing is selected there, the marks
    ''' are left as they are.
    ''' </summary>
    Public Sub reset_People()
        Select Case Pickup_Tab.SelectedIndex
            Case 0
                If Pickup.SelectedIndex > -1 Then
                    Pickup_Link_find_Students4(Pickup, 1, Link_Files, Student_Db, Student_Visitor)
                End If
            Case 1
                If Pickup_Pc.SelectedIndex > -1 Then
                    Pickup_Link_find_Students4(Pickup_Pc, 2, Link_Files, Student_Db, Student_Visitor)
                End If
            Case 2
                If Pickup_Visitor.SelectedIndex > -1 Then
                    Pickup_Link_find_Students4(Pickup_Visitor, 3, Link_Files, Student_Db, Student_Visitor)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Removes the visiting student record and its SnS_&lt;id&gt;.jpg portrait. A SaveSE error is
    ''' reported here too, and nothing more is removed.
    ''' </summary>
    Private Sub btn_Student_Visitor_Delete_Click(sender As Object, e As EventArgs) Handles btn_Student_Visitor_Delete.Click
        Try
            If Student_Visitor.SelectedIndex > -1 Then
                Dim VisitorName As String = Student_Visitor.Items(Student_Visitor.SelectedIndex).ToString
                If MsgBox("Please confirm you wish to remove the visitor " & VisitorName, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
                ' The entry's data value is the Student_id that selects the
                ' Tbl_Sign_Student_Offline rows to delete.
                Dim Vistor As Integer = ListItemD(Student_Visitor, -1)
                OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] WHERE [Student_id] =" & Vistor & ";")
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
                If System.IO.File.Exists(Portrait_Path & "SnS_" & Vistor & ".jpg") = True Then
                    System.IO.File.Delete(Portrait_Path & "SnS_" & Vistor & ".jpg")
                End If
                ' Only Link_Files is reloaded here. The current pickup's marks are not reapplied
                ' through reset_People.
                Student_Visitor.Items.RemoveAt(Student_Visitor.SelectedIndex)
                Panel_Student_Visitor.Enabled = False
                Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                MsgBox(VisitorName & " has been removed", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link Student Visitor delete", ex, Frm, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the offline properties for the selected visiting student, with its id in pass1 and its
    ''' name in PassA. Name changes or deletions reload both student lists and reapply the marks.
    ''' </summary>
    Private Sub btn_Student_Visitor_Properties_Click(sender As Object, e As EventArgs) Handles btn_Student_Visitor_Properties.Click
        Try
            If Student_Visitor.SelectedIndex > -1 Then
                pass1 = ListItemD(Student_Visitor, -1)
                PassA = Find_Person_Name_Offline(pass1)
                pass2 = 0
                pass3 = 0
                Change_Monitor.CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
                If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
                    Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                    Load_Visiting_Students(Student_Visitor)
                    reset_People()
                End If
            Else
                MsgBox("Please select a Student Visitor first before accessing the properties area.", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link Student Visitors add", ex, Frm, 0)
        End Try
    End Sub

    Private Sub Link_Files_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Link_Files.ItemCheck
        ' ItemCheck fires before the state changes, so CheckedItems still counts this item by its
        ' old state, and subtracting it leaves the other checked items. Example: a single checked
        ' item being unchecked gives 1 - 1 = 0 with NewValue Unchecked. With nothing checked in
        ' Student_Db, the button is disabled.
        Dim CheckCheck As Integer = Link_Files.CheckedItems.Count
        If e.CurrentValue = CheckState.Checked Then CheckCheck -= 1
        If CheckCheck > 0 Or e.NewValue = CheckState.Checked Or Student_Db.CheckedItems.Count > 0 Then
            Btn_Create_Link.Enabled = True
        Else
            Btn_Create_Link.Enabled = False
        End If
        ' Any check change, from the user or from SetItemChecked in code, marks the links as
        ' unsaved.
        change = -1
    End Sub

    ''' <summary>
    ''' Selecting a student enables the Link_Files panel. The stored index skips repeated events for
    ''' the same entry.
    ''' </summary>
    Private Sub Link_Files_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Link_Files.SelectedIndexChanged
        Try
            If Current_loaded_Student1_index = Link_Files.SelectedIndex Then Exit Sub
            Current_loaded_Student1_index = Link_Files.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1
            Panel_Link_Files.Enabled = True
            Changing_Select_Index = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Pickup to Student2 link files selectedindex", ex, Frm, 0)
        End Try
    End Sub

    Private Sub Student_Db_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Student_Db.ItemCheck
        ' Works out the button state as Link_Files_ItemCheck does, with Link_Files as the other
        ' list.
        Dim CheckCheck As Integer = Student_Db.CheckedItems.Count
        If e.CurrentValue = CheckState.Checked Then CheckCheck -= 1
        If CheckCheck > 0 Or e.NewValue = CheckState.Checked Or Link_Files.CheckedItems.Count > 0 Then
            Btn_Create_Link.Enabled = True
        Else
            Btn_Create_Link.Enabled = False
        End If
        ' Suppose the person being checked already appears in Link_Files as an online student,
        ' with column 3 = 1 and column 4 equal to this entry's column 2. That Link_Files entry is
        ' checked instead, and this check is cancelled through e.NewValue. The person id is read
        ' with index -1, the form used elsewhere for the selected entry.
        If e.NewValue = CheckState.Checked Then
            Dim Conflict1 As Integer = ListItemD2(Student_Db, 2, -1)
            For cnt As Integer = 0 To Link_Files.Items.Count - 1
                If Conflict1 = ListItemD4(Link_Files, 4, cnt) And ListItemD4(Link_Files, 3, cnt) = 1 Then
                    MsgBox("The selected person you have just tagged is in the list on the Students Tab above, this Student will be tagged in that list", MsgBoxStyle.Information, Pc)
                    ' Checking the Link_Files entry raises its own ItemCheck, which keeps
                    ' Btn_Create_Link enabled.
                    Link_Files.SetItemChecked(cnt, True)
                    e.NewValue = CheckState.Unchecked
                    Exit For
                End If
            Next cnt
        End If
        change = -1
    End Sub

    ''' <summary>
    ''' Selecting a person enables the Student_Db panel. Repeated events for the same index are
    ''' ignored.
    ''' </summary>
    Private Sub Student_Db_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student_Db.SelectedIndexChanged
        Try
            If Current_loaded_Student2_index = Student_Db.SelectedIndex Then Exit Sub
            Current_loaded_Student2_index = Student_Db.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1
            Panel_Student_DB.Enabled = True
            Changing_Select_Index = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Pickup to Student2 student DB selectedindex", ex, Frm, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Changes the Pickup list filter. Unsaved checks are first offered for saving against the
    ''' stored Pickup entry. The dialog returns the chosen filter in pass2.
    ''' </summary>
    Private Sub Btn_Pickup_Filter_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Filter.Click
        If change = -1 Then
            If MsgBox("Do you wish to attach the Students to the previous Pickup Person you have changed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                Pickup.SelectedIndex = Current_loaded_Pickup1_index
                Dont_leave = -1
                Btn_Create_Link.PerformClick()
                Dont_leave = 0
            End If
        End If
        Manage_Pickup_Filters.ShowDialog()
        Pickup_Filter = pass2
        If Pickup_Filter = 0 Then
            Btn_Pickup_Filter.Image = My.Resources.filters_Small
        Else
            Btn_Pickup_Filter.Image = My.Resources.filters_Small_Active
        End If
        fix_Filter_Label()
        Manage_load_Pickup_People(Pickup, Pickup_Filter)
        ' The reloaded list has no selection, so all checks are cleared. These unchecks raise
        ' ItemCheck and set change, so change is reset at the end.
        For cnt As Integer = 0 To Link_Files.Items.Count - 1
            Link_Files.SetItemChecked(cnt, False)
        Next cnt
        For cnt As Integer = 0 To Student_Db.Items.Count - 1
            Student_Db.SetItemChecked(cnt, False)
        Next cnt
        Current_loaded_Pickup1_index = -1
        change = 0
    End Sub
    ''' <summary>
    ''' Shows the caption for Pickup_Filter codes 0 to 7. Any other code leaves Label1 unchanged.
    ''' </summary>
    Public Sub fix_Filter_Label()
        Select Case Pickup_Filter
            Case 0
                Label1.Text = "All Pickup People"
            Case 1
                Label1.Text = "Missing Portrait Image"
            Case 2
                Label1.Text = "Missing P.I.N."
            Case 3
                Label1.Text = "Missing Mobile Number"
            Case 4
                Label1.Text = "Missing Email Address"
            Case 5
                Label1.Text = "Has No Pickup Students"
            Case 6
                Label1.Text = "Has No Notes"
            Case 7
                Label1.Text = "Has Notes"
        End Select
    End Sub
    ''' <summary>
    ''' Opens online properties for the highlighted Student_Db person, using data column 2 as the
    ''' person id. A deletion or class change reloads Link_Files and reapplies the current pickup's
    ''' marks. On Error Resume Next skips failing steps.
    ''' </summary>
    Private Sub btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles btn_Student_Properties.Click
        On Error Resume Next
        Dim SelectID As Integer
        If Student_Db.SelectedIndex > -1 Then
            pass1 = ListItemD2(Student_Db, 2, -1)
            SelectID = pass1
            PassA = Find_Person_Name_Online(SelectID)
            Change_Monitor.CRN_Activate_Change(0)
            Property_Student_OnLine.ShowDialog()
            Change_Monitor.CRN_Deactivate_Change(0)
            If CRM_Student_Delete_Change = -1 Or CRM_Student_Class_Change = -1 Then
                Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                reset_People()
            End If
        Else
            MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub Link_Pickups_To_Student2_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub

    ''' <summary>
    ''' Saves the checked students as the complete set of links for the chosen pickup adult. It then
    ''' reloads the lists, reselects that adult in Pickup, shows a summary and may close the form.
    ''' </summary>
    Private Sub Btn_Create_Link_Click(sender As Object, e As EventArgs) Handles Btn_Create_Link.Click
        Try
            Dim SelectID As Integer
            Dim SelectID2 As Integer
            Dim SelectID3 As Integer
            Dim SelectID4 As Integer
            Dim Mobile As Integer
            Dim M_PID As Integer
            Dim Email As Integer
            Dim E_PID As Integer
            Dim Data_Add As String
            Dim Idx As Integer
            Dim ID_S As Integer
            Dim Option_S As Integer
            Dim Cnt As Integer
            ' Cleared before anything else, so change is 0 even when the checks below exit early.
            change = 0
            Data_Add = ""
            ' At least one student must be checked in either list, and a pickup must be selected
            ' in one of the three lists.
            If Student_Db.CheckedItems.Count = 0 And Link_Files.CheckedItems.Count = 0 Then
                MsgBox("Please choose a student first before continuing to create a link", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Pickup.SelectedIndex = -1 And Pickup_Pc.SelectedIndex = -1 And Pickup_Visitor.SelectedIndex = -1 Then
                MsgBox("Please choose the pickup person for the student before continuing to create a link", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            CursorBusy()
            ' The adult id (SelectID) and kind (SelectID3, where 1 is online and Pickup_Visitor
            ' gives 2) come from the list that has a selection. If several do, the later block
            ' wins, so Pickup_Visitor overrides Pickup_Pc, which overrides Pickup.
            If Pickup.SelectedIndex > -1 Then
                SelectID = ListitemD15(Pickup, 1, -1)
                SelectID2 = ListitemD15(Pickup, 2, -1)
                SelectID3 = ListitemD15(Pickup, 3, -1)
            End If
            ' A Pickup_Pc person may have no tbl_Sign_Parent_Online row yet. One is then added
            ' with a new Adult_id from get_unique_id and the preferred mobile and email contacts
            ' found for that person. An existing row supplies its Adult_id. Either way the kind is
            ' online.
            If Pickup_Pc.SelectedIndex > -1 Then
                SelectID2 = ListItemD2(Pickup_Pc, 2, -1)
                OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & SelectID2 & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(SelectID4, 89) = -1 Then
                        AddRowSE()
                        RowDataSE("person_id", SelectID2)
                        RowDataSE("Adult_id", SelectID4)
                        Find_Sign_SmS_Mobile_Preffered(SelectID2, Mobile, M_PID, Email, E_PID)
                        RowDataSE("Contact_Mobile_Option", Mobile)
                        RowDataSE("Contact_Mobile_Person_ID", M_PID)
                        RowDataSE("Contact_Email_Option", Email)
                        RowDataSE("Contact_Email_Person_ID", E_PID)
                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                        SelectID = SelectID4
                    End If
                Else
                    SelectID = ViewSE("Adult_id", 0)
                End If
                SelectID3 = 1
            End If
            If Pickup_Visitor.SelectedIndex > -1 Then
                SelectID = ListItemD(Pickup_Visitor, -1)
                SelectID3 = 2
            End If
            ' With Cloud_Active = -1, a record for Create_Cloud_People_Record is built. It starts
            ' with '30', then '☺'-separated kind, adult id, SelectID2 and the Pickup_Pc index.
            ' Example: online adult 12 taken from Pickup_Pc index 3 with person id 40 gives
            ' '30☺1☺12☺40☺3'.
            If Cloud_Active = -1 Then
                Data_Add = "30"
                Data_Add += "☺" & SelectID3
                Data_Add += "☺" & SelectID
                Data_Add += "☺" & SelectID2
                Data_Add += "☺" & Pickup_Pc.SelectedIndex
            End If
            ' Every existing link for this adult is deleted from all four link tables before the
            ' checked set is written, so any student left unchecked loses the link. Each save
            ' failure is rethrown to the outer Catch, which skips the remaining steps.
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [adult_id]=" & SelectID & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [adult_id]=" & SelectID & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [adult_id]=" & SelectID & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [adult_id]=" & SelectID & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            ' Link_Files entries carry the student id in column 1 and the option in column 3. An
            ' online adult (SelectID3 = 1) with option 1 goes to pickup1 and with option 2 to
            ' pickup3. Any other adult kind goes to pickup2 or pickup4. Option values other than 1
            ' and 2 write no row.
            For Each itm As Object In Link_Files.CheckedItems
                Idx = Link_Files.Items.IndexOf(itm)
                ID_S = ListItemD4(Link_Files, 1, Idx)
                Option_S = ListItemD4(Link_Files, 3, Idx)
                ' Each Link_Files student adds an id and option pair to the cloud record.
                If Cloud_Active = -1 Then
                    Data_Add += "☺" & ID_S & "☺" & Option_S
                End If
                If SelectID3 = 1 Then
                    Select Case Option_S
                        Case 1
                            OpenSE("tbl_Sign_Link_pickup1")
                            AddRowSE()
                            RowDataSE("Student_id", ID_S)
                            RowDataSE("Adult_id", SelectID)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                        Case 2
                            OpenSE("tbl_Sign_Link_pickup3")
                            AddRowSE()
                            RowDataSE("Student_id", ID_S)
                            RowDataSE("Adult_id", SelectID)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                    End Select
                Else
                    Select Case Option_S
                        Case 1
                            OpenSE("tbl_Sign_Link_pickup2")
                            AddRowSE()
                            RowDataSE("Student_id", ID_S)
                            RowDataSE("Adult_id", SelectID)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                        Case 2
                            OpenSE("tbl_Sign_Link_pickup4")
                            AddRowSE()
                            RowDataSE("Student_id", ID_S)
                            RowDataSE("Adult_id", SelectID)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                    End Select
                End If
            Next
            If Cloud_Active = -1 Then
                ' A 'Section1' marker separates the Link_Files pairs from the Student_Db pairs
                ' that follow.
                Data_Add += "☺Section1"
            End If
            ' Each Student_Db person needs a tbl_Sign_Student_Online row. One is created with a
            ' new Student_id when missing, and a person for whom no id is obtained is skipped.
            ' These students are linked only through pickup1 for an online adult or pickup2
            ' otherwise.
            For Each itm As Object In Student_Db.CheckedItems
                Idx = Student_Db.Items.IndexOf(itm)
                SelectID2 = ListItemD2(Student_Db, 2, Idx)
                OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & SelectID2 & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(SelectID4, 88) = -1 Then
                        AddRowSE()
                        RowDataSE("person_id", SelectID2)
                        RowDataSE("Student_id", SelectID4)
                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                        ID_S = SelectID4
                    Else
                        Continue For
                    End If
                Else
                    ID_S = ViewSE("Student_id", 0)
                End If
                If Cloud_Active = -1 Then
                    ' Each Student_Db student adds a person id and student id pair to the cloud
                    ' record.
                    Data_Add += "☺" & SelectID2 & "☺" & ID_S
                End If
                If SelectID3 = 1 Then
                    OpenSE("tbl_Sign_Link_pickup1")
                    AddRowSE()
                    RowDataSE("Student_id", ID_S)
                    RowDataSE("Adult_id", SelectID)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                Else
                    OpenSE("tbl_Sign_Link_pickup2")
                    AddRowSE()
                    RowDataSE("Student_id", ID_S)
                    RowDataSE("Adult_id", SelectID)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            Next
            If Cloud_Active = -1 Then
                Create_Cloud_People_Record(Data_Add)
            End If
            ' After the save, both lists reload and every stored index is cleared, so the next
            ' selection is handled afresh.
            Manage_load_Pickup_People(Pickup, Pickup_Filter)
            Load_Link_Create_Students_Link3(Link_Files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Current_loaded_Student2_index = -1
            Current_loaded_Student1_index = -1
            Current_loaded_Pickup1_index = -1
            Current_loaded_Pickup2_index = -1
            Changing_Select_Index = 0
            Current_loaded_Pickup3_index = -1
            Current_loaded_Student3_index = -1
            ' Both tabs return to page 0. If the page really changes and Reset_tab is not -1,
            ' Pickup_Tab_SelectedIndexChanged finds change at 0 and just clears the selections and
            ' checks.
            Pickup_Tab.SelectedIndex = 0
            Student_Tab.SelectedIndex = 0
            ' Selecting the saved adult in Pickup runs Pickup_SelectedIndexChanged, because its
            ' stored index is -1, and that reloads this adult's check marks. If the adult is not
            ' in the filtered list, nothing is selected.
            For Cnt = 0 To Pickup.Items.Count - 1
                If ListitemD15(Pickup, 1, Cnt) = SelectID Then
                    Pickup.SelectedIndex = Cnt
                    Exit For
                End If
            Next Cnt
            CursorFree()
            Dim Message As String = ""
            ' work_out_Message shows the summary itself. Message is passed by value and stays
            ' empty here.
            Call work_out_Message(Message)
            ' pass17 becomes -1 only here, recording that a link was created while the form was
            ' open.
            pass17 = -1
            change = 0
            ' The form closes unless Dont_Exit is ticked or the save came from a prompt that set
            ' Dont_leave to -1.
            If Not (Dont_Exit.Checked Or Dont_leave = -1) Then
                Me.Close()
            End If
        Catch ex As Exception
            ' The busy cursor is released before the error is reported, because the normal
            ' CursorFree above is skipped.
            CursorFree()
            Dim strPassO As String = ""
            err("Sign In/Out pickup to student Link Btn Create", ex, strPassO, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Builds and shows the success text. It starts with the description of the pickup selected on
    ''' the current Pickup_Tab page, then adds one line per Link_Files entry checked at this moment.
    ''' b is passed by value, so the caller's string is not changed.
    ''' </summary>
    Public Sub work_out_Message(b As String)
        Dim Idx As Integer
        b = "Success!" & Carriage_R_D
        Select Case Pickup_Tab.SelectedIndex
            Case 0
                b += ListDesc(Pickup, -1)
            Case 1
                b += ListDesc(Pickup_Pc, -1)
            Case 2
                b += ListDesc(Pickup_Visitor, -1)
        End Select
        b += " Is going to pick up..." & Carriage_R_D
        For Each itm_L As Object In Link_Files.CheckedItems
            Idx = Link_Files.Items.IndexOf(itm_L)
            b += ListDesc(Link_Files, Idx) & Carriage_R
        Next
        MsgBox(b, MsgBoxStyle.Information, Pc)
    End Sub

    Private Sub Student_Tab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student_Tab.SelectedIndexChanged

    End Sub

    Private Sub Pickup_Tab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup_Tab.SelectedIndexChanged
        ' Set while this handler moves the tab itself, so the nested event does nothing.
        If Reset_tab = -1 Then Exit Sub
        Dim Action As Integer
        Dim Current_loaded_stage As Integer
        ' With unsaved changes, Yes (MsgBox result 6) goes back to page Tab_Control_Memory and
        ' restores that list's stored selection. It then saves with Dont_leave set and stays on
        ' the old page.
        If change = -1 Then
            Action = MsgBox("Do you wish to attach the Students to the previous Pickup Person you have changed?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            If Action = 6 Then
                Reset_tab = -1
                Pickup_Tab.SelectedIndex = Tab_Control_Memory
                Select Case Tab_Control_Memory
                    Case 0
                        Pickup.SelectedIndex = Current_loaded_Pickup1_index
                    Case 1
                        Pickup_Pc.SelectedIndex = Current_loaded_Pickup2_index
                    Case 2
                        Pickup_Visitor.SelectedIndex = Current_loaded_Pickup3_index
                End Select
                Dont_leave = -1
                Btn_Create_Link.PerformClick()
                Dont_leave = 0
                Reset_tab = 0
                change = 0
                ' The list's selection is cleared under Resetting_Program and set again to the
                ' captured index with the stored index at -1, so its handler runs and reloads the
                ' marks. Btn_Create_Link has already reset the stored indexes, so the captured
                ' value is what they hold after that call.
                Select Case Tab_Control_Memory
                    Case 0
                        Current_loaded_stage = Current_loaded_Pickup1_index
                        Current_loaded_Pickup1_index = -1
                        Resetting_Program = -1
                        Pickup.SelectedIndex = -1
                        Resetting_Program = 0
                        Pickup.SelectedIndex = Current_loaded_stage
                    Case 1
                        Current_loaded_stage = Current_loaded_Pickup2_index
                        Current_loaded_Pickup2_index = -1
                        Resetting_Program = -1
                        Pickup_Pc.SelectedIndex = -1
                        Resetting_Program = 0
                        Pickup_Pc.SelectedIndex = Current_loaded_stage
                    Case 2
                        Current_loaded_stage = Current_loaded_Pickup3_index
                        Current_loaded_Pickup3_index = -1
                        Resetting_Program = -1
                        Pickup_Visitor.SelectedIndex = -1
                        Resetting_Program = 0
                        Pickup_Visitor.SelectedIndex = Current_loaded_stage
                End Select
                Exit Sub
            End If
            ' A No answer drops the pending changes and keeps the new page.
            change = 0
        End If
        ' A new page starts with nothing selected or checked. All three lists are cleared with
        ' Resetting_Program set, so their handlers skip the prompt and reload, and every stored
        ' index goes to -1.
        Tab_Control_Memory = Pickup_Tab.SelectedIndex
        Resetting_Program = -1
        Pickup.SelectedIndex = -1
        Pickup_Pc.SelectedIndex = -1
        Pickup_Visitor.SelectedIndex = -1
        Current_loaded_Student1_index = -1
        Current_loaded_Student2_index = -1
        Current_loaded_Student3_index = -1
        Current_loaded_Pickup1_index = -1
        Current_loaded_Pickup2_index = -1
        Current_loaded_Pickup3_index = -1
        ' Action is reused as the loop index. Each uncheck raises ItemCheck and sets change, which
        ' is why change is cleared again afterwards.
        For Action = 0 To Link_Files.Items.Count - 1
            Link_Files.SetItemChecked(Action, False)
        Next Action
        For Action = 0 To Student_Db.Items.Count - 1
            Student_Db.SetItemChecked(Action, False)
        Next Action
        change = 0
        Resetting_Program = 0
    End Sub
    ''' <summary>
    ''' A double-click opens the visiting student properties.
    ''' </summary>
    Private Sub Student_Visitor_DoubleClick(sender As Object, e As EventArgs) Handles Student_Visitor.DoubleClick
        btn_Student_Visitor_Properties.PerformClick()
    End Sub

    ''' <summary>
    ''' Handles Student_Visitor. Selecting an entry enables its panel, and the stored index skips
    ''' repeated events for the same entry.
    ''' </summary>
    Private Sub Student_Visitor2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student_Visitor.SelectedIndexChanged
        Try
            If Current_loaded_Student3_index = Student_Visitor.SelectedIndex Then Exit Sub
            Current_loaded_Student3_index = Student_Visitor.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1
            Panel_Student_Visitor.Enabled = True
            Changing_Select_Index = 0
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Pickup to Student2 student_Visitor selectedindex", ex, Frm, 0)
        End Try
    End Sub

    Private Sub Student_Visitor_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Step3_Enter(sender As Object, e As EventArgs) Handles Step3.Enter

    End Sub
End Class
