' Edits one visiting student held in the offline store, either as a new record or as an existing
' one chosen by the caller. Load reads the shared pass values and Startup_Shutdown flags to choose
' the mode, and Shown fills the fields, portrait and pickup list, then sets loaded so later edits
' raise the change flags. Save_Data writes through Sign_Common_Load_Save and switches the form to
' edit state with Visual_mode, and closing saves pending edits of a saved record. The other
' buttons hand the student id and names to other dialogs through shared pass variables and read
' flags such as pass20 and pass17 back afterwards. Delete removes the student rows, cloud copy and
' portrait, then resets the form to the new-record state.
Imports System.ComponentModel
Imports System.IO


Public Class Property_Student_OffLine
    ''' <summary>
    ''' Stays 0 until Shown finishes, then -1. Handlers check it so that filling controls from code
    ''' is not treated as a user edit.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Taken from pass1 in Load. It is the key for loading, saving and portrait file names, and is
    ''' set to 0 after the student is deleted.
    ''' </summary>
    Dim person_id As Integer
    ''' <summary>
    ''' 1 means a new, unsaved record and 2 an existing one. It is passed to the save routine and is
    ''' rewritten by Visual_mode.
    ''' </summary>
    Dim mode As Integer
    ''' <summary>
    ''' Set to -1 when the image is removed here. It is passed to the image save and picks which
    ''' file Preview_image_Click shows. Shown and a successful save reset it to 0.
    ''' </summary>
    Dim Image_Change As Integer
    ''' <summary>
    ''' Copied from person_id in Shown (mode 2) and after each save. It keys links, classes,
    ''' history, messaging and delete, and keeps its default of 0 for a record that was never saved.
    ''' </summary>
    Dim student_id As Integer
    ''' <summary>
    ''' Set to -1 by any edit. Btn_Close_Click saves only when this or Image_Change is -1.
    ''' </summary>
    Dim change As Integer

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it.
        ' Keep the designer call between the two.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_Link_Student_Properties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing New_Visiting_Student makes the next window open an existing record unless the
        ' caller sets the flag again. Only the window that claimed Monitor_Properties_Windows in
        ' Load still has its pickup button visible, so only that window releases the claim.
        Startup_Shutdown.New_Visiting_Student = 0
        If Btn_Pickup_Properties.Visible = True Then Startup_Shutdown.Monitor_Properties_Windows = 0
        Dispose()
    End Sub
    Private Sub Sign_Link_Student_Properties_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Tag)
    End Sub
    Private Sub Sign_Link_Student_Properties_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' While pass21 is -1 the delete button stays off, because Visual_mode also checks
            ' pass21 before it enables the button.
            If pass21 = -1 Then Btn_Delete_Student.Enabled = False
            ' In this form only a broken link sets this to -1, so a -1 after the window closes
            ' shows that a link was removed here.
            Startup_Shutdown.Reset_Pickup_Change = 0
            person_id = pass1
            ' A zero New_Visiting_Student opens the record named by PassA in mode 2. Any other
            ' value starts a blank new record in mode 1.
            If Startup_Shutdown.New_Visiting_Student = 0 Then
                Details_Label.Text = Startup_Shutdown.PassA & " Properties..."
                mode = 2
            Else
                mode = 1
                Details_Label.Text = "New Visiting Student Properties"
            End If

            ' loaded is still 0 here, so checking the webcam option does not fire
            ' Save_Image_WebCam_Active. The file's presence only restores the stored choice.
            If File.Exists((Startup_Shutdown.local_setting_path & "Change_Image_Webcam.dat")) = True Then
                R_Webcam.Checked = True
            End If

            ' A leftover temp image is deleted so that Preview_image_Click cannot show a picture
            ' that was not chosen in this window.
            If File.Exists((Startup_Shutdown.local_setting_path & "Asset_Image_Temp.jpg")) = True Then
                File.Delete(Startup_Shutdown.local_setting_path & "Asset_Image_Temp.jpg")
            End If

            LoadHelp(Me)
            Added_Date.Value = Now

            ' The first window claims the flag by moving it from 0 to -1. A window opened while it
            ' is claimed hides the pickup-properties and break-link buttons, and FormClosing then
            ' leaves the claim alone.
            If Startup_Shutdown.Monitor_Properties_Windows = 0 Then
                Startup_Shutdown.Monitor_Properties_Windows = -1
            Else
                Btn_Pickup_Properties.Visible = False
                btn_Break_Link.Visible = False
            End If

            OpenSV("Tbl_title")
            ' MaxRowSV is the last row index. With no title rows it is -1 and the loop adds
            ' nothing.
            For loopno As Integer = 0 To MaxRowSV
                Student_title.Items.Add(ViewSV("Title", loopno))
            Next

        Catch ex As Exception
            Err("load Visiting Student Pickup Properties", ex, "", 0)
        End Try
    End Sub
    Private Sub Property_Student_OffLine_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate

    End Sub
    Private Sub Sign_Link_Student_Properties_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' Once loaded is -1 the body is skipped, so the fill and the flag resets happen at
            ' most once.
            If loaded = -1 Then Exit Sub
            If mode = 2 Then

                ' Filling the controls fires their TextChanged handlers. Those not gated by loaded
                ' (phone, mobile, email, address, date, title and birthdate) set change to -1,
                ' which is why change is cleared near the end.
                Sign_Common_Load_Save.Load_Data_Offline_Student_Person(person_id, Surname_In, Given_In, Student_title, Student_Birthdate, Phone, Mobile, Email, Comments, Street, Suburb, Post, Added_Date, Custody_Alert, Protection, Violence, medical)
                Sign_Common_Load_Save.Load_Data_Offline_Student_person_Image(person_id, Preview_image, btn_delete)
                Student_age.Text = ""
                ' Student_age is cleared first, so a blank birthdate leaves the age empty instead
                ' of stale.
                If Len(Trim(Student_Birthdate.Text)) > 0 Then
                    Work_out_birthday_age(Student_Birthdate, Student_age)
                End If


                student_id = person_id
                ' An empty pickup list disables every pickup control. Btn_Link_Click turns them
                ' back on once links exist.
                Class_load_In_Pickup.Sign_load_Pickup_People(person_id, 2, Pickup, Label9, 0, 0)
                If Pickup.Items.Count = 0 Then
                    btn_Sms_Parent1.Enabled = False
                    Btn_Email_Parent1.Enabled = False
                    Pickup.Enabled = False
                    Btn_Pickup_Properties.Enabled = False
                    btn_Break_Link.Enabled = False
                    Label9.Enabled = False
                End If
                ' An existing record unlocks the edit panels and the class button.
                Visual_mode(-1)

            Else


                ' A new record stays locked until btn_Create_Click saves it.
                Visual_mode(0)

            End If
            ' The student message buttons follow the loaded values here. The TextChanged handlers
            ' toggle them later.
            If Len(Mobile.Text) = 0 Then Btn_Sms_Student1.Enabled = False
            If Len(Email.Text) = 0 Then btn_Email_Student1.Enabled = False

            Image_Change = 0

            If mode = 2 Then
                Btn_Close.Focus()
            Else
                Surname_In.Focus()
            End If

            ' Cleared after all loading so that only real edits count for the save on Close.
            change = 0

            ' Set last, so the gated handlers react only from here on.
            loaded = -1

        Catch ex As Exception
            Err("Shown Visiting Student Pickup Properties", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' Panel4 is enabled only in the edit state. Names are therefore required only when a saved
        ' record is shown, and an unsaved new record closes without the check.
        If Panel4.Enabled = True Then
            If Len(Trim(Surname_In.Text)) = 0 Then
                MsgBox("Please enter a surname before exiting the property area", MsgBoxStyle.Information + vbOKOnly, Pc)
                Exit Sub
            End If

            If Len(Trim(Given_In.Text)) = 0 Then
                MsgBox("Please enter a given name before exiting the property area", MsgBoxStyle.Information + vbOKOnly, Pc)
                Exit Sub
            End If
        End If

        ' Edits are saved only for a record that exists, since Visual_mode(-1) disables
        ' btn_Create. Edits to an unsaved new record are dropped. pass20 is set before the call so
        ' it is -1 even when Save_Data returns early on evaluation mode or blank names.
        If change = -1 Or Image_Change = -1 Then

            If btn_Create.Enabled = False Then
                pass20 = -1
                Call Save_Data()
            End If
        End If
        Close()

    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Public Sub Save_Data()
        Try
            ' Evaluation mode blocks every save, including Create, so btn_Create stays enabled and
            ' btn_Create_Click reports nothing.
            If evaluation = -1 Then
                MsgBox("Unable to Update this Record while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information + vbOKOnly, Pc)
                Exit Sub
            End If
            ' Blank names make the save skip silently. Close and Create check the names first, so
            ' they show a message instead.
            If Len(Trim(Surname_In.Text)) > 0 And Len(Trim(Given_In.Text)) > 0 Then
                ' mode holds the state from before this call: 1 on the first save of a new record
                ' and 2 after that. Visual_mode(-1) below sets it to 2, so later saves pass 2.
                Sign_Common_Load_Save.Save_Data_OffLine_Student_person(mode, person_id, Surname_In, Given_In, Student_title, Student_Birthdate, Phone, Mobile, Email, Comments, Street, Suburb, Post, Added_Date, Custody_Alert, Protection, Violence, medical)
                ' After btn_delete_Click, Image_Change is -1 with an empty preview.
                Sign_Common_Load_Save.Save_Data_Offline_Student_person_image(person_id, Image_Change, Preview_image)
                Visual_mode(-1)
                ' The caption is set twice. The later surname-first text is the one that shows.
                Details_Label.Text = Trim(Given_In.Text) & " " & Trim(Surname_In.Text) & " Properties..."
                student_id = person_id
                ' pass1 and PassA publish the id and the "Surname Given" name for forms that read
                ' them after this one.
                pass1 = person_id
                PassA = Trim(Surname_In.Text) & " " & Trim(Given_In.Text)
                Details_Label.Text = Trim(Surname_In.Text) & " " & Trim(Given_In.Text) & " Properties..."
                change = 0
                Image_Change = 0
                pass20 = -1

            End If
        Catch ex As Exception
            Err("Visiting Student Pickup Properties Save", ex, "", 0)
        End Try
    End Sub

    Public Sub Visual_mode(sw As Integer)
        ' sw = 0 gives the locked new-record state. Any other value gives the edit state.
        If sw = 0 Then
            mode = 1
            btn_Create.Enabled = True
            Btn_Delete_Student.Enabled = False
            Panel1.Enabled = False
            Panel2.Enabled = False
            panel3.Enabled = False
            Panel4.Enabled = False
            Label11.Enabled = False
            Comments.Enabled = False
            ' Only the new-record state hides the preview. The edit branch leaves its visibility
            ' to the image load and change calls.
            Preview_image.Visible = False
            Btn_Class.Enabled = False

        Else
            mode = 2
            btn_Create.Enabled = False
            ' The delete button is enabled only when pass21 is 0. Any other value, such as the -1
            ' checked in Load, keeps it disabled.
            If pass21 = 0 Then Btn_Delete_Student.Enabled = True
            Panel1.Enabled = True
            Panel2.Enabled = True
            panel3.Enabled = True
            Panel4.Enabled = True
            Label11.Enabled = True
            Comments.Enabled = True
            Btn_Class.Enabled = True

        End If
    End Sub
    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        ' When the portrait test returns -1 nothing is changed. Otherwise the shared routine gets
        ' the id, the image flag, the editor option and the preview controls.
        If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub
        Call Sign_Update_Change_Offline_Image_Student(person_id, Image_Change, Radio_Editor, Preview_image, btn_delete)

    End Sub
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Try
            If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub

            ' Only the preview, the temp file and the flags change here. The stored portrait
            ' changes when Save_Data later passes Image_Change -1, for example on Close.
            If MsgBox("Please confirm that you wish to remove the attached image", MsgBoxStyle.Question + vbYesNo, Pc) = vbNo Then Exit Sub
            pass16 = -1
            Image_Change = -1

            If File.Exists((Startup_Shutdown.local_setting_path & "Asset_Image_Temp.jpg")) = True Then
                File.Delete(Startup_Shutdown.local_setting_path & "Asset_Image_Temp.jpg")
            End If
            Preview_image.Image = Nothing
            Preview_image.Visible = False
            btn_delete.Enabled = False
            change = -1

        Catch ex As Exception
            Err("Sign In / Out Visiting Student Pickup Delete", ex, "", 0)
        End Try
    End Sub
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click
        ' With no pending image change, the stored portrait is shown, and only when the preview
        ' holds an image and the file exists. For person_id 42 that is Portrait_Path &
        ' "SnS_42.jpg". Otherwise the temp file is shown if it exists. Either path reaches the
        ' viewer through PassB.
        If Image_Change = 0 Then
            If Not Preview_image.Image Is Nothing AndAlso (File.Exists(Startup_Shutdown.Portrait_Path & "SnS_" & person_id & ".jpg")) = True Then
                PassB = Portrait_Path & "SnS_" & person_id & ".jpg"
                Sign_Display_Image.ShowDialog()
            End If
        Else
            If File.Exists((Startup_Shutdown.local_setting_path & "Asset_Image_Temp.jpg")) = True Then
                PassB = (local_setting_path & "Asset_Image_Temp.jpg")
                Sign_Display_Image.ShowDialog()
            End If
        End If
    End Sub
    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged
        ' The gate stops Load's restored choice from being written back. Later clicks save the
        ' chosen source.
        If loaded = 0 Then Exit Sub
        Call Save_Image_Editor_Active()
    End Sub
    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged
        If loaded = 0 Then Exit Sub
        Call Save_Image_WebCam_Active()
    End Sub
    Private Sub Surname_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Surname_In.KeyDown
        ' Each field's KeyDown goes to Move_Return_Esc with this form.
        CommonSub.Move_Return_Esc(e, Me)
    End Sub
    Private Sub Given_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Given_In.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub
    Private Sub Mobile_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Mobile.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub
    Private Sub Email_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Email.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub
    Private Sub Email_Validating(sender As Object, e As CancelEventArgs) Handles Email.Validating
        ' An empty email passes. Non-empty text that fails Test_Email_Format cancels validation
        ' and keeps focus in the box.
        If Len(Email.Text) > 0 Then If Test_Email_Format(Trim(Email.Text), 0) = 0 Then e.Cancel = True
    End Sub
    Private Sub Street_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Street.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub

    Private Sub Suburb_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Suburb.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub
    Private Sub Post_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Post.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub
    Private Sub Added_Date_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Added_Date.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub
    Private Sub Parents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        CommonSub.Move_Return_Esc(e, Me)
    End Sub

    Private Sub Btn_Pickup_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Pickup_Properties.Click
        Dim ii As Integer
        Try
            If Pickup.SelectedIndex = -1 Then
                MsgBox("Please Select a Pickup person first before entering their pickup area", MsgBoxStyle.Information + vbOKOnly, Startup_Shutdown.Pc)
                Exit Sub
            End If

            ' Column 1 of the selected item holds the link id and column 3 its type. Type 1 is
            ' looked up as an online pickup person, and every other type in the offline parent
            ' table.
            Dim link_id As Integer = CommonClass.ListitemD15(Pickup, 1, -1)
            Dim parent_or_student As Integer = CommonClass.ListitemD15(Pickup, 3, -1)
            Dim given_name As String = ""
            Dim surname As String = ""

            If parent_or_student = 1 Then

                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & link_id & ";")

                If MaxRowSV > -1 Then
                    ' ii is never assigned, so it stays 0 and the first matching row is read.
                    Dim person_id As Integer = ViewSV("Person_id", ii)

                    Dim surname_id As Integer = ViewSV("Surname_Id", ii)
                    given_name = ViewSV("Name", ii)
                    surname = ViewSV("Surname", ii)

                    ' Property_Pickup_Online gets the person id, the surname id and the link id in
                    ' pass1 to pass3, and the display name in PassA.
                    pass1 = person_id
                    pass2 = surname_id
                    pass3 = link_id
                    PassA = given_name & " " & surname

                    Property_Pickup_Online.ShowDialog()
                Else

                    MsgBox("This record no longer exists", MsgBoxStyle.Information + vbOKOnly, Startup_Shutdown.Pc)
                    Exit Sub
                End If


            Else


                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & link_id & ";")

                If MaxRowSV > -1 Then

                    given_name = ViewSV("Given", ii)
                    surname = ViewSV("Surname", ii)
                    PassA = given_name & " " & surname
                    pass1 = link_id
                    pass2 = 0
                    ' pass20 is cleared before the dialog, so a -1 afterwards means the dialog set
                    ' it.
                    pass20 = 0

                    Property_Pickup_Offline.ShowDialog()

                    If pass20 = -1 Then
                        ' The item is rebuilt in place. For [A,B,C] with B selected (old_index 1),
                        ' removing B gives [A,C]. Appending B' gives [A,C,B'], and inserting the
                        ' selected B' at 1 gives [A,B',C,B']. Removing the last item leaves
                        ' [A,B',C], and index 1 is selected again.
                        Dim old_index As Integer = Pickup.SelectedIndex
                        Pickup.Items.RemoveAt(Pickup.SelectedIndex)
                        ' person_id here is the form's field, because the one in the online branch
                        ' is local to that block.
                        CommonClass.ListBuild15(Pickup, PassA, link_id, person_id, parent_or_student)
                        Pickup.SelectedIndex = Pickup.Items.Count - 1
                        Pickup.Items.Insert(old_index, Pickup.SelectedItem)
                        Pickup.Items.RemoveAt(Pickup.Items.Count - 1)
                        Pickup.SelectedIndex = old_index
                    End If




                Else

                    MsgBox("This record no longer exists", MsgBoxStyle.Information + vbOKOnly, Startup_Shutdown.Pc)
                    Exit Sub
                End If

            End If


        Catch ex As Exception
            Err("Sign In/Out student offline properties picking up adult properties", ex, "", 0)
        End Try
    End Sub

    Private Sub Pickup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pickup.DoubleClick
        Btn_Pickup_Properties.PerformClick()
    End Sub
    Private Sub Pickup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pickup.SelectedIndexChanged
        ' This handler only enables. The break-link and link handlers disable the buttons when
        ' nothing is selected.
        If Pickup.SelectedIndex > -1 Then
            Btn_Pickup_Properties.Enabled = True
            btn_Break_Link.Enabled = True
            Label9.Enabled = True
        End If
    End Sub

    Private Sub btn_Break_Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Break_Link.Click
        Try
            If Pickup.SelectedIndex = -1 Then
                MsgBox("Please select a Pickup Person firsts before breaking a link", MsgBoxStyle.Information + vbOKOnly, Pc)
                Exit Sub
            End If
            If MsgBox("Please confirm that you wish to remove this link.", MsgBoxStyle.Critical + vbYesNo, Pc) = vbNo Then Exit Sub
            student_id = person_id
            ' parent_student is always 2, so link_type alone picks the link table: 1 uses
            ' tbl_Sign_Link_pickup3 and 2 uses tbl_Sign_Link_pickup4.
            Dim parent_student As Integer = 2
            Dim link_id As Integer = CommonClass.ListitemD15(Pickup, 1, -1)
            Dim link_type As Integer = CommonClass.ListitemD15(Pickup, 3, -1)


            If parent_student = 2 And link_type = 1 Then
                ' Only the first matching row is deleted.
                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & student_id & " AND [Adult_id]=" & link_id & ";")
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    ' A failed SaveSE goes to the outer handler, so the item stays in the list and
                    ' no success is reported.
                    Try
                        SaveSE()
                    Catch
                        Throw
                    End Try
                End If
            End If
            If parent_student = 2 And link_type = 2 Then
                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & student_id & " AND [Adult_id]=" & link_id & ";")
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    Try
                        SaveSE()
                    Catch
                        Throw
                    End Try
                End If
            End If
            ' Any other link_type matches neither block, so only the list item is removed.
            Pickup.Items.RemoveAt(Pickup.SelectedIndex)
            If Pickup.Items.Count = 0 Then
                btn_Break_Link.Enabled = False
                btn_Sms_Parent1.Enabled = False
                Btn_Email_Parent1.Enabled = False
                Btn_Pickup_Properties.Enabled = False
                Label9.Enabled = False
                Pickup.Enabled = False
            End If
            ' If the removal leaves no selection, the buttons that need one are disabled.
            If Pickup.SelectedIndex = -1 Then
                btn_Break_Link.Enabled = False
                Btn_Pickup_Properties.Enabled = False
            End If
            Startup_Shutdown.Reset_Pickup_Change = -1
            MsgBox("Success!" & Carriage_R_D & "Link has now been removed.", MsgBoxStyle.Information + vbOKOnly, Pc)
        Catch ex As Exception
            Err("Offline Student Properties Break Link", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Sms_Parent_Click(sender As Object, e As EventArgs) Handles btn_Sms_Parent.Click
        ' The menu opens at an offset from the button's location: 15 left, and 10 above the
        ' button's bottom edge.
        ContextMenuStrip1.Show(btn_Sms_Parent, btn_Sms_Parent.Location.X - 15, btn_Sms_Parent.Location.Y + btn_Sms_Parent.Height - 10)
    End Sub

    Private Sub Btn_Email_Parent_Click(sender As Object, e As EventArgs) Handles Btn_Email_Parent.Click
        ContextMenuStrip2.Show(Btn_Email_Parent, Btn_Email_Parent.Location.X - 18, Btn_Email_Parent.Location.Y - 15)
    End Sub
    Private Sub Btn_Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Link.Click

        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to create a link", MsgBoxStyle.Information + vbOKOnly, Startup_Shutdown.Pc)
            Exit Sub
        End If
        If Len(Trim(Given_In.Text)) = 0 Then
            MsgBox("Please enter a Given Name before attempting to create a link", MsgBoxStyle.Information + vbOKOnly, Startup_Shutdown.Pc)
            Exit Sub
        End If

        ' pass1 is student_id, which is 0 for a record that was never saved, because only Shown in
        ' mode 2 and Save_Data set it.
        PassA = Trim(Given_In.Text) & " " & Trim(Surname_In.Text)
        pass1 = student_id
        pass2 = 0
        pass3 = 2
        Link_E_Pickup.ShowDialog()
        ' Only when the dialog returns pass17 = -1 is the list reloaded and the pickup-change flag
        ' raised. The control states below are recomputed either way.
        If pass17 = -1 Then
            Startup_Shutdown.CRM_Student_Pickup_Change = -1
            Class_load_In_Pickup.Sign_load_Pickup_People(student_id, 2, Pickup, Label9, 0, 0)
        End If
        If Pickup.Items.Count = 0 Then
            btn_Break_Link.Enabled = False
            btn_Sms_Parent1.Enabled = False
            Btn_Email_Parent1.Enabled = False
            Btn_Pickup_Properties.Enabled = False
            Label9.Enabled = False
            Pickup.Enabled = False
        Else
            btn_Sms_Parent1.Enabled = True
            Btn_Email_Parent1.Enabled = True
            Label9.Enabled = True
            Pickup.Enabled = True
        End If

        If Pickup.SelectedIndex = -1 Then
            btn_Break_Link.Enabled = False
            Btn_Pickup_Properties.Enabled = False
        End If
    End Sub
    Private Sub Btn_Class_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Class.Click

        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to create a link", MsgBoxStyle.Information + vbOKOnly, Startup_Shutdown.Pc)
            Exit Sub
        End If
        If Len(Trim(Given_In.Text)) = 0 Then
            MsgBox("Please enter a Given Name before attempting to create a link", MsgBoxStyle.Information + vbOKOnly, Startup_Shutdown.Pc)
            Exit Sub
        End If

        ' The class dialog gets the same PassA and pass1 to pass3 layout as the link dialog.
        PassA = Trim(Given_In.Text) & " " & Trim(Surname_In.Text)
        pass1 = student_id
        pass2 = 0
        pass3 = 2
        Property_Class_Student.ShowDialog()



    End Sub


    Private Sub Surname_In_TextChanged(sender As Object, e As EventArgs) Handles Surname_In.TextChanged
        ' Name edits raise CRM_Student_Offline_Name_Change as well as change, and only after
        ' loading.
        If loaded = 0 Then Exit Sub
        Startup_Shutdown.CRM_Student_Offline_Name_Change = -1
        change = -1

    End Sub

    Private Sub Given_In_TextChanged(sender As Object, e As EventArgs) Handles Given_In.TextChanged
        If loaded = 0 Then Exit Sub
        Startup_Shutdown.CRM_Student_Offline_Name_Change = -1
        change = -1

    End Sub

    Private Sub Mobile_TextChanged(sender As Object, e As EventArgs) Handles Mobile.TextChanged

        ' This handler is not gated by loaded, so loading fires it and Shown clears change
        ' afterwards. The SMS button follows whether the mobile is empty.
        change = -1
        If Len(Mobile.Text) > 0 Then
            Btn_Sms_Student1.Enabled = True
        Else
            Btn_Sms_Student1.Enabled = False
        End If
    End Sub

    Private Sub Email_TextChanged(sender As Object, e As EventArgs) Handles Email.TextChanged

        change = -1
        If Len(Email.Text) > 0 Then
            btn_Email_Student1.Enabled = True
        Else
            btn_Email_Student1.Enabled = False
        End If
    End Sub

    Private Sub Street_TextChanged(sender As Object, e As EventArgs) Handles Street.TextChanged

        change = -1
    End Sub

    Private Sub Suburb_TextChanged(sender As Object, e As EventArgs) Handles Suburb.TextChanged

        change = -1
    End Sub

    Private Sub Post_TextChanged(sender As Object, e As EventArgs) Handles Post.TextChanged

        change = -1
    End Sub

    Private Sub Added_Date_ValueChanged(sender As Object, e As EventArgs) Handles Added_Date.ValueChanged

        change = -1
    End Sub

    Private Sub Custody_Alert_CheckedChanged(sender As Object, e As EventArgs) Handles Custody_Alert.CheckedChanged
        ' The alert boxes, comments and medical box raise CRM_Student_Alert_Change as well as
        ' change.
        If loaded = 0 Then Exit Sub
        change = -1
        Startup_Shutdown.CRM_Student_Alert_Change = -1
    End Sub

    Private Sub Protection_CheckedChanged(sender As Object, e As EventArgs) Handles Protection.CheckedChanged
        If loaded = 0 Then Exit Sub
        change = -1
        Startup_Shutdown.CRM_Student_Alert_Change = -1
    End Sub

    Private Sub Violence_CheckedChanged(sender As Object, e As EventArgs) Handles Violence.CheckedChanged
        If loaded = 0 Then Exit Sub
        change = -1
        Startup_Shutdown.CRM_Student_Alert_Change = -1
    End Sub


    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        If loaded = 0 Then Exit Sub
        change = -1
        Startup_Shutdown.CRM_Student_Alert_Change = -1
    End Sub


    Private Sub btn_Create_Click(sender As Object, e As EventArgs) Handles btn_Create.Click

        ' The names are checked here because Save_Data skips blank names without a message.
        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a surname before creating a new visiting student", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        If Len(Trim(Given_In.Text)) = 0 Then
            MsgBox("Please enter a given name before creating a new visiting student", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        Call Save_Data()
        ' Save_Data disables btn_Create through Visual_mode only when the record is saved.
        If btn_Create.Enabled = True Then Exit Sub
        ' Save_Data already switches to mode 2 through Visual_mode.
        mode = 2
        MsgBox("Success!" & Carriage_R_D & "The Student file has now been created", MsgBoxStyle.Information + vbOKOnly, Pc)
    End Sub

    Private Sub Btn_Delete_Student_Click(sender As Object, e As EventArgs) Handles Btn_Delete_Student.Click
        Try
            ' When Class_Secure_Test(82) returns more than 0 the delete stops without a message
            ' from this form.
            If Class_Common.Class_Secure_Test(82) > 0 Then Exit Sub
            If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to the Visiting Student" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." &
                Carriage_R_D & "Are you sure that you wish to remove this student?", MsgBoxStyle.Critical + vbYesNo, Pc) = vbNo Then Exit Sub

            ' Removes every row for this student_id; a failed save goes to the outer handler
            ' before the cloud and portrait deletes run.
            OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & student_id & ";")
            DeleteAllRowsSE()
            Try
                SaveSE()
            Catch
                Throw
            End Try

            ' The cloud copy and the portrait are removed only after the local rows were saved.
            Properties_Student.Delete_Cloud_Offline_Student(student_id)

            If File.Exists((Portrait_Path & "SnS_" & student_id & ".jpg")) Then
                File.Delete((Portrait_Path & "SnS_" & student_id & ".jpg"))
            End If

            Visual_mode(0)

            ' Clearing fires the TextChanged and CheckedChanged handlers while loaded is -1, which
            ' sets change and the name and alert flags. change and the name flag are therefore
            ' reset below, while CRM_Student_Alert_Change stays -1.
            Surname_In.Text = ""
            Given_In.Text = ""
            Student_title.Text = ""
            Student_Birthdate.Text = ""
            Phone.Text = ""
            Mobile.Text = ""
            Email.Text = ""
            Street.Text = ""
            Suburb.Text = ""
            Post.Text = ""
            Comments.Text = ""
            Custody_Alert.Checked = False
            Protection.Checked = False
            Violence.Checked = False
            Pickup.Items.Clear()

            mode = 1
            ' With person_id at 0 and mode 1, a following Create saves as a new record.
            person_id = 0
            Details_Label.Text = "New Visiting Student Properties"
            Added_Date.Value = Now
            Image_Change = 0
            change = 0
            Preview_image.Visible = False
            Startup_Shutdown.CRM_Student_Offline_Name_Change = 0
            Startup_Shutdown.CRM_Student_Delete_Change = -1
            MsgBox("Success!" & Carriage_R_D & "The Student has been removed", MsgBoxStyle.Information + vbOKOnly, Pc)
            Surname_In.Focus()
        Catch ex As Exception
            Err("Remove Visiting Student", ex, "", 0)
        End Try
    End Sub

    Private Sub Property_Student_OffLine_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub btn_History_Click(sender As Object, e As EventArgs) Handles btn_History.Click
        ' The history dialog gets the name in PassA, the student id in pass1 and 2 in pass3.
        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to create a link", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        If Len(Trim(Given_In.Text)) = 0 Then
            MsgBox("Please enter a Given Name before attempting to create a link", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If

        PassA = Trim(Given_In.Text) & " " & Trim(Surname_In.Text)
        pass1 = student_id

        pass3 = 2
        Student_Records.ShowDialog()
    End Sub

    Private Sub Phone_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Phone.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub

    Private Sub Phone_TextChanged(sender As Object, e As EventArgs) Handles Phone.TextChanged
        change = -1
    End Sub
    Private Sub btn_Sms_Parent1_Click(sender As Object, e As EventArgs) Handles btn_Sms_Parent1.Click
        ' Parent messaging needs at least one pickup item. The dialog gets student_id, 0 and 2 in
        ' pass1 to pass3.
        If Pickup.Items.Count = 0 Then
            MsgBox("No pickup people exist yet for this student", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        pass1 = student_id
        pass2 = 0
        pass3 = 2
        Pickup_Sms.ShowDialog()

    End Sub

    Private Sub Btn_Email_Parent1_Click(sender As Object, e As EventArgs) Handles Btn_Email_Parent1.Click
        If Pickup.Items.Count = 0 Then
            MsgBox("No pickup people exist yet for this student", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        pass1 = student_id
        pass2 = 0
        pass3 = 2
        Pickup_Email.ShowDialog()

    End Sub

    Private Sub Btn_Sms_Student1_Click(sender As Object, e As EventArgs) Handles Btn_Sms_Student1.Click

        ' Student SMS needs both names and a mobile. PassA carries the number, PassB the given
        ' name and PassC the surname.
        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send a Email", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        If Len(Trim(Given_In.Text)) = 0 Then
            MsgBox("Please enter a Given Name before attempting to send a Email", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        If Len(Trim(Mobile.Text)) = 0 Then
            MsgBox("Please enter a Mobile Number before attempting to send a Email", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If

        PassA = Trim(Mobile.Text)
        PassB = Trim(Given_In.Text)
        PassC = Trim(Surname_In.Text)
        Pickup_Individual_Sms.ShowDialog()
    End Sub
    Private Sub btn_Email_Student1_Click(sender As Object, e As EventArgs) Handles btn_Email_Student1.Click

        ' Student email uses the same layout with the address in PassA.
        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send a Email", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        If Len(Trim(Given_In.Text)) = 0 Then
            MsgBox("Please enter a Given Name before attempting to send a Email", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If
        If Len(Trim(Email.Text)) = 0 Then
            MsgBox("Please enter a Email address before attempting to send a Email", MsgBoxStyle.Information + vbOKOnly, Pc)
            Exit Sub
        End If

        PassA = Trim(Email.Text)
        PassB = Trim(Given_In.Text)
        PassC = Trim(Surname_In.Text)
        Pickup_Individual_Email.ShowDialog()

    End Sub

    Private Sub Btn_Update_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click

    End Sub
    Private Sub Btn_Birthdate_Click(sender As Object, e As EventArgs) Handles Btn_Birthdate.Click
        ' The picker's result replaces the text, and focus returns to the box so that validation
        ' and the age update run when it is left.
        Student_Birthdate.Text = Activate_Date_Picker(Student_Birthdate, Me)
        Student_Birthdate.Focus()
    End Sub

    Private Sub Student_Birthdate_KeyDown(sender As Object, e As KeyEventArgs) Handles Student_Birthdate.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub

    Private Sub Student_Birthdate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Student_Birthdate.KeyPress
        Date_Only(1, e)
    End Sub

    ''' <summary>
    ''' The age is recomputed each time the birthdate box loses focus.
    ''' </summary>
    Private Sub Student_Birthdate_LostFocus(sender As Object, e As EventArgs) Handles Student_Birthdate.LostFocus
        Call Work_out_birthday_age(Student_Birthdate, Student_age)
    End Sub

    Private Sub Student_Birthdate_TextChanged(sender As Object, e As EventArgs) Handles Student_Birthdate.TextChanged

        change = -1
    End Sub

    Private Sub Student_Birthdate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Student_Birthdate.Validating
        ' A zero from date_Test cancels validation, so focus stays in the box until the text
        ' passes.
        If date_Test(Student_Birthdate.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Comm_title_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Student_title.KeyDown
        CommonSub.Move_Return_Esc(e, Me)
    End Sub

    Private Sub Comm_title_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student_title.SelectedIndexChanged

    End Sub

    Public Sub Work_out_birthday_age(ByVal bx As TextBox, ByVal lb As Label)
        Try
            Dim s As String = Trim(bx.Text)

            If Len(Trim(s)) > 0 Then
                ' Text containing "XXXX" in any case clears the age, so "01/01/xxxx" gives "".
                ' Text that date_Test accepts gives Workout_Age against today plus " years".
                ' Rejected text leaves the label as it was, and any exception clears it.
                If InStr(1, UCase(s), "XXXX") > 0 Then
                    lb.Text = ""
                    Exit Sub
                End If
                s = Trim(s)
                If date_Test(s, -1) = -1 Then
                    Dim s2 As String = Trim(s)

                    lb.Text = Workout_Age(s2, Now) & " years"
                End If
            Else
                lb.Text = ""
            End If

        Catch ex As Exception
            lb.Text = ""
        End Try
    End Sub

    Private Sub Student_title_TextChanged(sender As Object, e As EventArgs) Handles Student_title.TextChanged

        change = -1
    End Sub

    Private Sub medical_CheckedChanged(sender As Object, e As EventArgs) Handles medical.CheckedChanged
        If loaded = 0 Then Exit Sub
        change = -1
        Startup_Shutdown.CRM_Student_Alert_Change = -1
    End Sub

End Class
