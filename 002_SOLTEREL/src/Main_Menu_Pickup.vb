' Shows the pickup people linked to one student, whose ids, mode and display name are copied from
' the shared pass1, pass2, pass3 and PassA values when the form loads. Selecting a pickup person
' fills the Student list, portrait, PIN and notes from the online table (mode 1) or the offline
' table (other modes). Selecting a student then moves the preview and notes to that student. Edits
' to Comments or Pickup_ID_In turn on btn_Process, which writes them back to the pickup row
' recorded in pickup_Memory_mode and pickup_Memory_id. Most buttons and selection changes click
' btn_Process first, so pending notes are saved before the loaded row changes.
' Current_loaded_index, Current_loaded_Student_index and the change flags stop a reselection of
' the same entry from reloading.
Imports System.IO
Public Class Main_Menu_Pickup
    Private Sub Manage_Pickup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Errors from the Dispose calls below are passed over, so closing the form still goes
        ' ahead.
        On Error Resume Next
        Manage_Pickup_Filters.Dispose()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Is never assigned in this class, so Load_pickup_people always passes its default of 0.
    ''' </summary>
    Dim Pickup_Filter As Integer
    ''' <summary>
    ''' Stays 0 until the first Shown event sets it to -1. While it is 0 the radio-button handlers
    ''' return early, so setting R_Webcam during Load does not save a preference.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' -1 means no pickup row is loaded. Resetting it to -1 makes the next SelectedIndexChanged
    ''' reload the details even when the same index is selected again.
    ''' </summary>
    Dim Current_loaded_index As Integer = -1
    Dim PIN As String
    ''' <summary>
    ''' Set to 2 when a pickup person is shown and to 1 when a student is shown; Btn_Update_Click
    ''' uses it to decide which list's selection the image belongs to.
    ''' </summary>
    Dim portrait_mode As Integer
    Dim Current_loaded_Student_index As Integer
    ''' <summary>
    ''' Is checked together with Current_loaded_index, and set back to 0 each time a new pickup row
    ''' loads.
    ''' </summary>
    Dim pickup_change As Integer
    ''' <summary>
    ''' Set to -1 whenever a pickup person is loaded. The next student selection then always loads,
    ''' even if its index matches the previously loaded student.
    ''' </summary>
    Dim student_change As Integer
    ''' <summary>
    ''' The mode and id the current notes were read from. btn_Process saves to this row rather than
    ''' to the current selection, so edits go back to the record they came from.
    ''' </summary>
    Dim pickup_Memory_mode As Integer
    Dim pickup_Memory_id As Integer
    Dim student_Memory_mode As Integer
    Dim student_Memory_id As Integer
    Dim Memory_Name As String
    Dim In_Student_id As Integer
    Dim In_Person_id As Integer
    Dim In_Student_Mode As Integer
    ''' <summary>
    ''' Scaling is set up before InitializeComponent and applied again after it, so the designer
    ''' layout is created under the auto mode and then rescaled.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Manage_Pickup_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Manage_Pickup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Help_Setup.LoadHelp(Me)
        ' The shared pass values are copied into fields here because the properties dialogs
        ' launched later overwrite pass1, pass2 and pass3.
        In_Student_id = pass1
        In_Person_id = pass2
        In_Student_Mode = pass3
        pickup_label.Text = "Pickup People for " & PassA
        ' The webcam option is chosen when this settings file exists. Because loaded is still 0,
        ' the CheckedChanged handler does not write the setting back.
        If System.IO.File.Exists(local_setting_path & "Change_Image_Webcam.dat") = True Then
            R_Webcam.Checked = True
        End If
        ' A temporary image left over from an earlier edit is removed, so it cannot be mistaken
        ' for a new capture.
        If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then
            File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
        End If
    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Create_Link_Click(sender As Object, e As EventArgs) Handles Btn_Create_Link.Click
        ' Any unsaved notes are written before the link dialog opens and the list may be rebuilt.
        If btn_Process.Enabled = True Then btn_Process.PerformClick()
        Link_B_Student_Class_Pickup.ShowDialog()
        ' The dialog sets pass17 to -1 when links changed, and only then is the list reloaded.
        If pass17 = -1 Then
            CursorBusy()
            ' Remembers field 1 of the current selection before the reload. Afterwards each item's
            ' field 1 is compared with it to select the same person again. If the remembered value
            ' is 42 and that person now sits at index 3, SelectedIndex becomes 3. Because
            ' Current_loaded_index was reset to -1, the details reload.
            Dim State_return As Integer = ListitemD15(Pickup, 1, -1)
            Sign_load_Pickup_People(In_Student_id, In_Student_Mode, Pickup, Label1, 0, 0)
            Current_loaded_index = -1
            If State_return > -1 Then
                For i = 0 To Pickup.Items.Count - 1
                    If ListitemD15(Pickup, 1, i) = State_return Then
                        Pickup.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
            CursorFree()
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If btn_Process.Enabled = True Then btn_Process.PerformClick()
        Me.Close()
    End Sub

    Private Sub Manage_Pickup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Makes the list load run only once, and marks the form as loaded for the radio handlers.
        If loaded = -1 Then Exit Sub
        loaded = -1
        Sign_load_Pickup_People(In_Student_id, In_Student_Mode, Pickup, Label1, 0, 0)

        If Pickup.Items.Count = 0 Then
            MsgBox(PassA & " has nobody currently to pick them up", vbInformation, Pc)
        End If
    End Sub
    Private Sub Pickup_DoubleClick(sender As Object, e As EventArgs) Handles Pickup.DoubleClick
        Btn_Pickup_Properties.PerformClick()
    End Sub

    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup.SelectedIndexChanged
        If Pickup.SelectedIndex > -1 Then
            ' Selecting the already loaded row again does nothing, unless pickup_change asks for a
            ' reload.
            If Current_loaded_index = Pickup.SelectedIndex And pickup_change = 0 Then Exit Sub
            Current_loaded_index = Pickup.SelectedIndex
            pickup_change = 0
            student_change = -1
            ' Must run before load_pickup_data, because btn_Process saves to pickup_Memory_id,
            ' which still holds the previously loaded person at this point.
            If btn_Process.Enabled = True Then btn_Process.PerformClick()
            btn_pickup_Delete.Enabled = True
            Btn_Pickup_Properties.Enabled = True
            Btn_Student_Properties.Enabled = False
            load_pickup_data()
        End If
    End Sub
    Sub load_pickup_data()
        Btn_Student_Properties.Enabled = False
        btn_pickup_Delete.Enabled = True
        Btn_Pickup_Properties.Enabled = True
        Pickup_Panel.Enabled = True
        Btn_Break_Link.Enabled = False
        ' Field 1 of a pickup item holds the adult/pickup id, field 2 the person id and field 3
        ' the mode. Mode 1 uses the online tables and portraits keyed by person id; other modes
        ' use offline tables and SnP_ portraits keyed by pickup id.
        Dim pickup_id As Integer = ListitemD15(Pickup, 1, -1)
        Dim person_id As Integer = ListitemD15(Pickup, 2, -1)
        Student.Items.Clear()
        ' Clearing Comments fires TextChanged and enables btn_Process; Load_Notes_Pickup turns it
        ' off again at the end.
        Comments.Text = ""
        Pin_panel.Enabled = True
        Label3.Text = ListDesc(Pickup, -1)
        Label11.Text = "Notes For - " & ListDesc(Pickup, -1)
        portrait_mode = 2
        Dim mode As Integer = ListitemD15(Pickup, 3, -1)
        If mode = 1 Then
            Manage_Pickup_load_Students_For_pickup(pickup_id, 1, Student)
            Load_Data_Pickup_person_Image(person_id, Preview_image, btn_delete, 0)
        Else
            Manage_Pickup_load_Students_For_pickup(pickup_id, 2, Student)
            Load_Data_Offline_Pickup_person_Image(pickup_id, Preview_image, btn_delete)
        End If
        ' The PIN and then the notes are loaded last, so the btn_Process state reflects only user
        ' edits made after loading.
        Load_Pin_Data(mode)
        Load_Notes_Pickup(mode, person_id, pickup_id)
    End Sub
    ''' <summary>
    ''' Reads the first matching row's notes and Pickup_ID by adult_id, and records the mode and id
    ''' so btn_Process can write back to the same row. When no row matches, only Comments is
    ''' cleared; Pickup_ID_In keeps its previous text.
    ''' </summary>
    Sub Load_Notes_Pickup(mode As Integer, person_id As Integer, adult_id As Integer)
        Memory_Name = ListDesc(Pickup, -1)
        If mode = 1 Then
            pickup_Memory_mode = 1
            pickup_Memory_id = adult_id
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [adult_id]=" & adult_id & ";")
            If MaxRowSV > -1 Then
                Comments.Text = ViewSV("notes", 0)
                Pickup_ID_In.Text = ViewSV("Pickup_ID", 0)
            Else
                Comments.Text = ""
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
            End If
        End If
        ' Setting Comments.Text above fired TextChanged and enabled this button, so it is disabled
        ' here to show no unsaved edits.
        btn_Process.Enabled = False
    End Sub
    ''' <summary>
    ''' Online PINs are looked up by person_id, offline ones by Adult_id, which are the same keys
    ''' btn_Pin_Click writes to.
    ''' </summary>
    Sub Load_Pin_Data(mode As Integer)
        Dim person_id As Integer
        Dim Pickup_id As Integer
        If mode = 1 Then
            person_id = ListitemD15(Pickup, 2, -1)
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & person_id & ";")
            ' Cleared before reading, so a pickup person with no row does not show the previous
            ' person's PIN.
            PIN = ""
            If MaxRowSV > -1 Then
                PIN = ViewSV("PIN", 0)
            End If
            Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
        Else
            Pickup_id = ListitemD15(Pickup, 1, -1)
            OpenSV("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & Pickup_id & ";")
            PIN = ""
            If MaxRowSV > -1 Then
                PIN = ViewSV("PIN", 0)
            End If
            Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
        End If
    End Sub
    ''' <summary>
    ''' Removes all sign rows for the selected pickup id from the table its mode selects, then drops
    ''' the item from the list and blanks the detail area. The confirmation differs by mode. Only
    ''' the offline mode also deletes the SnP_ portrait file.
    ''' </summary>
    Private Sub btn_Student_Delete_Click(sender As Object, e As EventArgs) Handles btn_pickup_Delete.Click
        Try
            Dim pickup_id_2 As Integer
            Dim person_id_2 As Integer
            Dim mode As Integer
            If Pickup.SelectedIndex > -1 Then

                pickup_id_2 = ListitemD15(Pickup, 1, -1)
                mode = ListitemD15(Pickup, 3, -1)
                If mode = 1 Then
                    ' Answering No leaves everything unchanged; the list and tables are touched
                    ' only after Yes.
                    If MsgBox("Please confirm that you wish to remove ALL PICKUP DATA attached to '" & ListDesc(Pickup, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a pickup person and all their Class Sign In/Out will be removed." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function does NOT remove any other data within Pastoral Care.", vbYesNo + vbCritical, Pc) = vbNo Then Exit Sub
                Else
                    If MsgBox("Please confirm that you wish to remove ALL PICKUP DATA attached to '" & ListDesc(Pickup, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a pickup person and all their all their Class Sign In/Out will be removed.", vbYesNo + vbCritical, Pc) = vbNo Then Exit Sub
                End If

                If mode = 1 Then
                    OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Adult_id]=" & pickup_id_2 & ";")
                    ' All rows returned for this Adult_id are removed before the single save.
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                Else
                    OpenSE("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_id]=" & pickup_id_2 & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                End If
                ' Offline pickup portraits are named "SnP_" plus the pickup id, so id 17 removes
                ' Portrait_Path & "SnP_17.jpg".
                If mode = 2 Then
                    If System.IO.File.Exists(Portrait_Path & "SnP_" & pickup_id_2 & ".jpg") = True Then
                        File.Delete(Portrait_Path & "SnP_" & pickup_id_2 & ".jpg")
                    End If
                End If

                ' The item is removed by index rather than reloading, so other list positions stay
                ' as they were apart from shifting up by one.
                Pickup.Items.RemoveAt(Pickup.SelectedIndex)

                btn_pickup_Delete.Enabled = False
                Btn_Pickup_Properties.Enabled = False
                Pickup_Panel.Enabled = False
            Else
                MsgBox("Please select which Pickup person to remove from all classes", vbInformation, Pc)
                Exit Sub
            End If
            ' The rest of the display is reset only after a deletion, since the no-selection
            ' branch has already exited.
            PIN = ""
            Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
            Student.Items.Clear()
            Comments.Text = ""
            btn_Process.Enabled = False
            Preview_image.Visible = False
            ' Forces a full reload when the user next selects a row, even one that now has the
            ' same index.
            Current_loaded_index = -1
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", vbInformation, Pc)
        Catch ex As Exception
            err("Manage Pickup Delete", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the pickup list using Pickup_Filter and returns the form to the no-selection state
    ''' with every detail control off.
    ''' </summary>
    Public Sub Load_pickup_people()
        Manage_load_Pickup_People(Pickup, Pickup_Filter)
        Preview_image.Visible = False
        Pickup_Panel.Enabled = False
        Btn_Break_Link.Enabled = False
        Btn_Pickup_Properties.Enabled = False
        btn_pickup_Delete.Enabled = False
        Current_loaded_index = -1
        Btn_Student_Properties.Enabled = False
        Comments.Text = ""
        Student.Items.Clear()
        btn_Process.Enabled = False
    End Sub

    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged
        If loaded = 0 Then Exit Sub
        Save_Image_Editor_Active()
    End Sub

    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged
        If loaded = 0 Then Exit Sub
        Save_Image_WebCam_Active()
    End Sub

    ''' <summary>
    ''' The image edited is the student's when portrait_mode is 1 and the pickup person's when it is
    ''' 2. Field 3 of the chosen item picks the online (1) or offline (2) update and save routines.
    ''' With no selection in the relevant list, mode stays 0 and nothing is changed.
    ''' </summary>
    Private Sub Btn_Update_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click
        Try
            Dim mode As Integer = 0
            ' Stays 0 and is passed unchanged to every update and save call below.
            Dim get_student_id As Integer = 0
            Dim person_id As Integer
            Dim Person_given_id As Integer
            Dim System_Type As Integer
            Dim pickup_id As Integer
            Dim Person_online_id As Integer
            If portrait_mode = 1 Then
                If Student.SelectedIndex > -1 Then
                    mode = 1
                    ' For a student item, offline routines use field 1 and online routines use
                    ' field 2.
                    pickup_id = ListitemD15(Student, 1, -1)
                    person_id = ListitemD15(Student, 2, -1)
                    System_Type = ListitemD15(Student, 3, -1)
                End If
            Else
                If Pickup.SelectedIndex > -1 Then
                    mode = 2
                    Person_online_id = ListitemD15(Pickup, 1, -1)
                    person_id = ListitemD15(Pickup, 2, -1)
                    System_Type = ListitemD15(Pickup, 3, -1)
                End If
            End If
            If mode = 1 Then
                If System_Type = 1 Then
                    Sign_Update_Change_Online_Image_Student(person_id, get_student_id, Radio_Editor, Preview_image, btn_delete)
                    Save_Data_Online_Student_person_image(person_id, get_student_id, Preview_image)
                End If
                If System_Type = 2 Then
                    Sign_Update_Change_Offline_Image_Student(pickup_id, get_student_id, Radio_Editor, Preview_image, btn_delete)
                    Save_Data_Offline_Student_person_image(pickup_id, get_student_id, Preview_image)
                End If
            End If
            If mode = 2 Then
                If System_Type = 1 Then
                    Sign_Update_Change_Online_Image_Pickup(person_id, get_student_id, Radio_Editor, Preview_image, btn_delete)
                    Save_Data_Pickup_person_image(person_id, get_student_id, Preview_image)
                End If
                If System_Type = 2 Then
                    ' Offline pickup images are keyed by field 1 of the pickup item, the same id
                    ' used for the SnP_ file names.
                    Sign_Update_Change_Offline_Image_Pickup(Person_online_id, get_student_id, Radio_Editor, Preview_image, btn_delete)
                    Save_Data_Offline_Pickup_person_image(Person_online_id, get_student_id, Preview_image)
                End If
            End If
        Catch ex As Exception
            err("Sign In/Out Link 1 Image Change", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the selected student's name from the registry query (online) or the offline student
    ''' table. It passes the id through pass1 and the name through PassA to the matching properties
    ''' dialog, and reloads the pickup details when the dialog reports a change.
    ''' </summary>
    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click
        Try
            If Student.SelectedIndex = -1 Then
                MsgBox("Please highlight a student first before accessing the properties area", vbInformation, Pc)
                Exit Sub
            End If
            Dim System_Type As Integer = ListitemD15(Student, 3, -1)
            Dim online_Id As Integer
            Dim offline_id As Integer
            If System_Type = 1 Then
                online_Id = ListitemD15(Student, 2, -1)
            Else
                offline_id = ListitemD15(Student, 2, -1)
            End If
            Dim get_student_id As Integer
            Dim get_person_id As Integer
            ' The pickup delete flag is cleared here before a student dialog opens.
            CRM_Pickup_Delete_Change = 0
            If System_Type = 1 Then
                If Student.SelectedIndex > -1 Then
                    pass1 = online_Id
                    OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & pass1 & ";")
                    If MaxRowSV > -1 Then
                        PassA = ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
                    Else
                        MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                    ' pass20 is reset before the dialog so that only a change made during this
                    ' dialog can trigger the reload.
                    pass20 = 0
                    ' The change tracking is switched on just around the dialog and off again as
                    ' soon as it closes.
                    CRN_Activate_Change(0)
                    Property_Student_OnLine.ShowDialog()
                    CRN_Deactivate_Change(0)
                    If pass20 = -1 Or CRM_Student_Properties_Change = -1 Or CRM_Student_Delete_Change = -1 Then
                        load_pickup_data()
                    End If
                Else
                    MsgBox("Please highlight a student first before accessing the properties area", vbInformation, Pc)
                End If
            Else
                Dim fName As String
                Dim sName As String
                pass1 = offline_id
                OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] Where [Student_Id]=" & pass1 & ";")
                If MaxRowSV > -1 Then
                    ' get_person_id is never assigned, so it keeps its default of 0 and the first
                    ' row is read.
                    fName = ViewSV("Given", get_person_id)
                    sName = ViewSV("Surname", get_person_id)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                PassA = fName & " " & sName

                pass2 = 0
                pass3 = 0
                pass20 = 0
                CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                CRN_Deactivate_Change(0)
                If pass20 = -1 Or CRM_Student_Properties_Change = -1 Or CRM_Student_Delete_Change = -1 Then
                    load_pickup_data()
                End If
            End If
            ' When pass3 comes back as -1, the student preview and notes are redrawn as well.
            If pass3 = -1 Then
                load_Student()
            End If
        Catch ex As Exception
            err("Manage Pickup - Student Properties", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the online or offline pickup properties dialog for the selected person. Online people
    ''' are resolved through a query that also supplies Person_id and Surname_Id for pass1 and
    ''' pass2; offline people use the offline parent table. If the dialog reports a change, the list
    ''' is rebuilt and the previous position restored.
    ''' </summary>
    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click
        Try
            If btn_Process.Enabled = True Then btn_Process.PerformClick()
            If Pickup.SelectedIndex = -1 Then
                MsgBox("Please Select a Pickup person first before entering the pickup area", vbInformation, Pc)
                Exit Sub
            End If
            Dim get_pickup_id As Integer = ListitemD15(Pickup, 1, -1)
            ' Is replaced by the query result in the online branch; the offline branch does not
            ' use it.
            Dim get_student_id As Integer = ListitemD15(Student, 2, -1)
            Dim get_person_id As Integer
            Dim System_Type As Integer = ListitemD15(Pickup, 3, -1)
            Dim first As String = ""
            Dim surname As String = ""

            If System_Type = 1 Then
                Dim surname_id As Integer
                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & get_pickup_id & ";")
                If MaxRowSV > -1 Then
                    get_student_id = ViewSV("Person_id", get_person_id)
                    surname_id = ViewSV("Surname_Id", get_person_id)
                    first = ViewSV("Name", get_person_id)
                    surname = ViewSV("Surname", get_person_id)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = get_student_id
                pass2 = surname_id
                PassA = first & " " & surname
                pass20 = 0
                CRN_Activate_Change(0)
                Property_Pickup_Online.ShowDialog()
                CRN_Deactivate_Change(0)
                If pass20 = -1 Or CRM_Pickup_Properties_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
                    ' The position is saved before the reload and restored after it.
                    ' Current_loaded_index is reset in between so the restored selection reloads
                    ' its details.
                    Find_Pickup_File_Position(Pickup)
                    Sign_load_Pickup_People(In_Student_id, In_Student_Mode, Pickup, Label1, 0, 0)
                    Current_loaded_index = -1
                    Return_Pickup_Position(Pickup)
                    ' If the person can no longer be found after the reload, the detail area is
                    ' blanked instead of showing stale data.
                    If Pickup.SelectedIndex = -1 Then
                        Turn_Off_Display()
                    End If
                End If
            Else
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & get_pickup_id & ";")
                If MaxRowSV > -1 Then

                    first = ViewSV("Given", get_person_id)
                    surname = ViewSV("Surname", get_person_id)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                PassA = first & " " & surname
                pass1 = get_pickup_id
                pass2 = 0
                pass3 = 0
                pass20 = 0
                CRN_Activate_Change(0)
                Property_Pickup_Offline.ShowDialog()
                CRN_Deactivate_Change(0)
                If pass20 = -1 Or pass20 = -1 Or CRM_Pickup_Properties_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
                    Find_Pickup_File_Position(Pickup)
                    Sign_load_Pickup_People(In_Student_id, In_Student_Mode, Pickup, Label1, 0, 0)
                    Current_loaded_index = -1
                    Return_Pickup_Position(Pickup)
                    If Pickup.SelectedIndex = -1 Then
                        Turn_Off_Display()
                    End If
                End If
            End If
            ' When the dialog set pass3 to -1 but pass20 stayed 0, only the details of the current
            ' pickup are reloaded, without rebuilding the list.
            If pass3 = -1 And pass20 = 0 Then
                load_pickup_data()
            End If
        Catch ex As Exception
            err("Manage Pickup up properties", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the student list, notes, preview and PIN, and disables the buttons that need a
    ''' selected pickup person.
    ''' </summary>
    Sub Turn_Off_Display()
        Student.Items.Clear()
        Comments.Text = ""
        Preview_image.Visible = False
        Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
        Btn_Student_Properties.Enabled = False
        btn_pickup_Delete.Enabled = False
        Btn_Pickup_Properties.Enabled = False
        Pickup_Panel.Enabled = False
    End Sub
    Private Sub Student_DoubleClick(sender As Object, e As EventArgs) Handles Student.DoubleClick
        Btn_Student_Properties.PerformClick()
    End Sub
    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged
        Try
            If Student.SelectedIndex > -1 Then
                ' Skips reloading when the same student is reselected, unless a new pickup person
                ' has been loaded since (student_change is -1 then).
                If Current_loaded_Student_index = Student.SelectedIndex And student_change = 0 Then Exit Sub
                Current_loaded_Student_index = Student.SelectedIndex
                Btn_Break_Link.Enabled = True
                Btn_Student_Properties.Enabled = True
                load_Student()
            End If
        Catch ex As Exception
            err("Manage Pickup Student Select", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the selected student's portrait and notes in the shared preview and Comments box.
    ''' Setting portrait_mode to 1 makes Btn_Update act on this student.
    ''' </summary>
    Sub load_Student()
        Label3.Text = ListDesc(Student, -1)
        Label11.Text = "Notes For - " & ListDesc(Student, -1)
        portrait_mode = 1
        Dim student_system As Integer = ListitemD15(Student, 3, -1)
        ' The temporary image is deleted so an edit started for the previous person is not applied
        ' to this student.
        If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") = True Then
            File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
        End If

        If student_system = 1 Then
            Dim student_id As Integer = ListitemD15(Student, 2, -1)
            ' Online student portraits are named by field 2, the person id, so id 5 gives
            ' Portrait_Path & "5.jpg".
            Dim PortraitFile As String = Portrait_Path & student_id & ".jpg"
            If System.IO.File.Exists(PortraitFile) Then
                Load_Link_Preview_Image(Preview_image, PortraitFile, 0)
                Preview_image.Visible = True
            Else
                Preview_image.Visible = False
            End If
            Load_Notes_Student(student_system, student_id, 0)
        Else
            Dim off_student_id As Integer = ListitemD15(Student, 1, -1)
            ' Offline student portraits use field 1 with an SnS_ prefix, so id 17 gives
            ' Portrait_Path & "SnS_17.jpg"; a missing file just hides the preview.
            Dim PortraitFile As String = Portrait_Path & "SnS_" & off_student_id & ".jpg"
            If System.IO.File.Exists(PortraitFile) Then
                Load_Link_Preview_Image(Preview_image, PortraitFile, 0)
                Preview_image.Visible = True
            Else
                Preview_image.Visible = False
            End If
            Load_Notes_Student(student_system, 0, off_student_id)
        End If

    End Sub
    ''' <summary>
    ''' Reads the student's notes by person_id (online) or student_id (offline) into the shared
    ''' Comments box, then turns btn_Process off because loading the text fired TextChanged.
    ''' </summary>
    Sub Load_Notes_Student(mode As Integer, person_id As Integer, adult_id As Integer)
        Memory_Name = ListDesc(Student, -1)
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
        btn_Process.Enabled = False
    End Sub

    ''' <summary>
    ''' Passes the current PIN to Sign_PIN_Setup through PassA. The dialog returns pass1 = -1 when
    ''' accepted, with the new PIN in PassA. Any other pass1 leaves the PIN unchanged. The new value
    ''' is shown first and then written to the first row keyed the same way Load_Pin_Data reads it.
    ''' </summary>
    Private Sub btn_Pin_Click(sender As Object, e As EventArgs) Handles btn_Pin.Click
        Try
            Dim mode As Integer
            Dim person_id As Integer
            Dim Pickup_id As Integer
            If Pickup.SelectedIndex > -1 Then
                mode = ListitemD15(Pickup, 3, -1)
                person_id = ListitemD15(Pickup, 2, -1)
                Pickup_id = ListitemD15(Pickup, 1, -1)
            Else
                Exit Sub
            End If


            If mode = 1 Then
                PassA = PIN
                Sign_PIN_Setup.ShowDialog()
                If pass1 <> -1 Then Exit Sub
                Btn_Update.Enabled = True
                PIN = PassA
                Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & person_id & ";")
                ' When no row exists, the display shows the new PIN but nothing is stored.
                If MaxRowSE <> -1 Then
                    EditSE("PIN", 0, PIN)
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            End If

            If mode = 2 Then
                PassA = PIN
                Sign_PIN_Setup.ShowDialog()
                If pass1 <> -1 Then Exit Sub
                Btn_Update.Enabled = True
                PIN = PassA
                Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)

                OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & Pickup_id & ";")
                If MaxRowSE <> -1 Then
                    EditSE("PIN", 0, PIN)
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                End If
            End If
        Catch ex As Exception
            err("manage pickup Pin Setup", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Any change, including the ones made while loading, enables saving; this is why each loader
    ''' disables btn_Process afterwards.
    ''' </summary>
    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        btn_Process.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes Comments and Pickup_ID_In to the first row of the table and id recorded when the
    ''' notes were loaded, not the current selection. It does nothing unless a pickup person is
    ''' selected.
    ''' </summary>
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Try
            If Pickup.SelectedIndex = -1 Then Exit Sub
            If pickup_Memory_mode = 1 Then
                OpenSE("SELECT * FROM [Tbl_Sign_Parent_Online] Where [adult_id]=" & pickup_Memory_id & ";")
                If MaxRowSE > -1 Then
                    EditSE("Notes", 0, Comments.Text)
                    EditSE("Pickup_ID", 0, Pickup_ID_In.Text)
                    ' The timestamp is taken before saving so the same value goes into the cloud
                    ' record below.
                    Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    If Cloud_Active = -1 Then
                        ' The cloud record joins its fields with ☺: 9 for the online table, then
                        ' the id, the prepared comments, the trimmed Pickup ID and the stamp.
                        ' Online id 42 with Pickup ID " A1 " gives 9☺42☺…☺A1☺ followed by the
                        ' stamp.
                        Create_Cloud_People_Record("9" & "☺" & pickup_Memory_id & "☺" & Prepare_Comments_For_Cloud(Comments.Text) & "☺" & Trim(Pickup_ID_In.Text) & "☺" & Cloud_Stamp)
                    End If
                End If
            Else
                OpenSE("SELECT * FROM [Tbl_Sign_parent_Offline] Where [adult_id]=" & pickup_Memory_id & ";")
                If MaxRowSE > -1 Then
                    EditSE("Notes", 0, Comments.Text)
                    EditSE("Pickup_ID", 0, Pickup_ID_In.Text)
                    Cloud_Stamp = Cloud_Class_Date_TimeStamp(2)
                    Try
                        SaveSE()
                    Catch ex As Exception
                    End Try
                    If Cloud_Active = -1 Then
                        ' Same layout as the online record, starting with 10 for the offline
                        ' table.
                        Create_Cloud_People_Record("10" & "☺" & pickup_Memory_id & "☺" & Prepare_Comments_For_Cloud(Comments.Text) & "☺" & Trim(Pickup_ID_In.Text) & "☺" & Cloud_Stamp)
                    End If
                End If
            End If
            ' Disabled even when no row matched, so the same edit is not saved again.
            btn_Process.Enabled = False

        Catch ex As Exception
            err("Manage create class", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the full-size portrait through PassB when its file exists. Online people also need an
    ''' image already loaded in the preview, while offline people need only the SnP_ file.
    ''' </summary>
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click
        Try
            Dim mode As Integer
            Dim person_id As Integer
            Dim pickup_id As Integer
            If Pickup.SelectedIndex > -1 Then
                mode = ListitemD15(Pickup, 3, -1)
                person_id = ListitemD15(Pickup, 2, -1)
                pickup_id = ListitemD15(Pickup, 1, -1)
            Else
                Exit Sub
            End If
            If mode = 1 Then
                If Not Preview_image.Image Is Nothing Then
                    If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") = True Then
                        PassB = Portrait_Path & person_id & ".jpg"
                        Sign_Display_Image.ShowDialog()
                    End If
                End If
            End If
            If mode = 2 Then
                If System.IO.File.Exists(Portrait_Path & "SnP_" & pickup_id & ".jpg") = True Then
                    PassB = Portrait_Path & "SnP_" & pickup_id & ".jpg"
                    Sign_Display_Image.ShowDialog()
                End If
            End If
        Catch ex As Exception
            err("Manage Pickup Image Preview", ex, "", 0)
        End Try
    End Sub

    Private Sub Main_Menu_Pickup_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

    End Sub

    ''' <summary>
    ''' Pending notes are saved before the break-link routine may change the lists.
    ''' Reset_Pickup_Change is cleared first so that only a -1 set by this call triggers the reload.
    ''' </summary>
    Private Sub Btn_Break_Click(sender As Object, e As EventArgs) Handles Btn_Break_Link.Click
        If btn_Process.Enabled = True Then btn_Process.PerformClick()
        Reset_Pickup_Change = 0
        Manage_Break_Links(Student, Pickup, Btn_Break_Link, Btn_Student_Properties, 2)
        If Reset_Pickup_Change = -1 Then load_pickup_data()
    End Sub

    ''' <summary>
    ''' Edits to the Pickup ID box enable saving in the same way as edits to the notes.
    ''' </summary>
    Private Sub Projector_TextChanged(sender As Object, e As EventArgs) Handles Pickup_ID_In.TextChanged
        btn_Process.Enabled = True
    End Sub

    Private Sub Btn_test_Click(sender As Object, e As EventArgs) Handles Btn_test.Click
        If Pickup.SelectedIndex = -1 Then
            MsgBox("Please choose a pickup person first")
            Exit Sub
        End If
        ' Despite its name, person_id takes field 1 of the pickup item, the pickup id, and it is
        ' passed with the mode from field 3.
        Dim person_id As Integer = ListitemD15(Pickup, 1, -1)
        Dim online As Integer = ListitemD15(Pickup, 3, -1)
        Test_Pickup_ID(person_id, Pickup_ID_In, online)
    End Sub
End Class
