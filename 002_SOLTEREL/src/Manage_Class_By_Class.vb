''' <summary>
''' A Windows form for managing class membership. A department combo fills the class list, and
''' picking a class (or "all classes") fills the Student list. Picking a student loads their class
''' ticks and alert details into a panel. Edits to the panel set the change flag to -1. The pending
''' edits are written by Save_Data before the selection, department or class changes, and before
''' closing. Save_Data writes class link rows and student detail rows through the shared *SE record
''' helpers. When Cloud_Active is -1, it also queues a ☺-separated cloud record. The loaded flag
''' stays 0 until Shown, and Load_Students does nothing until then.
''' </summary>
Public Class Manage_Class_By_Class
    ''' <summary>
    ''' 0 until the form is first shown; -1 afterwards. While it is 0, Load_Students returns at
    ''' once, and a second Load event after Shown exits early.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' -1 means the panel has unsaved edits; Save_Data or Reset_Panel sets it back to 0.
    ''' </summary>
    Dim change As Integer
    Dim Memory_Name As String
    Dim student_memory_mode As Integer
    ''' <summary>
    ''' Student id, mode and person id of the student whose details fill the panel. Save_Data writes
    ''' to this student, so these values must stay unchanged until pending edits are saved.
    ''' </summary>
    Dim student_memory_id As Integer
    Dim student_person_id As Integer
    Dim student_index As Integer
    ''' <summary>
    ''' -1 while the panel is being filled in code, so the ItemCheck, Violence and medical handlers
    ''' do not mark that filling as a user edit.
    ''' </summary>
    Dim loading_Class As Integer
    ''' <summary>
    ''' Index of the student whose details are in the panel; -1 means none. Selecting the same index
    ''' again does not reload the panel.
    ''' </summary>
    Dim Current_loaded_index As Integer = -1
    ''' <summary>
    ''' Start at -1 so the first real selection in each department combo is always handled.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1
    Dim Department_Choice_memory2 As Integer = -1
    ''' <summary>
    ''' Separate flags for the two parts of a save: class links (Class_Change) and alert/notes
    ''' details (Details_change). Save_Data writes only the parts flagged -1.
    ''' </summary>
    Dim Class_Change As Integer
    Dim Details_change As Integer

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' Save_Data resets change to 0, so the FormClosing handler that runs next does not save
        ' again.
        If change = -1 Then Save_Data()
        Me.Close()
    End Sub

    Private Sub Manage_Class_By_Class_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If change = -1 Then Save_Data()
        Me.Dispose()
    End Sub

    Private Sub Manage_Class_By_Class_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' Scaling is set before the designer controls are created and applied again after they
        ' exist.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Class_By_Class_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim A As Integer

        If loaded = -1 Then
            Exit Sub
        End If
        ' Cleared so the student loader starts unfiltered until a class is chosen.
        Sign_Class_Filter = ""
        Call Help_Setup.LoadHelp(Me)
        Call Change_To_Arial_10_Font(Class_Attach)
        Call load_Department(Department)
        Call load_Department(Department2)
        ' A is never assigned in this method, so it holds its default of 0 and the first branch is
        ' taken.
        If A > -1 Then
            btn_Class_property.Enabled = True
        Else
            btn_Class_property.Enabled = False
        End If

    End Sub

    Private Sub Manage_Class_By_Class_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown runs once per display; setting loaded to -1 here is what allows Load_Students to
        ' run.
        If loaded = -1 Then Exit Sub
        loaded = -1
        Call Load_Students()
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub All_Class_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles All_Class.CheckedChanged
        ' All-classes mode disables the class list and clears its selection. Turning the mode off
        ' selects the first class instead, which also raises Class_Active_SelectedIndexChanged.
        If All_Class.Checked = True Then
            Class_Active.Enabled = False
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = -1
        Else
            Class_Active.Enabled = True
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = 0
        End If
        Call Load_Students()
    End Sub

    Public Sub Load_Students()
        Dim C As Integer
        Dim D As String
        Try
            If loaded = 0 Then
                Exit Sub
            End If
            ' Reset so the next student click reloads the panel even if it lands on the same index
            ' as before.
            Current_loaded_index = -1
            If All_Class.Checked = False Then
                If Class_Active.SelectedIndex = -1 Then
                    MsgBox("Please select which Class you wish to view first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' The filter is a global read by the class loader. For example, a selected class
                ' with id 12 gives " Class_Id = 12"; all-classes mode gives an empty filter.
                C = ListItemD(Class_Active, -1)
                Sign_Class_Filter = " Class_Id = " & C
            Else
                Sign_Class_Filter = ""
            End If

            Call Class_load_In_Pickup.Sign_load_Class_Students(Student, 0)

            ' No student is selected after a reload, so the per-student buttons and the panel stay
            ' disabled until one is clicked.
            Btn_Student_Properties.Enabled = False
            btn_Student_Delete.Enabled = False
            If Student.Items.Count = 0 Then
                Label1.Enabled = False
            Else
                Label1.Enabled = True
            End If
            Panel1.Enabled = False
            Reset_Panel()
        Catch ex As Exception
            Dim ErrString As String
            ErrString = ""
            Call err("Class management 2 Load Students", ex, ErrString, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Clears every panel control and untick all classes. Clearing the controls fires their changed
    ''' handlers, which set change to -1, so change is zeroed last.
    ''' </summary>
    Sub Reset_Panel()
        Dim D As Integer

        Custody_Alert.Checked = False
        Protection.Checked = False
        Violence.Checked = False
        Comments.Text = ""
        For D = 0 To Class_Attach.Items.Count - 1
            Class_Attach.SetItemChecked(D, False)
        Next
        Class_Attach.Enabled = False
        Label2.Enabled = False
        Class_Attach.SelectedIndex = -1
        change = 0
    End Sub

    Private Sub Btn_Create_Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Create_Link.Click
        Dim D As Integer
        Dim memory As Integer
        ' Pending edits are saved first, because the reload below discards the panel.
        If change = -1 Then Save_Data()
        Link_B_Student_Class_Pickup.ShowDialog()
        ' The link dialog reports through pass17; anything other than -1 means nothing was linked,
        ' so the list is left as it is.
        If pass17 <> -1 Then Exit Sub
        Call CursorBusy()
        ' The selected student's id (column 1) is remembered so the same student can be reselected
        ' after the reload; -1 means none was selected.
        memory = ListitemD15(Student, 1, -1)
        Call Load_Students()
        If memory > -1 Then
            For D = 0 To Student.Items.Count - 1
                ' Reselection matches by student id, not by index, because the reload can change
                ' the order or count of the list.
                If ListitemD15(Student, 1, D) = memory Then
                    Student.SelectedIndex = D
                    GoTo Get_Out
                End If
            Next
        End If
Get_Out:
        Call CursorFree()
    End Sub

    Private Sub btn_Student_Delete_Click(sender As Object, e As EventArgs) Handles btn_Student_Delete.Click
        Dim Delete_Mode As Integer
        Dim C, D As Integer
        Dim G As String
        Try

            If Student.SelectedIndex > -1 Then
                If All_Class.Checked = False Then
                    If Class_Active.SelectedIndex = -1 Then
                        MsgBox("Please select which class to remove '" & ListDesc(Student, -1) & "' from", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                ' pass1 tells the option dialog the scope: 1 for all classes, 2 for one class,
                ' with that class's name in PassA. On return, pass1 is -1 for cancel, 1 to unlink
                ' and 2 to delete the whole student.
                If All_Class.Checked = True Then
                    pass1 = 1
                Else
                    pass1 = 2
                    PassA = ListDesc(Class_Active, -1)
                End If
                Manage_Delete_Student_Option.ShowDialog()
                If pass1 = -1 Then Exit Sub
                ' Column 1 is the student id and column 3 is the mode. Mode 1 uses the Online
                ' table and Link_Class1; any other mode uses the Offline table and Link_Class2 and
                ' is worded as a visiting student.
                C = ListitemD15(Student, 1, -1)
                D = ListitemD15(Student, 3, -1)
                Delete_Mode = pass1
                If Delete_Mode = 1 Then
                    If All_Class.Checked = True Then
                        If MsgBox("Please confirm that you wish to remove '" & ListDesc(Student, -1) & "' for all classes", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    Else
                        If MsgBox("Please confirm that you wish to remove '" & ListDesc(Student, -1) & "' from '" & ListDesc(Class_Active, -1) & "' class", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    End If
                Else
                    If D = 1 Then
                        If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to '" & ListDesc(Student, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function only removes data from within the Classroom Management program." & Carriage_R_D & "Are you sure that you wish to remove this person?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    Else
                        If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to the Visiting Student '" & ListDesc(Student, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "Are you sure that you wish to remove this person?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    End If
                End If
                ' Full delete: the student's own row is opened, the matching cloud delete is
                ' raised, the opened rows are removed, and the list entry is dropped immediately,
                ' without a reload.
                If Delete_Mode = 2 Then
                    If D = 1 Then
                        Call OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & C & ";")
                        Call Delete_Cloud_Online_Student(C)
                    Else
                        Call OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & C & ";")
                        Call Delete_Cloud_Offline_Student(C)
                    End If
                    Call DeleteAllRowsSE()
                    ' Exceptions from SaveSE are caught here, so the list removal below still
                    ' runs.
                    Try
                        Call SaveSE()
                    Catch ex2 As Exception
                    End Try
                    Student.Items.RemoveAt(Student.SelectedIndex)

                Else
                    ' Unlink: only link rows are removed — all of the student's links in
                    ' all-classes mode, otherwise just the row for the selected class.
                    If D = 1 Then
                        If Delete_Mode = 1 Then
                            If All_Class.Checked = True Then
                                Call OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & C & ";")
                            Else
                                Call OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & C & " AND [Class_id]=" & ListItemD(Class_Active, -1) & ";")
                            End If
                        End If
                        Call DeleteAllRowsSE()
                        Try
                            Call SaveSE()
                        Catch ex2 As Exception
                        End Try
                    Else
                        If Delete_Mode = 1 Then
                            If All_Class.Checked = True Then
                                Call OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & C & ";")
                            Else
                                Call OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & C & " AND [Class_id]=" & ListItemD(Class_Active, -1) & ";")
                            End If
                        End If
                        Call DeleteAllRowsSE()
                        Try
                            Call SaveSE()
                        Catch ex2 As Exception
                        End Try
                    End If
                    'create Cloud updates
                    If Cloud_Active = -1 Then Call Create_Cloud_People_Record("22" & "☺" & C & "☺" & D & "☺" & ListItemD(Class_Active, -1) & "☺" & All_Class.Checked & "☺" & Delete_Mode)
                End If
            Else
                MsgBox("Please select which student to remove from all classes")
                Exit Sub
            End If
100:        If D = 2 Then
                If Delete_Mode = 2 Then
                    If IO.File.Exists(Portrait_Path & "SnS_" & C & ".jpg") Then IO.File.Delete(Portrait_Path & "SnS_" & C & ".jpg")
                End If
            End If
            btn_Student_Delete.Enabled = False
            Btn_Student_Properties.Enabled = False
            Student.SelectedIndex = -1
            Call Reset_Panel()
            Current_loaded_index = -1
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            G = ""
            Call err("Sign In/Out Link 1 delete student", ex, G, 0)
        End Try
    End Sub
    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click
        ' The three flags are zeroed before the dialog. The dialog sets any of them to -1 when it
        ' changes something, and only then is the list reloaded.
        pass20 = 0 'student update - always look for current updated detail of student
        CRM_Student_Delete_Change = 0 'change control for deleting the student
        CRM_Student_Class_Change = 0 'change control for removing class from student
        Call Student_properties(Student)
        If pass20 <> -1 And CRM_Student_Class_Change <> -1 And CRM_Student_Delete_Change <> -1 Then Exit Sub
        ' The student's place is recorded before the reload and restored into Student and
        ' Class_Attach after it.
        Call Find_Student_File_Position(Student)
        Call Load_Students()
        Current_loaded_index = -1
        Call Return_Student_Student_Position(Student, Class_Attach)
        ' If the student could not be reselected (for example, it was deleted in the dialog), the
        ' detail controls are cleared by hand.
        If Student.SelectedIndex = -1 Then
            Custody_Alert.Checked = False
            Protection.Checked = False
            Violence.Checked = False
            Comments.Text = ""
        End If
    End Sub
    Private Sub Class_Active_DoubleClick(sender As Object, e As EventArgs) Handles Class_Active.DoubleClick
        btn_Class_property.PerformClick()
    End Sub
    Private Sub Class_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Active.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        ' Edits for the current student are saved before the class change reloads the student
        ' list.
        If change = -1 Then Save_Data()

        Call Load_Students()
    End Sub

    Private Sub Student_DoubleClick(sender As Object, e As EventArgs) Handles Student.DoubleClick
        Btn_Student_Properties.PerformClick()
    End Sub
    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged

        ' Guards against re-entry. Setting SelectedIndex to the already loaded index, as Save_Data
        ' can do, does not reload the panel.
        If Student.SelectedIndex = -1 Then Exit Sub
        If Current_loaded_index = Student.SelectedIndex Then Exit Sub

        Current_loaded_index = Student.SelectedIndex

        ' Save runs before the student_memory fields are overwritten, so pending edits go to the
        ' previously shown student.
        If change = -1 Then Save_Data()


        Memory_Name = ListDesc(Student, -1)
        ' The mode, id and person id are taken from list columns 3, 1 and 2 of the newly selected
        ' row.
        student_memory_mode = ListitemD15(Student, 3, -1)
        student_memory_id = ListitemD15(Student, 1, -1)
        student_person_id = ListitemD15(Student, 2, -1)
        student_index = Student.SelectedIndex

        ' Suppresses change tracking in the ItemCheck, Violence and medical handlers while the
        ' panel is filled in code.
        loading_Class = -1

        Btn_Student_Properties.Enabled = True
        btn_Student_Delete.Enabled = True

        Class_Attach.SelectedIndex = -1
        Call Manage_Find_Students_In_Class(Class_Attach, Student, Custody_Alert, medical, Protection, Violence, Comments)
        Panel1.Enabled = True
        loading_Class = 0
        ' All flags are cleared after filling, because Custody_Alert, Protection and Comments mark
        ' changes even during loading.
        change = 0
        Class_Attach.Enabled = True
        Label2.Enabled = True
        Class_Change = 0
        Details_change = 0
    End Sub
    Public Sub Save_Data()
        Dim A As String
        Dim CL5, B As Integer
        Dim F As String
        Dim C As Integer
        Dim E As Integer
        Try
            ' Nothing is written when no student is selected; the flags are then left as they are.
            If Student.SelectedIndex = -1 Then Exit Sub

            A = ""
            If Class_Change <> 0 Then
                ' Existing class links for the student are cleared first. Then one link row is
                ' added per ticked class, so the ticks fully replace the old links.
                Call Clear_Link_Classes(student_memory_id, student_memory_mode)
                A = ""
                If Cloud_Active = -1 Then
                    A = "21"
                    A = A & "☺" & student_memory_id
                    A = A & "☺" & student_memory_mode
                    ' The cloud record starts as "21"☺id☺mode☺department and gets one ☺class id
                    ' per ticked class. For example, student 42, mode 1, department 5, with
                    ' classes 7 and 9 ticked gives "21☺42☺1☺5☺7☺9".
                    A = A & "☺" & Sign_Department_Id
                    'create Cloud updates
                End If
                For Each oItem In Class_Attach.CheckedItems
                    CL5 = Class_Attach.Items.IndexOf(oItem)
                    C = ListItemD(Class_Attach, CL5)

                    If student_memory_mode = 1 Then
                        Call OpenSE("SELECT * FROM [tbl_Sign_Link_Class1] Where [Student_id]=" & student_memory_id & " AND [Class_id]=" & C & ";")
                    Else
                        Call OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [Student_id]=" & student_memory_id & " AND [Class_id]=" & C & ";")
                    End If
                    ' MaxRowSE of -1 means the query returned no rows, so a link row is added only
                    ' when one does not already exist.
                    If MaxRowSE = -1 Then
                        Call AddRowSE()
                        Call RowDataSE("Student_id", student_memory_id)
                        Call RowDataSE("Class_id", C)
                        Call UpdateRowSE()
                        Try
                            Call SaveSE()
                        Catch ex As Exception

                        End Try

                    End If

                    If Cloud_Active = -1 Then A = A & "☺" & C
                Next
                'make cloud updates
                If Cloud_Active = -1 Then Call Create_Cloud_People_Record(A)
            End If


            ' Notes are run through Class_Notes_Test once, and the result is used for both the
            ' database and the cloud record.
            F = Class_Notes_Test(Comments.Text)

            If Details_change <> 0 Then
                If student_memory_mode = 1 Then 'Online Student
                    Call OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & student_memory_id & ";")
                    If MaxRowSE > -1 Then
                        ' The student query returns the single matching row, and it is edited at
                        ' row 0.
                        Call EditSE("Custody_Alert", 0, Custody_Alert.Checked)
                        Call EditSE("Protection_Order", 0, Protection.Checked)
                        Call EditSE("Family_Violence", 0, Violence.Checked)
                        Call EditSE("Medical", 0, medical.Checked)
                        Call EditSE("Notes", 0, F)
                        ' The stamp is taken before saving and reused in the cloud record, so both
                        ' carry the same time.
                        Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                        Try
                            Call SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                Else
                    Call OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & student_memory_id & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("Custody_Alert", 0, Custody_Alert.Checked)
                        Call EditSE("Protection_Order", 0, Protection.Checked)
                        Call EditSE("Family_Violence", 0, Violence.Checked)
                        Call EditSE("Medical", 0, medical.Checked)
                        Call EditSE("Notes", 0, F)
                        Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                        Try
                            Call SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                End If
                If Cloud_Active = -1 Then
                    If student_memory_mode = 1 Then
                        ' Detail cloud records use type "3" for Online students and "4" for
                        ' others. The fields are id, the four check states, the prepared comments
                        ' and the stamp.
                        A = "3"
                    Else
                        A = "4"
                    End If
                    A = A & "☺" & student_memory_id
                    A = A & "☺" & Custody_Alert.Checked
                    A = A & "☺" & Protection.Checked
                    A = A & "☺" & Violence.Checked
                    A = A & "☺" & medical.Checked
                    A = A & "☺" & Prepare_Comments_For_Cloud(F)
                    A = A & "☺" & Cloud_Stamp
                    'create cloud updates
                    Call Create_Cloud_People_Record(A)
                End If
            End If
            ' All edit flags are cleared after both parts are written, so the next close or
            ' selection change does not save again.
            Class_Attach.SelectedIndex = -1
            change = 0
            Class_Change = 0
            Details_change = 0
            If E = -1 Then Student.SelectedIndex = Current_loaded_index
        Catch ex As Exception
            Dim ErrString As String
            ErrString = ""
            Call err("Manage create class2", ex, ErrString, 0)
        End Try
    End Sub

    Private Sub Class_Attach_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Class_Attach.ItemCheck
        ' Ticks made while loading_Class is -1 are ignored; user ticks mark a class-link change.
        If loading_Class = -1 Then Exit Sub
        change = -1
        Class_Change = -1
    End Sub

    Private Sub Class_Attach_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Attach.SelectedIndexChanged
    End Sub


    Private Sub Custody_Alert_CheckedChanged(sender As Object, e As EventArgs) Handles Custody_Alert.CheckedChanged
        ' This handler, like Protection and Comments, does not check loading_Class, so changes
        ' made in code also set the flags.
        change = -1
        Details_change = -1
    End Sub

    Private Sub Protection_CheckedChanged(sender As Object, e As EventArgs) Handles Protection.CheckedChanged
        change = -1
        Details_change = -1
    End Sub

    Private Sub Violence_CheckedChanged(sender As Object, e As EventArgs) Handles Violence.CheckedChanged
        If loading_Class = -1 Then Exit Sub
        change = -1
        Details_change = -1
    End Sub

    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        change = -1
        Details_change = -1
    End Sub

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        Dim D As Integer
        ' Selecting the same department again does nothing.
        If Department_Choice_memory = Department.SelectedIndex Then Exit Sub
        Department_Choice_memory = Department.SelectedIndex
        If change = -1 Then Save_Data()
        ' The global department id is switched to the chosen department while its classes and
        ' students load. After Shown, it is put back to its previous value, and the choice is
        ' stored as position 9. Before Shown, the new id stays in place.
        D = Sign_Department_Id
        Sign_Department_Id = ComboItemD10(Department, 1, -1)
        Call load_Department_Class(Class_Active, All_Class)
        Call Load_Students()
        If loaded <> 0 Then
            Call Save_Project_Position(9, Department)
            Sign_Department_Id = D
        End If
    End Sub
    Private Sub Department2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department2.SelectedIndexChanged
        If Department_Choice_memory2 = Department2.SelectedIndex Then Exit Sub
        Department_Choice_memory2 = Department2.SelectedIndex
        If change = -1 Then Save_Data()
        ' The second department combo only changes which classes appear in Class_Attach. The
        ' student's ticks are then applied again to the new list, and Sign_Department_Id is not
        ' restored.
        Sign_Department_Id = ComboItemD10(Department2, 1, -1)
        Call load_Department_Class(Class_Attach, Nothing)
        Call Manage_Find_Students_In_Class(Class_Attach, Student, Custody_Alert, medical, Protection, Violence, Comments)
    End Sub

    Private Sub medical_CheckedChanged(sender As Object, e As EventArgs) Handles medical.CheckedChanged
        ' Ignored during panel loading, like the Violence handler.
        If loading_Class = -1 Then Exit Sub
        change = -1
        Details_change = -1
    End Sub

    Private Sub Btn_Teachers_Click(sender As Object, e As EventArgs) Handles btn_Class_property.Click
        If change = -1 Then Save_Data()
        ' The selected class id is passed to the teacher dialog through pass1; -1 means no class
        ' is selected.
        If Class_Active.SelectedIndex > -1 Then
            pass1 = ListItemD(Class_Active, -1)
        Else
            pass1 = -1
        End If

        Manage_Teacher.ShowDialog()
    End Sub
End Class
