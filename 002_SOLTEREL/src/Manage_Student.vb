''' <summary>
''' Windows form for browsing students chosen through a filter dialog and for editing each student's
''' class links, alert flags, notes, portrait and pickup people. Shown and Btn_Load run the filter
''' dialog, copy its global results into the Current_Filter fields, and call load_Students_in to
''' fill the Student list. Each list item carries a student id, a person id and a mode in data slots
''' 1 to 3, where mode 1 uses the online tables and mode 2 uses the visiting-student (offline)
''' tables. Selecting an item loads its details, and later edits set Class_Change or Details_change
''' and enable btn_Process. Nearly every action that leaves the current student first clicks
''' btn_Process, so pending edits are saved against the student that was loaded.
''' </summary>
Public Class Manage_Student
    ''' <summary>
    ''' Set to -1 (True) once Shown has run; checkbox and radio handlers ignore events until then,
    ''' so changes made while the form is being set up are not treated as user edits.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Held at -1 while a student's classes are ticked in code, so Class_Attach_ItemCheck does not
    ''' mark those ticks as user changes.
    ''' </summary>
    Dim loading_Class As Integer
    ''' <summary>
    ''' List index whose details are on screen, or -1 for none; resetting it to -1 makes the next
    ''' selection reload even when the index is unchanged.
    ''' </summary>
    Dim Current_loaded_index As Integer = -1
    Dim Current_Filter_option As Integer
    Dim Current_Filter_Medical As Integer
    Dim Current_Filter_Custody As Integer
    Dim Current_Filter_Protection As Integer
    Dim Current_Filter_Violence As Integer
    Dim Current_Filter_Portrait As Integer
    ''' <summary>
    ''' Student id, mode and person id of the loaded student, copied from list slots 1, 3 and 2.
    ''' btn_Process saves against these fields rather than the current selection, so edits go to the
    ''' student they were made on.
    ''' </summary>
    Dim student_memory_id As Integer
    Dim student_memory_mode As Integer
    Dim student_person_id As Integer
    Dim Memory_Name As String
    ''' <summary>
    ''' Set to -1 while btn_Process rebuilds a list item, so the selection changes this causes do
    ''' not reload the panel.
    ''' </summary>
    Dim updating_list As Integer
    Dim student_index As Integer
    ''' <summary>
    ''' Starts at -1, so the first real department selection always goes through the change handler.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1
    Dim Students_No_Pickups As Integer
    Dim Students_No_Notes As Integer
    Dim Students_With_notes As Integer
    Dim missing_mobile As Integer
    Dim missing_Email As Integer

    ''' <summary>
    ''' Both flags are set by the edit handlers and read by btn_Process: Class_Change means class
    ''' ticks changed, and Details_change means flags or notes changed.
    ''' </summary>
    Dim Class_Change As Integer
    Dim Details_change As Integer

    Private Sub Manage_Class_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored so that every open filter form still gets disposed, even if one of
        ' the calls fails.
        On Error Resume Next
        ' Clears the shared filter-active flags so the next opening of this form starts with no
        ' format filters applied.
        Format_Filter_Active = 0
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0
        If Format_data_on = TRUE Then
            Format_Filters_Data.Dispose()
        End If
        If Format_more_on = TRUE Then
            Format_Filters_More.Dispose()
        End If
        If Format_filters_on = TRUE Then
            Format_Filters.Dispose()
        End If
        If Format_tagging_on = TRUE Then
            Format_Filters_Tagging.Dispose()
        End If
        Manage_Student_Filters.Dispose()
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Private Sub Manage_Class_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New() 'MUST be public
        ' Auto scaling is set up before InitializeComponent and rescaling after it, so the
        ' designer layout is built under the chosen scale mode.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Class_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadHelp(Me)
        Change_To_Arial_10_Font(Class_Attach)
        ' Filling the department combo may raise Department_SelectedIndexChanged now; at this
        ' point loaded is still unset, so the handler does not save the project position.
        load_Department(Department)
        Label_All_Student.Text = ""
        ' The presence of this settings file, not its contents, selects webcam mode. Setting the
        ' radio here happens before loaded is set, so R_Webcam_CheckedChanged does not write the
        ' setting back.
        If System.IO.File.Exists(local_setting_path & "Change_Image_Webcam.dat") = TRUE Then
            R_Webcam.Checked = TRUE
        End If

        ' Removes any leftover temporary image so a portrait edit cannot pick up a file from an
        ' earlier session.
        If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = TRUE Then _
            System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Manage_Class_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown can fire more than once, but the filter dialog and the first list load must run
        ' only the first time.
        If loaded = TRUE Then
            Exit Sub
        End If
        ' Marked as loaded before the dialog opens, so change handlers respond to the user from
        ' here on.
        loaded = -1
        Sign_Class_Filter = ""
        pass13 = 0
        pass28 = 0
        Manage_Student_Filters.ShowDialog()
        ' The filter dialog sets pass28 to True when it is cancelled; since no list has been
        ' loaded yet, the whole form closes.
        If pass28 = TRUE Then
            Me.Close()
            Exit Sub
        End If
        ' The dialog returns its choices in shared globals. They are copied here because the same
        ' globals are reused by other dialogs, for example btn_link sets pass1 to pass3.
        Current_Filter_option = pass1
        Current_Filter_Medical = pass12
        Current_Filter_Custody = pass3
        Current_Filter_Protection = pass4
        Current_Filter_Violence = pass5
        Current_Filter_Portrait = pass6
        Students_No_Pickups = pass7
        Students_No_Notes = pass8
        Students_With_notes = pass9
        missing_mobile = pass10
        missing_Email = pass11
        fix_Filter_Label()
        load_Students_in()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Saves pending edits before closing so they are not lost.
        If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()
        Me.Close()
    End Sub

    Private Sub Student_DoubleClick(sender As Object, e As EventArgs) Handles Student.DoubleClick
        Btn_Student_Properties.PerformClick()
    End Sub

    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged
        ' While btn_Process rebuilds an item, the selection changes it causes are ignored.
        If updating_list = TRUE Then
            Exit Sub
        End If
        If Student.SelectedIndex > -1 Then
            ' Selecting the same index again would reload the panel and throw away unsaved edits,
            ' so it is skipped.
            If Current_loaded_index = Student.SelectedIndex Then
                Exit Sub
            End If
            Current_loaded_index = Student.SelectedIndex
            ' This runs before the memory fields below are overwritten, so pending edits are saved
            ' against the previously loaded student.
            If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()
            Memory_Name = CommonClass.ListDesc(Student, -1)
            student_memory_mode = ListitemD15(Student, 3, -1)
            student_memory_id = ListitemD15(Student, 1, -1)
            student_person_id = ListitemD15(Student, 2, -1)
            student_index = Student.SelectedIndex

            ' Fills the Pickup list for this student; pickup buttons stay disabled until a pickup
            ' person is selected.
            Class_load_In_Pickup.Sign_load_Pickup_People(student_memory_id, student_memory_mode, Pickup, Label3, 0, 0)

            Btn_Pickup_Properties.Enabled = False
            btn_Break.Enabled = False
            btn_link.Enabled = True
            ' Guards Class_Attach_ItemCheck while Manage_Find_Students_In_Class ticks this
            ' student's classes.
            loading_Class = -1
            Btn_Student_Properties.Enabled = True
            btn_Student_Delete.Enabled = True
            btn_link.Enabled = True
            Class_Attach.SelectedIndex = -1

            ' Loading ticks, flags and notes here can fire the change handlers, which is why
            ' btn_Process is disabled and both change flags are zeroed afterwards.
            Manage_Common.Manage_Find_Students_In_Class(Class_Attach, Student, Custody_Alert, medical, Protection, Violence, Comments)

            Manage_Load_Student_Portrait(Student, Preview_image)
            Panel_Portrait.Enabled = True

            loading_Class = 0
            btn_Process.Enabled = False
            Class_Attach.Enabled = True
            Label2.Enabled = True
            Department.Enabled = True
            Label3.Enabled = True
            Department.Enabled = True
            ' Only visiting students (mode 2) can be moved to the church database.
            If ListitemD15(Student, 3, -1) = 2 Then
                btn_Move_To_DB.Enabled = True
            Else
                btn_Move_To_DB.Enabled = False
            End If
        End If
        ' Clears any change flags raised by the loading above, so a plain selection never looks
        ' like an edit.
        Class_Change = 0

        Details_change = 0
    End Sub

    Private Sub Class_Attach_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles Class_Attach.ItemCheck

        ' Ticks made in code during a load are not user changes.
        If loading_Class = TRUE Then Exit Sub
        Class_Change = TRUE
        btn_Process.Enabled = TRUE
    End Sub

    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click
        If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()
        ' Clears the shared result flags before the properties dialog, so any flag that is True
        ' afterwards came from this dialog.
        pass20 = FALSE
        CRM_Student_Delete_Change = 0
        CRM_Student_Class_Change = 0
        Returning_unique_id = TRUE
        Student_properties(Student)
        ' After a deletion the student no longer exists, so only the list is reloaded and the
        ' repositioning below is skipped.
        If CRM_Student_Delete_Change = TRUE Then
            load_Students_in()
        End If
        If (pass20 = TRUE Or CRM_Student_Class_Change = TRUE Or CRM_Student_Pickup_Change = TRUE Or _
            CRM_Student_Portrait_Change = TRUE) And CRM_Student_Delete_Change = FALSE Then
            resert_panel()
            ' The student's position is recorded before the reload and restored after it.
            ' Current_loaded_index is cleared so the restored selection loads fresh details.
            Find_Student_File_Position(Student)
            load_Students_in()
            Current_loaded_index = -1
            Return_Student_Student_Position(Student, Class_Attach)
        End If
    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()
        pass13 = 0
        Current_loaded_index = -1
        pass13 = 0
        pass28 = 0
        Manage_Student_Filters.ShowDialog()
        ' A cancelled filter dialog leaves the current list and filters unchanged.
        If pass28 = TRUE Then
            Exit Sub
        End If
        Current_Filter_option = pass1
        Current_Filter_Medical = pass12
        Current_Filter_Custody = pass3
        Current_Filter_Protection = pass4
        Current_Filter_Violence = pass5
        Current_Filter_Portrait = pass6
        Students_No_Pickups = pass7
        Students_No_Notes = pass8
        Students_With_notes = pass9
        missing_mobile = pass10
        missing_Email = pass11
        resert_panel()
        fix_Filter_Label()
        load_Students_in()
    End Sub
    ''' <summary>
    ''' Reloads the Student list with the current filter, then disables the per-student buttons
    ''' until a student is selected.
    ''' </summary>
    Sub load_Students_in()
        resert_panel()
        Dim filter_a As Integer
        ' Option 5 (all families) lists every person through Load_All_Files and shows the format
        ' filter button in the delete button's place. Every other option uses the class loader
        ' with all of the filter values.
        If Current_Filter_option = 5 Then
            btn_Filter_Student.Visible = True
            btn_Filter_Student.Left = btn_Student_Delete.Left
            btn_Filter_Student.Top = btn_Student_Delete.Top
            Load_All_Files()
        Else
            btn_Filter_Student.Visible = False
            Class_load_In_Pickup.Sign_load_Class_Students_With_Options(Student, Current_Filter_option, filter_a, Current_Filter_Medical, Current_Filter_Custody, Current_Filter_Protection, _
                                       Current_Filter_Violence, Current_Filter_Portrait, Students_No_Pickups, Students_No_Notes, Students_With_notes, missing_mobile, missing_Email)
        End If

        btn_Move_To_DB.Enabled = False
        Panel_Portrait.Enabled = False
        btn_Student_Delete.Enabled = False
        btn_link.Enabled = False
        Btn_Student_Properties.Enabled = False
    End Sub

    Sub fix_Filter_Label()
        ' Values outside 1 to 9 leave the label text as it was.
        Select Case Current_Filter_option
            Case 1
                Label_All_Student.Text = "Students in all Classes"
            Case 2
                Label_All_Student.Text = "A Specific Class"
            Case 3
                Label_All_Student.Text = " All Students Not in a Class"
            Case 4
                Label_All_Student.Text = "All Students"
            Case 5
                Label_All_Student.Text = "All Families in Pastoral Care"
            Case 6
                Label_All_Student.Text = "All Student Visitors"
            Case 7
                Label_All_Student.Text = "Students with No Pickups"
            Case 8
                Label_All_Student.Text = "Students with No Notes"
            Case 9
                Label_All_Student.Text = "Students with Notes"
        End Select
    End Sub
    ''' <summary>
    ''' Lists every person from the master table as a mode-1 item. Slot 1 holds the person's
    ''' student_id, or -1 when no student row exists yet; btn_Process creates that row on first
    ''' save.
    ''' </summary>
    Sub Load_All_Files()
        Student.Items.Clear()

        Format_Progress_Run = 1
        ' The forced sort order is set only for the duration of the master table build and is
        ' restored to 0 afterwards.
        Sort_Force_Indiviudal_Family_Order = -1
        Build_Master_Table_Progress.ShowDialog()
        Sort_Force_Indiviudal_Family_Order = 0
        OpenSV("tbl_Sign_Student_Online")

        ' With no rows the list simply stays empty.
        If Master_Table.Rows.Count <= 0 Then
            Exit Sub
        End If
        Dim id_no As Integer
        Dim data As Object
        Dim Unique_ID As Integer
        Dim counter As Integer
        Dim s As Integer = Master_Table.Rows.Count - 1
        For counter = 0 To s

            ' Column 3 of the master table holds the person id, and columns 0 and 1 form the
            ' displayed name.
            id_no = Val(Master_Table.Rows(counter).Item(3))
            data = LRow("person_id=" & id_no)

            ' LRow searches the table opened by OpenSV; an empty result means the person is not
            ' yet a student.
            If data.length > 0 Then
                Unique_ID = Vrow(data(0).item("student_id"))
            Else
                Unique_ID = -1
            End If

            'add the record to the list
            ListBuild15(Student, Master_Table.Rows(counter).Item(0) & " " & Master_Table.Rows(counter).Item(1), Unique_ID, id_no, 1)
        Next
    End Sub

    Private Sub Btn_Update_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click
        Try

            Dim student_change As Integer
            Dim student_id As Integer
            Dim student_person As Integer
            Dim student_mode As Integer
            Dim Student_Loaded As Integer
            ' Portrait changes stop here when the cloud check returns True.
            If Class_Cloud_Portraits.Test_If_Cloud_Class_Portraits_Are_Aloud() = TRUE Then Exit Sub
            student_change = 0
            Student_Loaded = 0
            If Student.SelectedIndex > -1 Then
                Student_Loaded = 1
                student_id = ListitemD15(Student, 1, -1)
                student_person = ListitemD15(Student, 2, -1)
                student_mode = ListitemD15(Student, 3, -1)
            End If
            If Student_Loaded = 1 Then
                ' Online portraits are keyed by person id (slot 2) and visiting-student portraits
                ' by student id (slot 1), matching the file names used in Preview_image_Click.
                If student_mode = 1 Then
                    Sign_Update_Change_Online_Image_Student(student_person, student_change, Radio_Editor, Preview_image, btn_delete)
                    Save_Data_Online_Student_person_image(student_person, student_change, Preview_image)
                End If
                If student_mode = 2 Then
                    Sign_Update_Change_Offline_Image_Student(student_id, student_change, Radio_Editor, Preview_image, btn_delete)
                    Save_Data_Offline_Student_person_image(student_id, student_change, Preview_image)
                End If
            End If
        Catch ex As Exception
            Dim strFunctionName As String = ""
            Err("Sign In/Out Link 1 Image Change", ex, strFunctionName, 0)
        End Try

    End Sub
    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged
        ' Ignores the change made by the initial setup in Load.
        If loaded = False Then
            Exit Sub
        End If
        Save_Image_Editor_Active()
    End Sub
    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged

        If loaded = False Then
            Exit Sub
        End If
        Save_Image_WebCam_Active()
    End Sub
    ''' <summary>
    ''' Saves pending edits for the loaded student. It first makes sure a student row exists, then
    ''' replaces the class links if Class_Change is set, then writes flags and notes if
    ''' Details_change is set. In cloud mode each part is also queued as a record.
    ''' </summary>
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Try
            Dim unique As Integer
            If Student.SelectedIndex = -1 Then
                Exit Sub
            End If
            Dim new_student_portrait As Integer
            ' In the all-families list, a person may have no student row yet. Their first save
            ' creates one with a new unique id; otherwise the existing student_id is used.
            If btn_Filter_Student.Visible = True And student_memory_mode = 1 Then
                OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & student_person_id & ";")
                If MaxRowSE = -1 Then

                    If get_unique_id(unique, 88) = TRUE Then

                        AddRowSE()
                        RowDataSE("person_id", student_person_id)
                        RowDataSE("Student_id", unique)

                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception

                        End Try
                        ' From here the class and details saves below use the new id.
                        student_memory_id = unique
                        updating_list = -1

                        Dim idx As Integer = student_index
                        Student.SelectedIndex = student_index
                        ' Rebuilds the item in place so that slot 1 carries the new id: a copy is
                        ' appended, the old item is removed, the copy is inserted at the old index
                        ' and the appended item is removed. With five items and idx 2, the copy
                        ' lands back at index 2.
                        CommonClass.ListBuild15(Student, ListDesc(Student, idx), unique, ListitemD15(Student, 2, idx), 1)

                        Student.Items.RemoveAt(idx)
                        Student.SelectedIndex = Student.Items.Count - 1
                        Student.Items.Insert(idx, Student.SelectedItem)
                        Student.Items.RemoveAt(Student.Items.Count - 1)
                        Student.SelectedIndex = idx
                        updating_list = 0
                        ' Records that the list was rebuilt, so the saved selection index is
                        ' restored at the end.
                        new_student_portrait = -1

                    End If

                Else
                    student_memory_id = ViewSE("Student_id", 0)
                End If
            End If

            Dim idx2 As Integer
            Dim counter_l As Integer
            If Class_Change = TRUE Then 'student has been added to a class
                ' All existing links for the student are cleared first, so the ticked items become
                ' the complete set of classes.
                Clear_Link_Classes(student_memory_id, student_memory_mode)
                Dim transfer_data As String = ""
                ' The cloud record begins with type 21, the student id, the mode and the
                ' department, and each ticked class id is appended. For student 42, mode 1,
                ' department 3 and classes 7 and 9 the record is 21☺42☺1☺3☺7☺9.
                If Cloud_Active = TRUE Then
                    transfer_data = "21"
                    transfer_data = transfer_data & "☺" & student_memory_id
                    transfer_data = transfer_data & "☺" & student_memory_mode
                    transfer_data = transfer_data & "☺" & Sign_Department_Id
                End If
                For Each ItemChecked As Object In Class_Attach.CheckedItems
                    idx2 = Class_Attach.Items.IndexOf(ItemChecked)

                    ' Each ticked item stores its class id as item data.
                    counter_l = ListItemD(Class_Attach, idx2)
                    If student_memory_mode = 1 Then
                        OpenSE("SELECT * FROM [tbl_Sign_Link_Class1] Where [Student_id]=" & student_memory_id & " AND [Class_id]=" & counter_l & ";")
                    Else
                        OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [Student_id]=" & student_memory_id & " AND [Class_id]=" & counter_l & ";")
                    End If

                    ' A link row is added only when no row exists for this student and class, so
                    ' duplicates are not created.
                    If MaxRowSE = -1 Then
                        AddRowSE()
                        RowDataSE("Student_id", student_memory_id)
                        RowDataSE("Class_id", counter_l)

                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception

                        End Try

                    End If
                    If Cloud_Active = TRUE Then
                        transfer_data = transfer_data & "☺" & counter_l
                    End If
                Next
                If Cloud_Active = TRUE Then
                    Create_Cloud_People_Record(transfer_data)
                End If
            End If
            If Details_change = TRUE Then
                Dim comment As String
                ' The notes text passes through Class_Notes_Test before it is stored and sent.
                comment = Class_Notes_Test(Comments.Text)
                If student_memory_mode = 1 Then
                    OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & student_memory_id & ";")

                    If MaxRowSE > -1 Then

                        EditSE("Custody_Alert", 0, Custody_Alert.Checked)

                        EditSE("Protection_Order", 0, Protection.Checked)
                        EditSE("Family_Violence", 0, Violence.Checked)
                        EditSE("Medical", 0, medical.Checked)
                        EditSE("Notes", 0, comment)
                        ' The same timestamp is taken with the save and then sent in the cloud
                        ' record below.
                        Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                        Try
                            SaveSE()
                        Catch ex As Exception

                        End Try
                    End If

                Else
                    OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & student_memory_id & ";")

                    If MaxRowSE > -1 Then

                        EditSE("Custody_Alert", 0, Custody_Alert.Checked)
                        EditSE("Protection_Order", 0, Protection.Checked)
                        EditSE("Family_Violence", 0, Violence.Checked)
                        EditSE("Medical", 0, medical.Checked)
                        EditSE("Notes", 0, comment)
                        Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                        Try
                            SaveSE()
                        Catch ex As Exception

                        End Try
                    End If
                End If
                ' The cloud record type is 3 for online students and 4 for visiting students. It
                ' is followed by the id, the four flags, the prepared comments and the timestamp,
                ' all separated by ☺.
                If Cloud_Active = TRUE Then
                    Dim transfer_data As String = ""
                    If student_memory_mode = 1 Then
                        transfer_data = "3"
                    Else
                        transfer_data = "4"
                    End If
                    transfer_data = transfer_data & "☺" & student_memory_id
                    transfer_data = transfer_data & "☺" & Custody_Alert.Checked
                    transfer_data = transfer_data & "☺" & Protection.Checked
                    transfer_data = transfer_data & "☺" & Violence.Checked
                    transfer_data = transfer_data & "☺" & medical.Checked
                    transfer_data = transfer_data & "☺" & Prepare_Comments_For_Cloud(comment)
                    transfer_data = transfer_data & "☺" & Cloud_Stamp
                    Create_Cloud_People_Record(transfer_data)
                End If

            End If

            ' Changes are cleared even if a save had no matching row, so the same edits are not
            ' written again.
            Details_change = 0
            Class_Change = 0
            Class_Attach.SelectedIndex = -1
            btn_Process.Enabled = False
            If new_student_portrait = TRUE Then
                Student.SelectedIndex = Current_loaded_index
            End If
        Catch ex As Exception
            Dim strFunctionName As String = ""
            Err("Manage create class", ex, strFunctionName, 0)
        End Try
    End Sub
    Private Sub btn_Student_Delete_Click(sender As Object, e As EventArgs) Handles btn_Student_Delete.Click
        Try
            Dim student_id As Integer
            Dim mode As Integer

            If Student.SelectedIndex > -1 Then
                student_id = ListitemD15(Student, 1, -1)
                mode = ListitemD15(Student, 3, -1)
                ' Mode 1 and mode 2 students get different confirmation texts; mode 1 notes that
                ' other data for the person is kept.
                If mode = 1 Then
                    If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to '" & ListDesc(Student, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function only removes data from within the Classroom Management program." & Carriage_R_D & "Are you sure that you wish to remove this person?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, PC) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                Else
                    If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to the Visiting Student '" & ListDesc(Student, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "Are you sure that you wish to remove this person?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, PC) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
                ' Student rows are removed from the table that matches the mode, and the matching
                ' cloud delete is queued.
                If mode = 1 Then
                    OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & student_id & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception

                    End Try
                    Delete_Cloud_Online_Student(student_id)
                Else
                    OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & student_id & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception

                    End Try
                    Delete_Cloud_Offline_Student(student_id)
                End If
                ' Only visiting students have a portrait file named by student id, and it is
                ' deleted with the student. Online portraits, named by person id, are left in
                ' place.
                If mode = 2 Then
                    If System.IO.File.Exists(Portrait_Path & "SnS_" & student_id & ".jpg") _
                       = TRUE Then _
                        System.IO.File.Delete(Portrait_Path & "SnS_" & student_id & ".jpg")
                End If
                Student.Items.RemoveAt(Student.SelectedIndex)
                btn_Student_Delete.Enabled = False
                Btn_Student_Properties.Enabled = False
                btn_Student_Delete.Enabled = False
                btn_link.Enabled = False
            Else
                MsgBox("Please select which student to remove from all classes", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, PC)
                Exit Sub
            End If
            resert_panel()
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, PC)
        Catch ex As Exception
            Dim strFunctionName As String = ""
            Err("Manage_Class Delete Student", ex, strFunctionName, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the detail panel and disables editing until a student is selected.
    ''' Current_loaded_index is set to -1 so the next selection always reloads.
    ''' </summary>
    Sub resert_panel()
        Pickup.Items.Clear()
        btn_Move_To_DB.Enabled = False
        Custody_Alert.Checked = FALSE
        Protection.Checked = False
        Violence.Checked = FALSE
        Comments.Text = ""
        Panel_Portrait.Enabled = False
        btn_Move_To_DB.Enabled = False
        Dim count_Item As Integer

        ' Unticking here raises ItemCheck. Because btn_Process is disabled at the end, these
        ' unticks do not leave a pending save behind.
        For count_Item = 0 To Class_Attach.Items.Count - 1
            Class_Attach.SetItemChecked(count_Item, False)
        Next
        Preview_image.Visible = False
        Class_Attach.Enabled = False
        Label2.Enabled = False
        Department.Enabled = False
        Label3.Enabled = False
        Department.Enabled = False
        Class_Attach.SelectedIndex = -1
        btn_Process.Enabled = False
        Current_loaded_index = -1
    End Sub

    Private Sub btn_Filter_Student_Click(sender As Object, e As EventArgs) Handles btn_Filter_Student.Click
        Try
            Dim u_id As Integer
            Dim Data_Array As Object
            Dim unique_id As Integer

            ' Pending edits are saved before the list is rebuilt and the selection is lost.
            If btn_Process.Enabled = True Then btn_Process.PerformClick()
            resert_panel()
            Current_loaded_index = -1


            Hide_Format_Filters_process = TRUE
            Format_Filters.ShowDialog()
            ' The button image shows whether any of the three format filter groups is active after
            ' the dialog closes.
            If Format_Filter_Active = FALSE And Format_Filter_Tagging_Active = FALSE And Format_Filter_More_Active = FALSE Then
                btn_Filter_Student.Image = My.Resources.filters_Small
            Else
                btn_Filter_Student.Image = My.Resources.filters_Small_Active
            End If

            ' Rebuilds the list in the same way as Load_All_Files, now with the chosen format
            ' filters applied to the master table build.
            Student.Items.Clear()
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            OpenSV("tbl_Sign_Student_Online")

            If Master_Table.Rows.Count > 0 Then

                For i_counter = 0 To Master_Table.Rows.Count - 1

                    u_id = Val(Master_Table.Rows(i_counter).Item(3))
                    Data_Array = LRow("person_id=" & u_id)

                    If Data_Array.length > 0 Then
                        unique_id = Vrow(Data_Array(0).item("student_id"))
                    Else
                        unique_id = -1
                    End If

                    ListBuild15(Student, Master_Table.Rows(i_counter).Item(0) & " " & Master_Table.Rows(i_counter).Item(1), unique_id, u_id, 1)

                Next
            End If
            btn_link.Enabled = False
        Catch ex As Exception
            Dim strFunctionName As String = ""
            Err("Manage Class Filters Button", ex, strFunctionName, 0)
        End Try

    End Sub

    Private Sub btn_Student_Add_Click(sender As Object, e As EventArgs) Handles btn_Student_Add.Click
        Try
            If btn_Process.Enabled = True Then btn_Process.PerformClick()
            ' Opens the new-student dialog in visiting-student mode, with change tracking switched
            ' on only while it is open.
            New_Visiting_Student = TRUE

            CRN_Activate_Change(0)
            Link_A_Create_New_Student.ShowDialog()
            CRN_Deactivate_Change(0)

            ' The list is reloaded only if the dialog reports a change.
            If CRM_Student_Offline_Name_Change = TRUE Or CRM_Student_Delete_Change = TRUE Or CRM_Student_Class_Change = TRUE Or _
               CRM_Student_Notes_Change = TRUE Or CRM_Student_Alert_Change = TRUE Or CRM_Student_Pickup_Change = TRUE Then
                CursorBusy()
                Dim unique_id As Integer
                Dim idx As Integer
                ' The selected student id is read before the reload, because the reload clears the
                ' selection. It is then used to find and select the same student again.
                unique_id = CommonClass.ListitemD15(Student, 1, -1)
                resert_panel()
                load_Students_in()

                If unique_id > -1 Then
                    idx = Student.Items.Count - 1
                    For i_counter = 0 To idx
                        If ListitemD15(Student, 1, i_counter) = unique_id Then
                            Student.SelectedIndex = i_counter
                            Exit For
                        End If
                    Next
                End If
                CursorFree()

            End If
        Catch ex As Exception
            Dim strFunctionName As String = ""
            Err("Manage Class create new visitor", ex, strFunctionName, 0)
        End Try
    End Sub

    Private Sub Custody_Alert_CheckedChanged(sender As Object, e As EventArgs) Handles Custody_Alert.CheckedChanged
        ' These four handlers and medical_CheckedChanged mark details as changed once the form is
        ' loaded; btn_Process then saves them.
        If loaded = FALSE Then Exit Sub
        btn_Process.Enabled = True
        Details_change = -1
    End Sub

    Private Sub Protection_CheckedChanged(sender As Object, e As EventArgs) Handles Protection.CheckedChanged
        If loaded = FALSE Then Exit Sub
        btn_Process.Enabled = True
        Details_change = -1
    End Sub

    Private Sub Violence_CheckedChanged(sender As Object, e As EventArgs) Handles Violence.CheckedChanged
        If loaded = FALSE Then Exit Sub
        btn_Process.Enabled = True
        Details_change = -1
    End Sub

    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        If loaded = FALSE Then Exit Sub
        Details_change = -1
        btn_Process.Enabled = True
    End Sub

    Private Sub Panel_Portrait_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel_Portrait.Paint

    End Sub

    Private Sub Btn_Create_Link_Click(sender As Object, e As EventArgs) Handles Btn_Create_Link.Click
        If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()

        ' The link dialog sets pass17 to True when links changed, and only then is the list
        ' reloaded and the same student reselected.
        Link_B_Student_Class_Pickup.ShowDialog()
        If pass17 = TRUE Then
            CursorBusy()
            Dim unique_id As Integer
            Dim idx As Integer
            unique_id = CommonClass.ListitemD15(Student, 1, -1)
            Current_loaded_index = -1
            load_Students_in()

            If unique_id > -1 Then
                idx = Student.Items.Count - 1
                For i_counter = 0 To idx
                    If ListitemD15(Student, 1, i_counter) = unique_id Then
                        Student.SelectedIndex = i_counter
                        Exit For
                    End If
                Next
            End If
            CursorFree()

        End If
    End Sub

    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click
        Try
            Dim student_id As Integer
            Dim Unique_id As Integer
            Dim mode As Integer
            If Student.SelectedIndex > -1 Then
                student_id = ListitemD15(Student, 1, -1)
                Unique_id = ListitemD15(Student, 2, -1)
                mode = ListitemD15(Student, 3, -1)
            Else
                Exit Sub
            End If
            ' A mode-1 portrait file is named by person id, and a mode-2 file is SnS_ followed by
            ' the student id. The viewer opens only when a preview image is shown and the file
            ' exists.
            If mode = 1 Then
                If Preview_image.Image Is Nothing = False Then
                    If System.IO.File.Exists(Portrait_Path & Unique_id & ".jpg") = TRUE Then
                        PassB = Portrait_Path & Unique_id & ".jpg"
                        Sign_Display_Image.ShowDialog()
                    End If
                End If
            End If
            If mode = 2 Then
                If Preview_image.Image Is Nothing = False Then
                    If System.IO.File.Exists(Portrait_Path & "SnS_" & student_id & ".jpg") = TRUE Then
                        PassB = Portrait_Path & "SnS_" & student_id & ".jpg"
                        Sign_Display_Image.ShowDialog()
                    End If
                End If
            End If
        Catch ex As Exception
            Dim strFunctionName As String = ""
            Err("Manage students Image Preview", ex, strFunctionName, 0)
        End Try


    End Sub

    Private Sub Pickup_DoubleClick(sender As Object, e As EventArgs) Handles Pickup.DoubleClick
        Btn_Pickup_Properties.PerformClick()
    End Sub

    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup.SelectedIndexChanged
        ' Pickup buttons are enabled only when a pickup person is selected.
        If Pickup.SelectedIndex > -1 Then
            Btn_Pickup_Properties.Enabled = TRUE
            btn_Break.Enabled = True
        End If
    End Sub

    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click
        ' Cleared first, so a True value afterwards reflects a deletion made in the properties
        ' dialog.
        CRM_Pickup_Delete_Change = FALSE
        Manage_Pickup_Properties(Pickup)

        If Reset_Pickup_Change = TRUE Or CRM_Pickup_Delete_Change = TRUE Then
            student_memory_mode = ListitemD15(Student, 3, -1)
            student_memory_id = ListitemD15(Student, 1, -1)

            Class_load_In_Pickup.Sign_load_Pickup_People(student_memory_id, student_memory_mode, Pickup, Label3, 0, 0)

            ' With no pickups left, nothing can be selected, so both pickup buttons are disabled.
            If Pickup.Items.Count = 0 Then
                btn_Break.Enabled = FALSE
                Btn_Pickup_Properties.Enabled = False
            End If
        End If
    End Sub
    Private Sub btn_Break_Link_Click(sender As Object, e As EventArgs) Handles btn_Break.Click
        Manage_Break_Links(Student, Pickup, btn_Break, Btn_Pickup_Properties, 1)
    End Sub

    Private Sub btn_link_Click(sender As Object, e As EventArgs) Handles btn_link.Click
        If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()
        ' The selected student's id, person id, mode and name are passed to the pickup dialog
        ' through shared globals.
        pass1 = CommonClass.ListitemD15(Student, 1, -1)
        pass2 = CommonClass.ListitemD15(Student, 2, -1)
        pass3 = CommonClass.ListitemD15(Student, 3, -1)
        passA = CommonClass.ListDesc(Student, -1)
        Reset_Pickup_Change = FALSE
        CRM_Pickup_Delete_Change = FALSE
        pass17 = FALSE

        Link_E_Pickup.ShowDialog()
        If pass17 = TRUE Or Reset_Pickup_Change = TRUE Or CRM_Pickup_Delete_Change = TRUE Then
            Class_load_In_Pickup.Sign_load_Pickup_People(student_memory_id, student_memory_mode, Pickup, Label3, 0, 0)
            resert_panel()
            ' Clearing the selection and then restoring it, with Current_loaded_index at -1,
            ' forces SelectedIndexChanged to reload the whole panel.
            Dim idx As Integer = Student.SelectedIndex
            Student.SelectedIndex = -1
            Current_loaded_index = -1
            Student.SelectedIndex = idx
        End If

    End Sub

    Private Sub btn_Move_To_DB_Click(sender As Object, e As EventArgs) Handles btn_Move_To_DB.Click
        If Cloud_Active = TRUE Then
            MsgBox("This feature is not available in Cloud mode." & Carriage_R_D & "To protect the integrity of the church data this feature is not available because it makes many changes to many areas within Pastoral Care." & Carriage_R_D & "To perform this function run the church edition of Pastoral Care at the church office which has direct access to the master church database.", MsgBoxStyle.Information, PC)
            Exit Sub
        End If
        ' Only visiting students (mode 2) can be transferred.
        If CommonClass.ListitemD15(Student, 3, -1) = 1 Then
            MsgBox("Please select a Visiting Student for transferring first", MsgBoxStyle.Information, PC)
            Exit Sub
        End If
        If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()
        PassB = CommonClass.ListDesc(Student, -1)
        ' Drops the last four characters of the list text before passing the name on; a
        ' 12-character entry gives its first 8 characters.
        PassB = Left1(PassB, Len(PassB) - 4)
        pass2 = CommonClass.ListitemD15(Student, 1, -1)
        pass1 = 0

        Move_Student_To_Church_DB.ShowDialog()
        ' The move dialog sets pass1 to True on success, which makes the list reload because the
        ' student has left the visiting-student table.
        If pass1 = TRUE Then
            load_Students_in()
            resert_panel()
        End If
    End Sub

    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
    End Sub

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        ' Reselecting the current department does nothing, so class ticks and pending state are
        ' not reloaded.
        If Department_Choice_memory = Department.SelectedIndex Then
            Exit Sub
        End If
        Department_Choice_memory = Department.SelectedIndex
        If btn_Process.Enabled = TRUE Then btn_Process.PerformClick()
        ' Slot 1 of the combo item is the department id, which is also used in class-link cloud
        ' records.
        Sign_Department_Id = Common_Combobox.ComboItemD10(Department, 1, -1)
        ' The class list is reloaded for the new department, and the loaded student's ticks and
        ' details are then refreshed.
        Class_Common.load_Department_Class(Class_Attach, Nothing)
        Manage_Common.Manage_Find_Students_In_Class(Class_Attach, Student, Custody_Alert, medical, Protection, Violence, Comments)

        ' The chosen department is saved only after setup, so the initial fill in Load does not
        ' overwrite it.
        If loaded = TRUE Then
            Save_Project_Position(9, Department)
        End If
    End Sub

    Private Sub Label_All_Student_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub medical_CheckedChanged(sender As Object, e As EventArgs) Handles medical.CheckedChanged
        If loaded = FALSE Then Exit Sub
        btn_Process.Enabled = True
        Details_change = -1
    End Sub
End Class
