''' <summary>
''' Lets a user load a filtered list of students, tag some of them and remove their class sign-in
''' data, optionally logging each removal to a cloud file. On first show and on each Load click, the
''' filter dialog runs, and its choices are read back from shared pass variables into this form's
''' fields. Those fields drive both the label text and the list reload. The same fields are reused
''' to rebuild the list after a delete or a properties edit. Deletion walks the checked items, and a
''' single writer is opened before that loop and closed after it.
''' </summary>
Public Class Manage_Remove_Students

    ''' <summary>
    ''' Guards the Shown handler: it is set to -1, which VB treats as equal to True, so the filter
    ''' dialog opens automatically only on the first showing.
    ''' </summary>
    Dim loaded As Integer
    Dim loading_Class As Integer
    Dim Current_loaded_index As Integer
    Dim Current_Filter_option As Integer
    Dim Current_Filter_Class As Integer
    Dim Current_Filter_medical As Integer
    Dim Current_Filter_Custody As Integer
    Dim Current_Filter_Protection As Integer
    Dim Current_Filter_Violence As Integer
    ''' <summary>
    ''' Holds the group filter from the last dialog run, so that the reload after a delete uses the
    ''' same group the list was built with.
    ''' </summary>
    Dim Loaded_Filter_Group As Integer
    Dim student_memory_id As Integer
    Dim student_memory_mode As Integer
    Dim student_person_id As Integer
    Dim Memory_Name As String
    Dim updating_list As Integer
    Dim student_index As Integer

    Dim Students_No_Pickups As Integer
    Dim Students_No_Notes As Integer
    Dim Students_With_notes As Integer

    Dim missing_mobile As Integer
    Dim missing_Email As Integer

    ''' <summary>
    ''' This writer exists only while a delete is running with cloud sync active. It is opened in
    ''' append mode before the loop and closed after it, or disposed in the error handler.
    ''' </summary>
    Dim Update_Cloud_Writer As System.IO.StreamWriter

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        ' The list position is cleared before reloading, because the old index no longer matches
        ' the rebuilt list.
        Current_loaded_index = -1
        pass13 = -1
        Manage_Student_Filters.ShowDialog()
        ' The dialog has closed by this point, so the pass variables hold the user's filter
        ' choices. They are copied into fields here because later reloads need them after other
        ' code may have reused the shared variables.
        Current_Filter_option = pass1
        Current_Filter_Class = pass2
        Current_Filter_Custody = pass3
        Current_Filter_medical = pass12
        Current_Filter_Protection = pass4
        Current_Filter_Violence = pass5
        Dim Current_Filter_Group As Integer
        Current_Filter_Group = pass6
        Loaded_Filter_Group = Current_Filter_Group
        Students_No_Pickups = pass7
        Students_No_Notes = pass8
        Students_With_notes = pass9
        missing_mobile = pass10
        missing_Email = pass11

        ' The label is set before the list loads, so it describes the filter even if the load
        ' finds no students.
        fix_Filter_Label()

        Sign_load_Class_Students_With_Options(Student, Current_Filter_option, Current_Filter_Class, Current_Filter_medical, Current_Filter_Custody, Current_Filter_Protection, Current_Filter_Violence, Current_Filter_Group, Students_No_Pickups, Students_No_Notes, Students_With_notes, missing_mobile, missing_Email)


    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Manage_Remove_Students_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The shared filter dialog is disposed together with this form, so the next open of this
        ' screen creates it fresh.
        Manage_Student_Filters.Dispose()
        Dispose()
    End Sub

    Private Sub Manage_Remove_Students_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' Starts with no list position recorded, before any student has been loaded.
        Current_loaded_index = -1

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)


    End Sub

    Private Sub Manage_Remove_Students_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadHelp(Me)

        ' Starts at 0 each time the form loads, and is set to -1 only after a delete succeeds. It
        ' therefore shows whether this visit removed any data.
        pass15 = 0
        Change_To_Arial_10_Font(Student)

    End Sub

    Private Sub Manage_Remove_Students_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded = True Then
            Exit Sub
        End If

        ' Set before the dialog opens, so a second Shown event during or after the dialog exits at
        ' the check above.
        loaded = -1
        Sign_Class_Filter = ""


        pass13 = -1
        Manage_Student_Filters.ShowDialog()
        Current_Filter_option = pass1
        Current_Filter_Class = pass2
        Current_Filter_medical = pass12
        Current_Filter_Custody = pass3
        Current_Filter_Protection = pass4
        Current_Filter_Violence = pass5
        Dim Current_Filter_Group As Integer
        Current_Filter_Group = pass6
        Loaded_Filter_Group = Current_Filter_Group
        Students_No_Pickups = pass7
        Students_No_Notes = pass8
        Students_With_notes = pass9
        missing_mobile = pass10
        missing_Email = pass11

        fix_Filter_Label()
        Sign_load_Class_Students_With_Options(Student, Current_Filter_option, Current_Filter_Class, Current_Filter_medical, Current_Filter_Custody, Current_Filter_Protection, Current_Filter_Violence, Current_Filter_Group, Students_No_Pickups, Students_No_Notes, Students_With_notes, missing_mobile, missing_Email)


    End Sub
    Sub fix_Filter_Label()
        ' Only values 1 to 9 are handled. Any other option leaves the label text unchanged.
        Select Case Current_Filter_option
            Case 1
                Label_All_Student.Text = "Students in all Classes"
            Case 2
                Label_All_Student.Text = "Specific Class"
            Case 3
                Label_All_Student.Text = "Students not in a Class"
            Case 4
                Label_All_Student.Text = "All Students"
            Case 5
                Label_All_Student.Text = "All Families"
            Case 6
                Label_All_Student.Text = "All Student Visitors"
            Case 7
                Label_All_Student.Text = "Students with no Pickups"
            Case 8
                Label_All_Student.Text = "Has No Notes"
            Case 9
                Label_All_Student.Text = "Has Notes"
        End Select

    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim Loop1 As Integer
        ' If the list is empty, the upper bound is -1 and the loop runs zero times.
        For Loop1 = 0 To Student.Items.Count - 1
            Student.SetItemChecked(Loop1, True)
        Next
    End Sub
    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        Dim Loop1 As Integer
        For Loop1 = 0 To Student.Items.Count - 1
            Student.SetItemChecked(Loop1, False)
        Next

    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Dim deleted As Integer
        Dim neterror As Integer
        Dim Student_Item_Index As Integer
        Dim Checked_person_id As Integer
        Dim Student_student_id As Integer
        Dim Student_type As Integer
        Dim cloud_string As String

        Try

            ' A positive result from the security check stops the method before anything is shown
            ' or deleted.
            If Class_Secure_Test(82) > 0 Then Exit Sub

            If Student.CheckedItems.Count = 0 Then
                MsgBox("Please select which Student(s) you wish to delete", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Choosing No leaves everything untouched. No file is opened and no rows are removed.
            If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA to the students tagged" & Carriage_R_D & "This will mean those tagged will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function only removes data from within the Classroom Management program." & Carriage_R_D & "Are you sure that you wish to remove these people?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub

            Dim Send_Cloud_String As String
            Send_Cloud_String = ""

            If Cloud_Active = -1 Then
                Dim PathName As String
                PathName = Cloud_File_Class_People()
                ' The file is opened once for the whole batch, so each tagged student appends one
                ' line to the same file.
                Update_Cloud_Writer = New IO.StreamWriter(PathName, True)
            End If


            For Each TextItem As Object In Student.CheckedItems

                ' Looks up the item's position in the full list, because the row data is read by
                ' list index rather than by checked position.
                Student_Item_Index = Student.Items.IndexOf(TextItem)

                ' Columns 1, 2 and 3 of the list row give the student id, the person id and the
                ' student type.
                Student_student_id = ListitemD15(Student, 1, Student_Item_Index)
                Checked_person_id = ListitemD15(Student, 2, Student_Item_Index)
                Student_type = ListitemD15(Student, 3, Student_Item_Index)

                ' Type 1 students have their rows cleared from the online table, and every other
                ' type from the offline table.
                If Student_type = 1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & Student_student_id & ";")
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    ' A failed save stops the run before the cloud line for this student is
                    ' queued.
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & Student_student_id & ";")
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If

                If Student_type = 2 Then
                    ' Only type 2 students have a portrait file, named SnS_ plus the id, so a
                    ' student 42 maps to SnS_42.jpg. A missing file is skipped instead of raising
                    ' an error.
                    If IO.File.Exists(Portrait_Path & "SnS_" & Student_student_id & ".jpg") = True Then IO.File.Delete(Portrait_Path & "SnS_" & Student_student_id & ".jpg")
                End If

                If Cloud_Active = -1 Then
                    cloud_string = "18" ' Code for deleting a student
                    ' The line holds the code, the id and the type, joined by the ☺ separator. For
                    ' example, student 42 of type 2 writes 18☺42☺2.
                    cloud_string = cloud_string & "☺" & Student_student_id
                    cloud_string = cloud_string & "☺" & Student_type
                    Update_Cloud_Writer.WriteLine(cloud_string)
                End If

            Next

            If Cloud_Active = -1 Then
                ' The writer is closed only after every tagged student has been processed. An
                ' exception in the loop instead reaches the Catch block, which disposes it.
                Update_Cloud_Writer.Close()
                Update_Cloud_Writer.Dispose()
            End If

            ' Rebuilds the list with the saved filters, so the removed students drop out of view.
            Sign_load_Class_Students_With_Options(Student, Current_Filter_option, Current_Filter_Class, Current_Filter_medical, Current_Filter_Custody, Current_Filter_Protection, Current_Filter_Violence, Loaded_Filter_Group, Students_No_Pickups, Students_No_Notes, Students_With_notes, missing_mobile, missing_Email)

            pass15 = -1
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            ' Disposing here releases the cloud file when the batch fails partway through. Lines
            ' already written for earlier students stay in the file.
            If Update_Cloud_Writer IsNot Nothing Then Update_Cloud_Writer.Dispose()
            Dim ErrorTime As String = ""
            err("Manage delete student data", ex, ErrorTime, 0)
        End Try

    End Sub

    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click
        Dim refresh As Integer

        ' These flags are cleared so that only a change made in the properties window triggers a
        ' reload. Any of them returning -1, which equals True, counts as a change.
        pass20 = 0
        CRM_Student_Delete_Change = 0
        CRM_Student_Class_Change = 0
        Student_properties(Student)

        If pass20 = True Or CRM_Student_Class_Change = True Or CRM_Student_Delete_Change = True Then
            ' Records the current position before the reload, so the matching student can be
            ' reselected afterwards.
            Find_Student_File_Position(Student)
            Sign_load_Class_Students_With_Options(Student, Current_Filter_option, Current_Filter_Class, Current_Filter_Class, Current_Filter_Custody, Current_Filter_Protection, Current_Filter_Violence, refresh, Students_No_Pickups, Students_No_Notes, Students_With_notes, missing_mobile, missing_Email)
            Current_loaded_index = -1
            Return_Student_Student_Position(Student, Nothing)
            ' If the previous student is no longer in the list, nothing is selected, so the
            ' actions that need a selection are disabled.
            If Student.SelectedIndex = -1 Then
                Btn_Student_Properties.Enabled = False
                btn_Delete.Enabled = False
            End If

        End If


    End Sub

    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged
        ' Any selection enables both buttons. They are disabled again only after a properties
        ' reload that leaves nothing selected.
        Btn_Student_Properties.Enabled = True
        btn_Delete.Enabled = True
    End Sub
End Class
