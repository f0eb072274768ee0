' Handles the student actions on the classroom manager form. Each button handler reads the
' selected row of the Students grid through Find_Grid_Values and copies the ids, mode and name
' into the shared pass variables. It then opens a modal dialog. Mode 1 takes the online path,
' keyed by person_id, and any other mode takes the offline path, keyed by student_id. After the
' dialog closes, the Update_Main_Menu_* helpers report what changed, and only that is refreshed:
' alerts through Handle_Alerts, the portrait through load_large_Preview, or the whole grid through
' ReLoad_Student_Details.
Imports System.IO

Partial Public Class Class_Room_Manager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the alert caption for the current row from flag cells 13, 6, 7 and 8. It appends
    ''' one bracketed phrase for each flag whose Val is exactly 1, so a row with cells 13 and 8 set
    ''' reads " (Medical Alert) (Family Violence Alert)". It also copies the notes from cell 12. It
    ''' reads Students.CurrentRow without a check, so callers must make sure a row is selected
    ''' first.
    ''' </summary>
    Public Sub Handle_Alerts()
        ' Cleared first so the appends below never carry text over from the previously selected
        ' student.
        Alert_label.Text = ""
        If Val(Students.Rows(Students.CurrentRow.Index).Cells(13).Value) = 1 Then
            Alert_label.Text = " (Medical Alert)"
        End If
        If Val(Students.Rows(Students.CurrentRow.Index).Cells(6).Value) = 1 Then
            Alert_label.Text = Alert_label.Text & " (Custody Alert)"
        End If
        If Val(Students.Rows(Students.CurrentRow.Index).Cells(7).Value) = 1 Then
            Alert_label.Text = Alert_label.Text & " (Child Protection Order)"
        End If
        If Val(Students.Rows(Students.CurrentRow.Index).Cells(8).Value) = 1 Then
            Alert_label.Text = Alert_label.Text & " (Family Violence Alert)"
        End If
        ' The null-conditional ToString leaves the notes box empty when cell 12 holds Nothing,
        ' instead of throwing.
        Student_Notes.Text = Students.Rows(Students.CurrentRow.Index).Cells(12).Value?.ToString
        ' The label only gets the navy highlight when at least one flag added text; otherwise its
        ' background matches the tab page.
        If Len(Alert_label.Text) = 0 Then
            Alert_label.BackColor = TabPage1.BackColor
        Else
            Alert_label.BackColor = Color.Navy
            Alert_label.ForeColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Returns the selected row's student id (cell 2), person id (cell 3) and mode (cell 4) through
    ''' ByRef arguments. The cell values are converted implicitly to Integer, so a non-numeric cell
    ''' throws, and each calling handler's Try block catches that. Like Handle_Alerts, it assumes
    ''' CurrentRow is not Nothing.
    ''' </summary>
    Public Sub Find_Grid_Values(ByRef Student_id As Integer, ByRef person_id As Integer, ByRef Student_mode As Integer)
        Student_id = Students.Rows(Students.CurrentRow.Index).Cells(2).Value
        person_id = Students.Rows(Students.CurrentRow.Index).Cells(3).Value
        Student_mode = Students.Rows(Students.CurrentRow.Index).Cells(4).Value
    End Sub
    ''' <summary>
    ''' Shows the large portrait for a student, or hides the preview when no file exists. Mode 1
    ''' looks for Portrait_Path plus the person id, so person 42 gives "42.jpg". Every other mode
    ''' looks for "SnS_" plus the student id, so student 7 gives "SnS_7.jpg".
    ''' </summary>
    Public Sub load_large_Preview(ByVal Student_mode As Integer, ByVal person_id As Integer, ByVal student_id As Integer)
        Dim File_name As String
        If Student_mode = 1 Then
            File_name = Portrait_Path & person_id & ".jpg"
            If File.Exists(File_name) Then
                load_Link_preview_Image(Image_Preview, File_name, 0)
                Image_Preview.Visible = True
            Else
                Image_Preview.Visible = False
            End If
            ' Returning here keeps a mode 1 student from falling through to the SnS_ lookup below.
            Exit Sub
        End If
        File_name = Portrait_Path & "SnS_" & student_id & ".jpg"
        If File.Exists(File_name) Then
            load_Link_preview_Image(Image_Preview, File_name, 0)
            Image_Preview.Visible = True
        Else
            Image_Preview.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the online or offline properties dialog for the selected student, then refreshes
    ''' whatever the dialog reports as changed.
    ''' </summary>
    Private Sub btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles btn_Student_Properties.Click
        Dim Student_id As Integer
        Dim person_id As Integer
        Dim Student_mode As Integer
        Try
            ' This guard is needed because Find_Grid_Values and Handle_Alerts read CurrentRow
            ' directly and would fail with no row selected.
            If Students.CurrentRow Is Nothing OrElse Students.CurrentRow.Index = -1 Then
                MsgBox("Please Select a Student first before entering their properties", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Find_Grid_Values(Student_id, person_id, Student_mode)
            If Student_mode = 1 Then
                ' Check_Student_id and the name lookup both return 0 to abort, so the dialog opens
                ' only when both succeed.
                If Check_Student_id(Student_id, 1) = 0 Then
                    Exit Sub
                End If
                If Obtain_Student_Online_Name(person_id) = 0 Then
                    Exit Sub
                End If
                ' The online path hands the person id to the dialog through pass1, while the
                ' offline path below hands the student id. Here pass1 is set after the checks; in
                ' the offline branch it is set before them.
                pass1 = person_id
                pass3 = 0
                ' CRN_Activate_Change and CRN_Deactivate_Change bracket every modal dialog in this
                ' file. ShowDialog blocks, so the deactivate call runs only after the dialog has
                ' closed.
                CRN_Activate_Change(0)
                Property_Student_OnLine.ShowDialog()
                CRN_Deactivate_Change(0)
                ' Each Update_Main_Menu_* call reports one kind of change, so the handler redraws
                ' only the alert label or portrait that needs it.
                If Update_Main_Menu_Alerts(Students, Student_id, 1) = True Then
                    Handle_Alerts()
                End If
                ' Online images are keyed by person id, matching the file name load_large_Preview
                ' builds for mode 1.
                If Update_Main_Menu_Images_OnLine(Students, person_id, Preview_image) = True Then
                    load_large_Preview(Student_mode, person_id, Student_id)
                End If
                ' A class change result of -1 reloads the whole grid and returns at once, so no
                ' later check runs after the reload.
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            Else
                ' The offline branch passes the student id, and mode 2 tells Check_Student_id to
                ' treat the student as offline.
                pass1 = Student_id
                If Check_Student_id(Student_id, 2) = 0 Then
                    Exit Sub
                End If
                If Obtain_Student_Offline_Name(Student_id) = 0 Then
                    Exit Sub
                End If
                ' pass2 and pass3 are reset to 0 here, clearing values that other handlers in this
                ' file may have left in them.
                pass2 = 0
                pass3 = 0
                CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, Student_id, 2) = True Then
                    Handle_Alerts()
                End If
                ' Offline images are keyed by student id, matching the "SnS_" file name
                ' load_large_Preview uses for modes other than 1.
                If Update_Main_Menu_Images_OffLine(Students, Student_id, Preview_image) = True Then
                    load_large_Preview(Student_mode, person_id, Student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
                ' Only the offline branch checks for a name change; -1 again triggers a full
                ' reload and return.
                If Update_Main_Menu_Offline_Name_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Any exception, including a failed cast in Find_Grid_Values, is reported through err
            ' with this context label instead of escaping the click event.
            err("Main Menu Student Properties", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the pickup dialog for the selected student. It passes the student id, person id, mode
    ''' and full name through the shared pass variables, then runs the same post-dialog refreshes as
    ''' the properties handler.
    ''' </summary>
    Private Sub btn_Pickup_Details_Click(sender As Object, e As EventArgs) Handles btn_Pickup_Details.Click
        Dim Student_id As Integer
        Dim person_id As Integer
        Dim Student_mode As Integer
        Try
            If Students.CurrentRow Is Nothing OrElse Students.CurrentRow.Index = -1 Then
                MsgBox("Please Select a Student first before entering their pickup details", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Find_Grid_Values(Student_id, person_id, Student_mode)
            ' Cell 10 holds the given name and cell 9 the surname, so PassA reads "given surname".
            CRM_Given = Students.Rows(Students.CurrentRow.Index).Cells(10).Value
            CRM_Surname = Students.Rows(Students.CurrentRow.Index).Cells(9).Value
            PassA = CRM_Given & " " & CRM_Surname
            pass1 = Student_id
            pass2 = person_id
            pass3 = Student_mode
            ' There is no name lookup in this handler; only Check_Student_id must pass, with 1 for
            ' online and 2 for offline.
            If Student_mode = 1 Then
                If Check_Student_id(Student_id, 1) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Main_Menu_Pickup.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, Student_id, 1) = True Then
                    Handle_Alerts()
                End If
                If Update_Main_Menu_Images_OnLine(Students, person_id, Preview_image) = True Then
                    load_large_Preview(Student_mode, person_id, Student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            Else
                If Check_Student_id(Student_id, 2) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Main_Menu_Pickup.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, Student_id, 2) = True Then
                    Handle_Alerts()
                End If
                ' As in the properties handler, the offline image check uses the student id rather
                ' than the person id.
                If Update_Main_Menu_Images_OffLine(Students, Student_id, Preview_image) = True Then
                    load_large_Preview(Student_mode, person_id, Student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
                ' The name-change check appears only on the offline side, and it runs last because
                ' each earlier reload returns first.
                If Update_Main_Menu_Offline_Name_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            err("Main Menu Pickup", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the full preview dialog when the visible portrait is clicked. If that dialog leaves
    ''' pass15 at -1, the handler reloads the grid thumbnail and the large preview from disk.
    ''' </summary>
    Private Sub Image_Preview_Click(sender As Object, e As EventArgs) Handles Image_Preview.Click
        Dim Student_id As Integer
        Dim person_id As Integer
        Dim Student_mode As Integer
        Dim File_name As String
        Try
            ' A hidden preview means load_large_Preview found no file, so there is nothing to
            ' open. This check is the only guard before Find_Grid_Values reads CurrentRow.
            If Image_Preview.Visible = False Then
                Exit Sub
            End If
            Find_Grid_Values(Student_id, person_id, Student_mode)
            ' Reset before the dialog so that only a -1 written while it is open triggers the
            ' refresh below.
            pass15 = 0
            ' PassB gets the same path the existence check used. A mode other than 1 or 2 skips
            ' both blocks and leaves PassB unchanged.
            If Student_mode = 1 Then
                File_name = Portrait_Path & person_id & ".jpg"
                If Not File.Exists(File_name) Then Exit Sub
                PassB = Portrait_Path & person_id & ".jpg"
            End If
            If Student_mode = 2 Then
                File_name = Portrait_Path & "SnS_" & Student_id & ".jpg"
                If Not File.Exists(File_name) Then Exit Sub
                PassB = Portrait_Path & "SnS_" & Student_id & ".jpg"
            End If
            pass1 = Student_id
            pass2 = person_id
            pass3 = Student_mode
            Sign_In_Out_Student_Preview.ShowDialog()
            If pass15 = -1 Then
                ' Column 1 holds the thumbnail. When that column is hidden, only the large preview
                ' is refreshed.
                If Students.Columns(1).Visible = True Then
                    If Student_mode = 1 Then
                        If File.Exists(Portrait_Path & person_id & ".jpg") Then
                            load_Asset_Image(Preview_image, Portrait_Path & person_id & ".jpg")
                            ' The thumbnail cell takes the image just loaded into Preview_image,
                            ' and the row grows to that control's height so the picture fits.
                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                        Else
                            ' With the file gone, the blank asset image is shown and the row
                            ' shrinks back to the column header height.
                            Preview_image.Image = My.Resources.Assets_Blank_Image
                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                        End If
                    Else
                        If File.Exists(Portrait_Path & "SnS_" & Student_id & ".jpg") Then
                            load_Asset_Image(Preview_image, Portrait_Path & "SnS_" & Student_id & ".jpg")
                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Preview_image.Height
                        Else
                            Preview_image.Image = My.Resources.Assets_Blank_Image
                            Students.Rows(Students.CurrentRow.Index).Cells(1).Value = Preview_image.Image
                            Students.Rows(Students.CurrentRow.Index).Height = Students.ColumnHeadersHeight
                        End If
                    End If
                End If
                ' Runs whether or not the thumbnail column is visible, so the large preview also
                ' hides itself if the file was removed.
                load_large_Preview(Student_mode, person_id, Student_id)
            End If
        Catch ex As Exception
            err("Main Menu Image Preview", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the selected student after the user confirms. It removes the local sign records
    ''' first, then the cloud data, then a visiting student's portrait file, and finally the grid
    ''' row.
    ''' </summary>
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim Student_id As Integer
        Dim person_id As Integer
        Dim Student_mode As Integer
        Dim student_name As String
        Try
            If Students.CurrentRow Is Nothing OrElse Students.CurrentRow.Index = -1 Then
                MsgBox("Please Select a Student first before attempting the delete function", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Find_Grid_Values(Student_id, person_id, Student_mode)
            student_name = Students.Rows(Students.CurrentRow.Index).Cells(10).Value & " " & Students.Rows(Students.CurrentRow.Index).Cells(9).Value
            If Student_mode = 1 Then
                ' Answering No exits before anything is touched. The online prompt adds that data
                ' outside this program is kept, and the mode 1 portrait file is indeed left on
                ' disk below.
                If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to '" & student_name & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function only removes data from within the Classroom Management program." & Carriage_R_D & "Are you sure that you wish to remove this person?", vbCritical + vbYesNo, Pc) = vbNo Then Exit Sub
            Else
                If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to the Visiting Student '" & student_name & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "Are you sure that you wish to remove this person?", vbCritical + vbYesNo, Pc) = vbNo Then Exit Sub
            End If
            If Student_mode = 1 Then
                ' Opens the student's rows in the online table; DeleteAllRowsSE and SaveSE then
                ' remove them and save the result.
                OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & Student_id & ";")
                DeleteAllRowsSE()
                Try
                    ' A failed local save stops the delete before the cloud data is touched.
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
                Delete_Cloud_Online_Student(Student_id)
            Else
                ' The offline table is handled the same way, keyed by the same student_id column.
                OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & Student_id & ";")
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
                Delete_Cloud_Offline_Student(Student_id)
            End If
            ' Only mode 2 students have their SnS_ portrait file deleted.
            If Student_mode = 2 Then
                If File.Exists(Portrait_Path & "SnS_" & Student_id & ".jpg") Then File.Delete(Portrait_Path & "SnS_" & Student_id & ".jpg")
            End If
            ' The grid row goes last, so any exception above leaves the student visible in the
            ' grid while err reports the failure.
            Students.Rows.Remove(Students.Rows(Students.CurrentRow.Index))
            MsgBox("Success!" & Carriage_R_D & student_name & " Data has been removed", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            err("sign Main menu delete", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the manage-by-pickup dialog; the grid is not reloaded afterwards.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Manage_Class_By_Pickup.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the linking dialog for the selected student, using the same pass variables and refresh
    ''' order as the pickup handler.
    ''' </summary>
    Private Sub Btn_Add_link_Click(sender As Object, e As EventArgs) Handles Btn_Add_link.Click
        Dim student_id As Integer
        Dim person_id As Integer
        Dim student_mode As Integer
        Try
            If Students.CurrentRow Is Nothing OrElse Students.CurrentRow.Index = -1 Then
                MsgBox("Please Select a Student first before accessing the Linking function", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Find_Grid_Values(student_id, person_id, student_mode)
            CRM_Given = Students.Rows(Students.CurrentRow.Index).Cells(10).Value
            CRM_Surname = Students.Rows(Students.CurrentRow.Index).Cells(9).Value
            PassA = CRM_Given & " " & CRM_Surname
            pass1 = student_id
            pass2 = person_id
            pass3 = student_mode
            ' Only Check_Student_id gates the dialog here, with 1 for online and 2 for offline, as
            ' in the pickup handler.
            If student_mode = 1 Then
                If Check_Student_id(student_id, 1) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Link_E_Pickup.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, student_id, 1) = True Then
                    Handle_Alerts()
                End If
                If Update_Main_Menu_Images_OnLine(Students, person_id, Preview_image) = True Then
                    load_large_Preview(student_mode, person_id, student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            Else
                If Check_Student_id(student_id, 2) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Link_E_Pickup.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, student_id, 2) = True Then
                    Handle_Alerts()
                End If
                If Update_Main_Menu_Images_OffLine(Students, student_id, Preview_image) = True Then
                    load_large_Preview(student_mode, person_id, student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
                If Update_Main_Menu_Offline_Name_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            err("Main Menu Student Link", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' The grid is reloaded only when the removal dialog leaves pass15 at -1.
    ''' </summary>
    Private Sub RemoveStudentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveStudentsToolStripMenuItem.Click
        Manage_Remove_Students.ShowDialog()
        If pass15 = -1 Then
            ReLoad_Student_Details()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid by copying the saved Memory_* values into pass2 through pass9 and PassB,
    ''' then showing Main_Menu_Load_Now modally with this form as owner. It does nothing while the
    ''' grid is disabled, so a reload requested at that time is skipped.
    ''' </summary>
    Public Sub ReLoad_Student_Details()
        If Not Students.Enabled = True Then
            Exit Sub
        End If
        pass2 = Memory_1
        pass3 = Memory_2
        pass4 = Memory_3
        pass5 = Memory_4
        pass6 = Memory_5
        pass7 = Memory_6
        pass8 = Memory_7
        pass9 = Memory_8
        PassB = Memory_B
        Main_Menu_Load_Now.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Runs the same reload sequence as ReLoad_Student_Details, written inline, and only when the
    ''' class removal dialog leaves pass15 at -1.
    ''' </summary>
    Private Sub RemoveClassStudentsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RemoveClassStudentsToolStripMenuItem1.Click
        Manage_Remove_Class.ShowDialog()
        If pass15 = -1 Then
            If Not Students.Enabled = True Then
                Exit Sub
            End If
            pass2 = Memory_1
            pass3 = Memory_2
            pass4 = Memory_3
            pass5 = Memory_4
            pass6 = Memory_5
            pass7 = Memory_6
            pass8 = Memory_7
            pass9 = Memory_8
            PassB = Memory_B
            Main_Menu_Load_Now.ShowDialog(Me)
        End If
    End Sub
    ''' <summary>
    ''' Opens the pickup removal dialog; the grid is not reloaded afterwards.
    ''' </summary>
    Private Sub RemovePickupPeopleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemovePickupPeopleToolStripMenuItem.Click
        Manage_Remove_Pickup.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the SMS dialog for the selected student, using the same pass-variable setup and
    ''' post-dialog refresh order as the pickup handler.
    ''' </summary>
    Private Sub btn_Sms_Parent_Click(sender As Object, e As EventArgs) Handles btn_Sms_Parent.Click
        Dim student_id As Integer
        Dim person_id As Integer
        Dim student_mode As Integer
        Try
            If Students.CurrentRow Is Nothing OrElse Students.CurrentRow.Index = -1 Then
                MsgBox("Please Select a Student first before accessing the SMS area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Find_Grid_Values(student_id, person_id, student_mode)
            CRM_Given = Students.Rows(Students.CurrentRow.Index).Cells(10).Value
            CRM_Surname = Students.Rows(Students.CurrentRow.Index).Cells(9).Value
            PassA = CRM_Given & " " & CRM_Surname
            pass1 = student_id
            pass2 = person_id
            pass3 = student_mode
            If student_mode = 1 Then
                If Check_Student_id(student_id, 1) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Pickup_Sms.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, student_id, 1) = True Then
                    Handle_Alerts()
                End If
                If Update_Main_Menu_Images_OnLine(Students, person_id, Preview_image) = True Then
                    load_large_Preview(student_mode, person_id, student_id)
                End If
                ' As in every handler here, a class change reloads the grid and returns before any
                ' later check runs.
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            Else
                If Check_Student_id(student_id, 2) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Pickup_Sms.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, student_id, 2) = True Then
                    Handle_Alerts()
                End If
                If Update_Main_Menu_Images_OffLine(Students, student_id, Preview_image) = True Then
                    load_large_Preview(student_mode, person_id, student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
                If Update_Main_Menu_Offline_Name_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            err("Main Menu Sms Student", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the email dialog for the selected student, using the same setup and refresh sequence
    ''' as the SMS handler.
    ''' </summary>
    Private Sub Btn_Email_Parent_Click(sender As Object, e As EventArgs) Handles Btn_Email_Parent.Click
        Dim student_id As Integer
        Dim person_id As Integer
        Dim student_mode As Integer
        Try
            If Students.CurrentRow Is Nothing OrElse Students.CurrentRow.Index = -1 Then
                MsgBox("Please Select a Student first before accessing the SMS area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Find_Grid_Values(student_id, person_id, student_mode)
            CRM_Given = Students.Rows(Students.CurrentRow.Index).Cells(10).Value
            CRM_Surname = Students.Rows(Students.CurrentRow.Index).Cells(9).Value
            PassA = CRM_Given & " " & CRM_Surname
            pass1 = student_id
            pass2 = person_id
            pass3 = student_mode
            If student_mode = 1 Then
                If Check_Student_id(student_id, 1) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Pickup_Email.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, student_id, 1) = True Then
                    Handle_Alerts()
                End If
                If Update_Main_Menu_Images_OnLine(Students, person_id, Preview_image) = True Then
                    load_large_Preview(student_mode, person_id, student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            Else
                If Check_Student_id(student_id, 2) = 0 Then
                    Exit Sub
                End If
                CRN_Activate_Change(0)
                Pickup_Email.ShowDialog()
                CRN_Deactivate_Change(0)
                If Update_Main_Menu_Alerts(Students, student_id, 2) = True Then
                    Handle_Alerts()
                End If
                If Update_Main_Menu_Images_OffLine(Students, student_id, Preview_image) = True Then
                    load_large_Preview(student_mode, person_id, student_id)
                End If
                If Update_Main_Menu_Class_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
                ' Only the offline branch checks for a name change, and a result of -1 reloads the
                ' grid from the saved Memory_* values.
                If Update_Main_Menu_Offline_Name_Change() = -1 Then
                    ReLoad_Student_Details()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            err("Main Menu Email Student", ex, "", 0)
        End Try
    End Sub
End Class
