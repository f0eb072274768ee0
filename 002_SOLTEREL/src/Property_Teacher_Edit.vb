''' <summary>
''' A dialog for editing one teacher's SMS and email contact choice (a family list entry or a typed
''' alternative), comments and portrait, which also opens related dialogs for messaging, contact
''' details, visitation, child safety and class. The caller passes the person, family and teacher
''' ids and the display name through the shared pass1, pass2, pass3 and PassA globals, which Load
''' copies into fields. Shown then fills the lists and loads the stored data. After that, any edit
''' sets change or Image_Change to -1, and Close writes through Save_data unless the teacher was
''' deleted. Every flag here uses -1 for true and 0 for false.
''' </summary>
Public Class Property_Teacher_Edit
    ''' <summary>
    ''' Stays 0 until Shown finishes, so the radio-button handlers skip their saves while the form
    ''' is being set up.
    ''' </summary>
    Dim loaded As Integer
    Dim person_id As Integer
    Dim Family_id As Integer
    ''' <summary>
    ''' Set to -1 once the portrait is deleted; it tells Preview_image_Click to show the temp file
    ''' instead of the stored portrait and is passed to the image save and the image-change helper.
    ''' </summary>
    Dim Image_Change As Integer
    ''' <summary>
    ''' Set to -1 after the teacher record is removed, so closing does not save the cleared fields
    ''' back.
    ''' </summary>
    Dim File_Deleted As Integer
    ''' <summary>
    ''' Dirty flag for the text and option fields; only the close and address buttons read it.
    ''' </summary>
    Dim change As Integer
    Dim Teacher_Id As Integer
    Dim Teacher_Name As String

    Sub New()

        ' Auto scaling is set before the designer creates the controls, and the rescale runs after
        ' they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Sign_Link_Student_Properties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub

    Private Sub Sign_Link_Student_Properties_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Private Sub Sign_Link_Student_Properties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' These shared globals must be set by the caller before the form is shown; later
            ' dialogs launched from here overwrite them, so they are copied now.
            person_id = pass1
            Family_id = pass2
            Teacher_Id = pass3
            Details_Label.Text = PassA
            Teacher_Name = PassA

            ' The marker file preselects the webcam option; because loaded is still 0,
            ' R_Webcam_CheckedChanged returns without calling its save.
            If System.IO.File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then R_Webcam.Checked = True

            ' A leftover temp image is removed, so Preview_image_Click does not show a file from
            ' an earlier session as this teacher's pending image.
            If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

            Help_Setup.LoadHelp(Me)
        Catch ex As Exception
            err("load Teacher Properties", ex, "", 0)
        End Try
    End Sub
    Private Sub Sign_Link_Student_Properties_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            ' loaded is -1 once this setup has run, so a repeated Shown does not reload over the
            ' user's edits.
            If loaded = -1 Then Exit Sub

            ' The family's SMS and email lists are filled first, because Load_Data_Teacher
            ' receives these same combo boxes.
            load_Pickup_SMS_List(Sms_Options, Family_id)
            load_Pickup_Email_List(Email_Options, Family_id)

            Load_Data_Teacher(Teacher_Id, Comments, Sms_Options, Mobile_Alternative, Alternative_Mobile, Email_Options, Email_Alternative, Alternative_Email)
            Load_Data_Teacher_Image(person_id, Preview_image, btn_delete)

            ' Filling the controls fires the TextChanged and SelectedIndexChanged handlers, which
            ' set change; clearing both flags here means only later user edits count as changes.
            Image_Change = 0
            change = 0
            loaded = -1
        Catch ex As Exception
            err("Shown Teacher Properties", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' In evaluation mode Save_data only shows its message and returns, so the form still
        ' closes without saving.
        If File_Deleted = 0 AndAlso (change = -1 Or Image_Change = -1) Then Save_data()
        Close()

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Tag)
    End Sub

    Private Sub btn_Update_Click(sender As Object, e As EventArgs) Handles btn_Update.Click
    End Sub

    ''' <summary>
    ''' With sw = 0 the form closes after saving; Btn_Address passes -1 to save and keep the form
    ''' open. pass4 becomes -1 only if both saves return without error.
    ''' </summary>
    Sub Save_data(Optional sw As Integer = 0)
        Try
            pass15 = 0
            If evaluation = -1 Then
                MsgBox("Unable to Update this Record while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' A checked alternative with blank text is unchecked before saving; its CheckedChanged
            ' handler then re-enables the list and clears the text, so an empty alternative is
            ' never stored.
            If Mobile_Alternative.Checked And Len(Trim(Alternative_Mobile.Text)) = 0 Then Mobile_Alternative.Checked = False
            If Email_Alternative.Checked And Len(Trim(Alternative_Email.Text)) = 0 Then Email_Alternative.Checked = False

            Save_Data_Teacher_person(person_id, Teacher_Id, Comments, Sms_Options, Mobile_Alternative, Alternative_Mobile, Email_Options, Email_Alternative, Alternative_Email)

            Save_Data_Teacher_image(person_id, Image_Change, Preview_image)
            pass4 = -1

            If sw = 0 Then Close()

        Catch ex As Exception
            err("Teacher Pickup Properties Save", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        ' A result of -1 blocks image changes.
        If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub
        Sign_Update_Change_Online_Image_Pickup(person_id, Image_Change, Radio_Editor, Preview_image, btn_delete)
    End Sub

    ''' <summary>
    ''' Deleting marks pass16 and Image_Change as -1 and drops the temp file, so the removal is
    ''' applied on the next save and the preview has nothing to reopen.
    ''' </summary>
    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Try
            If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub
            If MsgBox("Please confirm that you wish to remove the attached image", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub

            pass16 = -1
            Image_Change = -1

            If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

            Preview_image.Image = Nothing
            Preview_image.Visible = False

            btn_delete.Enabled = False
            change = -1
        Catch ex As Exception
            err("Teacher properties Image Delete", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' With no pending change, the stored portrait is shown, e.g. person 57 opens "57.jpg" under
    ''' Portrait_Path; otherwise the temp file is shown. Either path goes through PassB.
    ''' </summary>
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click
        If Image_Change = 0 Then
            If Preview_image.Image IsNot Nothing Then
                If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then
                    PassB = Portrait_Path & person_id & ".jpg"
                    Sign_Display_Image.ShowDialog()
                End If
            End If
        Else
            If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                PassB = local_setting_path & "Asset_Image_Temp.jpg"
                Sign_Display_Image.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skipped until Shown has finished loading, so only user clicks save the editor or webcam
    ''' preference.
    ''' </summary>
    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged
        If loaded = 0 Then Exit Sub
        Save_Image_Editor_Active()
    End Sub

    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged
        If loaded = 0 Then Exit Sub
        Save_Image_WebCam_Active()
    End Sub

    ''' <summary>
    ''' The alternative mobile and the SMS list exclude each other. Checking clears and disables the
    ''' list, and unchecking clears the typed number. Setting SelectedIndex to -1 also fires
    ''' Sms_Options_SelectedIndexChanged.
    ''' </summary>
    Private Sub Mobile_Alternative_CheckedChanged(sender As Object, e As EventArgs) Handles Mobile_Alternative.CheckedChanged
        change = -1
        If Mobile_Alternative.Checked = True Then
            Alternative_Mobile.Enabled = True
            Alternative_Mobile.BackColor = Color.White

            Sms_Options.SelectedIndex = -1
            Sms_Options.Enabled = False
        Else
            Alternative_Mobile.Enabled = False
            Alternative_Mobile.BackColor = Temp_color.BackColor

            Sms_Options.Enabled = True
            Alternative_Mobile.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same exclusive switch as the mobile option, applied to the alternative email and the email
    ''' list.
    ''' </summary>
    Private Sub Email_Alternative_CheckedChanged(sender As Object, e As EventArgs) Handles Email_Alternative.CheckedChanged
        change = -1
        If Email_Alternative.Checked = True Then

            Alternative_Email.Enabled = True
            Alternative_Email.BackColor = Color.White

            Email_Options.SelectedIndex = -1
            Email_Options.Enabled = False
        Else
            Alternative_Email.Enabled = False
            Alternative_Email.BackColor = Temp_color.BackColor

            Email_Options.Enabled = True
            Alternative_Email.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Empty text passes; non-empty text that Test_Email_Format rejects (returns 0) cancels
    ''' validation, which keeps focus in the box.
    ''' </summary>
    Private Sub Alternative_Email_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Alternative_Email.Validating

        If Len(Alternative_Email.Text) > 0 Then
            If Test_Email_Format(Trim(Alternative_Email.Text), 0) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The name comes from qry_Search_names by person_id and stays blank if no row is found. The
    ''' address comes from the alternative box if it is checked, otherwise from the selected list
    ''' entry.
    ''' </summary>
    Private Sub Btn_Email_Parent_Click(sender As Object, e As EventArgs) Handles Btn_Email_Parent.Click
        Dim Pickup_Name As String = ""
        Dim Pickup_Surname As String = ""
        Dim Email_Address As String = ""

        OpenSV("SELECT * FROM [qry_Search_names] Where [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            Pickup_Name = ViewSV("Name", 0)
            Pickup_Surname = ViewSV("Surname", 0)
        End If

        If Email_Alternative.Checked = True Then
            Email_Address = Trim(Alternative_Email.Text)
            If Len(Email_Address) = 0 Then
                MsgBox("Please enter an alternative mobile before attempting to send a SMS", MsgBoxStyle.Information, Pc)
                Alternative_Email.Focus()
                Exit Sub
            End If
        Else
            If Email_Options.SelectedIndex = -1 Then
                MsgBox("Please choose a mobile number from the drop down list or enter an alternative mobile number to send this message", MsgBoxStyle.Information, Pc)
                Email_Options.Focus()
                Exit Sub
            Else
                Email_Address = ComboItemD12(Email_Options, 3, -1)
            End If
        End If

        ' A selected list entry can still yield an empty address, so this check runs after both
        ' branches.
        If Len(Email_Address) = 0 Then
            MsgBox("Unable to send email as the Teacher is yet to have a email address chosen attached to their properties", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' The address and name reach the email dialog only through these shared globals.
        PassA = Email_Address
        PassB = Pickup_Name
        PassC = Pickup_Surname

        Pickup_Individual_Email.ShowDialog()

    End Sub
    ''' <summary>
    ''' Same flow as the email button: name lookup, then the typed alternative or the selected list
    ''' entry, then an empty check before opening the SMS dialog.
    ''' </summary>
    Private Sub btn_Sms_Parent_Click(sender As Object, e As EventArgs) Handles btn_Sms_Parent.Click
        Dim Pickup_Name As String = ""
        Dim Pickup_Surname As String = ""
        Dim Mobile_No As String = ""

        OpenSV("SELECT * FROM [qry_Search_names] Where [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            Pickup_Name = ViewSV("Name", 0)
            Pickup_Surname = ViewSV("Surname", 0)
        End If

        If Mobile_Alternative.Checked = True Then
            Mobile_No = Trim(Alternative_Mobile.Text)
            If Len(Mobile_No) = 0 Then
                MsgBox("Please enter an alternative mobile before attempting to send a SMS", MsgBoxStyle.Information, Pc)
                Alternative_Mobile.Focus()
                Exit Sub
            End If
        Else
            If Sms_Options.SelectedIndex = -1 Then
                MsgBox("Please choose a mobile number from the drop down list or enter an alternative mobile number to send this message", MsgBoxStyle.Information, Pc)
                Sms_Options.Focus()
                Exit Sub
            Else
                Mobile_No = ComboItemD12(Sms_Options, 3, -1)
            End If
        End If

        If Len(Mobile_No) = 0 Then
            MsgBox("Unable to send SMS as the Teacher is yet to have a Mobile number chosen attached to their properties", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        PassA = Mobile_No
        PassB = Pickup_Name
        PassC = Pickup_Surname

        Pickup_Individual_Sms.ShowDialog()

    End Sub
    ''' <summary>
    ''' A positive result from Class_Secure_Test(82) blocks the delete.
    ''' </summary>
    Private Sub Btn_Delete_Pickup_Click(sender As Object, e As EventArgs) Handles Btn_Delete_Pickup.Click
        If Class_Secure_Test(82) > 0 Then Exit Sub
        If MsgBox("Please confirm you wish to remove this Teacher " & Teacher_Name, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub
        OpenSE("SELECT * FROM [Tbl_Sign_Teacher] WHERE [Teacher_id]=" & Teacher_Id & ";")
        DeleteAllRowsSE()
        ' If the local delete fails to save, the method returns before Delete_Cloud_Teacher, so
        ' the cloud copy is only removed after the local rows are gone.
        Try
            SaveSE()
        Catch ex As Exception
            err("Teacher Properties Delete", ex, "", 0)
            Exit Sub
        End Try
        Delete_Cloud_Teacher(Teacher_Id)
        ' Clearing the fields below fires the change handlers, but File_Deleted keeps Btn_Close
        ' from saving the blank values. CRM_Teacher_Delete_Change is a shared flag left at -1 for
        ' other code to read.
        File_Deleted = -1
        panel1.Enabled = False
        Panel2.Enabled = False

        Comments.Text = ""
        Mobile_Alternative.Checked = False
        Alternative_Mobile.Text = ""
        Sms_Options.SelectedIndex = -1
        Email_Alternative.Checked = False
        Alternative_Email.Text = ""
        Email_Options.SelectedIndex = -1
        Preview_image.Visible = False
        Btn_Delete_Pickup.Enabled = False
        CRM_Teacher_Delete_Change = -1
        MsgBox("This teacher has been removed.", MsgBoxStyle.Information, Pc)
    End Sub
    ''' <summary>
    ''' This handler and the four below only mark the form dirty; they also fire while Shown and
    ''' Btn_Address fill the controls.
    ''' </summary>
    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        change = -1
    End Sub

    Private Sub Alternative_Mobile_TextChanged(sender As Object, e As EventArgs) Handles Alternative_Mobile.TextChanged
        change = -1
    End Sub

    Private Sub Sms_Options_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sms_Options.SelectedIndexChanged
        change = -1
    End Sub

    Private Sub Alternative_Email_TextChanged(sender As Object, e As EventArgs) Handles Alternative_Email.TextChanged
        change = -1
    End Sub

    Private Sub Email_Options_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_Options.SelectedIndexChanged
        change = -1
    End Sub
    Private Sub Btn_Family_Visitation_Click(sender As Object, e As EventArgs) Handles Btn_Family_Visitation.Click
        Try
            ' Any failed security, network-lock or visitation-setup check ends the click before
            ' the query runs.
            If Secure_Test(47) > 0 Then Exit Sub
            If Network_Check_Lock_area(1) = -1 Then Exit Sub
            If Network_Lock_Area(2) = -1 Then Exit Sub
            If Visitation_Setup_Lock_Check() = -1 Then Exit Sub

            ' The surname is taken from the first row. The Left1 values of members whose decease
            ' is 0 are joined with " & ". For example, if the first row's surname is Smith and
            ' Left1 gives J and M for two living members and a third is deceased, PassA becomes
            ' "Smith J & M". With no rows, PassA is a single space.
            OpenSV("SELECT * FROM [qry_Pastoral_address_book_include_decease] where surname_id=" & Family_id & ";")

            Dim Dead_Name As String = ""
            Dim S_Name As String = ""
            Dim count As Integer = 0

            For i = 0 To MaxRowSV
                If count = 0 Then
                    S_Name = (ViewSV("surname", i))
                    If ViewSV("decease", i) = 0 Then Dead_Name = Left1(ViewSV("name", i), 1)
                    count = -1
                Else
                    If ViewSV("decease", i) = 0 Then
                        If Len(Dead_Name) > 0 Then
                            Dead_Name = Dead_Name & " & " & Left1(ViewSV("name", i), 1)
                        Else
                            Dead_Name = Left1(ViewSV("name", i), 1)
                        End If
                    End If
                End If
            Next
            pass1 = Family_id
            PassA = (S_Name) & " " & Dead_Name
            Pastoral_Visitation_Request.ShowDialog()

        Catch ex As Exception
            err("Class Manager Event", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Address_Click(sender As Object, e As EventArgs) Handles Btn_Address.Click
        ' Pending edits are saved without closing, so the contact dialog works on current data. If
        ' it sets pass2 to -1, the lists and teacher data are reloaded. That reload fires the
        ' change handlers, so closing saves again.
        If change = -1 Or Image_Change = -1 Then Save_data(-1)
        pass3 = person_id
        pass1 = Family_id

        Contact_Details_Update.ShowDialog()

        If pass2 = -1 Then
            CursorBusy()
            load_Pickup_SMS_List(Sms_Options, Family_id)
            load_Pickup_Email_List(Email_Options, Family_id)
            Load_Data_Teacher(Teacher_Id, Comments, Sms_Options, Mobile_Alternative, Alternative_Mobile, Email_Options, Email_Alternative, Alternative_Email)

            CursorFree()

        End If
    End Sub
    ''' <summary>
    ''' The name and person id reach the child-safe dialog through PassA and pass19.
    ''' </summary>
    Private Sub btn_Child_Safe_Click(sender As Object, e As EventArgs) Handles btn_Child_Safe.Click
        PassA = Teacher_Name
        pass19 = person_id

        Teacher_Child_Safe.ShowDialog()
    End Sub

    ''' <summary>
    ''' Looks up the teacher's name the same way as the messaging buttons, then passes the full
    ''' name, Teacher_Id and person_id to the class dialog through shared globals.
    ''' </summary>
    Private Sub Btn_Class_Click(sender As Object, e As EventArgs) Handles Btn_Class.Click
        Dim Studentname As String = ""
        Dim StudentSurname As String = ""

        OpenSV("SELECT * FROM [qry_Search_names] Where [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            Studentname = ViewSV("Name", 0)
            StudentSurname = ViewSV("Surname", 0)
        End If

        PassA = Studentname & " " & StudentSurname

        pass1 = Teacher_Id
        pass2 = person_id
        Property_Class_Teacher.ShowDialog()
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
