' Edits one offline visiting-adult pickup person: their details, portrait, P.I.N. and links to
' students, either as a new record or as an existing one chosen by the caller. Form Load reads the
' caller's values from the shared pass variables and sets the mode, and Shown fills the controls
' and sets the enabled state through Visual_mode. The field handlers only set the change flags,
' and Save_Data writes the record when Close or Create is pressed. Results go back to the caller
' through shared flags such as pass1, PassA, pass3, pass17, Reset_Pickup_Change and the CRM_Pickup
' flags. The child dialogs exchange their values through those same pass variables.
Imports System.ComponentModel
Imports System.IO
Public Class Property_Pickup_Offline
    ''' <summary>
    ''' Starts at 0 and becomes -1 at the end of Shown. Handlers that check it ignore events raised
    ''' while the controls are being filled during setup.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Adult_id of the record being edited, taken from pass1 on Load. Delete sets it back to 0.
    ''' </summary>
    Dim person_id As Integer
    ''' <summary>
    ''' 1 means a new, unsaved record and 2 means an existing one. It is passed to
    ''' Save_Data_OffLine_Pickup_person, which decides how the record is written.
    ''' </summary>
    Dim mode As Integer
    ''' <summary>
    ''' -1 when the portrait has been replaced or removed since the last save. At that point the
    ''' pending image sits in Asset_Image_Temp.jpg, not in the stored portrait.
    ''' </summary>
    Dim Image_Change As Integer
    ''' <summary>
    ''' The P.I.N. is kept only in memory and is written to the record only when Save_Data runs.
    ''' </summary>
    Dim PIN As String
    ''' <summary>
    ''' -1 when any field has been edited since the load or the last save. Btn_Close_Click saves
    ''' only when this flag or Image_Change is set.
    ''' </summary>
    Dim change As Integer

    Public Sub New()
        ' The scaling calls wrap InitializeComponent, one before it and one after, so their order
        ' around it matters.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Sign_Link_Student_Properties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only the instance that claimed Monitor_Properties_Windows in Load has this button
        ' visible, so only that instance releases the claim.
        If Btn_Pickup_Properties.Visible Then Monitor_Properties_Windows = 0
        Me.Dispose()
    End Sub
    Private Sub Sign_Link_Student_Properties_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Tag)
    End Sub
    Private Sub Sign_Link_Student_Properties_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Reset_Pickup_Change = 0

            ' When pass21 is -1, deleting is blocked for this whole session, and Visual_mode will
            ' not enable the button again.
            If pass21 = -1 Then Btn_Delete_Pickup.Enabled = False 'Admin no not Delete Pickup Folder under Kiosk

            'See if a current record is to be processed for properties ********
            person_id = pass1
            ' The caller sets pass2 to 0 to open an existing person, whose name arrives in PassA.
            ' Any other value opens a blank new record.
            If pass2 = 0 Then                                       'Properties or New Student
                Details_Label.Text = PassA & " " & "Properties..."
                mode = 2
            Else
                mode = 1
                Details_Label.Text = "New Visitor Pickup Properties"
            End If
            'See if a current record is to be processed for properties ********

            If File.Exists(local_setting_path & "Change_Image_Webcam.dat") = True Then R_Webcam.Checked = True

            ' A leftover temp image from an earlier session is removed, so the image code treats
            ' the stored portrait as current until a new image is made.
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

            LoadHelp(Me)
            Added_Date.Value = Now

            ' The first properties window claims the shared flag. A window opened while the flag
            ' is already held hides the buttons that open more property windows or break links.
            If Monitor_Properties_Windows = 0 Then
                Monitor_Properties_Windows = -1
            Else
                Btn_Pickup_Properties.Visible = False
                btn_Break_Link.Visible = False
            End If

            'Load Pickup Title

            OpenSV("Tbl_title")

            ' MaxRowSV is the last row index, so a table with no rows (-1) adds no titles.
            For I As Integer = 0 To MaxRowSV
                Pickup_title.Items.Add(ViewSV("Title", I))
            Next
        Catch ex As Exception
            Dim Message As String
            Message = ""
            err("load Visiting Adult Pickup Properties", ex, Message, 0)
        End Try

    End Sub
    ''' <summary>
    ''' An sw of 0 sets up a blank new record, where only Create is usable. Any other value sets up
    ''' an existing record. Preview_image is hidden only in the new-record branch, so an existing
    ''' record keeps whatever visibility the image loading gave it.
    ''' </summary>
    Public Sub Visual_mode(ByVal sw As Integer)

        If sw = 0 Then
            mode = 1
            btn_Create.Enabled = True
            Btn_Delete_Pickup.Enabled = False
            Panel1.Enabled = False
            Panel2.Enabled = False
            panel3.Enabled = False
            Panel4.Enabled = False
            Panel5.Enabled = False
            Label11.Enabled = False
            Comments.Enabled = False
            Preview_image.Visible = False
        Else
            mode = 2
            btn_Create.Enabled = False
            ' Delete is enabled only when the session allows it (pass21 = 0), which matches the
            ' check in Load.
            If pass21 = 0 Then Btn_Delete_Pickup.Enabled = True
            Panel1.Enabled = True
            Panel2.Enabled = True
            panel3.Enabled = True
            Panel4.Enabled = True
            Panel5.Enabled = True
            Label11.Enabled = True
            Comments.Enabled = True
            panel3.Enabled = True
        End If

    End Sub
    Private Sub Sign_Link_Student_Properties_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Any later Shown event is ignored once setup has finished.
            If loaded = -1 Then Exit Sub

            'See if a current record is to be processed for properties ********
            If mode = 2 Then


                ' Filling these controls fires their TextChanged handlers, and most of them set
                ' change without checking loaded. The change reset at the end of this method
                ' clears those false edits.
                Load_Data_Offline_Pickup_Person(person_id, Surname_In, Given_in, Pickup_title, Phone, Mobile, Email, PIN,
                              Comments, Street, Suburb, Post, Added_Date, Pickup_Id_In)


                Load_Data_Offline_Pickup_person_Image(person_id, Preview_image, btn_delete)

                Sign_load_Students_For_pickup(person_id, 2, Student, Label6)

                ' With no linked students, the list and its buttons are disabled.
                ' Pickup_SelectedIndexChanged enables the buttons again once a student is
                ' selected.
                If Student.Items.Count = 0 Then
                    Label6.Enabled = False
                    Student.Enabled = False
                    Btn_Pickup_Properties.Enabled = False
                    btn_Break_Link.Enabled = False
                End If

                Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)

                ' Any value other than 0 selects the existing-record layout.
                Visual_mode(-1)
            Else
                Visual_mode(0)
            End If

            'See if a current record is to be processed for properties ********

            If mode = 2 Then
                Btn_Close.Focus()
            Else
                Surname_In.Focus()
            End If

            ' These resets must come after all the loading above, so that loading the controls
            ' does not count as an unsaved edit.
            Image_Change = 0
            change = 0
            loaded = -1
        Catch ex As Exception
            Dim Message As String
            Message = ""
            err("Shown Visiting Adult Pickup Properties", ex, Message, 0)
        End Try

    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        ' Panel4 is enabled only in the existing-record layout, so the name checks apply only
        ' there. A new record that was never created can be closed with blank names.
        If Panel4.Enabled = True Then

            If Len(Trim(Surname_In.Text)) = 0 Then
                MsgBox("Please enter a surname before exiting the property area",
                          MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Given_in.Text)) = 0 Then
                MsgBox("Please enter a given name before exiting the property area",
                          MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        End If

        ' btn_Create is disabled only for an existing record, so a new record that was never
        ' created is discarded on close, not saved. For example, editing the phone of an existing
        ' person sets change to -1, and the record is saved before the window closes.
        If (change = -1 Or Image_Change = -1) And btn_Create.Enabled = False Then Save_Data()

        Me.Close()

    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub
    Private Sub btn_Update_Click(sender As Object, e As EventArgs) Handles btn_Update.Click

    End Sub
    ''' <summary>
    ''' When either name is blank, nothing is written and no message is shown. A successful save
    ''' switches the form to the existing-record layout, which disables btn_Create, and
    ''' btn_Create_Click checks that to detect success. It also sets the shared flags the caller
    ''' reads, such as pass1, PassA, pass3 = -1, Reset_Pickup_Change and pass17.
    ''' </summary>
    Sub Save_Data()
        Try
            If evaluation = -1 Then
                MsgBox("Unable to Update this Record while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            pass15 = 0                                       'File name change code

            If Len(Trim(Surname_In.Text)) > 0 And Len(Trim(Given_in.Text)) > 0 Then

                Save_Data_OffLine_Pickup_person(mode, person_id, Surname_In, Given_in, Pickup_title, Phone, Mobile, Email, PIN,
                           Comments, Street, Suburb, Post, Added_Date, Pickup_Id_In)

                ' The image is saved with the current Image_Change. When nothing changed (0), that
                ' call receives 0.
                Save_Data_Offline_Pickup_person_image(person_id, Image_Change, Preview_image)

                ' Calling this here is what moves a newly created record into edit mode.
                Visual_mode(-1)
                pass1 = person_id                                  'Adult_id
                PassA = Trim(Surname_In.Text) & " " & Trim(Given_in.Text)
                pass3 = -1                                       'Force Name Change
                Details_Label.Text = Trim(Given_in.Text) & " " & Trim(Surname_In.Text) &
                    " Properties..."

                Reset_Pickup_Change = -1
                pass17 = -1
                change = 0
                Image_Change = 0

            End If
        Catch ex As Exception
            Dim Message As String
            Message = ""
            err("Visiting Adult Pickup Properties Save", ex, Message, 0)
        End Try
    End Sub
    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        Try
            ' A return of -1 from the cloud check stops all image changes.
            If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub

            ' pass16 is cleared first, so only a value set during the dialog below causes the
            ' preview to refresh.
            pass16 = 0                                       'Image change code

            If Radio_Editor.Checked = True Then
                ' Before the first edit, the stored portrait is copied to the temp file so the
                ' editor starts from it. After an earlier edit, the temp file already holds the
                ' pending image and is kept.
                If Image_Change = 0 AndAlso File.Exists(Portrait_Path & "SnP_" & person_id & ".jpg") Then
                    If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                    File.Copy(Portrait_Path & "SnP_" & person_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
                End If
                ' pass1 carries 165 into the editor and is cleared afterwards, because other code
                ' also uses the shared pass1.
                pass1 = 165
                Common_Image_Editor.ShowDialog()
                pass1 = 0
            Else

                ' pass1 is cleared before the webcam dialog. If it is still 0 when the dialog
                ' closes, nothing was captured, so the method leaves without changing anything.
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = -1

            End If


            If pass16 = -1 Then

                ' A temp file means there is a new image to show. No temp file means the image was
                ' cleared, so the preview is hidden and delete is disabled.
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then

                    Dim File_name = local_setting_path & "Asset_Image_Temp.jpg"
                    If File.Exists(File_name) Then
                        load_Link_preview_Image(Preview_image, File_name, 0)
                    End If

                    Preview_image.Visible = True
                    btn_delete.Enabled = True

                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_delete.Enabled = False
                End If

                ' Both flags are set, so Close saves, and the image save receives Image_Change =
                ' -1 along with the current preview.
                Image_Change = -1
                change = -1

            End If
        Catch ex As Exception
            Dim Message As String
            Message = ""
            err("Sign In / Out Visiting Adult Pickup Properties Edit Image", ex, Message, 0)
        End Try
    End Sub
    ''' <summary>
    ''' The removal stays pending and is written by the next save, through Image_Change = -1 and the
    ''' empty preview.
    ''' </summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Try
            If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub

            If MsgBox("Please confirm that you wish to remove the attached image",
                Microsoft.VisualBasic.MsgBoxStyle.YesNo +
                Microsoft.VisualBasic.MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub

            pass16 = -1
            Image_Change = -1

            ' The pending temp image is deleted too, so Preview_image_Click and a later editor
            ' session do not find it.
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")


            Preview_image.Image = Nothing
            Preview_image.Visible = False

            btn_delete.Enabled = False

            change = -1
        Catch ex As Exception
            Dim Message As String
            Message = ""
            err("Sign In / Out Visiting Adult Pickup Delete", ex, Message, 0)
        End Try
    End Sub
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click

        ' Before any edit, a click shows the stored portrait, and only when one is loaded and the
        ' file exists. After an edit, it shows the pending temp image. The path is passed in
        ' PassB.
        If Image_Change = 0 Then
            If Preview_image.Image IsNot Nothing AndAlso File.Exists(Portrait_Path & "SnP_" & person_id & ".jpg") Then
                PassB = Portrait_Path & "SnP_" & person_id & ".jpg"
                Sign_Display_Image.ShowDialog()
            End If
        Else
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                PassB = local_setting_path & "Asset_Image_Temp.jpg"
                Sign_Display_Image.ShowDialog()
            End If
        End If

    End Sub
    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged
        ' The webcam radio may be checked during Load, before loaded is set. This check keeps that
        ' startup change from being saved back as the user's choice.
        If loaded = 0 Then Exit Sub
        Save_Image_Editor_Active()
    End Sub
    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged
        If loaded = 0 Then Exit Sub
        Save_Image_WebCam_Active()
    End Sub
    Private Sub btn_Pin_Click(sender As Object, e As EventArgs) Handles btn_Pin.Click
        ' The current P.I.N. goes to the setup dialog in PassA. The dialog returns pass1 = -1 to
        ' confirm, and the new value comes back in PassA.
        PassA = PIN
        Sign_PIN_Setup.ShowDialog()
        If pass1 = -1 Then

            change = -1
            PIN = PassA
            Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
        End If
    End Sub
    Private Sub Btn_Cancel_Pin_Click(sender As Object, e As EventArgs) Handles Btn_Cancel_Pin.Click
        If MsgBox("Please confirm that you wish to remove the attached P.I.N.",
            Microsoft.VisualBasic.MsgBoxStyle.YesNo +
            Microsoft.VisualBasic.MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub

        change = -1
        ' An empty string means no P.I.N., and the form is marked changed so that the removal is
        ' saved.
        PIN = ""
        Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
    End Sub
    Private Sub Surname_KeyDown(sender As Object, e As KeyEventArgs) Handles Surname_In.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Given_KeyDown(sender As Object, e As KeyEventArgs) Handles Given_in.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Mobile_KeyDown(sender As Object, e As KeyEventArgs) Handles Mobile.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Email_KeyDown(sender As Object, e As KeyEventArgs) Handles Email.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    ''' <summary>
    ''' An empty email is allowed. A non-empty email that Test_Email_Format rejects (returns 0)
    ''' cancels validation, which keeps focus in the field.
    ''' </summary>
    Private Sub Email_Validating(sender As Object, e As CancelEventArgs) Handles Email.Validating
        If Len(Email.Text) > 0 Then
            If Test_Email_Format(Trim(Email.Text), 0) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub
    Private Sub Street_KeyDown(sender As Object, e As KeyEventArgs) Handles Street.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Suburb_KeyDown(sender As Object, e As KeyEventArgs) Handles Suburb.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Post_KeyDown(sender As Object, e As KeyEventArgs) Handles Post.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Added_Date_KeyDown(sender As Object, e As KeyEventArgs) Handles Added_Date.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Pickup_DoubleClick(sender As Object, e As EventArgs) Handles Student.DoubleClick
        Btn_Pickup_Properties.PerformClick()
    End Sub
    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged
        ' This handler only enables the buttons. They are disabled again elsewhere, after a link
        ' is broken or the list becomes empty.
        If Student.SelectedIndex > -1 Then
            Btn_Pickup_Properties.Enabled = True
            btn_Break_Link.Enabled = True
        End If
    End Sub
    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click
        Try
            Dim Forename As String

            Dim StudentCount As Integer, SignId2 As Integer, StudentId As Integer
            Dim stype As Integer

            If Student.SelectedIndex = -1 Then
                MsgBox("Please highlight a student first before accessing the properties area",
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            'Use dereference to see if student is Online or Offline
            stype = ListitemD15(Student, 3, -1)
            If stype = 1 Then StudentId = ListitemD15(Student, 2, -1) Else SignId2 = ListitemD15(Student, 2, -1)

            'Use dereference to see if student is Online or Offline
            If stype = 1 Then
                If Student.SelectedIndex > -1 Then
                    pass1 = StudentId

                    OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & pass1 & ";")

                    ' When the person query returns no rows, the linked record no longer exists,
                    ' so no dialog is opened.
                    If MaxRowSV > -1 Then
                        PassA = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
                    Else
                        MsgBox("This record no longer exists", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    Property_Student_OnLine.ShowDialog()

                Else
                    MsgBox("Please highlight a student first before accessing the properties area",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                End If
            Else
                pass1 = SignId2

                OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & pass1 & ";")

                If MaxRowSV > -1 Then
                    ' StudentCount is never assigned and stays 0, so the name is read from the
                    ' first returned row.
                    Forename = ViewSV("Given", StudentCount)
                    Dim Surname As String = ViewSV("Surname", StudentCount)
                    PassA = Forename & " " & Surname
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                ' pass3 is cleared before the dialog. A value of -1 afterwards means the student's
                ' name changed, with the new name in PassA.
                pass2 = 0
                pass3 = 0
                Property_Student_OffLine.ShowDialog()

                If pass3 = -1 Then                                              'Forename Change
                    ' The edited item is rebuilt at its original position. For example, editing
                    ' index 1 of 5 items: removing it leaves 4. ListBuild15 appends the rebuilt
                    ' item at index 4. It is selected, and inserting it at index 1 gives 6 items.
                    ' Removing the last item leaves 5, with the new item at index 1, which is then
                    ' selected again.
                    Dim spot As Integer = Student.SelectedIndex
                    Dim F_Name As Integer = ListitemD15(Student, 1, -1)
                    Dim T_Name As Integer = ListitemD15(Student, 2, -1)
                    Dim A_Name As Integer = ListitemD15(Student, 3, -1)

                    Student.Items.RemoveAt(Student.SelectedIndex)
                    ListBuild15(Student, PassA, F_Name, T_Name, A_Name)
                    Student.SelectedIndex = Student.Items.Count - 1
                    Student.Items.Insert(spot, Student.SelectedItem)
                    Student.Items.RemoveAt(Student.Items.Count - 1)
                    Student.SelectedIndex = spot

                End If
            End If
        Catch ex As Exception
            Dim Message As String
            Message = ""
            err("Sign In/Out Load Students from Parents", ex, Message, 0)
        End Try
    End Sub
    Private Sub btn_Break_Link_Click(sender As Object, e As EventArgs) Handles btn_Break_Link.Click
        Try
            If Student.SelectedIndex = -1 Then
                MsgBox("Please select a Student firsts before breaking a link",
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If MsgBox("Please confirm that you wish to remove this link.",
                      Microsoft.VisualBasic.MsgBoxStyle.YesNo +
                      Microsoft.VisualBasic.MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub

            ' Here the student id is taken from column 1, while the properties code reads the id
            ' from column 2.
            Dim StudentId As Integer = ListitemD15(Student, 1, -1)
            Dim stype As Integer = ListitemD15(Student, 3, -1)
            Dim PickupPerson As Integer = person_id
            ' DatabaseDisplay is fixed at 2, so the type alone (1 or 2) chooses the link table to
            ' use.
            Dim DatabaseDisplay As Integer = 2
            'Use dereference to see if student is Online or Offline
            If stype = 1 And DatabaseDisplay = 2 Then

                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [Student_id]=" & StudentId & " AND [Adult_id]=" & PickupPerson & ";")

                If MaxRowSE > -1 Then
                    ' Only the first matching link row is deleted. Any error from SaveSE is
                    ' ignored, and the list item below is still removed.
                    DeleteRowSE(0)

                    Try
                        SaveSE()
                    Catch

                    End Try

                End If

            End If


            If stype = 2 And DatabaseDisplay = 2 Then

                OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [Student_id]=" & StudentId & " AND [Adult_id]=" & PickupPerson & ";")

                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    Try
                        SaveSE()
                    Catch

                    End Try

                End If

            End If

            ' Removing the selected item usually leaves no selection, and the check below then
            ' disables the buttons.
            Student.Items.RemoveAt(Student.SelectedIndex)

            If Student.Items.Count = 0 Then
                btn_Break_Link.Enabled = False
                Btn_Pickup_Properties.Enabled = False
                Label6.Enabled = False
                Student.Enabled = False
            End If

            If Student.SelectedIndex = -1 Then
                btn_Break_Link.Enabled = False
                Btn_Pickup_Properties.Enabled = False
            End If

            ' This tells the caller that the links changed, so it can reload its list.
            Reset_Pickup_Change = -1

            MsgBox("Success!" & Carriage_R_D & "Link has now been removed.",
                  MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            Dim Message As String
            Message = ""
            err("Sign In/Out Link 1 Break Link", ex, Message, 0)
        End Try
    End Sub
    Private Sub Btn_Email_Parent_Click(sender As Object, e As EventArgs) Handles Btn_Email_Parent.Click

        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send a Email",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If Len(Trim(Given_in.Text)) = 0 Then
            MsgBox("Please enter a Given Name before attempting to send a Email",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If Len(Trim(Email.Text)) = 0 Then
            MsgBox("Please enter a Email address before attempting to send a Email",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' The address and name go to the email dialog through PassA, PassB and PassC.
        PassA = Trim(Email.Text)
        PassB = Trim(Given_in.Text)
        PassC = Trim(Surname_In.Text)

        Pickup_Individual_Email.ShowDialog()
    End Sub
    Private Sub btn_Sms_Parent_Click(sender As Object, e As EventArgs) Handles btn_Sms_Parent.Click

        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send a Email",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If Len(Trim(Given_in.Text)) = 0 Then
            MsgBox("Please enter a Given Name before attempting to send a Email",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If Len(Trim(Mobile.Text)) = 0 Then
            MsgBox("Please enter a Mobile Number before attempting to send a Email",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' The SMS dialog gets the mobile number in PassA and the names in PassB and PassC.
        PassA = Trim(Mobile.Text)
        PassB = Trim(Given_in.Text)
        PassC = Trim(Surname_In.Text)

        Pickup_Individual_Sms.ShowDialog()
    End Sub
    Private Sub Btn_Link_Click(sender As Object, e As EventArgs) Handles Btn_Link.Click
        Dim Surname As String = Trim(Surname_In.Text)
        Dim Forename As String = Trim(Given_in.Text)

        ' PassA holds the name as surname first. pass1 carries the adult id, and pass2 = 0 with
        ' pass3 = 2 select the link mode of the dialog.
        PassA = Surname & " " & Forename
        pass1 = person_id                                      'Adult_id
        pass2 = 0                                           'Student_id - Force Link Window
        pass3 = 2                                           'Forename Change - Visiting Adults  Pickup - YES
        Link_D_Student.ShowDialog()

        ' The student list is reloaded only when pass17 is -1 after the dialog. The lines below
        ' then set the enabled state, whether or not a reload happened.
        If pass17 = -1 Then
            Sign_load_Students_For_pickup(person_id, 2, Student, Label6)
            If Student.Items.Count > 0 Then
                Student.Enabled = True
                Label6.Enabled = True
            End If
        End If

        If Student.Items.Count = 0 Then
            btn_Break_Link.Enabled = False
            Btn_Pickup_Properties.Enabled = False
            Student.Enabled = False
        Else
            Student.Enabled = True
        End If

        If Student.SelectedIndex = -1 Then
            btn_Break_Link.Enabled = False
            Btn_Pickup_Properties.Enabled = False
        End If

    End Sub
    Private Sub Surname_In_TextChanged(sender As Object, e As EventArgs) Handles Surname_In.TextChanged
        If loaded = 0 Then Exit Sub
        ' Name edits also raise a shared flag, so the caller knows that displayed names may need
        ' refreshing.
        CRM_Pickup_Offline_Name_Change = -1
        change = -1
    End Sub
    Private Sub Given_in_TextChanged(sender As Object, e As EventArgs) Handles Given_in.TextChanged
        If loaded = 0 Then Exit Sub
        CRM_Pickup_Offline_Name_Change = -1
        change = -1
    End Sub
    Private Sub Mobile_TextChanged(sender As Object, e As EventArgs) Handles Mobile.TextChanged
        change = -1
    End Sub
    Private Sub Email_TextChanged(sender As Object, e As EventArgs) Handles Email.TextChanged
        change = -1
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
    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        change = -1

    End Sub
    Private Sub Btn_Delete_Pickup_Click(sender As Object, e As EventArgs) Handles Btn_Delete_Pickup.Click


        ' Any result above 0 from the security check for 82 blocks the delete.
        If Class_Secure_Test(82) > 0 Then Exit Sub

        If MsgBox("Please confirm that you wish to remove ALL PICKUP DATA" & Carriage_R_D & "This will mean this person will no longer be seen as a pickup person and all their all their data as well as links to students will be removed.",
             Microsoft.VisualBasic.MsgBoxStyle.YesNo +
             Microsoft.VisualBasic.MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub

        ' This deletes every row for this Adult_id. Any error from SaveSE is ignored, and the
        ' cloud copy and portrait file are removed afterwards either way.
        OpenSE("SELECT * FROM [Tbl_Sign_parent_Offline] Where [Adult_id]=" & person_id & ";")

        DeleteAllRowsSE()

        Try
            SaveSE()
        Catch

        End Try

        Delete_Cloud_Offline_Pickup(person_id)

        If File.Exists(Portrait_Path & "SnP_" & person_id & ".jpg") = True Then
            File.Delete(Portrait_Path & "SnP_" & person_id & ".jpg")
        End If

        Visual_mode(0)

        ' Clearing these fields fires their TextChanged handlers, which set change. The change
        ' reset further down clears that, so the blank form does not save on Close.
        Surname_In.Text = ""
        Given_in.Text = ""
        Pickup_title.Text = ""
        Phone.Text = ""
        Pickup_Id_In.Text = ""
        Mobile.Text = ""
        Email.Text = ""
        Street.Text = ""
        Suburb.Text = ""
        Post.Text = ""
        Comments.Text = ""

        PIN = ""
        Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)

        Student.Items.Clear()

        ' Only the delete flag is left raised for the caller, and the name-change flag is cleared.
        CRM_Pickup_Offline_Name_Change = 0
        CRM_Pickup_Delete_Change = -1

        ' Setting person_id to 0 with mode 1 makes the next Create write a new record, not update
        ' the one just removed.
        mode = 1
        person_id = 0
        Details_Label.Text = "New Visitor Pickup Properties"
        change = 0
        Image_Change = 0
        Preview_image.Visible = False
        Added_Date.Value = Now

        MsgBox("Success!" & Carriage_R_D & "The Pickup Person has been removed",
                                  MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
        Surname_In.Focus()
    End Sub
    Private Sub btn_Create_Click(sender As Object, e As EventArgs) Handles btn_Create.Click
        If Len(Trim(Surname_In.Text)) = 0 Then
            MsgBox("Please enter a surname before creating a new pickup person",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Len(Trim(Given_in.Text)) = 0 Then
            MsgBox("Please enter a given name before creating a new pickup person",
                   MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' Save_Data shows no error when it writes nothing. If btn_Create is still enabled
        ' afterwards, the record was not created (evaluation mode or a failed save), so no success
        ' message is shown.
        Save_Data()
        If btn_Create.Enabled = True Then Exit Sub

        ' Save_Data has already set mode to 2 through Visual_mode(-1), and this line sets it
        ' again.
        mode = 2

        MsgBox("Success!" & Carriage_R_D & "The Pickup Person has now been created",
                                  MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)


    End Sub
    Private Sub Phone_KeyDown(sender As Object, e As KeyEventArgs) Handles Phone.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Phone_TextChanged(sender As Object, e As EventArgs) Handles Phone.TextChanged
        change = -1
    End Sub
    Private Sub Student_title_KeyDown(sender As Object, e As KeyEventArgs) Handles Pickup_title.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Student_title_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup_title.SelectedIndexChanged

    End Sub
    Private Sub Pickup_title_TextChanged(sender As Object, e As EventArgs) Handles Pickup_title.TextChanged
        change = -1
    End Sub
    Private Sub Projector_KeyDown(sender As Object, e As KeyEventArgs) Handles Pickup_Id_In.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Projector_TextChanged(sender As Object, e As EventArgs) Handles Pickup_Id_In.TextChanged
        change = -1
    End Sub

    Private Sub Btn_test_Click(sender As Object, e As EventArgs) Handles Btn_test.Click
        ' The Pickup ID text is checked for this adult, with 2 passed as the last argument.
        Test_Pickup_ID(person_id, Pickup_Id_In, 2)
    End Sub
End Class
