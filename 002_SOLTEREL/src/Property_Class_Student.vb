''' <summary>
''' Shows the classes of the chosen department as a checked list, ticks those the student is already
''' linked to, and stores any new ticks as link rows. Load copies pass1, pass2 and pass3 into
''' fields, fills the department list, then ticks the existing links. A department change or Close
''' calls save_records while change is -1. The loaded flag becomes -1 only once the form is Shown,
''' so ticks set during loading never count as edits. Mode 1 reads the online query and writes
''' tbl_Sign_Link_Class1; every other mode uses the offline query and tbl_Sign_Link_Class2.
''' </summary>
Public Class Property_Class_Student

    Dim In_Student_id As Integer
    Dim In_Person_id As Integer
    Dim In_Student_Mode As Integer
    Dim change As Integer
    Dim loaded As Integer
    ''' <summary>
    ''' Starts at -1 so the first selection, index 0 or above, always differs and loads the classes.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1

    Private Sub Main_Menu_Class_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Main_Menu_Class_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font((Class_Attach))
        LoadHelp(Me)

        ' The globals are read once here; pass1 is overwritten later by
        ' Btn_Class_Properties_Click, so the fields keep the student's values.
        In_Student_id = pass1
        In_Person_id = pass2
        In_Student_Mode = pass3
        pickup_label.Text = "Classes for " & PassA
        load_Department(Department)
        Update_Attendance_Status()
        change = 0
    End Sub

    Public Sub Update_Attendance_Status()
        Dim In_Class_id As Integer

        ' Clears every tick first so ticks left from the previous department's list do not
        ' survive.
        For I = 0 To Class_Attach.Items.Count - 1
            Class_Attach.SetItemChecked(I, False)
        Next

        If In_Student_Mode = 1 Then
            OpenSV("SELECT * FROM [Qry_Sign_Find_Student_Class_Online] WHERE [person_id]=" & In_Person_id & ";")
        Else
            OpenSV("SELECT * FROM [Qry_Sign_Find_Student_Class_Offline] WHERE [student_id]=" & In_Student_id & ";")
        End If
        ' The inner loop stops at the first list item whose ID matches, so each returned Class_id
        ' ticks at most one item.
        For k = 0 To MaxRowSV
            In_Class_id = ViewSV("Class_id", k)
            For I = 0 To Class_Attach.Items.Count - 1
                If ListItemD(Class_Attach, I) = In_Class_id Then
                    Class_Attach.SetItemChecked(I, True)
                    Exit For
                End If
            Next
        Next

        ' Ticks set after Shown fire ItemCheck and set change to -1, so it is reset here;
        ' CRM_Student_Class_Change stays -1 from those events.
        change = 0
    End Sub

    Private Sub Btn_Class_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Class_Properties.Click
        ' pass1 is reused to hand the selected class ID, or -1 when none is selected, to
        ' Manage_Teacher.
        If Class_Attach.SelectedIndex > -1 Then pass1 = ListItemD(Class_Attach, -1) Else pass1 = -1
        Manage_Teacher.ShowDialog()
    End Sub
    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Class_Attach_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Class_Attach.ItemCheck
        If loaded <> 0 Then
            CRM_Student_Class_Change = -1
            change = -1
        End If
    End Sub

    Private Sub Class_Attach_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Class_Attach.SelectedIndexChanged
        If Class_Attach.SelectedIndex > -1 Then Btn_Class_Properties.Enabled = True
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        If change = -1 Then Call save_records()
        ' save_records sets change to 0 only when it finishes, so after a failed save the form
        ' stays open.
        If change = -1 Then Exit Sub
        Me.Close()
    End Sub

    Sub save_records()
        Dim In_Class_id As Integer

        Clear_Link_Classes(In_Student_id, In_Student_Mode)

        Dim x As String = ""
        ' The cloud message joins its fields with ChrW(9786): "21", student, mode, department,
        ' then each ticked class; student 5, mode 1, department 3 and classes 7 and 9 give
        ' 21☺5☺1☺3☺7☺9.
        If Cloud_Active = -1 Then
            x = "21"
            x = x & ChrW(9786) & In_Student_id
            x = x & ChrW(9786) & In_Student_Mode
            x = x & ChrW(9786) & Sign_Department_Id
        End If

        For I = 0 To Class_Attach.Items.Count - 1
            If Class_Attach.GetItemChecked(I) Then
                In_Class_id = ListItemD(Class_Attach, I)
                If In_Student_Mode = 1 Then
                    OpenSE("SELECT * FROM [tbl_Sign_Link_Class1] Where [Student_id]=" & In_Student_id & " AND [Class_id]=" & In_Class_id & ";")
                Else
                    OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [Student_id]=" & In_Student_id & " AND [Class_id]=" & In_Class_id & ";")
                End If

                ' A row is added only when no link exists, so classes already linked are not
                ' inserted twice.
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Student_id", In_Student_id)
                    RowDataSE("Class_id", In_Class_id)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        MsgBox("The class links could not be saved." & vbCrLf & ex.Message)
                        ' Leaving here skips the cloud record and leaves change at -1.
                        Exit Sub
                    End Try
                End If
                If Cloud_Active = -1 Then
                    x = x & ChrW(9786) & In_Class_id
                End If
            End If
        Next

        If Cloud_Active = -1 Then
            Create_Cloud_People_Record(x)
        End If

        change = 0
        CRM_Student_Class_Change = -1
    End Sub

    Private Sub Property_Class_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub Department_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Department.SelectedIndexChanged
        If Department_Choice_memory <> Department.SelectedIndex Then
            Department_Choice_memory = Department.SelectedIndex
            ' Saves before Sign_Department_Id and the list change, so the old department's ticks
            ' are written with its own department ID.
            If change = -1 And loaded = -1 Then
                Call save_records()
            End If

            Sign_Department_Id = ComboItemD10(Department, 1, -1)
            load_Department_Class(Class_Attach, Nothing)
            Update_Attendance_Status()
            If loaded <> 0 Then Call Save_Project_Position(9, Department)
        End If
    End Sub
End Class
