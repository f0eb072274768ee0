' Runs the window for managing pickup adults. A filter dialog chooses which people fill the Pickup
' list. Selecting a person loads their linked students, portrait, PIN and notes from the online or
' offline sign tables, chosen by field 3 of the list item (1 online, any other value offline).
' Dialogs exchange values through shared variables such as pass1, pass2, pass3, pass17, pass20,
' pass28, PassA and PassB, which are set before each ShowDialog and read after it returns. Edits
' to the notes or pickup ID enable btn_Process, which works as an unsaved-changes flag. Most
' actions click it first, so pending text is written to the person loaded earlier before anything
' is reloaded.
Imports System.IO
Public Class Manage_Pickup

    ''' <summary>
    ''' Filter code read from pass2 after Manage_Pickup_Filters. Codes 0 to 7 map to the captions in
    ''' fix_Filter_Label, and the code is passed to every reload of the Pickup list.
    ''' </summary>
    Dim Pickup_Filter As Integer
    ''' <summary>
    ''' Stays 0 until the first Shown event sets it to -1. While it is 0 the image-source radio
    ''' handlers do nothing, so setting R_Webcam.Checked during Load saves no setting.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Pickup row whose data is on screen, -1 when none. SelectedIndexChanged compares against it
    ''' to skip reloading the same row.
    ''' </summary>
    Dim Current_loaded_index As Integer = -1
    ''' <summary>
    ''' PIN of the loaded pickup person, empty when the record has none. It is handed to
    ''' Sign_PIN_Setup through PassA.
    ''' </summary>
    Dim PIN As String
    ''' <summary>
    ''' Set to 1 after a student is loaded and 2 after a pickup person is loaded. Btn_Update uses it
    ''' to decide whose portrait to change.
    ''' </summary>
    Dim portrait_mode As Integer
    Dim Current_loaded_Student_index As Integer
    ''' <summary>
    ''' Reload flags for the two lists. The Student guard skips a row only when student_change is 0,
    ''' and each new pickup selection sets student_change to -1.
    ''' </summary>
    Dim pickup_change As Integer
    Dim student_change As Integer
    ''' <summary>
    ''' Table (1 online, 2 offline) and adult id of the pickup person whose notes were last loaded.
    ''' btn_Process saves to this record rather than to the current selection, so pending notes
    ''' reach the right person after the selection has moved.
    ''' </summary>
    Dim pickup_Memory_mode As Integer
    Dim pickup_Memory_id As Integer
    ''' <summary>
    ''' Mode and id of the last student notes load.
    ''' </summary>
    Dim student_Memory_mode As Integer
    Dim student_Memory_id As Integer
    Dim Memory_Name As String

    Private Sub Manage_Pickup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors while disposing are ignored, so they do not stop the close handler. The filter
        ' dialog form is disposed together with this one.
        On Error Resume Next
        Manage_Pickup_Filters.Dispose() : Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Manage_Pickup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Passes key presses to LoadHelpKey with the form's Tag, the same Tag the help button
        ' uses.
        LoadHelpKey(e, Tag)

    End Sub
    Private Sub Manage_Pickup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadHelp(Me)
        Label_All_Pickup.Text = ""
        ' Only the presence of this settings file decides the initial image source. Checking the
        ' radio here fires its handler, but that handler returns because loaded is still 0.
        If File.Exists(local_setting_path & "Change_Image_Webcam.dat") = True Then R_Webcam.Checked = True
        ' Removes any existing temporary image file before work starts; load_Student does the same
        ' before each student preview.
        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

    End Sub
    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click

        LoadHelpButton(Tag)

    End Sub
    Private Sub Btn_Create_Link_Click(sender As Object, e As EventArgs) Handles Btn_Create_Link.Click

        ' Saves any pending notes edit before the link dialog can change the data.
        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        ' The selected pickup's adult id, person id, mode and display name go to Link_D_Student
        ' through the shared variables.
        pass1 = CommonClass.ListitemD15(Pickup, 1, -1)
        pass2 = CommonClass.ListitemD15(Pickup, 2, -1)
        pass3 = CommonClass.ListitemD15(Pickup, 3, -1)
        PassA = CommonClass.ListDesc(Pickup, -1)
        Link_D_Student.ShowDialog()

        ' A pass17 of -1 means the dialog reported changes; any other value leaves the screen as
        ' it is.
        If pass17 <> -1 Then Exit Sub

        load_pickup_data()
        ' If no row is selected after the reload, the detail controls are cleared and disabled.
        If Pickup.SelectedIndex = -1 Then Call Turn_Off_Display()

    End Sub
    ''' <summary>
    ''' Clears the student list, notes and preview, resets the PIN controls with an empty PIN, and
    ''' disables the controls that need a loaded pickup person.
    ''' </summary>
    Public Sub Turn_Off_Display()

        Student.Items.Clear()
        Comments.Text = ""
        Preview_image.Visible = False
        Sign_Common_Load_Save.Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
        Btn_Student_Properties.Enabled = False
        Btn_Break.Enabled = False
        btn_pickup_Delete.Enabled = False
        Btn_Pickup_Properties.Enabled = False
        Pickup_Panel.Enabled = False

    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        ' Pending notes are saved before the form closes.
        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        Close()

    End Sub
    Private Sub Manage_Pickup_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Runs once. The first call sets loaded to -1, so later Shown events return here.
        If loaded = -1 Then Exit Sub

        loaded = -1 : pass28 = 0
        ' pass28 is cleared first. A -1 after the dialog disposes this form without loading any
        ' list.
        CType(Manage_Pickup_Filters, Form).ShowDialog()
        If pass28 = -1 Then Dispose() : Exit Sub
        ' Otherwise pass2 carries the chosen filter code.
        Pickup_Filter = pass2

        Call fix_Filter_Label()
        Call Manage_Load_Pickup_People(Pickup, Pickup_Filter)

    End Sub
    Private Sub Pickup_DoubleClick(sender As Object, e As EventArgs) Handles Pickup.DoubleClick

        ' Double-clicking a pickup person runs the same flow as the properties button.
        Btn_Pickup_Properties.PerformClick()

    End Sub
    Private Sub Pickup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pickup.SelectedIndexChanged

        ' Ignores deselection, including the event raised when SelectedIndex is set to -1 after a
        ' delete.
        If Pickup.SelectedIndex <= -1 Then Exit Sub

        ' Skips the reload when the same row is already loaded and pickup_change is 0.
        If Current_loaded_index = Pickup.SelectedIndex And pickup_change = 0 Then Exit Sub
        Current_loaded_index = Pickup.SelectedIndex
        pickup_change = 0
        ' Makes the Student list guard reload the first student picked under this person, even at
        ' the same row index as before.
        student_change = -1
        ' Must run before load_pickup_data. btn_Process writes to pickup_Memory_id, which still
        ' points at the previous person until Load_Notes_Pickup replaces it.
        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        btn_pickup_Delete.Enabled = True
        Btn_Pickup_Properties.Enabled = True
        Btn_Student_Properties.Enabled = False
        Btn_Create_Link.Enabled = True
        load_pickup_data()
        ' Only mode 2 people can be moved, matching the check in btn_Move_To_DB_Click.
        If CommonClass.ListitemD15(Pickup, 3, -1) = 2 Then btn_Move_To_DB.Enabled = True Else btn_Move_To_DB.Enabled = False
    End Sub
    ''' <summary>
    ''' Rebuilds the detail area for the selected pickup person: student links, portrait, PIN and
    ''' notes, each from the table set chosen by mode.
    ''' </summary>
    Public Sub load_pickup_data()

        ' Resetting Current_loaded_index to -1 means the next SelectedIndexChanged is not skipped,
        ' even for the same row.
        Current_loaded_index = -1
        Btn_Student_Properties.Enabled = False

        btn_pickup_Delete.Enabled = True
        Btn_Create_Link.Enabled = True
        Btn_Pickup_Properties.Enabled = True
        Pickup_Panel.Enabled = True

        Btn_Break.Enabled = False

        ' Field 1 is the adult id and field 2 the person id of the selected item. Mode 1 loads the
        ' portrait by person id, and mode 2 loads it by adult id.
        Dim sel_Pickup As Integer = CommonClass.ListitemD15(Pickup, 1, -1)
        Dim sel_person_id As Integer = CommonClass.ListitemD15(Pickup, 2, -1)
        Student.Items.Clear()
        Comments.Text = ""
        Pin_panel.Enabled = True
        ' Marks the portrait area as showing the pickup person, for Btn_Update.
        portrait_mode = 2
        Dim Mode As Integer = CommonClass.ListitemD15(Pickup, 3, -1)
        ' Any mode other than 1 is handled with the offline tables.
        If Mode = 1 Then
            Call Manage_Pickup_load_Students_For_pickup(sel_Pickup, 1, Student)
            Load_Data_Pickup_person_Image(sel_person_id, Preview_image, btn_delete, 0)
        Else
            Call Manage_Pickup_load_Students_For_pickup(sel_Pickup, 2, Student)
            Load_Data_Offline_Pickup_person_Image(sel_Pickup, Preview_image, btn_delete)
        End If

        ' Load_Pin_Data and Load_Notes_Pickup each query the parent table again. Notes come last
        ' because that call also clears btn_Process after filling the text boxes.
        Call Load_Pin_Data(Mode)

        Call Load_Notes_Pickup(Mode, sel_person_id, sel_Pickup)
    End Sub
    ''' <summary>
    ''' Fills Comments and Pickup_ID_In from row 0 of the matching parent table, or blanks them when
    ''' no row matches. It also records which record these values came from, so btn_Process can save
    ''' back to it. Only adult_id is used in the lookup.
    ''' </summary>
    Public Sub Load_Notes_Pickup(mode As Integer, person_id As Integer, adult_id As Integer)

        Memory_Name = CommonClass.ListDesc(Pickup, -1)
        If mode = 1 Then
            pickup_Memory_mode = 1
            pickup_Memory_id = adult_id
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [adult_id]=" & adult_id & ";")
            If MaxRowSV > -1 Then
                Comments.Text = ViewSV("notes", 0)
                Pickup_ID_In.Text = ViewSV("Pickup_ID", 0)
            Else
                Comments.Text = ""
                Pickup_ID_In.Text = ""
            End If
        Else
            pickup_Memory_mode = 2
            pickup_Memory_id = adult_id
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & adult_id & ";")
            If MaxRowSV > -1 Then
                Comments.Text = ViewSV("notes", 0)
                Pickup_ID_In.Text = ViewSV("Pickup_ID", 0)
            Else
                Comments.Text = ""
                Pickup_ID_In.Text = ""
            End If
        End If
        ' Filling the text boxes fires their TextChanged handlers, which enable btn_Process.
        ' Disabling it here stops an unchanged record from counting as edited.
        btn_Process.Enabled = False

    End Sub
    ''' <summary>
    ''' Reads the PIN of the selected pickup person by adult id (field 1) from the online or offline
    ''' parent table. PIN stays empty when no row matches, and Setup_PIN_Mode sets the PIN status
    ''' controls from that value.
    ''' </summary>
    Public Sub Load_Pin_Data(mode As Integer)

        Dim adult_id As Integer
        If mode = 1 Then
            adult_id = CommonClass.ListitemD15(Pickup, 1, -1)
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [adult_id]=" & adult_id & ";")
            PIN = ""

            If MaxRowSV > -1 Then PIN = ViewSV("PIN", 0)
            Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)

        Else
            adult_id = CommonClass.ListitemD15(Pickup, 1, -1)
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & adult_id & ";")
            PIN = ""

            If MaxRowSV > -1 Then PIN = ViewSV("PIN", 0)
            Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)

        End If

    End Sub
    ''' <summary>
    ''' Manage_Delete_Pickup_Option returns its choice in pass1: -1 cancels, 1 removes only the
    ''' student links, and any other value removes the pickup record itself.
    ''' </summary>
    Private Sub btn_Student_Delete_Click(sender As Object, e As EventArgs) Handles btn_pickup_Delete.Click

        Dim Pickup_ID As Integer
        Dim Mode As Integer

        Try
            If Pickup.SelectedIndex = -1 Then MsgBox("Please select which Pickup person to remove from all classes") : Exit Sub
            ' pass1 is zeroed before the dialog so an old value is not read as a choice.
            pass1 = 0 : CType(Manage_Delete_Pickup_Option, Form).ShowDialog()
            If pass1 = -1 Then Exit Sub
            'delete
            Pickup_ID = CommonClass.ListitemD15(Pickup, 1, -1)
            Mode = CommonClass.ListitemD15(Pickup, 3, -1)

            ' Each choice is confirmed again, with wording that depends on the choice and the
            ' mode.
            If pass1 = 1 Then
                If MsgBox("Please confirm that you wish to remove all Links attached to '" & CommonClass.ListDesc(Pickup, -1) & "'", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
            Else
                If Mode = 1 Then
                    If MsgBox("Please confirm that you wish to remove ALL PICKUP DATA attached to '" & CommonClass.ListDesc(Pickup, -1) & "'" & Carriage_R_D &
                                  "This will mean this person will no longer be seen as a pickup person and all links to students will be remove." & Carriage_R_D &
                                  "All other data within Pastoral Care for this person will be retained, this function does NOT remove any other data within Pastoral Care.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
                Else
                    '    OFF LINE
                    If MsgBox("Please confirm that you wish to remove ALL PICKUP DATA attached to '" & CommonClass.ListDesc(Pickup, -1) & "'" & Carriage_R_D &
                                  "This will mean this person will no longer be seen as a pickup person and all their all their data as well as links to students will be removed.",
                                  MsgBoxStyle.Critical + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
                End If

            End If
            ' Link removal matches on Adult_id. Online people use link tables 1 and 3, and offline
            ' people use tables 2 and 4. A failing save is swallowed, so the second table is still
            ' cleared.
            If pass1 = 1 Then 'if links are deleted
                If Mode = 1 Then
                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup1] Where [Adult_id]=" & Pickup_ID & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup3] Where [Adult_id]=" & Pickup_ID & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                Else
                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup2] Where [Adult_id]=" & Pickup_ID & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    OpenSE("SELECT * FROM [Tbl_Sign_Link_Pickup4] Where [Adult_id]=" & Pickup_ID & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            Else
                ' remove pickup person
                If Mode = 1 Then
                    ' Full removal deletes the parent row in the mode's table, then calls the
                    ' matching cloud delete routine.
                    OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id]=" & Pickup_ID & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    Call Delete_Cloud_Online_Pickup(Pickup_ID) 'delete pickup person
                Else
                    OpenSE("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_id]=" & Pickup_ID & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    Call Delete_Cloud_Offline_Pickup(Pickup_ID) 'delete pickup person
                End If
            End If
            ' For offline people, the portrait file SnP_<adult id>.jpg is deleted for both
            ' choices; adult id 42 deletes Portrait_Path & "SnP_42.jpg".
            If Mode = 2 Then If File.Exists(Portrait_Path & "SnP_" & Pickup_ID & ".jpg") Then File.Delete(Portrait_Path & "SnP_" & Pickup_ID & ".jpg")

            ' The cloud record joins code 19, the adult id, the mode and the choice with ☺.
            ' Removing the links of offline adult 42 sends "19☺42☺2☺1".
            If Cloud_Active = -1 Then Call Create_Cloud_People_Record("19" & "☺" & Pickup_ID & "☺" & Mode & "☺" & pass1)

            ' Only pass1 = 2 takes the row out of the list. Other choices keep the person listed.
            If pass1 = 2 Then Pickup.Items.RemoveAt(Pickup.SelectedIndex)
            Student.Items.Clear()
            btn_Move_To_DB.Enabled = False
            btn_pickup_Delete.Enabled = False
            Btn_Create_Link.Enabled = False
            Btn_Pickup_Properties.Enabled = False
            Pickup_Panel.Enabled = False
            Preview_image.Visible = False
            Student.Items.Clear()
            Comments.Text = ""
            btn_Process.Enabled = False
            ' Clearing the selection raises SelectedIndexChanged, which returns at once for -1.
            Pickup.SelectedIndex = -1
            Current_loaded_index = -1
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", vbInformation, Pc)
        Catch ex As Exception
            Call err("Manage Pickup Delete", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same filter flow as Shown. A pass28 of -1 keeps the current list instead of
    ''' disposing the form.
    ''' </summary>
    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click

        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        pass28 = 0 : CType(Manage_Pickup_Filters, Form).ShowDialog()
        If pass28 = -1 Then Exit Sub
        Pickup_Filter = pass2

        Call fix_Filter_Label()
        ' Load_pickup_people also resets every detail control.
        Call Load_pickup_people()

    End Sub
    ''' <summary>
    ''' Sets the caption for filter codes 0 to 7; any other code leaves the label text unchanged.
    ''' </summary>
    Public Sub fix_Filter_Label()

        Select Case Pickup_Filter
            Case 0
                Label_All_Pickup.Text = "All Pickup People"

            Case 1
                Label_All_Pickup.Text = "Missing Portrait Image"

            Case 2
                Label_All_Pickup.Text = "Missing a P.I.N."

            Case 3
                Label_All_Pickup.Text = "Missing Mobile Number"

            Case 4
                Label_All_Pickup.Text = "Missing Email Number"

            Case 5
                Label_All_Pickup.Text = "Has No Pickup Students"

            Case 6
                Label_All_Pickup.Text = "Has No Notes"

            Case 7
                Label_All_Pickup.Text = "Has Notes"

        End Select
    End Sub
    ''' <summary>
    ''' Reloads the Pickup list with the current filter. Nothing is loaded afterwards, so the
    ''' selection-dependent buttons are disabled and Current_loaded_index is reset.
    ''' </summary>
    Public Sub Load_pickup_people()

        Manage_Load_Pickup_People(Pickup, Pickup_Filter)

        btn_Move_To_DB.Enabled = False
        Preview_image.Visible = False
        Pickup_Panel.Enabled = False
        Btn_Break.Enabled = False
        Btn_Pickup_Properties.Enabled = False
        btn_pickup_Delete.Enabled = False
        Btn_Create_Link.Enabled = False
        Current_loaded_index = -1
        Btn_Student_Properties.Enabled = False
        Comments.Text = ""
        Student.Items.Clear()
        ' Disabled last so that clearing Comments above does not leave the save button enabled.
        btn_Process.Enabled = False
    End Sub
    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged

        If loaded = 0 Then Exit Sub
        ' Stores the chosen image source, but only after the first Shown event; see loaded.
        Save_Image_Editor_Active()

    End Sub
    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged

        If loaded = 0 Then Exit Sub
        Save_Image_WebCam_Active()

    End Sub
    ''' <summary>
    ''' Changes the portrait of whichever person was loaded last: a student when portrait_mode is 1,
    ''' otherwise the pickup person. A -1 from Test_If_Cloud_Class_Portraits_Are_Aloud stops the
    ''' change.
    ''' </summary>
    Private Sub Btn_Update_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click

        Try
            If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub
            ' sel_person_id stays 0 and is passed unchanged to each update and save call.
            Dim portrait_selection As Integer = 0
            Dim sel_person_id As Integer = 0
            Dim sel_student_id As Integer
            Dim sel_list_person_id As Integer
            Dim Mode As Integer
            Dim class_id As Integer
            Dim sel_Pickup As Integer

            ' Returns without change when the relevant list has nothing selected.
            If portrait_mode = 1 Then
                If Student.SelectedIndex > -1 Then
                    portrait_selection = 1
                    sel_student_id = CommonClass.ListitemD15(Student, 1, -1)
                    sel_list_person_id = CommonClass.ListitemD15(Student, 2, -1)
                    Mode = CommonClass.ListitemD15(Student, 3, -1)
                Else
                    Exit Sub
                End If
            Else
                If Pickup.SelectedIndex > -1 Then
                    portrait_selection = 2
                    sel_Pickup = CommonClass.ListitemD15(Pickup, 1, -1)
                    sel_list_person_id = CommonClass.ListitemD15(Pickup, 2, -1)
                    Mode = CommonClass.ListitemD15(Pickup, 3, -1)
                Else
                    Exit Sub
                End If
            End If

            ' Online items are keyed by field 2, offline students by field 1 and offline pickup
            ' people by field 1. Each branch passes Radio_Editor and the preview box to an update
            ' routine, then saves the preview. A mode other than 1 or 2 changes nothing.
            If portrait_selection = 1 Then
                'student
                If Mode = 1 Then
                    'online student load image
                    Call sign_update_change_Online_Image_Student(sel_list_person_id, sel_person_id, Radio_Editor, Preview_image, btn_delete)
                    Call Save_Data_Online_Student_person_image(sel_list_person_id, sel_person_id, Preview_image)

                End If
                If Mode = 2 Then
                    'offline student load image
                    Call sign_update_change_Offline_Image_Student(sel_student_id, sel_person_id, Radio_Editor, Preview_image, btn_delete)
                    Call Save_Data_Offline_Student_person_image(sel_student_id, sel_person_id, Preview_image)
                End If
            End If

            If portrait_selection = 2 Then
                If Mode = 1 Then
                    'online pickup load image
                    Call sign_update_change_Online_Image_Pickup(sel_list_person_id, sel_person_id, Radio_Editor, Preview_image, btn_delete)
                    Call Save_Data_Pickup_person_image(sel_list_person_id, sel_person_id, Preview_image)
                End If
                If Mode = 2 Then
                    'offline pickup load image
                    Call sign_update_change_Offline_Image_Pickup(sel_Pickup, sel_person_id, Radio_Editor, Preview_image, btn_delete)
                    Call Save_Data_Offline_Pickup_person_image(sel_Pickup, sel_person_id, Preview_image)
                End If
            End If
        Catch ex As Exception
            Call err("Sign In/Out Link 1 Image Change", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the online or offline student properties dialog for the selected student, chosen by
    ''' field 3. The student's id comes from field 2 and its name is built from a table lookup.
    ''' </summary>
    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click

        Dim student_Id As Integer
        Dim sel_student_id As Integer
        Dim Surname As String

        Try
            If Student.SelectedIndex = -1 Then MsgBox("Please highlight a student first before accessing the properties area", vbInformation, Pc) : Exit Sub
            Dim mode As Integer = CommonClass.ListitemD15(Student, 3, -1)
            If mode = 1 Then
                student_Id = CommonClass.ListitemD15(Student, 2, -1)
            Else
                sel_student_id = CommonClass.ListitemD15(Student, 2, -1)
            End If
            ' CRM_Pickup_Delete_Change is cleared here. pass20 and the student change flags decide
            ' whether the pickup data is reloaded.
            CRM_Pickup_Delete_Change = 0
            If mode = 1 Then
                If Student.SelectedIndex > -1 Then
                    pass1 = student_Id
                    ' If the person has no registry row, a message is shown and no dialog opens.
                    OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & pass1 & ";")
                    If MaxRowSV > -1 Then
                        PassA = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
                    Else
                        MsgBox("This record no longer exists", vbInformation, Pc)
                        Exit Sub
                    End If

                    pass20 = 0
                    ' CRN_Activate_Change(0) and CRN_Deactivate_Change(0) bracket each dialog and
                    ' are kept paired.
                    CRN_Activate_Change(0)
                    CType(Property_Student_OnLine, Form).ShowDialog()

                    CRN_Deactivate_Change(0)
                    If pass20 = -1 Or CRM_Student_Properties_Change = -1 Or CRM_Student_Delete_Change = -1 Then 'refresh student list data
                        Call load_pickup_data()
                    End If
                Else
                    MsgBox("Please highlight a student first before accessing the properties area", vbInformation, Pc)
                End If
            Else
                pass1 = sel_student_id
                OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & pass1 & ";")
                Dim Given As String
                If MaxRowSV > -1 Then
                    Given = ViewSV("Given", 0)
                    Surname = ViewSV("Surname", 0)
                Else
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Exit Sub
                End If
                PassA = Given & " " & Surname
                ' pass2 and pass3 are zeroed for the offline dialog.
                pass2 = 0
                pass3 = 0
                pass20 = 0
                CRN_Activate_Change(0)
                CType(Property_Student_OffLine, Form).ShowDialog()

                CRN_Deactivate_Change(0)
                If pass20 = -1 Or CRM_Student_Properties_Change = -1 Or CRM_Student_Delete_Change = -1 Then 'refresh student list data
                    Call load_pickup_data()
                End If

            End If
            ' A Reset_Pickup_Change of -1 also reloads, even if the check above has already
            ' reloaded.
            If Reset_Pickup_Change = -1 Then Call load_pickup_data()
        Catch ex As Exception
            Call err("Manage Pickup - Student Properties", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Saves pending notes, then opens the online or offline pickup properties dialog. If anything
    ''' changed, the Pickup list is rebuilt and the position is restored.
    ''' </summary>
    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click

        Dim pickup_ID As Integer
        Dim student_Id As Integer
        Dim Name As String
        Dim Surname As String
        Dim pass5 As Integer
        Dim x As Integer
        Dim Surname_Id As Integer

        Try
            If btn_Process.Enabled = True Then btn_Process.PerformClick()

            If Pickup.SelectedIndex = -1 Then MsgBox("Please Select a Pickup person first before entering the pickup area", vbInformation, Pc) : Exit Sub
            pickup_ID = CommonClass.ListitemD15(Pickup, 1, -1)
            ' For mode 1 the query below overwrites this value.
            student_Id = CommonClass.ListitemD15(Student, 2, -1)
            Dim Setting As Integer = CommonClass.ListitemD15(Pickup, 3, -1)
            Name = ""
            Surname = ""

            If Setting = 1 Then
                ' x is still 0 here, so the values come from the first row of the query.
                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & pickup_ID & ";")
                If MaxRowSV > -1 Then
                    student_Id = ViewSV("Person_id", x)
                    Surname_Id = ViewSV("Surname_Id", x)
                    Name = ViewSV("Name", x)
                    Surname = ViewSV("Surname", x)
                Else
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Exit Sub
                End If

                ' The online dialog gets the person id, surname id and adult id in pass1 to pass3,
                ' plus the full name in PassA.
                pass1 = student_Id
                pass2 = Surname_Id
                pass3 = pickup_ID
                PassA = Name & " " & Surname
                pass20 = 0
                CRN_Activate_Change(0)
                CType(Property_Pickup_Online, Form).ShowDialog()

                CRN_Deactivate_Change(0)
                If pass20 = -1 Or CRM_Pickup_Properties_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
                    ' Find_Pickup_File_Position and Return_Pickup_Position run on either side of
                    ' the reload. Current_loaded_index is cleared so the reselection loads the
                    ' details again, and Turn_Off_Display runs if nothing ends up selected.
                    Call Find_Pickup_File_Position(Pickup)
                    Call Manage_Load_Pickup_People(Pickup, Pickup_Filter)
                    Current_loaded_index = -1
                    Call Return_Pickup_Position(Pickup)
                    If Pickup.SelectedIndex = -1 Then Turn_Off_Display()
                End If
            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & pickup_ID & ";")
                If MaxRowSV > -1 Then
                    Name = ViewSV("Given", x)
                    Surname = ViewSV("Surname", x)
                Else
                    MsgBox("This record no longer exists", vbInformation, Pc)
                    Exit Sub
                End If
                PassA = Name & " " & Surname
                pass1 = pickup_ID
                pass2 = 0
                pass3 = 0

                pass15 = 0
                pass20 = 0
                CRN_Activate_Change(0)
                CType(Property_Pickup_Offline, Form).ShowDialog()

                CRN_Deactivate_Change(0)
                If pass20 = -1 Or pass20 = -1 Or CRM_Pickup_Properties_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
                    Call Find_Pickup_File_Position(Pickup)
                    Call Manage_Load_Pickup_People(Pickup, Pickup_Filter)
                    Current_loaded_index = -1
                    Call Return_Pickup_Position(Pickup)
                    If Pickup.SelectedIndex = -1 Then Turn_Off_Display()
                End If

            End If

            ' pass3 still holds the adult id (online) or 0 (offline) unless the dialog set it to
            ' -1. Only -1 with pass20 = 0 reloads the details and reselects the row whose field 1
            ' equals pickup_ID; adult id 42 found at row 3 sets SelectedIndex to 3.
            If pass3 = -1 And pass20 = 0 Then Call load_pickup_data() : pass5 = -1
            If pass5 = -1 Then
                For x = 0 To Pickup.Items.Count - 1
                    If CommonClass.ListitemD15(Pickup, 1, x) = pickup_ID Then Pickup.SelectedIndex = x : Exit For
                Next x
            End If
        Catch ex As Exception
            Call err("Manage Pickup up properties", ex, "", 0)
        End Try

    End Sub
    Private Sub Student_DoubleClick(sender As Object, e As EventArgs) Handles Student.DoubleClick

        ' Double-clicking a student runs the student properties flow.
        Btn_Student_Properties.PerformClick()

    End Sub
    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged

        Try
            If Student.SelectedIndex > -1 Then
                ' Reloads the same row only when student_change is not 0.
                If Current_loaded_Student_index = Student.SelectedIndex And student_change = 0 Then Exit Sub
                Current_loaded_Student_index = Student.SelectedIndex
                Btn_Break.Enabled = True
                Btn_Student_Properties.Enabled = True
                Call load_Student()
            End If

        Catch ex As Exception
            Call err("Manage Pickup Student Select", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the selected student's name, portrait and notes. Online portraits are named by person
    ''' id (field 2) and offline ones by SnS_ plus student id (field 1); field 1 = 15 gives
    ''' Portrait_Path &amp; "SnS_15.jpg".
    ''' </summary>
    Public Sub load_Student()

        Dim sel_Class_person_id As Integer
        Dim sel_Class_id As Integer
        Label3.Text = CommonClass.ListDesc(Student, -1)
        Label11.Text = "Notes For - " & CommonClass.ListDesc(Student, -1)
        ' From here on, Btn_Update works on the student, not the pickup person.
        portrait_mode = 1
        Dim class_id As Integer = CommonClass.ListitemD15(Student, 3, -1)
        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
        If class_id = 1 Then
            sel_Class_person_id = CommonClass.ListitemD15(Student, 2, -1)
            Dim img_path As String = Portrait_Path & sel_Class_person_id & ".jpg"
            ' The preview is hidden when the portrait file does not exist.
            If File.Exists(img_path) Then Call load_Link_preview_Image(Preview_image, img_path, 0) : Preview_image.Visible = True Else Preview_image.Visible = False
        Else
            sel_Class_id = CommonClass.ListitemD15(Student, 1, -1)
            Dim img_path As String = Portrait_Path & "SnS_" & sel_Class_id & ".jpg"
            If File.Exists(img_path) Then Call load_Link_preview_Image(Preview_image, img_path, 0) : Preview_image.Visible = True Else Preview_image.Visible = False

        End If
        ' Only the id that matches the mode is set; the other stays 0.
        Call Load_Notes_Student(class_id, sel_Class_person_id, sel_Class_id)
    End Sub
    ''' <summary>
    ''' Online students are looked up by person_id. Offline students are looked up by student_id,
    ''' using the adult_id parameter that load_Student fills from field 1.
    ''' </summary>
    Public Sub Load_Notes_Student(mode As Integer, person_id As Integer, adult_id As Integer)
        Memory_Name = CommonClass.ListDesc(Student, -1)
        If mode = 1 Then
            student_Memory_mode = 1
            student_Memory_id = person_id
            OpenSV("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & person_id & ";")
            If MaxRowSV > -1 Then
                Comments.Text = ViewSV("notes", 0)
            Else
                Comments.Text = ""
            End If
        Else
            student_Memory_mode = 2
            OpenSV("SELECT * FROM [tbl_Sign_Student_Offline] Where [student_id]=" & adult_id & ";")
            If MaxRowSV > -1 Then
                Comments.Text = ViewSV("notes", 0)
            Else
                Comments.Text = ""
            End If

        End If
        ' Same reason as in Load_Notes_Pickup: loading the text enabled the save button.
        btn_Process.Enabled = False

    End Sub
    Private Sub Pickup_Panel_Paint(sender As Object, e As PaintEventArgs) Handles Pickup_Panel.Paint

    End Sub
    ''' <summary>
    ''' Opens Sign_PIN_Setup with the current PIN in PassA. A pass1 of -1 on return means a new PIN
    ''' came back in PassA. The new PIN is shown, written to the parent row and, in cloud mode, sent
    ''' as a record coded 7 for online or 8 for offline.
    ''' </summary>
    Private Sub btn_Pin_Click(sender As Object, e As EventArgs) Handles btn_Pin.Click
        Dim Mode As Integer
        Dim Person_id As Integer
        Dim Adult_id As Integer

        Try
            If Pickup.SelectedIndex > -1 Then
                Mode = CommonClass.ListitemD15(Pickup, 3, -1)
                Person_id = CommonClass.ListitemD15(Pickup, 2, -1)
                Adult_id = CommonClass.ListitemD15(Pickup, 1, -1)
            Else
                Exit Sub
            End If
            If Mode = 1 Then
                PassA = PIN
                CType(Sign_PIN_Setup, Form).ShowDialog()
                If pass1 = -1 Then
                    Btn_Update.Enabled = True
                    PIN = PassA
                    Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                    ' The online row is matched on person_id (field 2), and the offline row on
                    ' adult_id (field 1).
                    OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & Person_id & ";")
                    If MaxRowSE <> -1 Then
                        EditSE("PIN", 0, PIN)
                        Try
                            SaveSE()
                        Catch ex As Exception
                        End Try

                    End If
                    ' The online cloud record is sent whether or not a row matched. The offline
                    ' one is sent only when the row exists.
                    If Cloud_Active = -1 Then Call Create_Cloud_People_Record("7" & "☺" & Adult_id & "☺" & PIN)
                End If
            End If

            If Mode = 2 Then
                PassA = PIN
                Sign_PIN_Setup.ShowDialog()
                If pass1 = -1 Then
                    Btn_Update.Enabled = True
                    PIN = PassA
                    Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                    OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & Adult_id & ";")
                    If MaxRowSE <> -1 Then
                        EditSE("PIN", 0, PIN)
                        Try
                            SaveSE()
                        Catch ex As Exception
                        End Try
                        If Cloud_Active = -1 Then Call Create_Cloud_People_Record("8" & "☺" & Adult_id & "☺" & PIN)
                    End If
                End If
            End If
        Catch ex As Exception
            Call err("manage pickup Pin Setup", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Any change, including text set by code, marks the notes as unsaved; the load routines
    ''' disable the button again afterwards.
    ''' </summary>
    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        'save data
        btn_Process.Enabled = True
    End Sub
    ''' <summary>
    ''' Writes Comments and Pickup_ID_In to the parent row remembered in pickup_Memory_mode and
    ''' pickup_Memory_id, which may not be the row now selected. Class_Notes_Test prepares the notes
    ''' text first.
    ''' </summary>
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Dim notes As String
        Dim adult_id As Integer
        Try
            ' Nothing is saved while no pickup person is selected, and the button stays enabled.
            If Pickup.SelectedIndex = -1 Then Exit Sub
            notes = Class_Notes_Test(Comments.Text)

            If pickup_Memory_mode = 1 Then
                adult_id = pickup_Memory_id
                OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [adult_id]=" & adult_id & ";")
                If MaxRowSE > -1 Then
                    EditSE("Notes", 0, notes)
                    EditSE("Pickup_ID", 0, Pickup_ID_In.Text)
                    ' The time stamp is taken once and used in the cloud record written after the
                    ' save.
                    Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    ' The cloud record holds code 9, the adult id, the prepared notes, the trimmed
                    ' pickup ID and the stamp, joined with ☺. The local save stores Pickup_ID_In
                    ' untrimmed.
                    If Cloud_Active = -1 Then Call Create_Cloud_People_Record("9" & "☺" & adult_id & "☺" & Prepare_Comments_For_Cloud(notes) & "☺" & Trim(Pickup_ID_In.Text) & "☺" & Cloud_Stamp)
                End If

            Else
                adult_id = pickup_Memory_id
                OpenSE("SELECT * FROM [Tbl_Sign_parent_Offline] Where [adult_id]=" & adult_id & ";")
                If MaxRowSE > -1 Then
                    EditSE("Notes", 0, notes)
                    EditSE("Pickup_ID", 0, Pickup_ID_In.Text)
                    Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    If Cloud_Active = -1 Then Call Create_Cloud_People_Record("10" & "☺" & adult_id & "☺" & Prepare_Comments_For_Cloud(notes) & "☺" & Trim(Pickup_ID_In.Text) & "☺" & Cloud_Stamp)
                End If
            End If
            ' Reached only when nothing above threw. After an error the button stays enabled, so
            ' the next PerformClick tries the save again.
            btn_Process.Enabled = False
        Catch ex As Exception
            Call err("Manage create class", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens Sign_Display_Image with the portrait path in PassB. Online pickup portraits are named
    ''' by person id (field 2) and need an image already shown; offline ones use SnP_ plus adult id
    ''' (field 1).
    ''' </summary>
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click

        Dim person_id As Integer
        Dim Adult_id As Integer
        Dim Mode As Integer

        Try
            If Pickup.SelectedIndex > -1 Then
                Mode = CommonClass.ListitemD15(Pickup, 3, -1)
                person_id = CommonClass.ListitemD15(Pickup, 2, -1)
                Adult_id = CommonClass.ListitemD15(Pickup, 1, -1)
            Else
                Exit Sub
            End If
            If Mode = 1 AndAlso Not Preview_image.Image Is Nothing Then
                If File.Exists(Portrait_Path & person_id & ".jpg") Then
                    PassB = Portrait_Path & person_id & ".jpg"
                    CType(Sign_Display_Image, Form).ShowDialog()
                End If
            End If
            If Mode = 2 Then
                If File.Exists(Portrait_Path & "SnP_" & Adult_id & ".jpg") Then
                    PassB = Portrait_Path & "SnP_" & Adult_id & ".jpg"
                    CType(Sign_Display_Image, Form).ShowDialog()
                End If
            End If
        Catch ex As Exception
            Call err("Manage Pickup Image Preview", ex, "", 0)
        End Try

    End Sub
    Private Sub Btn_Break_Click(sender As Object, e As EventArgs) Handles Btn_Break.Click

        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        ' Cleared before Manage_Break_Links, so only a change reported by that call triggers the
        ' reload.
        Reset_Pickup_Change = 0
        Manage_Break_Links(Student, Pickup, Btn_Break, Btn_Student_Properties, 2)

        If Reset_Pickup_Change = -1 Then Call load_pickup_data()

    End Sub
    Private Sub Btn_Build_Click(sender As Object, e As EventArgs) Handles Btn_Build.Click
        'students to connect
        Dim x As Integer

        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        Link_B_Student_Class_Pickup.ShowDialog()

        If pass17 <> -1 Then Exit Sub

        '    refresh pickup list and reselect
        CursorBusy()
        ' The selected adult id is captured before the reload clears the selection. Selecting the
        ' matching row again loads its details through SelectedIndexChanged.
        Dim Selected_id As Integer = CommonClass.ListitemD15(Pickup, 1, -1)
        Call Load_pickup_people()
        Call Turn_Off_Display()
        ' Reselection is attempted only for ids above -1.
        If Selected_id > -1 Then
            For x = 0 To Pickup.Items.Count - 1
                If CommonClass.ListitemD15(Pickup, 1, x) = Selected_id Then Pickup.SelectedIndex = x : Exit For
            Next x
        End If
        CursorFree()

    End Sub

    Private Sub btn_Move_To_DB_Click(sender As Object, e As EventArgs) Handles btn_Move_To_DB.Click

        ' Blocked in cloud mode and for mode 1 people.
        If Cloud_Active = -1 Then MsgBox("This feature is not available in Cloud mode." & Carriage_R_D & "To protect the integrity of the church data this feature is not available because it makes many changes to many areas within Pastoral Care." & Carriage_R_D & "To perform this function run the church edition of Pastoral Care at the church office which has direct access to the master church database.", MsgBoxStyle.Information, Pc) : Exit Sub
        If CommonClass.ListitemD15(Pickup, 3, -1) = 1 Then MsgBox("Please select a Visiting Pickup Person for transferring first", vbInformation, Pc) : Exit Sub
        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        ' The dialog gets the description in PassB, shortened through Left1 by four characters,
        ' and the adult id in pass2.
        PassB = CommonClass.ListDesc(Pickup, -1)
        PassB = Left1(PassB, Len(PassB) - 4)
        pass2 = CommonClass.ListitemD15(Pickup, 1, -1)
        pass1 = 0

        Move_Pickup_To_Church_DB.ShowDialog()

        ' A pass1 of 0 means nothing was moved. A -1 reloads the list and clears the details.
        If pass1 = 0 Then Exit Sub
        If pass1 = -1 Then Call Manage_Load_Pickup_People(Pickup, Pickup_Filter) : Call Turn_Off_Display()

    End Sub
    ''' <summary>
    ''' Handles Pickup_ID_In; its edits mark the record unsaved just like Comments.
    ''' </summary>
    Private Sub Projector_TextChanged(sender As Object, e As EventArgs) Handles Pickup_ID_In.TextChanged
        'save data
        btn_Process.Enabled = True
    End Sub
    Private Sub Btn_test_Click(sender As Object, e As EventArgs) Handles Btn_test.Click

        If Pickup.SelectedIndex = -1 Then MsgBox("Please choose a pickup person first") : Exit Sub
        ' Field 1 of the selected item, the same id used as adult id elsewhere, goes to
        ' Test_Pickup_ID with the mode and the Pickup_ID_In box.
        Dim person_id As Integer = CommonClass.ListitemD15(Pickup, 1, -1)
        Dim Mode As Integer = CommonClass.ListitemD15(Pickup, 3, -1)
        Call Test_Pickup_ID(person_id, Pickup_ID_In, Mode)

    End Sub

    Private Sub btn_Pickup_Add_Click(sender As Object, e As EventArgs) Handles btn_Pickup_Add.Click

        If btn_Process.Enabled = True Then btn_Process.PerformClick()

        Link_C_Pickup_Student.ShowDialog()

        ' A pass17 of -1 reloads the list, which leaves nothing loaded, so the details are turned
        ' off when no row is selected.
        If pass17 <> -1 Then Exit Sub
        Call Load_pickup_people()
        If Pickup.SelectedIndex = -1 Then Call Turn_Off_Display()

    End Sub
End Class
