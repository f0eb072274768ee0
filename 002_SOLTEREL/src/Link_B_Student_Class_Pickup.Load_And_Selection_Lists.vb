' Lets students be linked to pickup people and classes: this part fills the form's lists and
' handles their selection, filter, properties and delete buttons. On the first Shown event it
' builds the master table through a progress dialog and fills Student_DB and Pickup_PC from the
' same rows. It then fills the visiting pickup and visiting student lists from queries and loads
' Link_files with the current student filter. Filter buttons each rebuild one list, and property
' and delete buttons pass ids through the shared pass1, pass2, pass3 and PassA values into modal
' dialogs. Affected lists are reloaded when the CRM change flags come back as -1. Choosing a
' department reloads the class lists, and choosing a class lists its students and teachers.
Partial Public Class Link_B_Student_Class_Pickup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last department index handled. Starting at -1 lets the first real selection (index 0 or
    ''' more) pass the check in Department_SelectedIndexChanged.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1
    ''' <summary>
    ''' Indexes of the entries loaded from the lists, -1 for none. The filter reloads set Student1
    ''' and Student2 back to -1, because an old index no longer matches the rebuilt list.
    ''' </summary>
    Dim Current_loaded_Student1_index As Integer = -1
    Dim Current_loaded_Student2_index As Integer = -1
    Dim Current_loaded_Student3_index As Integer = -1
    Dim Current_loaded_Class1_index As Integer = -1
    Dim Current_loaded_Class2_index As Integer = -1

    ''' <summary>
    ''' Same -1 convention for the pickup lists. btn_filters_Parent_Click clears Pickup2 whenever it
    ''' rebuilds Pickup_PC.
    ''' </summary>
    Dim Current_loaded_Pickup1_index As Integer = -1
    Dim Current_loaded_Pickup2_index As Integer = -1
    Dim Current_loaded_Pickup3_index As Integer = -1

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls are created and
        ' Scale_Mode_Rescale_Set runs after them, so this order around InitializeComponent is
        ' kept.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With errors resumed, a failing Dispose does not stop the flags from being reset or the
        ' remaining filter dialogs from being disposed.
        On Error Resume Next
        Link_G_Student_Class_Pickup_Filters.Dispose()
        ' All three filter-active flags return to 0, the state that the filter buttons of this
        ' form read as no filters and show with the plain icon.
        Format_Filter_Active = 0
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0
        If Format_data_on = True Then
            Format_Filters_Data.Dispose()
        End If
        If Format_more_on = True Then
            Format_Filters_More.Dispose()
        End If
        If Format_filters_on = True Then
            Format_Filters.Dispose()
        End If
        If Format_tagging_on = True Then
            Format_Filters_Tagging.Dispose()
        End If
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono's ShowDialog fails on a dialog disposed while it closes
    End Sub

    Private Sub Sign_Add_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Change_To_Arial_10_Font(Student_DB)
            Change_To_Arial_10_Font(Student_Visitor)
            Change_To_Arial_10_Font(Class_Attach)
            Change_To_Arial_10_Font(Pickup_Family_File)
            Change_To_Arial_10_Font(Pickup_Visitor)
            Change_To_Arial_10_Font(Pickup_PC)

            LoadHelp(Me)
            load_Department(Department)


            pass17 = 0
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Load",
                ex, Variables, False)
        End Try
    End Sub
    Sub load_Create_Class_List()
        ' Both class lists are filled for the current department. An empty Class_Attach disables
        ' both lists, both class property buttons and Panel1.
        Try
            load_Department_Class2(Class_Attach, Class_List)
            If Class_Attach.Items.Count = 0 Then
                Label2.Enabled = False
                Class_List.Enabled = False
                Btn_Class_Properties2.Enabled = False
                Panel1.Enabled = False

                Class_Attach.Enabled = False
                Btn_Class_Properties.Enabled = False
                Panel1.Enabled = False

            End If

        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Load Class",
                ex, Variables, False)
        End Try
    End Sub
    Private Sub Sign_Add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' A Yes answer saves through Btn_Create_Link, with Dont_leave held at -1 only for that
        ' click. Either answer, and also no pending change, ends in Close.
        If Change = True Then
            If MsgBox("Do you wish to save the changes you have made to the current Student?", vbQuestion + vbYesNo, Pc) = vbYes Then
                Dont_leave = -1
                Btn_Create_Link.PerformClick()
                Dont_leave = 0
            End If
        End If
        Close()
    End Sub

    Private Sub Sign_Add_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The body runs only while loaded is False, so a repeated Shown event does not rebuild
            ' the lists.
            If loaded = True Then
                Exit Sub
            End If
            loaded = True
            CursorBusy()
            Student_DB.Items.Clear()
            Pickup_PC.Items.Clear()

            ' The progress dialog builds the master table with Format_Progress_Run = 1 and
            ' Sort_Force_Indiviudal_Family_Order held True. The sort flag is cleared as soon as
            ' the dialog returns.
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = True
            Build_Master_Table_Progress.ShowDialog()


            Sort_Force_Indiviudal_Family_Order = False
            If Master_Table.Rows.Count > 0 Then
                ' Each row feeds Student_DB and Pickup_PC with the same entry: columns 0 and 1
                ' joined by a space, and columns 2 and 3 read with Val. A value such as "12abc"
                ' therefore becomes 12, and a non-numeric value becomes 0.
                For I = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Student_DB, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                    ListBuild2(Pickup_PC, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                Next
            End If
            Pickup_Visitor.Items.Clear()
            DB_Family_View_Single.OpenSV("Qry_Sign_Offline_Visitor_Pickup_Load_Names")
            ' MaxRowSV is the last row index, and -1 means the query returned no rows, so the loop
            ' then adds nothing. With three rows it runs for 0, 1 and 2.
            For I = 0 To MaxRowSV
                ListBuild(Pickup_Visitor, DB_Family_View_Single.ViewSV("Surname", I) & " " & DB_Family_View_Single.ViewSV("Given", I), DB_Family_View_Single.ViewSV("Adult_id", I))
            Next
            Student_Visitor.Items.Clear()
            DB_Family_View_Single.OpenSV("Qry_Sign_Offline_Visitor_Student_Load_Names")
            For I = 0 To MaxRowSV
                ListBuild(Student_Visitor, DB_Family_View_Single.ViewSV("Surname", I) & " " & DB_Family_View_Single.ViewSV("Given", I), DB_Family_View_Single.ViewSV("Student_id", I))
            Next
            ' Option 4 with a class filter of 0 and a no-pickup filter of 0 is the unfiltered
            ' list, which the filter dialog labels All Students.
            Student_load_Option = 4
            Student_load_Class_Filter = 0
            Student_load_No_pickups = 0
            Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Changing_Select_Index = 0
            CursorFree()
            ' With no linked students the view switches to tab 1, the tab that
            ' btn_filters_Parent_Click refreshes through Student_DB_Change.
            If Link_files.Items.Count = 0 Then
                Student_Tab.SelectedIndex = 1
            End If
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Shown",
                ex, Variables, False)
        End Try
    End Sub

    Sub load_Pickup_Visitors()


    End Sub

    Private Sub btn_filters_Parent_Click(sender As Object, e As EventArgs) Handles btn_filters_Parent.Click
        Try

            ' 55 is held in Hide_Format_Filters_process only while the filter dialog is open.
            Hide_Format_Filters_process = 55

            Format_Filters.ShowDialog()
            Hide_Format_Filters_process = 0
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                btn_filters_Parent.Image = My.Resources.filters_Small
            Else
                btn_filters_Parent.Image = My.Resources.filters_Small_Active
            End If

            ' Only Pickup_PC is rebuilt here. Student_DB keeps its entries and its selection.
            Pickup_PC.Items.Clear()

            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = True
            Build_Master_Table_Progress.ShowDialog()

            Sort_Force_Indiviudal_Family_Order = False
            If Master_Table.Rows.Count > 0 Then
                For I = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Pickup_PC, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                Next
            End If
            ' The stored pickup index belonged to the old list, so it is cleared before the active
            ' tab's view is refreshed. A tab index other than 0, 1 or 2 refreshes nothing.
            Current_loaded_Pickup2_index = -1
            Select Case Student_Tab.SelectedIndex
                Case 0
                    Link_Files_Change()
                Case 1
                    Student_DB_Change()
                Case 2
                    Student_Visitor_Change()

            End Select
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Pickup Filters",
                ex, Variables, False)
        End Try
    End Sub

    Private Sub btn_Filter_Student_Click(sender As Object, e As EventArgs) Handles btn_Filter_Student.Click
        Try
            If Change = True Then
                If MsgBox("Do you wish to save the changes to the previous Student?", vbQuestion + vbYesNo, Pc) = vbYes Then
                    ' The previously loaded student is selected again, so Btn_Create_Link runs
                    ' with the student whose changes are pending, not the one now highlighted.
                    Student_DB.SelectedIndex = Current_loaded_Student2_index
                    Dont_leave = -1
                    Btn_Create_Link.PerformClick()
                    Dont_leave = 0
                End If
            End If
            Hide_Format_Filters_process = 55

            Format_Filters.ShowDialog()
            If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
                btn_Filter_Student.Image = My.Resources.filters_Small
            Else
                btn_Filter_Student.Image = My.Resources.filters_Small_Active
            End If
            Student_DB.Items.Clear()

            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = True
            Build_Master_Table_Progress.ShowDialog()

            Sort_Force_Indiviudal_Family_Order = False
            If Master_Table.Rows.Count > 0 Then
                For I = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Student_DB, Master_Table.Rows(I).Item(0) & " " & Master_Table.Rows(I).Item(1), Val(Master_Table.Rows(I).Item(2)), Val(Master_Table.Rows(I).Item(3)), -7)
                Next
            End If

            Pickup_Family_File.Items.Clear()

            ' The first student is selected when the rebuilt list has any entries. The remembered
            ' index is then cleared because it referred to the old list.
            If Student_DB.Items.Count > 0 Then
                Student_DB.SelectedIndex = 0

            End If
            Current_loaded_Student2_index = -1
        Catch ex As Exception
            Dim Variables As String
            Variables = ""
            err(
                "Sign In/Out Link 2 Create Link Filter Student",
                ex, Variables, False)
        End Try
    End Sub

    Private Sub Student_DB_DoubleClick(sender As Object, e As EventArgs) Handles Student_DB.DoubleClick
        btn_Student_Properties.PerformClick()
    End Sub

    Private Sub Student_Visitor_DoubleClick(sender As Object, e As EventArgs) Handles Student_Visitor.DoubleClick
        btn_Student_Visitor_Properties.PerformClick()
    End Sub

    ''' <summary>
    ''' A new department reloads the class list for it. Repeated events for the same department do
    ''' nothing.
    ''' </summary>
    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        ' Example: memory starts at -1, so a first event with index 0 reloads the classes, while a
        ' later event still at 0 is skipped.
        If Department_Choice_memory <> Department.SelectedIndex Then
            Department_Choice_memory = Department.SelectedIndex
            Sign_Department_Id = ComboItemD10(Department, 1, -1)
            load_Create_Class_List()
        End If
    End Sub

    ''' <summary>
    ''' Filters for the student list: pass4 = -1 from the dialog keeps the current filters,
    ''' otherwise pass1, pass2 and pass3 are the option, class and no-pickup filters.
    ''' </summary>
    Private Sub Btn_All_link_filter_Click(sender As Object, e As EventArgs) Handles Btn_All_link_filter.Click
        ' pass3 and pass4 start at 0 so that values left by another dialog are not read as a
        ' choice. Only the dialog setting pass4 to -1 keeps the current filters.
        pass3 = 0
        pass4 = 0
        Link_G_Student_Class_Pickup_Filters.ShowDialog()
        If pass4 <> -1 Then
            Student_load_Option = pass1
            Student_load_Class_Filter = pass2
            Student_load_No_pickups = pass3
            Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Current_loaded_Student1_index = -1
            ' Example: option 3 shows Students not in a Class. A value outside 1 to 4 leaves the
            ' label text as it was.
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
    ''' Properties of the student highlighted in Link_files: column 3 = 1 is an online student,
    ''' whose person id is looked up; any other value is a visiting student.
    ''' </summary>
    Private Sub Btn_All_Link_Filters_Click(sender As Object, e As EventArgs) Handles Btn_All_Link_Filters.Click
        Try
            If Link_files.SelectedIndex = -1 Then
                MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Column 1 holds the student id for both kinds of student. Column 3 only chooses which
            ' dialog opens.
            Dim SelectID2 As Integer = ListitemD15(Link_files, 3, -1)
            Dim SelectID As Integer = ListitemD15(Link_files, 1, -1)
            If SelectID2 = 1 Then
                pass1 = Find_Student_Person_Id(SelectID)
                PassA = Find_Person_Name_Online(pass1)
                ' CRN_Activate_Change and CRN_Deactivate_Change bracket the dialog, and the CRM
                ' change flags are read only after it has closed.
                Change_Monitor.CRN_Activate_Change(0)
                Property_Student_OnLine.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
            Else
                pass1 = SelectID
                PassA = Find_Person_Name_Offline(SelectID)
                pass2 = 0
                pass3 = 0
                Change_Monitor.CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
            End If
            ' Link_files is reloaded with the current filter values only after a delete or an
            ' offline name change.
            If CRM_Student_Delete_Change = -1 Or CRM_Student_Offline_Name_Change = -1 Then
                Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            End If
        Catch ex As Exception
            Dim Frm As String = ""
            err("Sign In/Out Link 2 Create Link All link filters", ex, Frm, 0)
        End Try
    End Sub

    ' The teacher and student lists of the selected class open the shared properties dialogs.
    Private Sub Btn_Teachers_properties_Click(sender As Object, e As EventArgs) Handles Btn_Teachers_properties.Click
        Teacher_properties(Class_Teacher)
    End Sub

    Private Sub Class_Teacher_DoubleClick(sender As Object, e As EventArgs) Handles Class_Teacher.DoubleClick
        Teacher_properties(Class_Teacher)
    End Sub

    Private Sub Class_Teacher_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Teacher.SelectedIndexChanged
        Btn_Teachers_properties.Enabled = Class_Teacher.SelectedIndex > -1
    End Sub

    Private Sub Btn_Class_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Class_Student_Properties.Click
        Student_properties(Class_Students)
    End Sub

    ' The properties, New Visitor and delete buttons of the student, pickup and class lists, as Link_D_Student (students),
    ' Link_E_Pickup (pickups) and Property_Class_Student (classes) have them.
    Private Sub btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles btn_Student_Properties.Click
        ' With errors resumed, a failing step does not stop the steps after it.
        On Error Resume Next
        If Student_DB.SelectedIndex > -1 Then
            ' Column 2 of the selected Student_DB entry is passed to the online dialog as the
            ' person id.
            pass1 = ListItemD2(Student_DB, 2, -1)
            PassA = Find_Person_Name_Online(pass1)
            Change_Monitor.CRN_Activate_Change(0)
            Property_Student_OnLine.ShowDialog()
            Change_Monitor.CRN_Deactivate_Change(0)
            ' A class change also reloads Link_files here, since that list can be filtered by
            ' class.
            If CRM_Student_Delete_Change = -1 Or CRM_Student_Class_Change = -1 Then
                Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            End If
        Else
            MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub Student_Visitor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student_Visitor.SelectedIndexChanged
        Student_Visitor_Change()
    End Sub

    ''' <summary>
    ''' New_Offline_Student_Id &gt; -1 after the dialog means a visiting student was created; it is then chosen in the list.
    ''' </summary>
    Private Sub btn_Student_Add_Click(sender As Object, e As EventArgs) Handles btn_Student_Add.Click
        On Error Resume Next
        pass3 = 0
        ' Both ids are set to -1 before the dialog, so only an id assigned by the dialog leads to
        ' the selection below.
        New_Visiting_Student = -1
        New_Offline_Student_Id = -1
        Change_Monitor.CRN_Activate_Change(0)
        Property_Student_OffLine.ShowDialog()
        Change_Monitor.CRN_Deactivate_Change(0)
        If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
            Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Load_Visiting_Students(Student_Visitor)
        End If
        If New_Offline_Student_Id > -1 Then
            ' The first entry whose id matches is selected and scrolled to the top. The message
            ' below still shows when no entry matches.
            For x As Integer = 0 To Student_Visitor.Items.Count - 1
                If ListItemD(Student_Visitor, x) = New_Offline_Student_Id Then
                    Student_Visitor.SelectedIndex = x
                    Student_Visitor.TopIndex = x
                    Exit For
                End If
            Next
            MsgBox("The new student has been added to the Step 2 list." & Carriage_R_D & "Please select this student at Step 2 if you wish to connect them to a Pickup person in Step 1.", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub btn_Student_Visitor_Properties_Click(sender As Object, e As EventArgs) Handles btn_Student_Visitor_Properties.Click
        Try
            If Student_Visitor.SelectedIndex > -1 Then
                ' Given -1, ListItemD reads the selected entry's id, whereas the loop in
                ' btn_Student_Add_Click passes an explicit index.
                pass1 = ListItemD(Student_Visitor, -1)
                PassA = Find_Person_Name_Offline(pass1)
                ' pass2 and pass3 are zeroed so that values left by other dialogs are not passed
                ' into this one.
                pass2 = 0
                pass3 = 0
                Change_Monitor.CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
                If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
                    Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                    Load_Visiting_Students(Student_Visitor)
                End If
            Else
                MsgBox("Please select a Student Visitor first before accessing the properties area.", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Visitors properties", ex, "", 0)
        End Try
    End Sub

    ''' <summary>Removes the visiting student and its SnS_&lt;id&gt;.jpg portrait.</summary>
    Private Sub btn_Student_Visitor_Delete_Click(sender As Object, e As EventArgs) Handles btn_Student_Visitor_Delete.Click
        Try
            If Student_Visitor.SelectedIndex > -1 Then
                ' The name is taken before removal so that it can appear in both the confirm
                ' message and the done message.
                Dim sname As String = Student_Visitor.Items(Student_Visitor.SelectedIndex).ToString
                If MsgBox("Please confirm you wish to remove the visitor " & sname, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub
                Dim student_id As Integer = ListItemD(Student_Visitor, -1)
                ' The student rows are deleted and saved first. A failed save is rethrown to the
                ' outer Catch, which leaves the portrait, the list entry and Link_files untouched.
                OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] WHERE [Student_id] =" & student_id & ";")
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
                If IO.File.Exists(Portrait_Path & "SnS_" & student_id & ".jpg") = True Then
                    IO.File.Delete(Portrait_Path & "SnS_" & student_id & ".jpg")
                End If
                Student_Visitor.Items.RemoveAt(Student_Visitor.SelectedIndex)
                ' With the entry gone nothing is selected, so the visitor buttons are disabled.
                ' Link_files is reloaded because it can list visiting students too.
                Panel_Student_Visitor.Enabled = False
                Load_Link_Create_Students_Link(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                MsgBox(sname & " has been removed", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Visitor delete", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' A pickup person chosen in one of the three lists enables that list's buttons only (Student_DB_Change disables them).
    ''' </summary>
    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup_Family_File.SelectedIndexChanged, Pickup_PC.SelectedIndexChanged, Pickup_Visitor.SelectedIndexChanged
        ' A cleared selection is ignored, so emptying a list does not switch panels off. Example:
        ' choosing in Pickup_PC enables Panel_Pickup_PC and disables the family file and visitor
        ' panels.
        If CType(sender, ListBox).SelectedIndex = -1 Then Exit Sub
        Panel_Pickup_Family_File.Enabled = sender Is Pickup_Family_File
        Panel_Pickup_PC.Enabled = sender Is Pickup_PC
        Panel_Pickup_Visitors.Enabled = sender Is Pickup_Visitor
    End Sub

    Private Sub Btn_Family_File_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Family_File_Pickup_Properties.Click, Btn_Pickup_From_DB.Click
        ' Btn_Pickup_From_DB opens the selected Pickup_PC entry and the other button opens the
        ' Pickup_Family_File one. Column 2 is read as the person id and column 1 goes to pass2.
        Dim Pickup As CheckedListBox = If(sender Is Btn_Pickup_From_DB, Pickup_PC, Pickup_Family_File)
        If Pickup.SelectedIndex > -1 Then
            pass1 = ListItemD2(Pickup, 2, -1)
            pass2 = ListItemD2(Pickup, 1, -1)
            PassA = Find_Person_Name_Online(pass1)
            Property_Pickup_Online.ShowDialog()
        Else
            MsgBox("Please highlight a Pickup Person first before accessing the properties area.", vbInformation, Pc)
        End If
    End Sub

    ''' <summary>
    ''' A new visiting pickup person (pass3 = -1 after the dialog, with its name in PassA and id in pass1) goes to the top of
    ''' the list, ticked for the next Create.
    ''' </summary>
    Private Sub Btn_Visitor_Add_Click(sender As Object, e As EventArgs) Handles Btn_Visitor_Add.Click
        On Error Resume Next
        ' Setting pass3 = 0 before the dialog makes -1 afterwards mean that a pickup person was
        ' added. pass2 = 1 is passed into the dialog.
        pass3 = 0
        pass2 = 1
        Property_Pickup_Offline.ShowDialog()
        If pass3 = -1 Then
            ' Selecting index 0 raises Pickup_SelectedIndexChanged, which enables only the visitor
            ' panel for the new entry.
            Pickup_Visitor.Items.Insert(0, New ItemData(PassA, pass1))
            Pickup_Visitor.SetItemChecked(0, True)
            Pickup_Visitor.SelectedIndex = 0
        End If
    End Sub

    Private Sub Btn_Visitor_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Visitor_Properties.Click
        Try
            If Pickup_Visitor.SelectedIndex > -1 Then
                pass1 = ListItemD(Pickup_Visitor, -1)
                ' The record is read again before the dialog opens. MaxRowSV = -1 means no row was
                ' found, and the dialog is then not opened.
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & pass1 & ";")
                If MaxRowSV = -1 Then
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Exit Sub
                End If
                PassA = ViewSV("Given", 0) & " " & ViewSV("Surname", 0)
                pass2 = 0
                pass3 = 0
                Change_Monitor.CRN_Activate_Change(0)
                Property_Pickup_Offline.ShowDialog()
                Change_Monitor.CRN_Deactivate_Change(0)
                ' After a delete or a name change the list is read again, and the chosen student's ticks with it.
                If CRM_Pickup_Delete_Change = -1 Or CRM_Pickup_Offline_Name_Change = True Then
                    ' The list position is taken before the reload and restored after it, with
                    ' Student_DB_Change run in between.
                    Find_Visiting_Pickup_File_Position(Pickup_Visitor)
                    Load_Visiting_Pickup(Pickup_Visitor)
                    Student_DB_Change()
                    Return_Pickup_Visitor_Position(Pickup_Visitor)
                End If
            Else
                MsgBox("Please select a Pickup Person Visitor first before accessing the properties area.", vbInformation, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link visitor properties", ex, "", 0)
        End Try
    End Sub

    ''' <summary>Removes the visiting pickup person and its SnP_&lt;id&gt;.jpg portrait.</summary>
    Private Sub Btn_Visitor_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Visitor_Delete.Click
        Try
            If Pickup_Visitor.SelectedIndex > -1 Then
                Dim Person_name As String = Pickup_Visitor.Items.Item(Pickup_Visitor.SelectedIndex).ToString
                If MsgBox("Please confirm you wish to remove the visitor " & Person_name, vbCritical + vbYesNo, Pc) = vbNo Then Exit Sub
                Dim Adult_ID As Integer = ListItemD(Pickup_Visitor, -1)
                ' As with visiting students, the rows are deleted and saved before the portrait
                ' file and the list entry are removed. A failing save ends in the Catch, with both
                ' kept.
                OpenSE("SELECT * FROM [Tbl_Sign_Parent_Offline] WHERE [adult_id] =" & Adult_ID & ";")
                DeleteAllRowsSE()
                SaveSE()
                If IO.File.Exists(Portrait_Path & "SnP_" & Adult_ID & ".jpg") = True Then IO.File.Delete(Portrait_Path & "SnP_" & Adult_ID & ".jpg")
                Pickup_Visitor.Items.RemoveAt(Pickup_Visitor.SelectedIndex)
                Panel_Pickup_Visitors.Enabled = False
                MsgBox(Person_name & " has been removed", vbInformation, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Visitor delete", ex, "", 0)
        End Try
    End Sub

    Private Sub Class_Attach_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Attach.SelectedIndexChanged
        ' Panel1 is enabled on any selection in Class_Attach and is never disabled again in this
        ' handler.
        If Class_Attach.SelectedIndex > -1 Then Panel1.Enabled = True
    End Sub

    ''' <summary>
    ''' A class chosen in Class List lists its students (as Manage_Class_By_Class) and its teachers (Qry_Sign_Teacher_Load, as
    ''' Manage_Remove_Teachers, those with the class in Tbl_Sign_Teacher_Class), and enables its buttons.
    ''' </summary>
    Private Sub Class_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_List.SelectedIndexChanged
        If Class_List.SelectedIndex = -1 Then Exit Sub
        ' Sign_Class_Filter is replaced by this class only while the students and teachers load,
        ' then restored. Example: teacher 7 in class 12 is tested as "Teacher_Id= 7 AND Class_Id =
        ' 12", since Str adds a leading space for the sign.
        Dim Filter As String = Sign_Class_Filter
        Sign_Class_Filter = " Class_Id = " & ListItemD(Class_List, -1)
        Sign_load_Class_Students(Class_Students)
        Class_Teacher.Items.Clear()
        OpenSV("Qry_Sign_Teacher_Load")
        DB_Family_View_Single2.OpenSV2("Tbl_Sign_Teacher_Class")
        ' A teacher is listed only when Tbl_Sign_Teacher_Class has a row matching both that
        ' teacher and the chosen class.
        For x = 0 To MaxRowSV
            If LRow2("Teacher_Id=" & Str(ViewSV("Teacher_Id", x)) & " AND" & Sign_Class_Filter).Length > 0 Then ListBuild15(Class_Teacher, ViewSV("Surname", x) & " " & ViewSV("Name", x), CInt(ViewSV("person_id", x)), CInt(ViewSV("surname_id", x)), CInt(ViewSV("Teacher_Id", x)))
        Next
        Sign_Class_Filter = Filter
        Btn_Class_Properties2.Enabled = True
        Btn_Class_Student_Properties.Enabled = True
    End Sub

    ''' <summary>The class chosen in Classes or in Class List (pass1, -1 for none) opens in the class and teacher window.</summary>
    Private Sub Btn_Class_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Class_Properties.Click, Btn_Class_Properties2.Click
        Dim Classes As ListBox = If(sender Is Btn_Class_Properties, Class_Attach, Class_List)
        If Classes.SelectedIndex > -1 Then pass1 = ListItemD(Classes, -1) Else pass1 = -1
        Manage_Teacher.ShowDialog()
    End Sub

End Class
