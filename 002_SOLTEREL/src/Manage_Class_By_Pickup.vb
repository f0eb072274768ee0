' Manages which adults may collect each student: a student list filtered by department, class and
' a missing-pickup option, the pickup people linked to the selected student, and their portraits
' and PINs. The shared field loaded stays 0 until the form is first shown, and most change
' handlers return early while it is 0, so list and option changes made during loading do not
' trigger reloads or saves. Sign_Link_Shown then sets loaded to -1 and runs the first
' Load_Students. Selecting a student fills Pickup, and whichever list was last set up decides,
' through portrait_mode, which person the image buttons act on. Dialogs exchange data through
' shared pass and flag values: each caller resets them before showing a dialog and reads them
' afterwards, with -1 meaning confirmed or changed.
Imports System.IO

Public Class Manage_Class_By_Pickup
    ''' <summary>
    ''' Stays 0 until Sign_Link_Shown runs and is -1 from then on. The change handlers test it to
    ''' ignore events fired while controls are filled during loading, and the Load handler tests it
    ''' so its setup does nothing once the form has been shown.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Records which list was last set up for the preview: 1 after Setup_Student_person and 2 after
    ''' Setup_Pickup_person. It starts at 0, which the image handlers treat the same as 2 because
    ''' they only test for 1.
    ''' </summary>
    Dim portrait_mode As Integer
    ''' <summary>
    ''' Holds the PIN of the pickup person last set up, read from the online or offline parent
    ''' table, or empty when no row was found. btn_Pin_Click passes it to the PIN dialog and keeps a
    ''' copy to restore if saving fails.
    ''' </summary>
    Dim PIN As String
    ''' <summary>
    ''' Holds the last department index handled. Starting at -1 means the first real selection,
    ''' including index 0, always runs the department reload.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Sign_Link_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any error raised while disposing is ignored, so closing the form is not interrupted.
        On Error Resume Next
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the student list for the current class choice and resets everything that depends on
    ''' a selected student. It does nothing before the form is shown (loaded = 0), so callers that
    ''' run during loading need no guard of their own.
    ''' </summary>
    Public Sub Load_Students()
        Try

            If loaded = 0 Then Exit Sub

            If All_Class.Checked = False Then
                If Class_Active.SelectedIndex = -1 Then
                    MsgBox("Please select which Class you wish to view first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' The shared filter gets the selected class id; for example, class 12 gives "
                ' Class_Id = 12". With All_Class checked the filter is cleared instead.
                Dim [Class] As Integer = ListItemD(Class_Active, -1)
                Sign_Class_Filter = " Class_Id = " & [Class]
            Else
                Sign_Class_Filter = ""
            End If


            ' The reload drops any selection, so every pickup, PIN and student-action control is
            ' disabled and Pickup is emptied. Student_SelectedIndexChanged re-enables them once a
            ' student is picked again.
            Pickup_Links.Enabled = False
            Pin_panel.Enabled = False
            ' Sign_Class_Filter is set before this call so it is in place when the list loads. The
            ' Missing_pickup state is passed as the second argument.
            Sign_load_Class_Students(Student, Missing_pickup.Checked)
            Preview_image.Visible = False
            Btn_Student_Properties.Enabled = False
            Btn_Pickup_Properties.Enabled = False
            btn_Student_Delete.Enabled = False
            Pickup.Items.Clear()

            btn_link.Enabled = False

            ' Label1 is greyed out when the reload produced no students.
            If Student.Items.Count = 0 Then Label1.Enabled = False Else Label1.Enabled = True

        Catch ex As Exception
            ' Errors are logged through err with this location text instead of propagating to the
            ' event that asked for the reload.
            err("Sign In/Out Link 1 Load Students", ex, "", 0)
        End Try
    End Sub

    Private Sub Manage_Class_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls and Scale_Mode_Rescale_Set
    ''' runs after, so the rescale applies to the controls InitializeComponent has just created.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Sign_Link_Create_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim CP_count As Integer
        Try
            ' loaded is -1 only after the form has been shown, so this stops the setup below from
            ' running again once the form is live.
            If loaded = -1 Then Exit Sub
            ' The shared filter is cleared so a value left from an earlier use does not apply
            ' before a class is chosen.
            Sign_Class_Filter = ""

            LoadHelp(Me)

            ' If filling Department changes its selection, Department_SelectedIndexChanged runs,
            ' but its Load_Students call returns at once and its position save is skipped because
            ' loaded is still 0.
            load_Department(Department)

            If CP_count > -1 Then btn_Class_property.Enabled = True Else btn_Class_property.Enabled = False

            ' The presence of this settings file turns the webcam option on. Because loaded is
            ' still 0, R_Webcam_CheckedChanged does not save the setting back.
            If File.Exists(local_setting_path & "Change_Image_Webcam.dat") Then R_Webcam.Checked = True

            ' Each session starts without a leftover temporary image. Setup_Student_person and
            ' Setup_Pickup_person delete the same file on every selection.
            If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")

        Catch ex As Exception
            err("Sign In/Out Link 1 Sign Link Load Form", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click_1(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the dialog for creating a student-pickup link. If the dialog reports a change through
    ''' pass17 = -1, the students are reloaded and the previously selected student is reselected.
    ''' The id is read before Load_Students clears the selection, and only an id above -1 is
    ''' searched for. Student id 42 at index 5 may come back at index 3, so the new list is scanned
    ''' for the matching id rather than restoring the index.
    ''' </summary>
    Private Sub Btn_Create_Link_Click(sender As Object, e As EventArgs) Handles Btn_Create_Link.Click
        Link_B_Student_Class_Pickup.ShowDialog()
        If pass17 = -1 Then
            CursorBusy()
            Dim ID As Integer = ListitemD15(Student, 1, -1)
            Call Load_Students()
            If ID > -1 Then
                For i = 0 To Student.Items.Count - 1
                    If ListitemD15(Student, 1, i) = ID Then
                        ' Setting the index raises Student_SelectedIndexChanged, which refills
                        ' Pickup and re-enables the controls Load_Students disabled.
                        Student.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
            CursorFree()
        End If
    End Sub

    Private Sub Student_DoubleClick(sender As Object, e As EventArgs) Handles Student.DoubleClick
        Btn_Student_Properties.PerformClick()
    End Sub

    Private Sub Student_GotFocus(sender As Object, e As EventArgs) Handles Student.GotFocus
        Call Setup_Student_person()
    End Sub

    ''' <summary>
    ''' Shows the selected student's description and portrait and switches the preview to student
    ''' mode. Value 3 of the item picks the portrait source: 1 uses value 2 as the id with file
    ''' "&lt;id&gt;.jpg", and any other value uses value 1 with "SnS_&lt;id&gt;.jpg". For example,
    ''' value 1 = 7 gives Portrait_Path &amp; "SnS_7.jpg". With no student selected, nothing
    ''' changes.
    ''' </summary>
    Sub Setup_Student_person()
        Try
            If Student.SelectedIndex > -1 Then
                ' PINs belong only to pickup people, so the PIN panel is disabled while a student
                ' is shown.
                Pin_panel.Enabled = False
                Label3.Text = ListDesc(Student, -1)
                portrait_mode = 1
                Dim portrait As Integer = ListitemD15(Student, 3, -1)

                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                If portrait = 1 Then
                    Dim ID As Integer = ListitemD15(Student, 2, -1)
                    Dim picture As String = Portrait_Path & ID & ".jpg"

                    ' A missing file hides the preview instead of leaving the previous person's
                    ' image on show.
                    If File.Exists(picture) Then
                        load_Link_preview_Image(Preview_image, picture, 0)
                        Preview_image.Visible = True
                    Else
                        Preview_image.Visible = False
                    End If
                Else
                    Dim ID As Integer = ListitemD15(Student, 1, -1)
                    Dim picture As String = Portrait_Path & "SnS_" & ID & ".jpg"

                    If File.Exists(picture) Then
                        load_Link_preview_Image(Preview_image, picture, 0)
                        Preview_image.Visible = True
                    Else
                        Preview_image.Visible = False
                    End If
                End If
            End If
        Catch ex As Exception
            err("Sign In/Out Link 1 Setup person", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here. The preview is set up first, then Pickup is filled for the selected
    ''' student from its values 1 and 3, then the buttons are enabled to match the selection.
    ''' </summary>
    Private Sub Student_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Student.SelectedIndexChanged
        Try
            Call Setup_Student_person()
            If Student.SelectedIndex > -1 Then
                Sign_load_Pickup_People(ListitemD15(Student, 1, -1), ListitemD15(Student, 3, -1), Pickup, Label2, 0, 0)
                Pickup_Links.Enabled = True
                btn_link.Enabled = True
            Else
                Pickup_Links.Enabled = False
                btn_link.Enabled = False
            End If

            ' Breaking a link needs both a student and one of its pickup people selected.
            If Student.SelectedIndex > -1 And Pickup.SelectedIndex > -1 Then Btn_Break.Enabled = True Else Btn_Break.Enabled = False

            If Student.SelectedIndex > -1 Then
                Btn_Student_Properties.Enabled = True
                btn_Student_Delete.Enabled = True
                btn_link.Enabled = True
            Else
                Btn_Student_Properties.Enabled = False
                btn_Student_Delete.Enabled = False
                btn_link.Enabled = False
            End If

        Catch ex As Exception
            err("Sign In/Out Link 1 Student Select", ex, "", 0)
        End Try
    End Sub

    Private Sub Class_Active_SelectedIndexChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Shown fires after the form is displayed. Setting loaded first lets Load_Students run, and
    ''' from here on the change handlers react to user input.
    ''' </summary>
    Private Sub Sign_Link_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded <> -1 Then
            loaded = -1
            Call Load_Students()
        End If
    End Sub

    ''' <summary>
    ''' Checking All_Class disables and clears the class choice; unchecking it re-enables the choice
    ''' and selects the first class. Changing SelectedIndex raises
    ''' Class_Active_SelectedIndexChanged_1, which reloads on its own. The direct call below covers
    ''' the case where the index does not change, such as an empty list.
    ''' </summary>
    Private Sub All_Class_CheckedChanged(sender As Object, e As EventArgs) Handles All_Class.CheckedChanged
        If loaded = 0 Then Exit Sub
        If All_Class.Checked = True Then
            Class_Active.Enabled = False
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = -1
        Else
            Class_Active.Enabled = True
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = 0
        End If
        Load_Students()
    End Sub

    Private Sub Class_Active_DoubleClick(sender As Object, e As EventArgs) Handles Class_Active.DoubleClick
        btn_Class_property.PerformClick()
    End Sub

    Private Sub Class_Active_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles Class_Active.SelectedIndexChanged
        If loaded = 0 Then Exit Sub
        Call Load_Students()
    End Sub

    Private Sub Pickup_DoubleClick(sender As Object, e As EventArgs) Handles Pickup.DoubleClick
        Btn_Pickup_Properties.PerformClick()
    End Sub

    Private Sub Pickup_GotFocus(sender As Object, e As EventArgs) Handles Pickup.GotFocus
        Setup_Pickup_person()
    End Sub

    ''' <summary>
    ''' Works like the student setup but for the selected pickup person, and also loads their PIN. A
    ''' value 3 of 1 means an online person: the id from value 2 names "&lt;id&gt;.jpg" and is
    ''' looked up by person_id in tbl_Sign_Parent_Online. Otherwise value 1 names
    ''' "SnP_&lt;id&gt;.jpg" and is looked up by Adult_id in tbl_Sign_Parent_Offline.
    ''' </summary>
    Sub Setup_Pickup_person()
        Try
            If Pickup.SelectedIndex > -1 Then
                Pin_panel.Enabled = True
                Label3.Text = ListDesc(Pickup, -1)
                portrait_mode = 2

                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                If ListitemD15(Pickup, 3, -1) = 1 Then
                    Dim ID As Integer = ListitemD15(Pickup, 2, -1)
                    Dim picture As String = Portrait_Path & ID & ".jpg"

                    If File.Exists(picture) Then
                        load_Link_preview_Image(Preview_image, picture, 0)
                        Preview_image.Visible = True
                    Else
                        Preview_image.Visible = False
                    End If
                    OpenSV("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & ID & ";")
                    ' PIN is reset before the lookup so a person with no row gets an empty PIN
                    ' rather than the previous person's. MaxRowSV > -1 means at least one row came
                    ' back, and only the first row's PIN is used.
                    PIN = ""
                    If MaxRowSV > -1 Then
                        PIN = ViewSV("PIN", 0)
                    End If
                    ' Setup_PIN_Mode receives the PIN together with the status label and both PIN
                    ' buttons, so their state follows the person shown.
                    Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                Else
                    Dim ID As Integer = ListitemD15(Pickup, 1, -1)
                    Dim picture As String = Portrait_Path & "SnP_" & ID & ".jpg"

                    If File.Exists(picture) Then
                        load_Link_preview_Image(Preview_image, picture, 0)
                        Preview_image.Visible = True
                    Else
                        Preview_image.Visible = False
                    End If
                    OpenSV("SELECT * FROM [tbl_Sign_Parent_Offline] Where [Adult_id]=" & ID & ";")
                    PIN = ""
                    If MaxRowSV > -1 Then
                        PIN = ViewSV("PIN", 0)
                    End If
                    Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                End If
            End If
        Catch ex As Exception
            err("Sign In/Out Link 1 Pickup person", ex, "", 0)
        End Try
    End Sub

    Private Sub Pickup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickup.SelectedIndexChanged
        Call Setup_Pickup_person()
        If Student.SelectedIndex > -1 And Pickup.SelectedIndex > -1 Then Btn_Break.Enabled = True Else Btn_Break.Enabled = False
        If Pickup.SelectedIndex > -1 Then Btn_Pickup_Properties.Enabled = True Else Btn_Pickup_Properties.Enabled = False
    End Sub

    ''' <summary>
    ''' Each change flag is reset to 0 before the properties dialog so only changes made in this
    ''' call count; -1 afterwards means that kind of change happened. A pickup change only refills
    ''' Pickup, while an edit, class change or delete rebuilds the student list.
    ''' </summary>
    Private Sub Btn_Student_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Student_Properties.Click
        pass20 = 0
        CRM_Student_Delete_Change = 0
        CRM_Student_Class_Change = 0
        Student_properties(Student)
        If CRM_Student_Pickup_Change = -1 Then Sign_load_Pickup_People(ListitemD15(Student, 1, -1), ListitemD15(Student, 3, -1), Pickup, Label2, 0, 0)
        If pass20 = -1 Or CRM_Student_Class_Change = -1 Or CRM_Student_Delete_Change = -1 Then
            ' Find_Student_File_Position and Return_Student_Student_Position bracket the reload.
            ' If no student is selected afterwards, the pickup side is cleared by hand, because no
            ' selection event will do it.
            Find_Student_File_Position(Student)
            Call Load_Students()
            Return_Student_Student_Position(Student, Nothing)
            If Student.SelectedIndex = -1 Then
                Call Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
                Pickup.Items.Clear()
                Preview_image.Visible = False
                Pickup_Links.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a pickup person was changed or deleted, only Pickup and the student position are
    ''' reloaded; the student list itself is not rebuilt.
    ''' </summary>
    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click
        CRM_Pickup_Delete_Change = 0
        Manage_Pickup_Properties(Pickup)
        If Reset_Pickup_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
            Sign_load_Pickup_People(ListitemD15(Student, 1, -1), ListitemD15(Student, 3, -1), Pickup, Label2, 0, 0)
            Find_Student_File_Position(Student)
            Return_Student_Student_Position(Student, Nothing)
            If Student.SelectedIndex = -1 Then
                Call Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
                Pickup.Items.Clear()
                Preview_image.Visible = False
                Pickup_Links.Enabled = False
            End If
            ' These stay disabled until a pickup person is selected again, when
            ' Pickup_SelectedIndexChanged re-enables them.
            Btn_Pickup_Properties.Enabled = False
            Btn_Break.Enabled = False
        End If
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Changes the portrait of the person last set up. portrait_mode picks the list, and STP
    ''' records which list had a selection; 0 means none, so nothing happens. Online people are
    ''' addressed by value 2 and offline people by value 1. Each change is followed by the matching
    ''' save call with the same id and PRP_Temp.
    ''' </summary>
    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click
        Try
            ' A result of -1 from this check stops the change before anything is read.
            If Test_If_Cloud_Class_Portraits_Are_Aloud() = -1 Then Exit Sub

            Dim STP As Integer = 0
            Dim PRP_Temp As Integer = 0
            Dim SID As Integer
            Dim ID As Integer
            Dim portrait As Integer
            Dim PTP As Integer
            Dim PID As Integer
            If portrait_mode = 1 Then
                If Student.SelectedIndex > -1 Then
                    STP = 1
                    SID = ListitemD15(Student, 1, -1)
                    ID = ListitemD15(Student, 2, -1)
                    portrait = ListitemD15(Student, 3, -1)
                End If
            Else
                If Pickup.SelectedIndex > -1 Then
                    STP = 2
                    PTP = ListitemD15(Pickup, 3, -1)
                    ID = ListitemD15(Pickup, 2, -1)
                    PID = ListitemD15(Pickup, 1, -1)
                End If
            End If

            If STP = 1 Then
                If portrait = 1 Then
                    'My Group Online Image change
                    Call Sign_Update_Change_Online_Image_Student(ID,
                                                                              PRP_Temp,
                                                                              Radio_Editor,
                                                                              Preview_image,
                                                                              btn_delete)
                    Call Save_Data_Online_Student_person_image(ID, PRP_Temp,
                                                            Preview_image)
                End If
                If portrait = 2 Then
                    'My Group Offline Image change
                    Call Sign_Update_Change_Offline_Image_Student(SID,
                                                                              PRP_Temp,
                                                                              Radio_Editor,
                                                                              Preview_image,
                                                                              btn_delete)
                    Call Save_Data_Offline_Student_person_image(SID, PRP_Temp, Preview_image)
                End If
            End If

            If STP = 2 Then
                If PTP = 1 Then
                    'My Group Online Image change
                    Call Sign_Update_Change_Online_Image_Pickup(ID,
                                                                              PRP_Temp,
                                                                              Radio_Editor,
                                                                              Preview_image,
                                                                              btn_delete)
                    Call Save_Data_Pickup_person_image(ID, PRP_Temp,
                                                            Preview_image)
                End If
                If PTP = 2 Then
                    'My Group Offline Image change
                    Call Sign_Update_Change_Offline_Image_Pickup(PID,
                                                                              PRP_Temp,
                                                                              Radio_Editor,
                                                                              Preview_image,
                                                                              btn_delete)
                    Call Save_Data_Offline_Pickup_person_image(PID, PRP_Temp, Preview_image)
                End If
            End If

        Catch ex As Exception
            err("Sign In/Out Link 1 Image Change", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Both option handlers are skipped during loading, so setting an option from saved state does
    ''' not write it straight back.
    ''' </summary>
    Private Sub Radio_Editor_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Editor.CheckedChanged
        If loaded = 0 Then Exit Sub
        Call Save_Image_Editor_Active()
    End Sub

    Private Sub R_Webcam_CheckedChanged(sender As Object, e As EventArgs) Handles R_Webcam.CheckedChanged
        If loaded = 0 Then Exit Sub
        Call Save_Image_WebCam_Active()
    End Sub

    ''' <summary>
    ''' Sets or changes the selected pickup person's PIN. The current PIN goes to Sign_PIN_Setup
    ''' through PassA, pass1 = -1 means the dialog was accepted, and the new PIN comes back in
    ''' PassA. With no pickup selected, PTP stays 0 and neither branch runs.
    ''' </summary>
    Private Sub btn_Pin_Click(sender As Object, e As EventArgs) Handles btn_Pin.Click
        Try
            Dim PTP As Integer
            Dim ID As Integer
            Dim ID1 As Integer
            ' Kept so the field and PIN controls can be put back if the database save throws.
            Dim Old_PIN As String = PIN
            If Pickup.SelectedIndex > -1 Then
                PTP = ListitemD15(Pickup, 3, -1)
                ID = ListitemD15(Pickup, 2, -1)
                ID1 = ListitemD15(Pickup, 1, -1)
            End If
            If PTP = 1 Then
                PassA = PIN
                Sign_PIN_Setup.ShowDialog()
                If pass1 = -1 Then
                    Btn_Update.Enabled = True
                    PIN = PassA
                    Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                    ' Online people are matched by value 2 as person_id; the offline branch below
                    ' matches value 1 as adult_id. The row is edited only if one was found
                    ' (MaxRowSE <> -1).
                    OpenSE("SELECT * FROM [tbl_Sign_Parent_Online] Where [person_id]=" & ID & ";")
                    If MaxRowSE <> -1 Then
                        EditSE("PIN", 0, PIN)
                        ' If the save fails, the old PIN is restored in the field and the controls
                        ' before rethrowing. The outer handler then logs the error, and the cloud
                        ' record below is not created.
                        Try
                            SaveSE()
                        Catch ex As Exception
                            PIN = Old_PIN
                            Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                            Throw
                        End Try
                    End If

                    ' When Cloud_Active is -1, a record is created from code 7 for online (8 in
                    ' the offline branch), value 1 of the pickup item and the PIN, joined by ☺.
                    ' For example, item value 15 and PIN 1234 give "7☺15☺1234".
                    If Cloud_Active = -1 Then Call Create_Cloud_People_Record("7" & "☺" & ID1 & "☺" & PIN)
                End If
            End If
            If PTP = 2 Then
                PassA = PIN
                Sign_PIN_Setup.ShowDialog()
                If pass1 = -1 Then
                    Btn_Update.Enabled = True
                    PIN = PassA
                    Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                    OpenSE("SELECT * FROM [tbl_Sign_Parent_Offline] Where [adult_id]=" & ID1 & ";")
                    If MaxRowSE <> -1 Then
                        EditSE("PIN", 0, PIN)
                        Try
                            SaveSE()
                        Catch ex As Exception
                            PIN = Old_PIN
                            Call Setup_PIN_Mode(PIN, Pin_Status, btn_Pin, Btn_Cancel_Pin)
                            Throw
                        End Try
                    End If
                    If Cloud_Active = -1 Then Call Create_Cloud_People_Record("8" & "☺" & ID1 & "☺" & PIN)
                End If
            End If
        Catch ex As Exception
            err("Sign In/Out Link 1 Pin Setup", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the larger image viewer for the person last set up, passing the file path in PassB.
    ''' Each branch builds the same file name the setup methods used and opens the viewer only when
    ''' that file exists.
    ''' </summary>
    Private Sub Preview_image_Click(sender As Object, e As EventArgs) Handles Preview_image.Click
        Try
            Dim STP As Integer = 0
            Dim SID As Integer
            Dim ID As Integer
            Dim portrait As Integer
            Dim PTP As Integer
            Dim PID As Integer
            Dim PID1 As Integer
            If portrait_mode = 1 Then
                If Student.SelectedIndex > -1 Then
                    STP = 1
                    SID = ListitemD15(Student, 1, -1)
                    ID = ListitemD15(Student, 2, -1)
                    portrait = ListitemD15(Student, 3, -1)
                End If
            Else
                If Pickup.SelectedIndex > -1 Then
                    STP = 2
                    PTP = ListitemD15(Pickup, 3, -1)
                    PID = ListitemD15(Pickup, 2, -1)
                    PID1 = ListitemD15(Pickup, 1, -1)
                End If
            End If

            If STP = 1 Then
                If portrait = 1 AndAlso Preview_image.Image IsNot Nothing AndAlso File.Exists(Portrait_Path & ID & ".jpg") Then
                    PassB = Portrait_Path & ID & ".jpg"
                    Sign_Display_Image.ShowDialog()
                End If
                If portrait = 2 AndAlso Preview_image.Image IsNot Nothing AndAlso File.Exists(Portrait_Path & "SnS_" & SID & ".jpg") Then
                    PassB = Portrait_Path & "SnS_" & SID & ".jpg"
                    Sign_Display_Image.ShowDialog()
                End If
            End If

            If STP = 2 Then
                If PTP = 1 AndAlso Preview_image.Image IsNot Nothing AndAlso File.Exists(Portrait_Path & PID & ".jpg") Then
                    PassB = Portrait_Path & PID & ".jpg"
                    Sign_Display_Image.ShowDialog()
                End If
                If PTP = 2 AndAlso File.Exists(Portrait_Path & "SnP_" & PID1 & ".jpg") Then
                    PassB = Portrait_Path & "SnP_" & PID1 & ".jpg"
                    Sign_Display_Image.ShowDialog()
                End If
            End If

        Catch ex As Exception
            err("Sign In/Out Link 1 Image Preview", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The option dialog is told the scope through pass1: 1 for all classes, or 2 for one class
    ''' with the class name in PassA. It returns -1 to cancel, or the chosen action in pass1. Action
    ''' 2 deletes the student's row in Tbl_Sign_Student_Online or Tbl_Sign_Student_Offline, calls
    ''' the matching Delete_Cloud_ method and removes the student from the list. Action 1 removes
    ''' the student's links in Tbl_Sign_Link_Class1 (online) or Tbl_Sign_Link_Class2 (offline), for
    ''' every class or just the selected one.
    ''' </summary>
    Private Sub btn_Student_Delete_Click(sender As Object, e As EventArgs) Handles btn_Student_Delete.Click
        Dim ID As Integer
        Dim Portrait As Integer
        Dim Class_A As Integer
        Try

            If Student.SelectedIndex > -1 Then
                If All_Class.Checked = False Then
                    ' Removing a student from a single class needs that class chosen.
                    If Class_Active.SelectedIndex = -1 Then
                        MsgBox("Please select which class to remove '" & ListDesc(Student, -1) & "' from", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If

                ' In this single-line If, the statement after the colon belongs to the Else part,
                ' so PassA is set only when one class is in view.
                If All_Class.Checked = True Then pass1 = 1 Else pass1 = 2 : PassA = ListDesc(Class_Active, -1)
                Manage_Delete_Student_Option.ShowDialog()

                If pass1 = -1 Then Exit Sub

                ID = ListitemD15(Student, 1, -1)
                Portrait = ListitemD15(Student, 3, -1)
                Class_A = pass1

                ' Each action asks for its own confirmation, and answering No leaves without
                ' changing anything.
                If Class_A = 1 Then
                    If All_Class.Checked = True Then
                        If MsgBox("Please confirm that you wish to remove '" & ListDesc(Student, -1) & "' for all classes", vbCritical + vbYesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    Else
                        If MsgBox("Please confirm that you wish to remove '" & ListDesc(Student, -1) & "' from '" & ListDesc(Class_Active, -1) & "' class", vbCritical + vbYesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    End If
                Else
                    If Portrait = 1 Then
                        If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to '" & ListDesc(Student, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "All other data within Pastoral Care for this person will be retained, this function only removes data from within the Classroom Management program." & Carriage_R_D & "Are you sure that you wish to remove this person?", vbCritical + vbYesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    Else
                        If MsgBox("Please confirm that you wish to remove ALL STUDENT DATA attached to the Visiting Student '" & ListDesc(Student, -1) & "'" & Carriage_R_D & "This will mean this person will no longer be seen as a student and all their Class Sign In/Out records will be removed." & Carriage_R_D & "Are you sure that you wish to remove this person?", vbCritical + vbYesNo, Pc) = MsgBoxResult.No Then Exit Sub
                    End If
                End If


                If Class_A = 2 Then
                    If Portrait = 1 Then
                        OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [student_id]=" & ID & ";")
                        Call Delete_Cloud_Online_Student(ID)
                    Else
                        OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & ID & ";")
                        Call Delete_Cloud_Offline_Student(ID)
                    End If
                    ' Rethrowing sends a failed save to the outer handler, which logs it and skips
                    ' the success message and the reset below.
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                    ' Only a full delete drops the item from the list, since a student whose class
                    ' links were removed still exists.
                    Student.Items.RemoveAt(Student.SelectedIndex)
                Else
                    If Portrait = 1 Then
                        If Class_A = 1 Then
                            If All_Class.Checked = True Then
                                OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & ID & ";")
                            Else
                                OpenSE("SELECT * FROM [Tbl_Sign_Link_Class1] Where [student_id]=" & ID & " AND [Class_id]=" & ListItemD(Class_Active, -1) & ";")
                            End If
                        End If
                        DeleteAllRowsSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                    Else
                        If Class_A = 1 Then
                            If All_Class.Checked = True Then
                                OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & ID & ";")
                            Else
                                OpenSE("SELECT * FROM [Tbl_Sign_Link_Class2] Where [student_id]=" & ID & " AND [Class_id]=" & ListItemD(Class_Active, -1) & ";")
                            End If
                        End If
                        DeleteAllRowsSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                    End If
                    ' The cloud record for link removal carries code 22, the student id, the
                    ' portrait type, the selected class id, the All_Class state and the action,
                    ' joined by ☺.
                    If Cloud_Active = -1 Then Call Create_Cloud_People_Record("22" & "☺" & ID & "☺" & Portrait & "☺" & ListItemD(Class_Active, -1) & "☺" & All_Class.Checked & "☺" & Class_A)
                End If

            Else
                MsgBox("Please select which student to remove from all classes")
                Exit Sub
            End If

100:        If Portrait = 2 Then
                ' The SnS_ portrait file is deleted only for offline students whose whole record
                ' was removed; online portraits, named by value 2, are left in place.
                If Class_A = 2 Then
                    If File.Exists(Portrait_Path & "SnS_" & ID & ".jpg") Then File.Delete(Portrait_Path & "SnS_" & ID & ".jpg")
                End If
            End If

            ' The selection is cleared and the student actions, PIN panel and preview are reset,
            ' so no action can run on the student just handled.
            btn_Student_Delete.Enabled = False
            Btn_Student_Properties.Enabled = False
            btn_link.Enabled = False
            Student.SelectedIndex = -1
            Pin_panel.Enabled = False
            Preview_image.Visible = False
            Call Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
            MsgBox("Success!" & Carriage_R_D & "Data has been removed", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            err("Sign In/Out Link 1 delete student", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only when a class is chosen or All_Class is checked, so toggling the option does not
    ''' bring up Load_Students' select-a-class message.
    ''' </summary>
    Private Sub Missing_pickup_CheckedChanged(sender As Object, e As EventArgs) Handles Missing_pickup.CheckedChanged
        If loaded = 0 Then Exit Sub
        If Class_Active.SelectedIndex > -1 Or All_Class.Checked = True Then Call Load_Students()
    End Sub

    ''' <summary>
    ''' Manage_Break_Links is given both lists and the two buttons it may change. Afterwards the
    ''' student position calls run, and if no student is selected, the pickup side is cleared.
    ''' </summary>
    Private Sub Btn_Break_Click(sender As Object, e As EventArgs) Handles Btn_Break.Click
        Manage_Break_Links(Student, Pickup, Btn_Break, Btn_Pickup_Properties, 1)
        Find_Student_File_Position(Student)
        Return_Student_Student_Position(Student, Nothing)
        If Student.SelectedIndex = -1 Then
            Call Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
            Pickup.Items.Clear()
            Preview_image.Visible = False
            Pickup_Links.Enabled = False
            Btn_Pickup_Properties.Enabled = False
            Btn_Break.Enabled = False
        End If
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Hands the student's values 1, 2 and 3 and its description to Link_E_Pickup through pass1,
    ''' pass2, pass3 and PassA, after resetting every flag the dialog may set. pass17 = -1 refills
    ''' only Pickup, while any of the other flags rebuilds the student list as in
    ''' Btn_Student_Properties_Click.
    ''' </summary>
    Private Sub btn_link_Click(sender As Object, e As EventArgs) Handles btn_link.Click
        pass1 = ListitemD15(Student, 1, -1)
        pass2 = ListitemD15(Student, 2, -1)
        pass3 = ListitemD15(Student, 3, -1)
        PassA = ListDesc(Student, -1)
        CRM_Pickup_Delete_Change = 0
        CRM_Student_Class_Change = 0
        CRM_Student_Delete_Change = 0
        pass20 = 0
        pass17 = 0
        Link_E_Pickup.ShowDialog()
        If pass17 = -1 Then
            Sign_load_Pickup_People(ListitemD15(Student, 1, -1), ListitemD15(Student, 3, -1), Pickup, Label2, 0, 0)
        End If
        If pass20 = -1 Or CRM_Student_Class_Change = -1 Or CRM_Student_Delete_Change = -1 Or CRM_Pickup_Delete_Change = -1 Then
            Find_Student_File_Position(Student)
            Call Load_Students()
            Return_Student_Student_Position(Student, Nothing)
            If Student.SelectedIndex = -1 Then
                Call Setup_PIN_Mode("", Pin_Status, btn_Pin, Btn_Cancel_Pin)
                Pickup.Items.Clear()
                Preview_image.Visible = False
                Pickup_Links.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The memory check skips reselection of the same index. A new department sets
    ''' Sign_Department_Id, loads its classes into Class_Active and All_Class, then reloads the
    ''' students. Save_Project_Position(9, Department) runs only once loaded is non-zero, so the
    ''' selection made during loading is not written back.
    ''' </summary>
    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        If Department_Choice_memory <> Department.SelectedIndex Then
            Department_Choice_memory = Department.SelectedIndex
            Sign_Department_Id = ComboItemD10(Department, 1, -1)
            Call load_Department_Class(Class_Active, All_Class)
            Call Load_Students()
            If loaded <> 0 Then Call Save_Project_Position(9, Department)
        End If
    End Sub

    ''' <summary>
    ''' The class property dialog gets the selected class id in pass1, or -1 when no class is
    ''' selected.
    ''' </summary>
    Private Sub Btn_Teachers_Click(sender As Object, e As EventArgs) Handles btn_Class_property.Click
        If Class_Active.SelectedIndex > -1 Then pass1 = ListItemD(Class_Active, -1) Else pass1 = -1
        Manage_Teacher.ShowDialog()
    End Sub
End Class
