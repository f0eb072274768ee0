''' <summary>
''' Lets the user browse teachers, attach them to classes in the chosen department, edit their notes
''' and portrait, and open property, delete, SMS, email and child-safe dialogs for the selected
''' teacher. On first show the filter dialog supplies a filter mode and missing-data flags, which
''' Load_Teachers uses to fill the Teacher list. Each list item carries person, surname and teacher
''' ids as data columns 1, 2 and 3. Selecting a teacher calls Load_Teacher_Details, which fills the
''' class checks, notes and portrait. Edits only enable btn_Process, and every action that moves
''' away from the current teacher clicks it first so pending changes are saved. Flags follow the
''' project's convention of -1 for yes and 0 for no.
''' </summary>
Public Class Manage_Teacher
    Dim loaded As Integer
    ''' <summary>
    ''' Index of the teacher whose details are shown; -1 forces the next selection to reload even if
    ''' it lands on the same row.
    ''' </summary>
    Dim Current_Teacher_loaded_index As Integer = -1
    Dim Teacher_Filter As Integer
    Dim updating_list As Integer
    ''' <summary>
    ''' Ids of the teacher last loaded; btn_Process saves against these rather than the current
    ''' selection, so they must still point at the previous teacher when its edits are flushed.
    ''' </summary>
    Dim Teacher_memory_id As Integer
    Dim Person_Memory_id As Integer
    Dim loading_Class As Integer
    Dim loading_New_Record As Integer
    Dim do_nothing As Integer
    ''' <summary>
    ''' Starts at -1 so the first real department selection always counts as a change.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1
    ''' <summary>
    ''' Set to -1 by the filter dialog when only teachers lacking that item should be listed.
    ''' </summary>
    Dim Missing_Portrait As Integer
    Dim Missing_mobile As Integer
    Dim Missing_Email As Integer
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub Btn_help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Sign_Link_Class_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Lets each remaining close-down and dispose step run even if an earlier one throws.
        On Error Resume Next
        Class_Common.Closedown_Teachers_Window()
        Property_Teacher_Add.Dispose()
        Manage_Teacher_Filter.Dispose()
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
    Private Sub Sign_Link_Class_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Sign_Link_Class_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Help_Setup.LoadHelp(Me)
            Common_Scaling.Change_To_Arial_10_Font(Class_Attach)
            Class_Common.load_Department(Department)
            Label_Teacher.Text = ""
            ' A marker file in the local settings folder preselects webcam capture for portraits.
            If System.IO.File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then R_Webcam.Checked = True
            ' Removes any leftover temporary capture image before editing starts.
            If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
        Catch ex As Exception
            Dim Msg As String
            Msg = ""
            Call Error_Control.err("Sign In/Out Link View Class load", ex, Msg, 0)
        End Try
    End Sub
    Private Sub Radio_Editor_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Radio_Editor.CheckedChanged
        ' Ignores the change raised while the form is still loading, so only user choices are
        ' saved.
        If loaded = 0 Then Exit Sub
        Class_Common.Save_Image_Editor_Active()
    End Sub
    Private Sub R_Webcam_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles R_Webcam.CheckedChanged
        If loaded = 0 Then Exit Sub
        Class_Common.Save_Image_WebCam_Active()
    End Sub
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        ' Saves unsaved class or notes edits before the form closes.
        If btn_Process.Enabled = True Then btn_Process.PerformClick()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the teacher query for filter mode 1 from the global department id and class filter.
    ''' </summary>
    Sub Load_Teachers_Tables()
        Dim Tbl_Where As String = ""
        Dim Qry_Where As String = ""
        Dim Department_Set As Integer
        ' With department 3 and class filter F, the query ends "Where  Department_ID=3 AND F;";
        ' with only F it ends "Where F;".
        If Sign_Department_Id > -1 Then
            Department_Set = -1
            Qry_Where = " Department_ID=" & Sign_Department_Id
        Else
            Qry_Where = ""
        End If
        If Len(Sign_Class_Filter) > 0 Then
            If Department_Set = 0 Then
                Tbl_Where = Sign_Class_Filter
            Else
                Tbl_Where = " AND " & Sign_Class_Filter
            End If
        End If
        ' When neither a department nor a class filter applies, the saved query is opened with no
        ' WHERE clause.
        If Len(Tbl_Where) > 0 Or Len(Qry_Where) > 0 Then
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Sign_Teacher_Load_With_Class] Where " & Qry_Where & Tbl_Where & ";")
            Exit Sub
        End If
        Call DB_Family_View_Single.OpenSV("Qry_Sign_Teacher_Load_With_Class")
    End Sub
    ''' <summary>
    ''' Rebuilds the Teacher list from the chosen source, then disables every detail control until a
    ''' teacher is selected.
    ''' </summary>
    Sub Load_Teachers()
        Dim X As Integer
        Dim person_id As Integer
        Dim teacher_Id As Integer
        Dim Msg As String
        Try
            For X = 0 To Class_Attach.Items.Count - 1
                Class_Attach.SetItemChecked(X, False)
            Next
            Class_Attach.SelectedIndex = -1
            btn_Process.Enabled = False
            Dim person_list As New ListBox
            ' Mode 0 lists all teachers, mode 1 lists teachers through the class query, and mode 2
            ' lists all teachers but later drops any that have a class link.
            Select Case Teacher_Filter
                Case 0
                    Label_Teacher.Text = "No Filter"
                Case 1
                    Label_Teacher.Text = "Teachers in a Class"
                Case 2
                    Label_Teacher.Text = "Teachers Not in a Class"
            End Select
            Select Case Teacher_Filter
                Case 0
                    Call DB_Family_View_Single.OpenSV("Qry_Sign_Teacher_Load")
                Case 1
                    Call Load_Teachers_Tables()
                Case 2
                    Call DB_Family_View_Single.OpenSV("Qry_Sign_Teacher_Load")
                    ' Loads the teacher–class link rows into the second view so mode 2 can test
                    ' each teacher against them.
                    Call DB_Family_View_Single6.OpenSV6("Qry_Sign_Load_Teacher_Link")
            End Select
            Current_Teacher_loaded_index = -1
            Panel_Teacher.Enabled = False
            Teacher.Items.Clear()
            ' MaxRowSV is the last row index of the view, so an empty result runs no iterations.
            For R = 0 To MaxRowSV
                person_id = DB_Family_View_Single.ViewSV("person_id", R)
                teacher_Id = DB_Family_View_Single.ViewSV("Teacher_id", R)
                If Teacher_Filter = 2 Then
                    ' Any link row for this teacher means it is in a class, so mode 2 skips it.
                    If LRow6("Teacher_id=" & Str(teacher_Id)).length > 0 Then GoTo L0
                End If
                ' When any missing-data flag is set, a teacher is kept only if at least one of the
                ' requested checks finds its data missing; with only Missing_Email set, a teacher
                ' with an email is skipped.
                If Missing_Portrait = -1 Or Missing_mobile = -1 Or Missing_Email = -1 Then
                    If Not ((Missing_Portrait = -1 AndAlso Not System.IO.File.Exists(Portrait_Path & person_id & ".jpg")) _
                    OrElse (Missing_mobile = -1 AndAlso Find_If_Data_Missing.Find_If_Missing_Teacher_Online_Mobile(person_id) = -1) _
                    OrElse (Missing_Email = -1 AndAlso Find_If_Data_Missing.Find_If_Missing_Teacher_Online_Email(person_id) = -1)) Then GoTo L0
                End If
90:             For R2 = 0 To person_list.Items.Count - 1
                    ' The class query can return one row per class, so the hidden person_list
                    ' records teacher ids already added and skips repeats.
                    If ListItemD(person_list, R2) = teacher_Id Then GoTo L0
                Next R2
                ListBuild(person_list, "", teacher_Id)
                ' Stores the display name with person id, surname id and teacher id as data
                ' columns 1, 2 and 3, which the other handlers read back with ListitemD15.
                ListBuild15(Teacher, DB_Family_View_Single.ViewSV("Surname", R) & " " & DB_Family_View_Single.ViewSV("Name", R), person_id, DB_Family_View_Single.ViewSV("surname_id", R), teacher_Id)
L0:
100:        Next R
            Label3.Enabled = False
            Department.Enabled = False
            Class_Attach.Enabled = False
            Label11.Enabled = False
            Comments.Enabled = False
            Comments.Text = ""
            btn_Teacher_Add.Enabled = True
            Panel1.Enabled = False
            Panel_Teacher.Enabled = False
            Preview_image.Visible = False
            Btn_Email_Teacher.Enabled = False
            btn_Child_Safe.Enabled = False
            btn_Sms_Teacher.Enabled = False
        Catch ex As Exception
            Msg = ""
            Call Error_Control.err("Manage Teachers Load Teachers", ex, Msg, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the filter dialog only on the first show; loaded is set before it so later Shown events
    ''' do nothing.
    ''' </summary>
    Private Sub Sign_Link_Class_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If loaded <> -1 Then
            loaded = -1
            pass28 = -1
            Manage_Teacher_Filter.ShowDialog()
            ' pass28 stays -1 when the filter dialog is cancelled, and the form closes without
            ' loading.
            If pass28 = -1 Then
                Me.Close()
                Exit Sub
            End If
            Teacher_Filter = pass5
            Missing_Portrait = pass6
            Missing_mobile = pass7
            Missing_Email = pass8
            Call Load_Teachers()
        End If
    End Sub
    Private Sub Btn_Update_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Update.Click
        Dim GLResult As Integer
        ' Stops when the cloud portrait check returns -1.
        If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub
        If Teacher.SelectedIndex <= -1 Then Exit Sub
        Dim person_id As Integer = ListitemD15(Teacher, 1, -1)
        ' Captures or edits the image for the selected person and reports the outcome in GLResult,
        ' which decides what the save call below does.
        Call Sign_Update_Change_Online_Image_Student(person_id, GLResult, Radio_Editor, Preview_image, btn_delete)
        Call Save_Data_Teacher_person_image(person_id, GLResult, Preview_image)
    End Sub
    Private Sub btn_Student_Visitor_Properties_Click(sender As System.Object, e As System.EventArgs) Handles btn_Teracher_Properties.Click
        Dim person_id As Integer
        Dim teacher_Id As Integer
        Dim Msg As String
        Try
            ' Flushes pending class and notes edits before the properties dialog can change the
            ' record.
            If btn_Process.Enabled = True Then btn_Process.PerformClick()
            If Teacher.SelectedIndex > -1 Then
                person_id = ListitemD15(Teacher, 1, -1)
                teacher_Id = ListitemD15(Teacher, 3, -1)
                ' Confirms the person still exists and passes the display name to the dialog; an
                ' empty result stops with a message.
                DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & person_id & ";")
                If MaxRowSV > -1 Then
                    PassA = DB_Family_View_Single.ViewSV("Name", 0) & " " & DB_Family_View_Single.ViewSV("Surname", 0)
                    PassB = DB_Family_View_Single.ViewSV("Name", 0) & " " & DB_Family_View_Single.ViewSV("Surname", 0)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = person_id
                pass2 = ListitemD15(Teacher, 2, -1)
                pass3 = teacher_Id
                pass4 = 0
                ' The change monitor is active only while the dialog is open.
                Call Change_Monitor.CRN_Activate_Change(0)
                Property_Teacher_Edit.ShowDialog()
                Call Change_Monitor.CRN_Deactivate_Change(0)
                ' A reload is needed when the dialog reports a change through pass4 or the teacher
                ' delete or class change flags.
                If pass4 = -1 Or CRM_Teacher_Delete_Change = -1 Or CRM_Teacher_Class_Change = -1 Then
                    ' do_nothing keeps the selection change raised during the reload from clicking
                    ' btn_Process again.
                    do_nothing = -1
                    ' Remembers the selected teacher so the rebuilt list can reselect it; if it is
                    ' gone the details are reset.
                    Call Link_F_Common.Find_Teacher_File_Position(Teacher)
                    Call Load_Teachers()
                    Call Link_F_Common.Return_Teacher_Position(Teacher)
                    do_nothing = 0
                    Teacher.Focus()
                    Call Load_Teacher_Details()
                    If Teacher.SelectedIndex = -1 Then Call Reset_Teachers()
                End If
            End If
            btn_Process.Enabled = False
        Catch ex As Exception
            Msg = ""
            Call Error_Control.err("Sign In/Out Link View Class Student Visitor properties", ex, Msg, 0)
        End Try
    End Sub
    Private Sub btn_teacher_Delete_Click(sender As System.Object, e As System.EventArgs) Handles btn_Teacher_Delete.Click
        Dim X As String
        Dim teacher_Id As Integer
        Dim Msg As String
        Try
            If Teacher.SelectedIndex <= -1 Then Exit Sub
            X = Teacher.Items(Teacher.SelectedIndex).ToString
            ' Choosing No leaves the teacher untouched.
            If MsgBox("Please confirm you wish to remove " & X & " as a teacher", MsgBoxStyle.YesNo + vbCritical, Pc) = MsgBoxResult.No Then Exit Sub
            teacher_Id = ListitemD15(Teacher, 3, -1)
            ' Deletes the teacher's Tbl_Sign_Teacher rows; a failed save is ignored and the cloud
            ' delete and list removal still run.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Teacher] WHERE [teacher_id]=" & teacher_Id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception

            End Try
            Properties_Teacher.Delete_Cloud_Teacher(teacher_Id)
            btn_Process.Enabled = False
            Teacher.Items.RemoveAt(Teacher.SelectedIndex)
            Call Reset_Teachers()
            btn_Process.Enabled = False
            pass15 = -1
            ' Clears the loaded index so the next selection always loads details.
            Current_Teacher_loaded_index = -1
            Panel_Teacher.Enabled = False
            MsgBox(X & " has been removed", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            Msg = ""
            Call Error_Control.err("Sign In/Out Link View Class Visitor Delete", ex, Msg, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Clears class checks, notes and portrait and disables detail controls without touching the
    ''' Teacher list.
    ''' </summary>
    Sub Reset_Teachers()
        For X As Integer = 0 To Class_Attach.Items.Count - 1
            Class_Attach.SetItemChecked(X, False)
        Next
        Preview_image.Image = Nothing
        Panel1.Enabled = False
        Label3.Enabled = False
        Department.Enabled = False
        Class_Attach.Enabled = False
        Label11.Enabled = False
        Comments.Enabled = False
        Comments.Text = ""
        btn_Child_Safe.Enabled = False
        Btn_Email_Teacher.Enabled = False
        btn_Sms_Teacher.Enabled = False
    End Sub
    Private Sub Teacher_DoubleClick(sender As Object, e As System.EventArgs) Handles Teacher.DoubleClick
        btn_Teracher_Properties.PerformClick()
    End Sub
    Private Sub Teacher_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Teacher.SelectedIndexChanged
        ' While updating_list is -1, selection changes are ignored.
        If updating_list = -1 Then Exit Sub
        If Current_Teacher_loaded_index <> Teacher.SelectedIndex Then
            Current_Teacher_loaded_index = Teacher.SelectedIndex
            ' Saves the previous teacher's edits before the memory ids below are overwritten,
            ' because btn_Process writes against those ids.
            If btn_Process.Enabled = True And do_nothing = 0 Then btn_Process.PerformClick()

            Teacher_memory_id = ListitemD15(Teacher, 3, -1)
            Person_Memory_id = ListitemD15(Teacher, 1, -1)
            Load_Teacher_Details()
        End If
    End Sub
    ''' <summary>
    ''' Fills the detail panel for the selected teacher; with no selection it only clears the
    ''' loading flag and disables btn_Process.
    ''' </summary>
    Sub Load_Teacher_Details()
        Dim person_id As Integer
        Dim teacher_Id As Integer
        Dim Y As Integer
        Dim Class_Id As Integer
        Dim TRec As Integer
        Dim File_Photo As String
        Dim Msg As String
        Try
            If Teacher.SelectedIndex > -1 Then
                ' While this is -1, the ItemCheck and TextChanged handlers do not treat the
                ' programmatic changes as user edits.
                loading_New_Record = -1
                Label3.Enabled = True
                Department.Enabled = True
                Class_Attach.Enabled = True
                Label11.Enabled = True
                Comments.Enabled = True
                For x As Integer = 0 To Class_Attach.Items.Count - 1
                    Class_Attach.SetItemChecked(x, False)
                Next
                Panel1.Enabled = True
                Panel_Teacher.Enabled = True
                person_id = ListitemD15(Teacher, 1, -1)
                teacher_Id = ListitemD15(Teacher, 3, -1)
                Preview_image.Visible = False
                DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Teacher] WHERE [Teacher_Id]=" & teacher_Id & ";")
                If MaxRowSV > -1 Then
                    ' TRec has not been assigned yet and is still 0, so the notes come from the
                    ' first matching row.
                    Comments.Text = DB_Family_View_Single.ViewSV("Notes", TRec)
                End If
                DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Teacher_Class] WHERE [Teacher_Id]=" & teacher_Id & ";")
                ' Checks each class in the current department list whose id matches a linked
                ' class; links to classes not in the list are not shown.
                For TRec = 0 To MaxRowSV
                    Class_Id = DB_Family_View_Single.ViewSV("Class_id", TRec)
                    For Y = 0 To Class_Attach.Items.Count - 1
                        If ListItemD(Class_Attach, Y) = Class_Id Then
                            Class_Attach.SetItemChecked(Y, True)
                            Exit For
                        End If
                    Next
                Next
                ' Removes any temporary capture image left from a previous teacher.
                If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                ' Portraits are stored as the person id followed by .jpg in the portrait folder.
                File_Photo = Portrait_Path & person_id & ".jpg"
                If System.IO.File.Exists(File_Photo) Then
                    Call load_Link_preview_Image(Preview_image, File_Photo, 0)
                    Preview_image.Visible = True
                Else
                    Preview_image.Visible = False
                End If
                btn_Child_Safe.Enabled = True
                Btn_Email_Teacher.Enabled = True
                btn_Sms_Teacher.Enabled = True
                Panel_Teacher.Enabled = True
            End If
            loading_New_Record = 0
            ' Populating the controls is not an edit, so the save button ends disabled.
            btn_Process.Enabled = False
        Catch ex As Exception
            Msg = ""
            Call Error_Control.err("Sign In/Out Link View Class load Teachers Details", ex, Msg, 0)
        End Try
    End Sub
    Private Sub btn_Teacher_Add_Click(sender As System.Object, e As System.EventArgs) Handles btn_Teacher_Add.Click
        Try
            If btn_Process.Enabled = True Then btn_Process.PerformClick()
            ' pass2 and the properties change flag are reset before the dialog so a stale value
            ' cannot trigger a reload.
            pass2 = 0
            CRM_Teacher_Properties_Change = 0
            Property_Teacher_Add.ShowDialog()
            ' Any change reported by the add dialog rebuilds the list while keeping the previous
            ' selection where possible.
            If pass2 = -1 Or CRM_Teacher_Delete_Change = -1 Or CRM_Teacher_Class_Change = -1 Or CRM_Teacher_Properties_Change = -1 Then
                do_nothing = -1
                Call Link_F_Common.Find_Teacher_File_Position(Teacher)
                Call Load_Teachers()
                Call Link_F_Common.Return_Teacher_Position(Teacher)
                do_nothing = 0
                Teacher.Focus()
                Call Load_Teacher_Details()
                If Teacher.SelectedIndex = -1 Then Call Reset_Teachers()
            End If
            Class_Attach.SelectedIndex = -1
            btn_Process.Enabled = False
        Catch ex As Exception
            Dim Msg As String
            Msg = ""
            Call Error_Control.err("Teacher New", ex, Msg, 0)
        End Try
    End Sub
    Private Sub Preview_image_Click(sender As System.Object, e As System.EventArgs) Handles Preview_image.Click
        Try
            Dim person_id As Integer
            If Teacher.SelectedIndex > -1 Then
                person_id = ListitemD15(Teacher, 1, -1)
            Else
                Exit Sub
            End If
            ' Opens the full-size viewer only when a preview is loaded and the portrait file still
            ' exists; the path is passed through PassB.
            If Not IsNothing(Preview_image.Image) Then
                If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then
                    PassB = Portrait_Path & person_id & ".jpg"
                    Sign_Display_Image.ShowDialog()
                End If
            End If
        Catch ex As Exception
            Dim Msg As String
            Msg = ""
            Call Error_Control.err("Manage Teacher Image Preview", ex, Msg, 0)
        End Try
    End Sub
    Private Sub btn_Sms_Parent_Click(sender As System.Object, e As System.EventArgs) Handles btn_Sms_Teacher.Click
        Dim person_id As Integer
        person_id = ListitemD15(Teacher, 1, -1)
        ' Passes 0, the selected person id and 1 through pass1 to pass3 before opening the SMS
        ' dialog.
        pass1 = 0
        pass2 = person_id
        pass3 = 1
        Teacher_Sms.ShowDialog()
    End Sub
    Private Sub Btn_Email_Parent_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Email_Teacher.Click
        Dim person_id As Integer
        person_id = ListitemD15(Teacher, 1, -1)
        pass1 = 0
        pass2 = person_id
        pass3 = 1
        Teacher_Email.ShowDialog()
    End Sub
    Private Sub btn_Child_Safe_Click(sender As System.Object, e As System.EventArgs) Handles btn_Child_Safe.Click
        ' Passes the selected teacher's display text and person id to the child-safe dialog.
        PassA = ListDesc(Teacher, -1)
        pass19 = ListitemD15(Teacher, 1, -1)
        Teacher_Child_Safe.ShowDialog()
    End Sub
    Private Sub Class_Attach_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Class_Attach.ItemCheck
        ' Checks changed while a record is being loaded are not edits.
        If loading_New_Record = -1 Then Exit Sub
        btn_Process.Enabled = True
    End Sub
    Private Sub Class_Attach_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Class_Attach.SelectedIndexChanged
        Exit Sub
    End Sub
    ''' <summary>
    ''' Saves the class links and notes for the teacher in Teacher_memory_id and, when the cloud is
    ''' active, queues matching cloud records.
    ''' </summary>
    Private Sub btn_Process_Click(sender As System.Object, e As System.EventArgs) Handles btn_Process.Click
        Dim X As Integer
        Dim class_id As Integer
        Dim Data_cloud_Text As String
        ' Clears all of this teacher's class links first, so the loop below rewrites the full set
        ' from the checked items.
        Call Link_F_Common.Clear_Link_Teacher_Classes(Teacher_memory_id)
        Data_cloud_Text = ""
        ' The cloud message is a code followed by fields joined by the ☺ separator; teacher 7 in
        ' department 2 with classes 4 and 9 gives "27☺7☺2☺4☺9".
        If Cloud_Active = -1 Then
            Data_cloud_Text = "27"
            Data_cloud_Text = Data_cloud_Text & "☺" & Teacher_memory_id
            Data_cloud_Text = Data_cloud_Text & "☺" & Sign_Department_Id
        End If
        For Each ItemChecked As Object In Class_Attach.CheckedItems
            X = Class_Attach.Items.IndexOf(ItemChecked)
            class_id = ListItemD(Class_Attach, X)
            ' Adds a link only if none exists for this teacher and class, so repeated ids do not
            ' create duplicate rows.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_teacher_Class] Where [teacher_id]=" & Teacher_memory_id & " AND [Class_id]=" & class_id & ";")
            If MaxRowSE = -1 Then
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Teacher_id", Teacher_memory_id)
                DB_Family_Edit_Single.RowDataSE("Class_id", class_id)
                DB_Family_Edit_Single.UpdateRowSE()
                Try
                    ' A failed save is ignored, but the class id is still added to the cloud
                    ' message.
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                End Try
                If Cloud_Active = -1 Then Data_cloud_Text = Data_cloud_Text & "☺" & class_id
            End If
        Next
        If Cloud_Active = -1 Then
            Call Cloud_Common.Create_Cloud_People_Record(Data_cloud_Text)
        End If
        ' Saves the notes after passing them through Class_Notes_Test; if the teacher row is gone,
        ' nothing is written.
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Teacher] Where [teacher_id]=" & Teacher_memory_id & ";")
        Dim Notes_Text As String = Class_Notes_Test(Comments.Text)
        If MaxRowSE > -1 Then
            DB_Family_Edit_Single.EditSE("Notes", 0, Notes_Text)
            ' The timestamp is taken when the notes are saved and sent with the notes cloud
            ' record.
            Cloud_Stamp = Class_Common.Cloud_Class_Date_TimeStamp(2)
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
            End Try
        End If
        If Cloud_Active = -1 Then
            ' A second cloud message carries the notes, as code, teacher id, prepared comments and
            ' timestamp.
            Data_cloud_Text = "12"
            Data_cloud_Text = Data_cloud_Text & "☺" & Teacher_memory_id
            Data_cloud_Text = Data_cloud_Text & "☺" & Cloud_Common.Prepare_Comments_For_Cloud(Notes_Text)
            Data_cloud_Text = Data_cloud_Text & "☺" & Cloud_Stamp
            Call Cloud_Common.Create_Cloud_People_Record(Data_cloud_Text)
        End If
        btn_Process.Enabled = False
    End Sub
    Private Sub Comments_TextChanged(sender As System.Object, e As System.EventArgs) Handles Comments.TextChanged
        ' Text set during loading or before the form is loaded does not count as an edit.
        If loading_New_Record = -1 Then Exit Sub
        If loaded = 0 Then Exit Sub
        btn_Process.Enabled = True
    End Sub
    Private Sub Department_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Department.SelectedIndexChanged
        ' Acts only when the index really changes, so reselecting the same department does
        ' nothing.
        If Department_Choice_memory <> Department.SelectedIndex Then
            Department_Choice_memory = Department.SelectedIndex
            ' Saves edits for the previous department's classes before the class list is replaced.
            If btn_Process.Enabled = True Then btn_Process.PerformClick()
            ' Takes the department id from data column 1 of the selected combo item; the class
            ' list and filter query both use it.
            Sign_Department_Id = ComboItemD10(Department, 1, -1)
            Call load_Department_Class(Class_Attach, Nothing)
            ' Reloads the details so the new department's classes are checked for the selected
            ' teacher.
            Call Load_Teacher_Details()
            ' The chosen department is remembered only after loading, so startup does not save it.
            If loaded <> 0 Then Call Save_Project_Position(9, Department)
        End If
    End Sub
    Private Sub Btn_Load_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Load.Click
        If btn_Process.Enabled = True Then btn_Process.PerformClick()
        ' Unlike the first show, pass28 starts at 0 here; a cancelled dialog sets it to -1 and the
        ' current list is kept.
        pass28 = 0
        Manage_Teacher_Filter.ShowDialog()
        If pass28 = -1 Then Exit Sub
        Teacher_Filter = pass5
        Missing_Portrait = pass6
        Missing_mobile = pass7
        Missing_Email = pass8
        Load_Teachers()
    End Sub
End Class
