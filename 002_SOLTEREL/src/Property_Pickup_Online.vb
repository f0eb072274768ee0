Imports System.IO

Public Class Property_Pickup_Online
    ''' <summary>
    ''' Stays 0 until the Shown handler finishes, then -1; the radio handlers use it to ignore the
    ''' Checked changes made during Load.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Copies of pass1–pass3 taken in Load, because pass1, pass2 and pass3 are reused later to talk
    ''' to the PIN, student, link and address dialogs.
    ''' </summary>
    Private person_id As Integer
    Private Family_id As Integer
    ''' <summary>
    ''' Set to -1 when the portrait has been replaced or removed, so that the preview and the save
    ''' use the temp image state instead of the stored portrait.
    ''' </summary>
    Private Image_Change As Integer
    ''' <summary>
    ''' Kept in memory only; the PIN dialog and the cancel button change it here, and Save_Data
    ''' writes it out.
    ''' </summary>
    Private PIN As String
    Private Adult_id As Integer
    ''' <summary>
    ''' 0 means nothing to save, -1 means an edit is pending; nearly every input handler sets it to
    ''' -1.
    ''' </summary>
    Private change As Integer
    ''' <summary>
    ''' Set to -1 after the pickup record is deleted so that closing the form does not save and
    ''' recreate it; btn_Create puts it back to 0.
    ''' </summary>
    Private File_Deleted As Integer

    Public Sub New()
        ' The scaling calls surround InitializeComponent, one before the controls exist and one
        ' after they are built.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_Link_Student_Properties_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only the instance that claimed Monitor_Properties_Windows in Load keeps its properties
        ' button visible, so only that instance releases the claim here.
        If Btn_Pickup_Properties.Visible = True Then Monitor_Properties_Windows = 0
        Me.Dispose()
    End Sub

    Private Sub Sign_Link_Student_Properties_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Tag)
    End Sub

    Private Sub Sign_Link_Student_Properties_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' When the caller passes pass21 = -1, deleting stays unavailable; Shown and Save_Data
            ' check the same value before they enable it.
            If pass21 = -1 Then Btn_Delete_Pickup.Enabled = False
            ' Cleared here and set to -1 after a save or a link removal, so the caller can tell
            ' whether anything changed.
            Reset_Pickup_Change = 0
            'load student and records to fields if selected form an exiting record
            person_id = pass1
            Family_id = pass2
            Adult_id = pass3

            ' PassA holds the heading text the caller supplied.
            Details_Label.Text = PassA

            'Check to see what type of image load the current setting if nothing is active default to Webcam and Editor 
            If File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then R_Webcam.Checked = True

            'delete any image tenps 
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
            'Load help file
            LoadHelp(Me)

            ' The first properties window claims the flag. A window opened while the flag is
            ' already held hides its link and student-properties buttons, so windows cannot open
            ' each other without end.
            If Monitor_Properties_Windows = 0 Then
                Monitor_Properties_Windows = -1
            Else
                'hide buttons and Picklist if called from linking area
                Btn_Pickup_Properties.Visible = False
                btn_Break_Link.Visible = False
                Btn_Link.Visible = False
            End If
            ' pass20 becomes -1 only when Save_Data succeeds; the caller reads it after this
            ' dialog closes.
            pass20 = 0
            ' Any change handlers fired while the controls were set up in Load must not count as
            ' user edits.
            change = 0
        Catch ex As Exception
            err("load Adult Pickup Properties", ex)
        End Try
    End Sub

    Private Sub Sign_Link_Student_Properties_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Stops the setup from running a second time once it has finished.
            If loaded = -1 Then Exit Sub
            ' The SMS and email combo lists for the family are filled first, and then the person's
            ' saved record is loaded into those same combo boxes along with the PIN.
            load_Pickup_SMS_List(Sms_Options, Family_id)
            load_Pickup_Email_List(Email_Options, Family_id)
            Load_Data_Online_Pickup_Person(person_id, Comments, Sms_Options, Mobile_Alternative, Alternative_Mobile, Email_Options, Email_Alternative, Alternative_Email, PIN, Pickup_ID_In)

            Image_Change = 0
            ' Sets the PIN label and the set and cancel buttons to match whether PIN holds a
            ' value.
            Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)

            'check if data exists for adult 
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & person_id & ";")
            ' A matching row means the person is already a pickup person, so the form opens in
            ' edit mode; otherwise only Create is usable until the first save.
            If MaxRowSV > -1 Then 'yes

                ' The last argument is 0 on this existing-record path and -1 on the new-record
                ' path below.
                Call Load_Data_Pickup_person_Image(person_id, Preview_image, btn_delete, 0)
                ' The adult id stored in the record replaces the one the caller passed, and the
                ' student list is loaded using it.
                Adult_id = ViewSV("adult_id")

                Call Load_Students_For_Pickup()

                Panel1.Enabled = True
                Panel2.Enabled = True
                ' The delete button comes back only when the caller did not lock it through
                ' pass21.
                If pass21 = 0 Then Btn_Delete_Pickup.Enabled = True
                btn_Create.Enabled = False

            Else

                Call Load_Data_Pickup_person_Image(person_id, Preview_image, btn_delete, -1)

                Panel1.Enabled = False
                Panel2.Enabled = False

                Btn_Delete_Pickup.Enabled = False
                btn_Create.Enabled = True

            End If

            ' Set last, so the radio handlers stay inert during all the loading above.
            loaded = -1
            ' Cleared after loading so that text and selection events raised while filling the
            ' fields do not trigger a save on close.
            change = 0

        Catch ex As Exception
            err("Shown Adult Pickup Properties", ex)
        End Try
    End Sub

    Public Sub Load_Students_For_Pickup()
        ' With no adult id there is nothing to look up, and the list stays as it is.
        If Adult_id > 0 Then
            'count the number of students to retrieve
            Call Sign_load_Students_For_pickup(Adult_id, 1, Student, Label1)
            ' This only disables controls when the list is empty; Btn_Link_Click turns them back
            ' on when students appear.
            If Student.Items.Count = 0 Then
                Label1.Enabled = False
                Student.Enabled = False
                Btn_Pickup_Properties.Enabled = False
            End If
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' After a delete, closing skips the save so the removed record is not written back.
        If File_Deleted = 0 Then
            ' Saves when change or Image_Change is -1, but only for an existing record (Create
            ' disabled); an uncreated record is never saved on close.
            If (change = -1 Or Image_Change) = -1 And btn_Create.Enabled = False Then
                Save_Data()
            End If
        End If

        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Tag)
    End Sub

    Public Sub Save_Data()
        Try
            ' pass15 is cleared before each save attempt.
            pass15 = 0
            If evaluation = True Then
                ' In evaluation mode nothing is written and the flags stay set, so the next close
                ' tries the save again.
                MsgBox("Unable to Update this Record while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, vbInformation, Pc)
            Else
                ' A ticked alternative box with blank text is unticked before saving, which also
                ' re-enables the matching combo box through its CheckedChanged handler.
                If Mobile_Alternative.Checked = True And Len(Trim(Alternative_Mobile.Text)) = 0 Then Mobile_Alternative.Checked = False
                If Email_Alternative.Checked = True And Len(Trim(Alternative_Email.Text)) = 0 Then Email_Alternative.Checked = False

                Save_Data_Online_Pickup_person(person_id, Adult_id, Comments, Sms_Options, Mobile_Alternative, Alternative_Mobile, Email_Options, Email_Alternative, Alternative_Email, PIN, Pickup_ID_In)
                ' The image save receives Image_Change, so an unchanged portrait is passed in the
                ' 0 state.
                Save_Data_Pickup_person_image(person_id, Image_Change, Preview_image)
                pass20 = -1
                Reset_Pickup_Change = -1
                ' After the first successful save the form switches from create mode to edit mode,
                ' the same state Shown sets up for an existing record.
                btn_Create.Enabled = False
                Panel1.Enabled = True
                Panel2.Enabled = True
                If pass21 = 0 Then Btn_Delete_Pickup.Enabled = True
                ' Both flags are cleared last, so a save that throws keeps the edits pending.
                change = 0
                Image_Change = 0
            End If
        Catch ex As Exception
            err("Adult Pickup  Properties Save", ex)
        End Try
    End Sub

    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        ' Image changes go ahead only when Test_If_Cloud_Class_Portraits_Are_Aloud does not return
        ' -1; the delete button below uses the same test.
        If Test_If_Cloud_Class_Portraits_Are_Aloud() <> -1 Then
            ' Image_Change and the preview are handed to the update routine, which may mark the
            ' image as changed.
            Sign_Update_Change_Online_Image_Pickup(person_id, Image_Change, Radio_Editor, Preview_image, btn_delete)
        End If

    End Sub

    Private Sub btn_delete_Click(sender As Object, e As EventArgs) Handles btn_delete.Click
        Try
            '                                                                 ((( cloud )))
            If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub

            If MsgBox("Please confirm that you wish to remove the attached image", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub

            ' pass16 is set to -1 as a shared marker that an image removal was requested.
            pass16 = -1

            ' The removal counts as an image change, so the next save handles the now empty
            ' preview.
            Image_Change = -1

            'delete any image tenps 
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

            'remove data and break link
            Preview_image.Image = Nothing
            Preview_image.Visible = False
            btn_delete.Enabled = False
            ' The change flag is also set, so closing saves the removal even if Image_Change is
            ' reset elsewhere.
            change = -1
        Catch ex As Exception
            err("Sign In / Out Adult Pickup Delete", ex)
        End Try
    End Sub

    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click
        ' While the image is unchanged the stored portrait file named by person_id is shown; after
        ' a change the temp file is shown, and if that file is absent nothing opens.
        If Image_Change = 0 Then
            'display full screen preview
            If Preview_image.Image IsNot Nothing AndAlso File.Exists(Portrait_Path & person_id & ".jpg") Then
                ' The full-screen viewer takes the file path through PassB.
                PassB = Portrait_Path & person_id & ".jpg"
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
        ' Records the chosen image source only after Shown has finished, so the R_Webcam.Checked
        ' set in Load does not rewrite the setting.
        If loaded <> 0 Then Save_Image_Editor_Active()
    End Sub

    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged
        If loaded <> 0 Then Save_Image_WebCam_Active()
    End Sub

    Private Sub Mobile_Alternative_CheckedChanged(sender As Object, e As EventArgs) Handles Mobile_Alternative.CheckedChanged
        ' The alternative mobile and the SMS combo are mutually exclusive: ticking clears and
        ' locks the combo, and unticking clears the typed number and unlocks the combo.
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

    Private Sub Email_Alternative_CheckedChanged(sender As Object, e As EventArgs) Handles Email_Alternative.CheckedChanged
        ' Same exclusive switch as the mobile handler, between the typed alternative email and the
        ' email combo.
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
            Email_Options.Enabled = True
        End If
    End Sub

    Private Sub Alternative_Email_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Alternative_Email.Validating
        ' A blank field is accepted; a non-blank address that Test_Email_Format rejects (returns
        ' 0) keeps focus in the box until corrected.
        If Len(Alternative_Email.Text) > 0 Then If Test_Email_Format(Trim(Alternative_Email.Text), 0) = 0 Then e.Cancel = True

    End Sub

    Private Sub btn_Pin_Click(sender As Object, e As EventArgs) Handles btn_Pin.Click
        ' The dialog gets the current PIN in PassA and reports acceptance by setting pass1 to -1
        ' with the new PIN in PassA; any other pass1 value leaves the PIN alone.
        PassA = PIN
        Sign_PIN_Setup.ShowDialog()
        If pass1 = -1 Then
            change = -1
            PIN = PassA
            Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
        End If
    End Sub

    Private Sub Btn_Cancel_Pin_Click(sender As Object, e As EventArgs) Handles Btn_Cancel_Pin.Click
        If MsgBox("Please confirm that you wish to remove the attached P.I.N.", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        change = -1
        ' An empty PIN is how no PIN is represented, both here and after a delete.
        PIN = ""
        Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
    End Sub

    Private Sub Pickup_DoubleClick(sender As Object, e As EventArgs) Handles Student.DoubleClick
        ' A double-click opens the selected student's properties, like the button does.
        Btn_Pickup_Properties.PerformClick()
    End Sub

    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged
        ' The buttons are only enabled here, never disabled; clearing the selection is handled by
        ' the link and unlink handlers.
        If Student.SelectedIndex > -1 Then
            Btn_Pickup_Properties.Enabled = True
            btn_Break_Link.Enabled = True
        End If
    End Sub

    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click
        'call students properties using the selected text
        Dim student_stored_id As Integer
        Try
            If Student.SelectedIndex = -1 Then
                MsgBox("Please highlight a student first before accessing the properties area", vbInformation, Pc)
                Exit Sub
            End If
            ' Column 3 of the selected item decides which properties dialog opens; 1 opens the
            ' online student form, and any other value opens the offline one.
            Dim state As Integer = ListitemD15(Student, 3)
            If state = 1 Then
                student_stored_id = ListitemD15(Student, 2)
            Else
                student_stored_id = ListitemD15(Student, 2)
            End If


            If state = 1 Then
                'call student properties and pass across data 
                If Student.SelectedIndex > -1 Then
                    'load studend details to Property_Student form 
                    pass1 = student_stored_id

                    ' If Obtain_Student_Online_Name returns 0, the properties form is not opened.
                    If Obtain_Student_Online_Name(student_stored_id) = 0 Then Exit Sub

                    Property_Student_OnLine.ShowDialog()

                Else
                    MsgBox("Please highlight a student first before accessing the properties area", vbInformation, Pc)
                End If
            Else
                pass1 = student_stored_id
                ' The offline student must still exist; its given name and surname become the
                ' dialog title in PassA.
                Call DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & pass1 & ";")
                Dim Given, Surname As String
                Dim Offline_index As Integer

                If MaxRowSV > -1 Then
                    ' Offline_index is never assigned, so it stays 0 and the first matching row is
                    ' read.
                    Given = ViewSV("Given", Offline_index)
                    Surname = ViewSV("Surname", Offline_index)
                Else
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Exit Sub
                End If

                PassA = Given & " " & Surname
                pass2 = 0
                pass20 = 0
                Property_Student_OffLine.ShowDialog()
                ' The offline dialog sets pass20 to -1 after a save, and then the list entry is
                ' rebuilt with the new name from PassA in its original position.
                If pass20 = -1 Then
                    'find current item
                    Dim index As Integer = Student.SelectedIndex
                    Dim student_id_off As Integer = ListitemD15(Student, 1)
                    Dim offline As Integer = ListitemD15(Student, 2)
                    Dim no_sms As Integer = ListitemD15(Student, 3)
                    'delete from list
                    Student.Items.RemoveAt(Student.SelectedIndex)
                    'add item to end of list
                    ListBuild15(Student, PassA, student_id_off, offline, no_sms)
                    ' Example: with items A,B,C and B selected at index 1, removing B gives A,C,
                    ' appending B' gives A,C,B', inserting the selected last item at 1 gives
                    ' A,B',C,B', and removing the last item leaves A,B',C, with index 1 selected
                    ' again.
                    Student.SelectedIndex = Student.Items.Count - 1
                    'move item back to original position
                    Student.Items.Insert(index, Student.SelectedItem)
                    'delete from end of list
                    Student.Items.RemoveAt(Student.Items.Count - 1)
                    'reselect the item
                    Student.SelectedIndex = index
                End If
            End If

        Catch ex As Exception
            err("Sign In/Out Load Students from Parents", ex)
        End Try
    End Sub

    Private Sub btn_Break_Link_Click(sender As Object, e As EventArgs) Handles btn_Break_Link.Click
        'break link to student Data 
        Try
            Dim Student_id As Integer
            Dim pickup_relationship As Integer
            Dim adult_index As Integer

            'Confirm that a student is selected
            If Student.SelectedIndex = -1 Then
                MsgBox("Please select a Student firsts before breaking a link", vbInformation, Pc)
                Exit Sub
            Else
                'Confirm that user wishes to delete
                If MsgBox("Please confirm that you wish to remove this link.", vbYesNo + vbCritical, Pc) = vbNo Then Exit Sub
            End If

            'find person id in array
            Student_id = ListitemD15(Student, 1)
            ' The relationship in column 3 chooses the link table: 1 uses tbl_Sign_Link_pickup1
            ' and 2 uses tbl_Sign_Link_pickup3. Any other value deletes no row, but the list item
            ' is still removed.
            pickup_relationship = ListitemD15(Student, 3)

            'select parent record 
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & person_id & ";")
            ' With no parent row there is no adult id to match against, so the handler stops
            ' without a message.
            If MaxRowSV = -1 Then
                Exit Sub
            Else
                Adult_id = ViewSV("adult_id")
                ' adult_index is only set to 1 on this path and is checked by both delete
                ' branches.
                adult_index = 1
            End If

            If pickup_relationship = 1 And adult_index = 1 Then
                ' Only row 0 of the matches for this student and adult pair is deleted.
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [Student_id]=" & Student_id & " AND [Adult_id]=" & Adult_id & ";")
                'has been previously saved so delete the data
                If MaxRowSE > -1 Then
                    ' Errors from SaveSE here and in the relationship 2 branch go to the outer
                    ' handler, and the list item is then kept.
                    Call DB_Family_Edit_Single.DeleteRowSE(0)
                    Try
                        Call DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            End If

            If pickup_relationship = 2 And adult_index = 1 Then
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [Student_id]=" & Student_id & " AND [Adult_id]=" & Adult_id & ";")
                'has been previously saved so delete the data
                If MaxRowSE > -1 Then
                    Call DB_Family_Edit_Single.DeleteRowSE(0)
                    Try
                        Call DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            End If
            'Break List Item
            Student.Items.RemoveAt(Student.SelectedIndex)

            'If all student links now gone disable break link button
            If Student.Items.Count = 0 Then btn_Break_Link.Enabled = False : Btn_Pickup_Properties.Enabled = False : Label1.Enabled = False : Student.Enabled = False
            ' After RemoveAt nothing is selected, so the selection-dependent buttons are turned
            ' off until the user picks again.
            If Student.SelectedIndex = -1 Then btn_Break_Link.Enabled = False : Btn_Pickup_Properties.Enabled = False

            ' Marks the pickup data as changed for the caller, as a save does.
            Reset_Pickup_Change = -1
            MsgBox("Success!" & Carriage_R_D & "Link has now been removed.", vbInformation, Pc)

        Catch ex As Exception
            err("Sign In/Out Link 1 Break Link", ex)
        End Try
    End Sub

    Private Sub btn_Sms_Parent_Click(sender As Object, e As EventArgs) Handles btn_Sms_Parent.Click
        'send sms to pickup person for system installed 
        Dim first_name As String = ""
        Dim surname As String = ""
        Dim mobile_number As String = ""

        'obtain name and surname
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Search_names] Where [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            first_name = ViewSV("Name")
            surname = ViewSV("Surname")
        End If

        ' A ticked alternative mobile takes priority over the combo; otherwise column 3 of the
        ' chosen combo item supplies the number.
        If Mobile_Alternative.Checked = True Then
            mobile_number = Trim(Alternative_Mobile.Text)
            If Len(mobile_number) = 0 Then
                MsgBox("Please enter an alternative mobile before attempting to send a SMS", vbInformation, Pc)
                Alternative_Mobile.Focus()
                Exit Sub
            End If
        Else
            If Sms_Options.SelectedIndex = -1 Then
                MsgBox("Please choose a mobile number from the drop down list or enter an alternative mobile number to send this message", vbInformation, Pc)
                Sms_Options.Focus()
                Exit Sub
            End If
            mobile_number = ComboItemD12(Sms_Options, 3)
        End If

        ' This catches a combo item whose column 3 is empty.
        If Len(mobile_number) = 0 Then
            MsgBox("Unable to send SMS as the pickup person is yet to have a Mobile number chosen attached to their properties", vbInformation, Pc)
            Exit Sub
        End If

        'call sms area and pass mobile number, Name, Surname
        PassA = mobile_number
        PassB = first_name
        PassC = surname
        Pickup_Individual_Sms.ShowDialog()
    End Sub

    Private Sub Btn_Email_Parent_Click(sender As Object, e As EventArgs) Handles Btn_Email_Parent.Click
        'send email to adulty person for system installed 
        Dim first_name As String = ""
        Dim surname As String = ""
        Dim email_address As String = ""

        'obtain name and surname
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Search_names] Where [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            first_name = ViewSV("Name")
            surname = ViewSV("Surname")
        End If

        ' Same priority as the SMS path: a ticked alternative email wins, otherwise column 3 of
        ' the selected email item is used.
        If Email_Alternative.Checked = True Then
            email_address = Trim(Alternative_Email.Text)
            If Len(email_address) = 0 Then
                MsgBox("Please enter an alternative email address before attempting to send a email", vbInformation, Pc)
                Alternative_Email.Focus()
                Exit Sub
            End If
        Else
            If Email_Options.SelectedIndex = -1 Then
                MsgBox("Please choose a email address from the drop down list or enter an alternative email address to send this message", vbInformation, Pc)
                Email_Options.Focus()
                Exit Sub
            End If
            email_address = ComboItemD12(Email_Options, 3)
        End If

        ' This catches a combo item whose email column is empty.
        If Len(email_address) = 0 Then
            MsgBox("Unable to send email as the pickup person is yet to have a email address chosen attached to their properties", vbInformation, Pc)
            Exit Sub
        End If

        'call Email area and pass Email number, Name, Surname
        PassA = email_address
        PassB = first_name
        PassC = surname
        Pickup_Individual_Email.ShowDialog()
    End Sub

    Private Sub Btn_Link_Click(sender As Object, e As EventArgs) Handles Btn_Link.Click
        'used to link an online adult to student class e.g Create Student for adult
        Dim first_name As String = ""
        Dim surname As String = ""

        'obtain name and surname
        Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Search_names] Where [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            first_name = ViewSV("Name")
            surname = ViewSV("Surname")
        End If


        PassA = first_name & " " & surname
        ' The link dialog takes the adult id, the person id and 1 in pass1–pass3, and sets pass17
        ' to -1 when the student list must be reloaded.
        pass1 = Adult_id
        pass2 = person_id
        pass3 = 1
        'link
        Link_D_Student.ShowDialog()
        If pass17 = -1 Then Load_Students_For_Pickup()
        'check of students present so can be selected 
        If Student.Items.Count > 0 Then
            Label1.Enabled = True
            Student.Enabled = True

        End If
        'If all student links now gone disable properties, break link and Link buttons and remove current selection
        If Student.Items.Count = 0 Then btn_Break_Link.Enabled = False : Btn_Pickup_Properties.Enabled = False : Label1.Enabled = False : Student.Enabled = False
        ' Together with the previous lines, this enables the list exactly when it has items, and
        ' the selection-dependent buttons stay off until something is selected.
        If Student.Items.Count > 0 Then Label1.Enabled = True : Student.Enabled = True
        If Student.SelectedIndex = -1 Then btn_Break_Link.Enabled = False : Btn_Pickup_Properties.Enabled = False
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

    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        change = -1
    End Sub

    Private Sub Btn_Delete_Parent_Click(sender As Object, e As EventArgs) Handles Btn_Delete_Pickup.Click
        ' When Class_Secure_Test(82) returns a positive value, the delete does not go ahead.
        If Class_Secure_Test(82) > 0 Then Exit Sub
        'delete on-line pickup person data but not remove data from pastoral care
        If MsgBox("Please confirm that you wish to remove ALL PICKUP DATA" & Carriage_R_D & "This will mean this person will no longer be seen as a pickup person and all links to students will be remove." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function does NOT remove any other data within Pastoral Care.", vbYesNo + vbCritical, Pc) = vbNo Then Exit Sub

        'get id
        Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id]=" & Adult_id & ";")
        ' Every parent-online row for this adult id is removed. If the save throws, the error is
        ' reported and the handler stops before the cloud delete and the form reset.
        DB_Family_Edit_Single.DeleteAllRowsSE()
        Try
            Call DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            err("Adult Pickup Properties Delete", ex)
            Exit Sub
        End Try

        ' Cloud data for the adult is deleted only after the local delete has saved.
        Delete_Cloud_Online_Pickup(Adult_id)

        change = 0
        Dim file_name As String = Portrait_Path & person_id & ".jpg"
        ' The portrait file is kept, and it is shown again in the preview with flag -1.
        If File.Exists(file_name) = True Then load_Link_preview_Image(Preview_image, file_name, -1)

        ' Unticking both alternative boxes fires their handlers, which clear the text and unlock
        ' the combos before the explicit clears that follow.
        Mobile_Alternative.Checked = False
        Email_Alternative.Checked = False
        Alternative_Mobile.Text = ""
        Alternative_Email.Text = ""
        Sms_Options.SelectedIndex = -1
        Email_Options.SelectedIndex = -1
        btn_Create.Enabled = True
        ' A shared flag telling other forms that a pickup record was deleted.
        CRM_Pickup_Delete_Change = -1
        Student.Items.Clear()
        Comments.Text = ""
        Pickup_ID_In.Text = ""

        PIN = ""
        Panel1.Enabled = False
        Panel2.Enabled = False
        ' The form returns to the same create-mode state Shown sets up for a person with no
        ' record.
        Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
        Btn_Delete_Pickup.Enabled = False

        ' Stops Btn_Close from saving the cleared fields as a new record.
        File_Deleted = -1

        MsgBox("Success!" & Carriage_R_D & "The Pickup Person has been removed", vbInformation, Pc)
        Btn_Close.Focus()

    End Sub

    Private Sub Btn_Family_Visitation_Click(sender As Object, e As EventArgs) Handles Btn_Family_Visitation.Click
        'call family visitation to state family visit

        Try
            ' Each guard exits quietly: a positive result from Secure_Test(47), or -1 from either
            ' network lock call or from the visitation lock check.
            If Secure_Test(47) > 0 Then Exit Sub

            If Network_Check_Lock_area(1) = -1 Then Exit Sub
            If Network_Lock_Area(2) = -1 Then Exit Sub
            If visitation_setup_lock_check() = -1 Then Exit Sub

            'build name
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [qry_Pastoral_address_book_include_decease] where surname_id=" & Family_id & ";")

            Dim combine_first_names As String = ""
            Dim surname_list As String = ""
            Dim first As Integer = 0

            ' Builds the family label: the surname of the first row, then Left1 of each living
            ' member's name joined with " & ". Rows where decease is not 0 are skipped, and if the
            ' first row is deceased, the next living member starts the list.
            For i = 0 To MaxRowSV
                If first = 0 Then
                    surname_list = ViewSV("surname", i)
                    If ViewSV("decease", i) = 0 Then combine_first_names = Left1(ViewSV("name", i), 1)
                    first = -1
                Else
                    If ViewSV("decease", i) = 0 Then
                        If Len(combine_first_names) Then
                            combine_first_names &= " & " & Left1(ViewSV("name", i), 1)
                        Else
                            combine_first_names = Left1(ViewSV("name", i), 1)
                        End If
                    End If
                End If
            Next

            ' The visitation dialog takes the family id in pass1 and the built label in PassA.
            pass1 = Family_id
            PassA = surname_list & " " & combine_first_names

            Pastoral_Visitation_Request.ShowDialog()

        Catch ex As Exception
            err("Class Manager visitation Event", ex)
        End Try
    End Sub

    Private Sub Btn_Address_Click(sender As Object, e As EventArgs) Handles Btn_Address.Click
        'call address details
        If change = -1 Or Image_Change = -1 Then Save_Data()
        pass3 = person_id
        pass1 = Family_id
        Contact_Details_Update.ShowDialog()
        ' The contact dialog sets pass2 to -1 when addresses changed; then both combo lists and
        ' the record are reloaded, so new numbers and addresses appear.
        If pass2 = -1 Then
            Call CursorBusy()
            load_Pickup_SMS_List(Sms_Options, Family_id)
            load_Pickup_Email_List(Email_Options, Family_id)
            Call Load_Data_Online_Pickup_Person(person_id, Comments, Sms_Options, Mobile_Alternative, Alternative_Mobile, Email_Options, Email_Alternative, Alternative_Email, PIN, Pickup_ID_In)
            Call CursorFree()
        End If
    End Sub

    Private Sub btn_Create_Click(sender As Object, e As EventArgs) Handles btn_Create.Click
        'create on line person for system 
        Save_Data()
        ' Re-enables saving on close after a delete followed by a re-create.
        File_Deleted = 0
        Dim file_name As String = Portrait_Path & person_id & ".jpg"
        ' The existing portrait is shown again, this time with flag 0.
        If File.Exists(file_name) = True Then load_Link_preview_Image(Preview_image, file_name, 0)


    End Sub

    Private Sub Projector_TextChanged(sender As Object, e As EventArgs) Handles Pickup_ID_In.TextChanged
        change = -1
    End Sub

    Private Sub Btn_test_Click(sender As Object, e As EventArgs) Handles Btn_test.Click
        ' Passes the adult id, the pickup ID box and 1 to Test_Pickup_ID.
        Test_Pickup_ID(Adult_id, Pickup_ID_In, 1)

    End Sub
End Class
