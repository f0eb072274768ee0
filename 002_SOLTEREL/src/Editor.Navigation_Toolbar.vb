' Drives the family-file editor's toolbar: stepping to the next or previous family, searching for
' one, starting a new file, and opening the SMS, Email, Map, Visitation, Help and Toolbox areas.
' Nearly every handler first passes Test_Validate, then Check_For_Saving_File with a code for the
' area being entered, and often Cloud_Zip.Check_Saving_Cloud_File and a security test, before it
' changes Surname_Id or opens a dialog. Data passes to and from dialogs through shared values such
' as pass1, pass2, pass4 and PassA. When Load_family_file returns -1, the handlers fall back to
' Setup_New_Family_File(-1), which puts the form into new-file mode (Family_File_Mode = 1) that
' the SMS, Email, Map and Visitation handlers refuse to enter.
Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the editor into a blank new-file state. skp = 0 also runs the Editor_Pre_fill dialog,
    ''' while the handlers in this file pass -1 after a failed load so that dialog is skipped. Any
    ''' exception is reported through err rather than raised to the caller.
    ''' </summary>
    Private Sub Setup_New_Family_File(ByVal skp As Int32)
        Try

            Cloud_Zip.Clean_Cloud_Edit()
            memr = -1
            Me.Text = "New File"

            ' "(Read Only)" is added only when security is active (security_mode = -1) and
            ' security_level(31) is -1.
            If security_mode = -1 Then
                If security_level(31) = -1 Then
                    Me.Text = Me.Text + " (Read Only)"
                End If
            End If

            MainMenu_Launch_Return.Setup_Caption(Me)

            ' Clears the cloud-edit save mode and file name so a cloud file from the previous
            ' family is not tied to the new one.
            Cloud_File_Save_Mode = 0
            Cloud_Edit_File_Name = ""

            ' Buttons that need a saved family are disabled here and the toolbar is switched back
            ' on near the end through Turn_Toolbar_On. Btn_Family_Audio_Note is set twice, and the
            ' later False is the value that stands.
            Tool_Save.Enabled = False
            Tool_Delete.Enabled = False
            Tool_Notes.Enabled = False
            Tool_Portrait.Enabled = False
            Tool_library.Enabled = False
            Tool_Sms.Enabled = False
            Tool_Email.Enabled = False
            Tool_Map.Enabled = False
            Btn_Family_Audio_Note.Enabled = True
            btn_Play_audio_Note.Enabled = False
            ToolStripButton1_Visitation.Enabled = False
            Btn_Transfer.Enabled = False
            Marital_Status.Enabled = False
            Btn_Registry_Link.Enabled = False
            Btn_Family_Audio_Note.Enabled = False
            ' Family_File_Mode = 1 is the value the SMS, Email, Map and Visitation handlers test
            ' to refuse entry until the new file is saved.
            Family_File_Mode = 1
            Family_Members_Highlight_Memory = -1
            Reset_Family_File()
            Reset_change_objects()
            Blank_Photos()
            ' Go_home is -1 only while the grid cursor is reset to cell (0,0) and the member rows
            ' are cleared, and it is back to 0 before focus moves to Surname.
            Go_home = -1
            Grid_Master_Menu.CurrentCell = Grid_Master_Menu(0, 0)
            User_Family_Members.Rows.Clear()
            Go_home = 0
            Surname.Focus()

            ' The dialog's result is read from pass1: -1 loads the pre-filled data into the new
            ' file, and any other value calls People_Editor_Buttons(0). The dialog is disposed in
            ' both cases.
            If skp = 0 Then
                Editor_Pre_fill.ShowDialog()
                If pass1 = -1 Then
                    Load_Pre_New_Data()
                Else
                    People_Editor_Buttons(0)
                End If
                Editor_Pre_fill.Dispose()
            End If

            Turn_Toolbar_On()

            ' Columns are added only when the grid has none, so repeated calls do not stack
            ' duplicate Col1–Col4 columns.
            If B_In_Date.ColumnCount = 0 Then
                B_In_Date.Columns.Add("Col1", "Col1")
                B_In_Date.Columns.Add("Col2", "Col2")
                B_In_Date.Columns.Add("Col3", "Col3")
                B_In_Date.Columns.Add("Col4", "Col4")
            End If

            If B_Flexi.ColumnCount = 0 Then
                B_Flexi.Columns.Add("Col1", "Col1")
                B_Flexi.Columns.Add("Col2", "Col2")
                B_Flexi.Columns.Add("Col3", "Col3")
                B_Flexi.Columns.Add("Col4", "Col4")
            End If

        Catch ex As Exception
            err("Editor Setup new family file", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns -1 and shows a message only when security is active and both security_level(2) and
    ''' security_level(31) are 0. Every other case returns 0, which lets the caller move to another
    ''' file.
    ''' </summary>
    Public Function File_Move_Security() As Int32
        File_Move_Security = 0
        If security_mode = -1 Then
            If security_level(2) = 0 And security_level(31) = 0 Then
                MsgBox("Unable to move to another file as your security access does not allow this, you are only able to add new family files", MsgBoxStyle.Information, Pc)
                Return -1
            End If
        End If
    End Function

    ''' <summary>
    ''' Moves to the family after the current one in the list chosen by Editor_Navigate_Mode. Each
    ''' guard can end the click before anything is loaded: validation, then move permission, then
    ''' the unsaved-changes prompt (code 0), then the cloud-file save check.
    ''' </summary>
    Private Sub Tool_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Next.Click
        Dim st_test As String
        Dim surname_idA As Int32
        Dim track_forward As Int32
        Dim sw As Int32
        Dim lk As Int32

        Try

            If Test_Validate() = -1 Then Exit Sub

            If File_Move_Security() = -1 Then Exit Sub
            If Check_For_Saving_File(0) = -1 Then Exit Sub

            Cloud_Zip.Check_Saving_Cloud_File()

            st_test = ""
            ' Mode 0 uses the whole Qry_move_up_down query, mode 1 keeps condition 0 or 1, and
            ' modes 2–5 keep condition 0, 1, 2 and 3 in turn. Any other mode leaves st_test empty.
            Select Case Editor_Navigate_Mode
                Case 0
                    st_test = "Qry_move_up_down"
                Case 1
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 0 or [condition]= 1 ;"
                Case 2
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 0 ;"
                Case 3
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 1 ;"
                Case 4
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 2 ;"
                Case 5
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 3 ;"
            End Select

            ' OpenSV fills table QRY_1 of Dtset_S_V and sets MaxRowSV. The loops below treat
            ' MaxRowSV as the index of the last row.
            OpenSV(st_test)

            ' A list of one row (MaxRowSV = 0) is still a valid move when that row is not the
            ' current family, so the code jumps past the message. An empty list, or a single row
            ' that is the current family, gives the message instead.
            If MaxRowSV < 1 Then
                If MaxRowSV = 0 Then
                    surname_idA = Dtset_S_V.Tables("QRY_1").Rows(0).Item("surname_id")
                    If Surname_Id <> surname_idA Then
                        GoTo skip_no
                    End If
                End If
                MsgBox("Unable to move this family file as no further records exist")
                Exit Sub
            End If
skip_no:

150:
            track_forward = 0

            ' Finds the current Surname_Id and takes the id in the next row. For example, with
            ' rows 12, 7, 30 the move goes from 7 to 30, and at 30 (the last row) the message
            ' shows and nothing loads.
            For sw = 0 To MaxRowSV

                surname_idA = Dtset_S_V.Tables("QRY_1").Rows(sw).Item("surname_id")

                If Surname_Id = surname_idA Then
                    If sw = MaxRowSV Then
                        MsgBox("Unable to Move Forward as this is the last family file", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    track_forward = -1
                    Surname_Id = Dtset_S_V.Tables("QRY_1").Rows(sw + 1).Item("surname_id")
                    Exit For

                End If

            Next sw

            ' If the current family is not in the list (for example a new file, or one filtered
            ' out by the mode), navigation starts at the first row.
            If track_forward = 0 Then
                Surname_Id = Dtset_S_V.Tables("QRY_1").Rows(0).Item("surname_id")
            End If

            ' A load result of -1 leaves the editor in a blank new-file state, without the
            ' pre-fill dialog, rather than showing a half-loaded family.
            lk = Load_family_file()

            If lk = -1 Then
                Setup_New_Family_File(-1)
            End If

            ' Re-runs the master-menu selection handler so the panel shown matches the newly
            ' loaded family.
            Grid_Master_Menu_SelectionChanged(sender, dummy)

        Catch ex As Exception
            err("Editor Load Next Family", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the search dialog and loads the family chosen there. Unlike Next and Previous, the
    ''' save prompt and cloud check run before the move-permission check.
    ''' </summary>
    Private Sub Tool_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Find.Click
        Dim opn As Int32
        Try


            If Test_Validate() = -1 Then Exit Sub

            If Check_For_Saving_File(0) = -1 Then Exit Sub

            Cloud_Zip.Check_Saving_Cloud_File()

            If File_Move_Security() = -1 Then Exit Sub
            ' pass1 is cleared before the dialog so that an old -1 from an earlier dialog is not
            ' read as a new choice. The chosen id comes back in pass2.
            pass1 = 0
            Editor_Search.ShowDialog()
            If pass1 = -1 Then
                Surname_Id = pass2
                opn = Load_family_file()
                If opn = -1 Then
                    Setup_New_Family_File(-1)
                End If
            End If
            Grid_Master_Menu_SelectionChanged(sender, dummy)
        Catch ex As Exception
            err("Editor Find Family", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Offers to save pending edits before the caller leaves the current view. sw picks the
    ''' message: 0 is general navigation with Yes/No/Cancel, and 1–10 are Notes, Portrait, SMS,
    ''' Email, Map, Library, relationship jump, moving a person, opening another file and
    ''' visitation. Returns -1 when the caller must stop, and 0 otherwise.
    ''' </summary>
    Private Function Check_For_Saving_File(ByVal sw As Int32) As Int32

        Dim ans As Int32
        Dim No_Changes As Int32

        ' Nothing is prompted or saved unless Global_Change is -1. The Cancel_all_operations test
        ' at the end still runs in every case.
        If Global_Change = -1 Then

            ' Collects the current person's edits into the family data before any save decision,
            ' so a save includes them.
            update_current_person_data()

            ' The user is asked only when Auto Save is off and the program is not in evaluation
            ' mode. A sw above 10 matches no case, so ans stays 0 and nothing is saved.
            If Family_Auto_Save = 0 And evaluation = 0 And No_Changes = 0 Then
                Select Case sw
                    Case 0
                        ' Only code 0 offers Cancel. Choosing No here leaves the edits unsaved but
                        ' still lets the caller continue.
                        ans = MsgBox("This file has been altered." + Carriage_R_D + "Do you wish to save the family file?" + Carriage_R_D + "(An option exists to 'Auto Save'. This option is found in the 'Family File' by pressing the 'File' drop down menu found in the top left hand corner of the family file)", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Pc)
                    Case 1
                        ' For the area codes, No (MsgBox result 7) returns -1, so the area is not
                        ' entered with unsaved edits.
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before entering the 'Notes' area." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 2
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before entering the 'Portrait' area." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 3
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before entering the 'SMS' area." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 4
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before entering the 'Email' area." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 5
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before entering the 'Map' area." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 6
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before entering the 'Library' area." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 7
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before using the relationship jump to another file." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 8
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before moving a person." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)

                        If ans = 7 Then
                            Return -1
                        End If
                    Case 9
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before opening another family file." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If
                    Case 10
                        ans = MsgBox("This file has been altered. It is necessary to save the family file before requesting a visitation." + Carriage_R_D + "Do you wish to save the family file?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                        If ans = 7 Then
                            Return -1
                        End If

                End Select

                If evaluation = -1 Then
                    ans = MsgBox("At this point the program needs to save changes to the family file, but because the program is currently in 'Evaluation' mode those changes will not be saved. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    Global_Change = 0
                End If

                ' Yes is MsgBox result 6, and only then is the family saved.
                If ans = 6 And evaluation = 0 Then
                    Save_Family_data()
                    allow_exit_editor = 0
                End If
                ' Cancel is MsgBox result 2, and it stops the caller.
                If ans = 2 Then
                    Return -1
                End If
            Else
                ' With Auto Save on or in evaluation mode, nothing is asked. Evaluation mode shows
                ' a notice and clears Global_Change without saving, and otherwise the file is
                ' saved silently.
                If evaluation = -1 Then
                    ans = MsgBox("At this point the program needs to save changes to the family file, but because the program is currently in 'Evaluation' mode those changes will not be saved. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    Global_Change = 0
                Else
                    Save_Family_data()
                    allow_exit_editor = 0
                End If

            End If
        End If

        ' Cancel_all_operations = -1 makes the caller stop even when the save step above ran or
        ' was skipped.
        If Cancel_all_operations = -1 Then
            Return -1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Mirrors Tool_Next_Click but moves to the earlier row, using the same guards, query choice
    ''' and one-row rule.
    ''' </summary>
    Private Sub Tool_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Previous.Click
        Dim st_test As String
        Dim surname_idA As Int32
        Dim surname_idB As Int32
        Dim track_forward As Int32
        Dim sw As Int32

        Try

            If Test_Validate() = -1 Then Exit Sub

            If File_Move_Security() = -1 Then Exit Sub

            If Check_For_Saving_File(0) = -1 Then Exit Sub

            Cloud_Zip.Check_Saving_Cloud_File()

            st_test = ""
            Select Case Editor_Navigate_Mode
                Case 0
                    st_test = "Qry_move_up_down"
                Case 1
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 0 or [condition]= 1 ;"
                Case 2
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 0 ;"
                Case 3
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 1 ;"
                Case 4
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 2 ;"
                Case 5
                    st_test = "SELECT * FROM [Qry_move_up_down] WHERE [condition]= 3 ;"
            End Select


            OpenSV(st_test)

            If MaxRowSV < 1 Then
                If MaxRowSV = 0 Then
                    surname_idA = Dtset_S_V.Tables("QRY_1").Rows(0).Item("surname_id")
                    If Surname_Id <> surname_idA Then
                        GoTo skip_no
                    End If
                End If
                MsgBox("Unable to move this family file as no further records exist")
                Exit Sub
            End If
skip_no:

150:
            ' surname_idB holds the id of the row before the one being checked. It starts at -1,
            ' so a match with no earlier row is refused.
            surname_idB = -1
            track_forward = 0

            For sw = 0 To MaxRowSV

                surname_idA = Dtset_S_V.Tables("QRY_1").Rows(sw).Item("surname_id")


                If Surname_Id = surname_idA Then
                    ' With rows 12, 7, 30, moving from 30 goes to 7, while at 12 (row 0) the
                    ' message shows and nothing loads.
                    If sw = 0 Then
                        MsgBox("Unable to move 'Previous' as this is the last family file", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                    If surname_idB = -1 Then
                        MsgBox("Unable to Move 'Previous' as this is the last family file", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                    track_forward = -1
                    Surname_Id = surname_idB
                    Exit For

                End If
                surname_idB = surname_idA
            Next sw

            ' A current family that is not in the list makes the move go to the first row, as in
            ' Tool_Next_Click.
            If track_forward = 0 Then
                Surname_Id = Dtset_S_V.Tables("QRY_1").Rows(0).Item("surname_id")
            End If

            Dim lk As Int32

            lk = Load_family_file()

            If lk = -1 Then
                Setup_New_Family_File(-1)
            End If

            Grid_Master_Menu_SelectionChanged(sender, dummy)
            Exit Sub


        Catch ex As Exception
            err("Editor Previous", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the visitation-request dialog for a saved family and then reloads that family's
    ''' visitation history into visitation_list.
    ''' </summary>
    Private Sub ToolStripButton1_Visitation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Visitation.Click
        Dim nm2 As String
        Try
            If Test_Validate() = -1 Then Exit Sub

            ' A Secure_Test(47) result above 0 ends the click.
            If Secure_Test(47) > 0 Then Exit Sub

            If Check_For_Saving_File(10) = -1 Then Exit Sub

            ' The cloud-file check runs only when at least one *.CLN file is present in the guest
            ' edit folder. The navigation handlers run it unconditionally.
            If CountFiles(Drop_Box_Guest_Edit_File_Folder, "*.CLN") > 0 Then
                Cloud_Zip.Check_Saving_Cloud_File()
            End If

            If Family_File_Mode = 1 Then
                MsgBox("Unable to enter the Visitation Request area until this New family file has been saved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Surname_Id must be positive, and otherwise the message says the file must be saved
            ' first.
            If Surname_Id > 0 Then

                ' Any of the three network or visitation lock checks returning -1 ends the click
                ' before the dialog opens.
                If Network_Check_Lock_area(1) = -1 Then Exit Sub
                If Network_Lock_Area(2) = -1 Then Exit Sub
                If visitation_setup_lock_check() = -1 Then Exit Sub

                pass1 = Surname_Id

                nm2 = ""
                ' PassA becomes the trimmed surname, a space, and the Left1 value of the first
                ' adult entry, followed by " & " and the second adult's value when there are two
                ' or more. An empty Adult_list makes Items(0) throw, and the Catch handles it.
                nm2 = Left1(Adult_list.Items(0).ToString, 1)
                If Adult_list.Items.Count > 1 Then
                    nm2 = nm2 & " & " & Left1(Adult_list.Items(1).ToString, 1)
                End If
                PassA = Trim(Surname.Text) & " " & nm2

                ' family_editor_active is -1 only while the dialog is open.
                family_editor_active = -1
                Pastoral_Visitation_Request.ShowDialog()
                family_editor_active = 0

                ' pass4 = -1 after the dialog is taken as a change to the visitations, and only
                ' then is the grid rebuilt from tbl_visitation.
                If pass4 = -1 Then

                    OpenSV("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & CStr(Surname_Id) & ";")

                    Dim rw As Int32
                    Dim crw As Int32
                    Dim Bdr As Int32
                    visitation_list.Rows.Clear()

                    ' Columns 3 and 4 get "Yes" when the pre-visit or post-visit comment is
                    ' non-empty.
                    For crw = 0 To MaxRowSV

                        rw = visitation_list.Rows.Add()
                        visitation_list.Rows(rw).Cells(0).Value = Date_Short_Time(CStr(ViewSV("Date1", crw)))
                        visitation_list.Rows(rw).Cells(1).Value = ViewSV("Requested_by", crw)
                        visitation_list.Rows(rw).Cells(2).Value = ViewSV("visitor", crw)
                        visitation_list.Rows(rw).Cells(5).Value = ViewSV("Pre_comments", crw)
                        visitation_list.Rows(rw).Cells(6).Value = ViewSV("Comments", crw)

                        If Len(visitation_list.Rows(rw).Cells(5).Value) > 0 Then
                            visitation_list.Rows(rw).Cells(3).Value = "Yes"
                        End If
                        If Len(visitation_list.Rows(rw).Cells(6).Value) > 0 Then
                            visitation_list.Rows(rw).Cells(4).Value = "Yes"
                        End If

                        ' Bdr starts at 0, so only the first row returned fills the Pre_Visit_Note
                        ' and Post_Visit_Note boxes.
                        If Bdr = 0 Then
                            Bdr = -1
                            Post_Visit_Note.Text = visitation_list.Rows(rw).Cells(6).Value
                            Pre_Visit_Note.Text = visitation_list.Rows(rw).Cells(5).Value
                        End If
                    Next
                    work_main_menu_Individual_status()

                End If
            Else
                MsgBox("Unable to access 'Visit Request' until this family file is saved", MsgBoxStyle.Information, Pc)
            End If

        Catch ex As Exception
            err("Editor visitation", ex, "", 0)
        End Try
    End Sub

#Region "Toolbox"

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The help handlers pass the form's Tag and a code from 1 to 5 to ToolBox_Help.
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(3)
    End Sub

#End Region

    ''' <summary>
    ''' Requires Secure_Test(45) to return 0 or less, an accepted save prompt (code 3) and a saved
    ''' family. It then hands mode 3, the surname and the family id to the SMS dialog through the
    ''' shared values.
    ''' </summary>
    Private Sub Tool_Sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Sms.Click
        Try
            If Test_Validate() = -1 Then Exit Sub
            If Secure_Test(45) > 0 Then Exit Sub
            If Check_For_Saving_File(3) = -1 Then Exit Sub
            If Family_File_Mode = 1 Then
                MsgBox("Unable to enter the SMS area until this 'New' family file has been saved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' pass1 is cleared before the dialog opens so an earlier value is not carried in.
            pass1 = 0
            Sms_Mode = 3
            PassA = Trim(Surname.Text)
            pass2 = Surname_Id
            B_Flexible_Sms_Control.ShowDialog()
        Catch ex As Exception
            err("Editor SMS", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same order as the SMS handler, with Secure_Test(30) and save code 4.
    ''' </summary>
    Private Sub Tool_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Email.Click
        Try
            If Test_Validate() = -1 Then Exit Sub
            If Secure_Test(30) > 0 Then Exit Sub
            If Check_For_Saving_File(4) = -1 Then Exit Sub
            If Family_File_Mode = 1 Then
                MsgBox("Unable to enter the Email area until this 'New' family file has been saved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            pass1 = 0
            Email_Mode = 3
            PassA = Trim(Surname.Text)
            pass2 = Surname_Id
            ' Allow_family_to_be_added_to_list is set to -1 for the email dialog.
            Allow_family_to_be_added_to_list = -1

            B_Flexible_Email_Control.ShowDialog()

        Catch ex As Exception

            err("Editor Email", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Unlike SMS and Email, no Secure_Test is made here. Only validation, save code 5 and the
    ''' new-file check guard the mapping dialog.
    ''' </summary>
    Private Sub Tool_Map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Map.Click
        Try
            If Test_Validate() = -1 Then Exit Sub
            If Check_For_Saving_File(5) = -1 Then Exit Sub
            If Family_File_Mode = 1 Then
                MsgBox("Unable to enter the Mapping area until this 'New' family file has been saved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            PassA = Trim(Surname.Text)
            pass2 = Surname_Id
            Mapping_Control.ShowDialog()

        Catch ex As Exception

            err("Editor Map", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Matches Tool_Find_Click without the Try block and without the later grid-selection refresh.
    ''' </summary>
    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        If Test_Validate() = -1 Then Exit Sub

        If Check_For_Saving_File(0) = -1 Then Exit Sub

        Cloud_Zip.Check_Saving_Cloud_File()

        If File_Move_Security() = -1 Then Exit Sub
        pass1 = 0
        Editor_Search.ShowDialog()
        If pass1 = -1 Then
            Surname_Id = pass2
            Dim lk As Int32
            lk = Load_family_file()

            If lk = -1 Then
                Setup_New_Family_File(-1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only validation runs when the Toolbox drop-down is clicked.
    ''' </summary>
    Private Sub ToolStripDropDownButton_Toolbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton_Toolbox.Click
        If Test_Validate() = -1 Then Exit Sub
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    ''' <summary>
    ''' Runs the save prompt and cloud check before handing the form to ToolBox_Navigate with code
    ''' 1.
    ''' </summary>
    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        If Test_Validate() = -1 Then Exit Sub

        If Check_For_Saving_File(0) = -1 Then Exit Sub

        Cloud_Zip.Check_Saving_Cloud_File()

        ToolBox_Navigate(Me, 1)
    End Sub

    ''' <summary>
    ''' The family-file lock is released before Toolbox_Close runs. cl starts at 0, and if it is -1
    ''' after that call the lock is taken again with the same lock_memory.
    ''' </summary>
    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim cl As Int32

        If Test_Validate() = -1 Then Exit Sub

        If Check_For_Saving_File(0) = -1 Then Exit Sub

        Cloud_Zip.Check_Saving_Cloud_File()

        Unlock_Family_File(lock_memory)

        Toolbox_Close(cl)

        If cl = -1 Then
            Lock_Family_File(lock_memory)
        End If

    End Sub


End Class
