Imports System.Threading

Partial Public Class Roll
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton_Load_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Load.Click
        Dim i, err_code As Integer
        Dim message_a, message_b As String
        Dim r_dt, f_dt, t_dt As String
        Dim obj As Object
        Dim temp_id As Integer
        Dim temp As String

        Try
            'CHECK FOR READ ONLY ACCESS
            If security_mode = -1 Then
                If security_level(31) = -1 Then
                    message_a = "Unable to create a new record or perform a save operation with your password." & Chr(13) & Chr(13)
                    message_b = "Security only allows you Read Only Access to the Family Data within Pastoral Care"
                    MsgBox(message_a & message_b, MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            'END OF CHECK FOR READ ONLY ACCESS

            'Check to see if a Roll proejct is selected.
            If Project.SelectedIndex = -1 Then
                i = MsgBox("Unable to enter a Roll project as no Roll projects have been setup. Please go to the roll setup area that is accessed from the main menu setup tab to enter a new roll project.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            'Check to see if a date is selected for a view old record. IF not show error then exit.
            If View_Record.Checked = True Then
                If Old_Record.SelectedIndex = -1 Then
                    MsgBox("Please choose which date you wish to load first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            ' if the family options module is setup then check if a roll project is being edited by another user
            If Network = -1 Then
                'Checks whether the Roll Setup area is locked by another user, if so exit
                Call OpenSV("tbl_locked_area")

                ' Any row with area 5 blocks entry, whoever owns it. This check runs before this
                ' user's own project lock is written, so leaving here needs no unlock.
                For i = 0 To MaxRowSV
                    'Modify this for more or a set location determined by the Roll Area in the table 5 = roll
                    If ViewSV("locked_area", i) = 5 Then
                        message_a = "Unable to enter this Roll as another user in the Roll Setup area" & Carriage_R_D
                        message_b = "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'."
                        MsgBox(message_a & message_b, MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next i

                'Used to see if the roll project is in use or not.
                Try
                    'login id used to indicae which project is being attended.
                    Call OpenSE("tbl_roll_locked")
                    ' Writing a lock row holding the project id claims the project. Any exception
                    ' from these steps is treated as the project already being held, so the user
                    ' is stopped before anything is loaded.
                    Call AddRowSE()
                    Call RowDataSE("roll_locked", ComboItemD(Project, Project.SelectedIndex))
                    Call UpdateRowSE()
                    Call SaveSE()

                Catch ex As Exception

                    message_a = "Unable to enter this Roll Project as another user is either editing this Roll Project or is in the Roll Setup area." & Carriage_R_D
                    message_b = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Roll Project. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Roll project found in the Setup area at the Main Menu."
                    MsgBox(message_a & message_b, MsgBoxStyle.Information, Pc)
                    Exit Sub
                End Try
            End If

            ' END IF THE FAMILY OPTIONS MODULE IS SETUP THEN CHECK IF A ROLL PROJECT IS BEING EDITED BY ANOTHER USER

            'IF ADDING A RECORD DATE THEN PROVIDE ERROR IF DATE ALREADY EXISTS
            If Add_Record.Checked = True Then
                Call Close_Preflight_Windows()

                '=========================================
                r_dt = Date_Short_Time(add_date.Value)
                f_dt = DB_Date_Format(r_dt)
                ' Slashes become underscores, so the same date can be used where "/" is not
                ' wanted.
                Cloud_Date = f_dt.Replace("/", "_")

                'Bult of loading data into the Roll Date to fill other tables same time
                ' if the date already exists reject entry and exit sub
                Call OpenSE("SELECT * FROM [tbl_roll_date] WHERE [roll_date] = #" & f_dt & "# AND [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                If MaxRowSE > -1 Then
                    i = MsgBox("This date has already been used. Please enter another date or choose the View / Alter option to edit an existing date.", MsgBoxStyle.Information, Pc)
                    Call Unlock_network()
                    Exit Sub
                End If
                '========================================

                'Creates a unique ID number for the new roll date
                If get_unique_id(temp_id, 14) = -1 Then
                    ' open a database connection and write the information to the table
                    Call AddRowSE()
                    Call RowDataSE("roll_date_id", temp_id)
                    Call RowDataSE("roll_date", r_dt)
                    Call RowDataSE("roll_project_id", ComboItemD(Project, Project.SelectedIndex))
                    Call UpdateRowSE()
                    Call SaveSE()
                Else
                    MsgBox("Unable to create unique Roll ID for a new record, please close Pastoral Care and restart it then try again", MsgBoxStyle.Information, Pc)
                    Call Unlock_network()
                    Exit Sub
                End If
            End If


            'IF ADDING A RECORD DATE THEN PROVIDE ERROR IF DATE ALREADY EXISTS

            ToolStripButton_Load.Enabled = False 'forces the recaching of the data

            'Used to reset the form to a valid loaded state. Some of these states will be reset again through out the code.
            setup_panel.Enabled = False
            with_none.Items.Clear()
            with_att.Items.Clear()
            c_date = ""
            'Kiosk code setup
            Format_Progress_Run = 1
            ' This flag is -1 only while the modal dialog builds Master_Table. It is reset as soon
            ' as the dialog closes so later builds use the normal order.
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0

            ' with the table built this code then scans the MasterTable and writes the info to the array
            'This array is used later to update and write data.
            If Master_Table.Rows.Count = 0 Then

            Else
                ' Each row matches the Master_Table row at the same index, and that index is the
                ' item data given to ListBuild. Column 0 is the person id (Item 3), column 1 is
                ' Item 2 and column 2 is the attendance code.
                ReDim Personal_Info(Master_Table.Rows.Count - 1, 2)

                If Add_Record.Checked = True Then

                    For a = 0 To Master_Table.Rows.Count - 1
                        Personal_Info(a, 0) = Master_Table.Rows(a).Item(3)
                        Personal_Info(a, 1) = Master_Table.Rows(a).Item(2)
                        ' For a new date nobody has attendance yet, so everyone starts at code 0
                        ' in the left list.
                        Personal_Info(a, 2) = 0
                        'LOAD WITH NONE LEFT PANEL
                        Call ListBuild(with_none, Master_Table.Rows(a).Item(0) & " " & Master_Table.Rows(a).Item(1), a)
                    Next

                    'store the new date ID for later use.
                    Current_Date_id = temp_id

                Else

                    'store the current date ID for later use.
                    Current_Date_id = ListItemD(Old_Record, Old_Record.SelectedIndex)

                End If

                If View_Record.Checked = True Then

                    r_dt = Date_Short_Time(ListDesc(Old_Record, -1))
                    f_dt = DB_Date_Format(r_dt)
                    Cloud_Date = f_dt.Replace("/", "_")

                    Call ListItemD(Old_Record, Old_Record.SelectedIndex)

                    Common_Progress_Load.Show()
                    Common_Progress_Load.ProgressBar.Maximum = Math.Max(0, Master_Table.Rows.Count - 1)
                    Application.DoEvents()


                    ' This query holds the saved attendance for the chosen date. If it returns no
                    ' rows, every person falls to the left list with code 0.
                    Call OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & " AND [roll_date_id]=" & ListItemD(Old_Record, Old_Record.SelectedIndex) & ";")

                    'Get the data from the attendance table and loads the lookuptable
                    For i = 0 To Master_Table.Rows.Count - 1
                        Personal_Info(i, 0) = Master_Table.Rows(i).Item(3)
                        Personal_Info(i, 1) = Master_Table.Rows(i).Item(2)
                        If MaxRowSV > -1 Then

                            ' An empty match means this person has no attendance row for the date.
                            obj = LRow("person_id=" & Val(Master_Table.Rows(i).Item(3)))
                            If obj.length > 0 Then
                                Personal_Info(i, 2) = Vrow(obj(0)("attendance"))

                                ' Code 128 and a missing row are both stored as 0, so the array
                                ' only ever holds 0 or a real code for people in the left list.
                                If Personal_Info(i, 2) <> 128 Then ' (if personal_info is 128 or ATTENDANCE CODE = 128 then the attendance will be NONE AS THEY HAVE NOT BEEN ON THE ROLL OR HAVE BEEN ON THE ROLL BUT HAVEN'T YET BEEN GIVEN AN ATTENDANCE CODE.
                                    'LOAD WITH ATTENDANCE RIGHT PANEL
                                    Call ListBuild(with_att, Master_Table.Rows(i).Item(0) & " " & Master_Table.Rows(i).Item(1), i)

                                Else ' this will put people who have been on the roll but hadn't been given attendance yet.
                                    'LOAD WITH NONE LEFT PANEL
                                    Call ListBuild(with_none, Master_Table.Rows(i).Item(0) & " " & Master_Table.Rows(i).Item(1), i)
                                    Personal_Info(i, 2) = 0
                                End If

                            Else
                                'LOAD WITH NONE LEFT PANEL
                                Call ListBuild(with_none, Master_Table.Rows(i).Item(0) & " " & Master_Table.Rows(i).Item(1), i)
                                Personal_Info(i, 2) = 0

                            End If
                        Else
                            'LOAD WITH NONE LEFT PANEL
                            Call ListBuild(with_none, Master_Table.Rows(i).Item(0) & " " & Master_Table.Rows(i).Item(1), i)
                            Personal_Info(i, 2) = 0
                        End If

                        If i > Common_Progress_Load.ProgressBar.Value Then
                            Common_Progress_Load.ProgressBar.Value = i
                            Common_Progress_Load.Refresh()
                        End If
                    Next

                End If

                Common_Progress_Load.Dispose()

                'Used to load the visitors to amount fields
                Call OpenSV("SELECT * FROM [tbl_roll_visitors] WHERE [roll_date_id]=" & Current_Date_id & ";")
                For i = 0 To MaxRowSV
                    temp_id = ViewSV("service_id", i)
                    For f = 0 To Visitors_grid.Rows.Count - 1
                        If temp_id = Visitors_grid.Rows(f).Cells(2).Value Then
                            Visitors_grid.Rows(f).Cells(1).Value = Val(ViewSV("visitors", i))
                        End If
                    Next
                Next
                ' Empty or non-numeric cells give Val = 0, so every count shows as "0" rather than
                ' being left blank.
                For f = 0 To Visitors_grid.Rows.Count - 1
                    If Val(Visitors_grid.Rows(f).Cells(1).Value) = 0 Then
                        Visitors_grid.Rows(f).Cells(1).Value = ("0")
                    End If
                Next
                'END  - Used to load the visitors to amount fields

            End If

            'if no records found and exit at this point 
            If (with_att.Items.Count + with_none.Items.Count) = 0 Then

                err_code = 100
                Me.BringToFront()
                family_portrait.Enabled = False
                without_total.Text = ""
                with_total.Text = ""
                current_Edit_date.Text = ""
                ToolStripButton_Load.Enabled = True
                ToolStripButton1_save.Enabled = False
                'New code added october 2023 - app not setup to save or update if no data is in the records
                ToolStripButton1_Update.Enabled = False
                'Added code to disable the kiosk until a year is selected
                ToolStripButton1_Kiosk_Main.Enabled = False
                'New code added october 2023 - app not setup to save or update if no data is in the records

                ToolStripButton_Filters.Enabled = True
                ToolStripButton_Load.Enabled = True
                entry_Panel.Enabled = False
                setup_panel.Enabled = True
                Call Turn_Visitor_Grid_off()

                Btn_Date_Notes.Image = My.Resources.notes_none

                Call Unlock_network()

                MsgBox("No people found for loading in", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Disable_portrait_display = 0 Then
                family_portrait.Enabled = True 'family portrait enabled on roll mus tbe enabled manually
            End If
            ' The two totals are taken only after both lists are fully built.
            without_total.Text = with_none.Items.Count
            with_total.Text = with_att.Items.Count
            ToolStripButton_transfer.Enabled = False
            ToolStripButton_Load.Enabled = False
            ToolStripButton1_save.Enabled = True
            'New code added october 2023 - app not setup to save or update if no data is in the records
            ToolStripButton1_Update.Enabled = True
            ToolStripButton_Filters.Enabled = False
            'Added code to disable the kiosk until a year is selected
            ToolStripButton1_Kiosk_Main.Enabled = True
            'Added code to disable the kiosk until a year is selected

            Call Turn_Visitor_Grid_on()
            setup_panel.Enabled = False

            entry_Panel.Enabled = True

            ' In Add mode the label text comes from the picker. In View mode it is the list entry
            ' exactly as displayed.
            If Add_Record.Checked = True Then
                c_date = Date_Short_Time(add_date.Value)
            Else
                c_date = Old_Record.SelectedItem.ToString
            End If
            current_Edit_date.Text = "Roll Date = " & c_date
            attendance.Focus()

            Call Test_Notes_Active()
            Btn_Date_Notes.Enabled = True
            ' Both counters are reset last, so changes made during loading count as none.
            change = 0
            visitors_change = 0

        Catch ex As Exception
            temp = ""
            Call Error_Control.err("Roll Load Record", ex, temp, 0)

        End Try

    End Sub


    Public Sub Test_Notes_Active()
        ' Any memo row for the date shows the active-notes image. Current_Date_id must be set
        ' before this is called.
        Call OpenSV("SELECT * FROM [tbl_roll_memo] WHERE [roll_date_id]=" & Current_Date_id & ";")
        If MaxRowSV > -1 Then
            Btn_Date_Notes.Image = My.Resources.notes_active
        Else
            Btn_Date_Notes.Image = My.Resources.notes_none
        End If
    End Sub


    Private Sub Unlock_network()

        ' This removes every lock row for the selected project, not just one. Errors are
        ' swallowed, so a failed unlock never stops the caller from exiting.
        If Network = -1 Then
            Try
                Call OpenSE("SELECT * FROM [tbl_roll_locked] WHERE [roll_locked]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                Call DeleteAllRowsSE()
                Call SaveSE()
            Catch ex As Exception
            End Try
        End If

    End Sub

End Class
