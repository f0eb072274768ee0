' Sets up the Child Safe form and loads the people for one compliance. On first show the form asks
' for a password or switches to training data, then fills the twelve-entry security_level array
' and uses it to show or hide the record panels. Setup_Form_Settings fills the Project combo with
' compliances and calls setup_compliance, which rebuilds every lookup list for current_compliance
' and clears the record fields. The load button opens a dialog that returns its choices through
' the shared pass variables, claims a network lock for the compliance, builds Master_Table and
' filters its rows into People. Item_list switches between the records and reports tabs and sets
' the toolbar buttons to match.
Imports System.Data.OleDb
Imports TXTextControl
Imports TXTextControl.DocumentServer.Pdf
Imports GrapeCity.ActiveReports
Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Id of the compliance this form last locked on the network, or -1 before any lock. The load
    ''' button compares it with the current Project selection so that a compliance it already holds
    ''' is not locked a second time.
    ''' </summary>
    Dim compliance_loaded As Integer = -1
    ''' <summary>
    ''' Id passed to Save_Record when pending changes are saved before a reload or a switch to
    ''' reports.
    ''' </summary>
    Dim Current_person_id As Integer = -1
    ''' <summary>
    ''' Twelve access flags, indices 0 to 11, filled in CarePlus_Shown. Indices 0 to 4 control the
    ''' record panels and index 6 controls access to reports.
    ''' </summary>
    Dim security_level(11) As Integer

    Public Sub New()
        ' Scaling is set before InitializeComponent creates the controls, and the rescale step
        ' runs only after they exist.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub CarePlus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            PictureBox1.Image = My.Resources.Report_Background
            Format_Family_Mode = 0
            Setup_Window_Size(Me)
            Setup_Caption(Me)

            'This is the help scripts that is from the help class
            LoadHelp(Me)
            'Setup form
            Change_To_Arial_10_Font(Procedure)

            Prepare_Tab(TabControl, 0)
            Dim item(1) As String
            Dim itemdata(1) As Integer
            ' The itemdata values 0 and 1 become current_tab in Item_list_SelectedIndexChanged and
            ' are used directly as TabControl page indices.
            item(0) = "Add/Edit Records"
            itemdata(0) = 0
            item(1) = "Reports"
            itemdata(1) = 1
            Create_List(item, itemdata, Item_list)

            Setup_Form_Settings()


            ' The first flags entry is an empty string, so index 0 means no flag.
            ComboBuild(flags, "", -1)
            ComboBuild(flags, "Risk Rating", -1)
            ComboBuild(flags, "Current Status", -1)
            ComboBuild(flags, "Review", -1)
            ComboBuild(flags, "Incident Status", -1)

            ' The individual surname box is checked by default and is unchecked only when the
            ' settings file exists.
            If IO.File.Exists(Local_Path + "local_settings\ChildSafe_Enable_Individual.dat") = False Then
                individual_surnames.Checked = True
            Else
                individual_surnames.Checked = False
            End If

        Catch ex As Exception
            Dim neg_one As String = ""
            ' Any failure during load goes to err under this title and does not stop the form from
            ' opening.
            err("Child Safe Load Form", ex, neg_one, 0)

        End Try
    End Sub

    Public Sub Setup_Form_Settings()

        ' Each compliance is added with its compliance_id as item data, and current_compliance
        ' reads that id back.
        OpenSV("qry_careplus_load_compliance")
        For i = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("compliance", i), ViewSV("compliance_id", i))
        Next
        ' -1 stays in current_compliance when there are no compliances. setup_compliance then
        ' returns early, because an empty combo has no selection.
        current_compliance = -1
        If Project.Items.Count > 0 Then
            Retrieve_Project_Position(3, Project)
            current_compliance = ComboItemD(Project, Project.SelectedIndex)
        Else
            Item_list.Enabled = False
            ToolStripButton_Schedule.Enabled = False
        End If
        ' Runs even when the list is empty, so the early exit in setup_compliance covers the case
        ' with no compliances.
        setup_compliance()

    End Sub
    Public Sub setup_compliance()

        ' Without a selected compliance the lists are left as they are and no query runs.
        If Project.SelectedIndex = -1 Then Exit Sub

        'Clear all settings
        Risk.Items.Clear()
        Status.Items.Clear()
        Review.Items.Clear()
        incident_status_combo.Items.Clear()
        Procedure.Items.Clear()
        CarePlus_event.Rows.Clear()
        CarePlus_comment.Rows.Clear()

        ' Every query below filters on this id. If current_compliance has not been set, the lists
        ' fill from whatever id it holds.
        Dim look As Integer = current_compliance

        'load combos
        ComboBuild(Risk, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" & look & ";")
        For i = 0 To MaxRowSV
            ComboBuild(Risk, ViewSV("risk", i), ViewSV("risk_id", i))
        Next
        ComboBuild(Status, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" & look & ";")
        For i = 0 To MaxRowSV
            ComboBuild(Status, ViewSV("status", i), ViewSV("status_id", i))
        Next
        ComboBuild(Review, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" & look & ";")
        For i = 0 To MaxRowSV
            ComboBuild(Review, ViewSV("reviews", i), ViewSV("reviews_id", i))
        Next
        ComboBuild(incident_status_combo, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_incident] WHERE [compliance_id]=" & look & ";")
        For i = 0 To MaxRowSV
            ComboBuild(incident_status_combo, ViewSV("Incident", i), ViewSV("incident_id", i))
        Next

        'setup_main control
        If Risk.Items.Count > 0 Then
            Risk.SelectedIndex = 0
        End If
        If Status.Items.Count > 0 Then
            Status.SelectedIndex = 0
        End If
        If Review.Items.Count > 0 Then
            Review.SelectedIndex = 0
        End If

        'setup_list control
        OpenSV("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" & look & ";")
        For i = 0 To MaxRowSV
            ListBuild(Procedure, ViewSV("procedure1", i), ViewSV("procedure_id", i))
        Next
        OpenSV("SELECT * FROM [qry_careplus_load_event] WHERE [compliance_id]=" & look & ";")
        For i = 0 To MaxRowSV
            ' The middle column is added empty and the record id goes in the third column, where
            ' later code can find the row's id.
            CarePlus_event.Rows.Add(ViewSV("event", i), "", ViewSV("event_id", i))
        Next
        OpenSV("SELECT * FROM [qry_careplus_load_comment] WHERE [compliance_id]=" & look & ";")
        For i = 0 To MaxRowSV
            CarePlus_comment.Rows.Add(ViewSV("comment", i), "", ViewSV("comment_id", i))
        Next

        Notes.Text = ""
        ' Zeroing both change markers stops the cleared fields from being treated as unsaved edits
        ' by the load button or the tab switch.
        Notes_Change = 0
        change = 0
        'clear notifications
        Application_records.Items.Clear()
        app_notes.Text = ""
        application_approved_by.Text = ""
        app_notes.Text = ""
        Approval.Text = ""
        'Refees / references 
        referee_records.Items.Clear()
        referee_given.Text = ""
        referee_surname.Text = ""
        referee_phone.Text = ""
        referee_address.Text = ""
        referee_note.Text = ""
        'clear incidents
        incident_records.Items.Clear()
        incident_time.Text = ""
        incident_recorded.Text = ""
        incident_recorded_time.Text = ""
        incident_recorded_by.Text = ""
        incident_investagated.Text = ""
        incident_reported.Text = ""
        incident_people.Text = ""
        incident_conclusion.Text = ""
        incident_status.Text = ""
        'clear audit 

        Audit2.Rows.Clear()
        flags.SelectedIndex = -1
        CarePlus_event.ClearSelection()
        CarePlus_comment.ClearSelection()
        Procedure.SelectedIndex = -1
        'clear buttons

        btn_Edit_Incident.Enabled = False
        btn_Edit_Referee.Enabled = False
        btn_Edit_Application.Enabled = False

    End Sub
    ''' <summary>
    ''' Test_Validating is reset, then focus moves to focus_text. Any handler that runs during that
    ''' focus change can set it to -1, and the function then returns -1 so the caller can stop.
    ''' Otherwise it returns 0.
    ''' </summary>
    Private Function Test_Validate() As Integer
        Test_Validating = 0
        focus_text.Focus()
        If Test_Validating = -1 Then
            Test_Validate = -1
        Else
            Test_Validate = 0
        End If
    End Function
    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click
        Try
            ' Stops the load when the field being left did not pass validation.
            If Test_Validate() = -1 Then Exit Sub

            If Project.SelectedIndex = -1 Then
                MsgBox("Unable to enter a Child Safe Compliance as no Compliances have been setup. Please go to the Child Safe setup area that is accessed from the main menu setup tab.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' The pass variables carry data in and out of ChildSafe_Load_Records. pass1 is cleared
            ' before the dialog, and a value of -1 afterwards means cancel. After the dialog,
            ' pass2 is read as the load type and pass4 to pass6 as the risk, status and review
            ' filter ids.
            pass1 = 0
            pass2 = ComboItemD(Project, -1)
            ChildSafe_Load_Records.ShowDialog()
            Me.BringToFront()

            If pass1 = -1 Then
                Exit Sub
            End If

            ' Unsaved edits to the current person are saved before the lists are cleared, and the
            ' network lock is released before a new one is claimed.
            If change = True Then
                Save_Record(Current_person_id)
            End If
            Unlock_network()
            Reset_To_Start()

            Dim load_type As Integer = pass2
            Dim risk_load As Integer = pass4
            Dim status_load As Integer = pass5
            Dim review_load As Integer = pass6


            'Disable network locking for this item
            If Network = True Then

                ' A row with locked_area 6 blocks entry for everyone until it is removed, whatever
                ' compliance is selected.
                OpenSV("tbl_locked_area")
                For iii = 0 To MaxRowSV
                    If ViewSV("locked_area", iii) = 6 Then
                        Dim part_one As String = "Unable to enter this Child Safe Compliance as another user in the Child Safe Setup area" & Carriage_R_D
                        Dim part_two As String = "This lock is in place to protect the integrity of your data. To remove locks return to the 'Main Menu' and choose the 'Setup' area, in this area you will find an option call 'Network Locked Files'."
                        MsgBox(part_one & part_two, MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next
                Try
                    ' A lock is claimed only when the selected compliance differs from the one
                    ' already locked here, or when new_compliance asks for a fresh claim.
                    If compliance_loaded <> ComboItemD(Project, Project.SelectedIndex) Or new_compliance = True Then
                        new_compliance = False
                        OpenSE("tbl_Careplus_locked")

                        Dim look As Integer = ComboItemD(Project, Project.SelectedIndex)
                        Dim found As Integer = 0
                        For i = 0 To MaxRowSE
                            If ViewSE("CarePlus_locked", i) = look Then
                                ' Assigning True to this Integer stores -1, so any nonzero value
                                ' means another lock row exists.
                                found = True
                                Exit For
                            End If
                        Next
                        If found = 0 Then
                            ' With no row for this compliance, adding and saving one claims it for
                            ' this user. current_compliance and compliance_loaded are set only
                            ' after that succeeds.
                            AddRowSE()
                            RowDataSE("CarePlus_locked", ComboItemD(Project, Project.SelectedIndex))
                            UpdateRowSE()
                            SaveSE()
                        Else
                            Dim part_one As String = "Unable to enter this Child Safe Compliance as another user is either editing this Compliance or is in the Child Safe Setup area." & Carriage_R_D
                            Dim part_two As String = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Child Safe Compliance. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Child Safe Compliance found in the Setup area at the Main Menu."
                            MsgBox(part_one & part_two, MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If
                        current_compliance = ComboItemD(Project, Project.SelectedIndex)
                        compliance_loaded = ComboItemD(Project, Project.SelectedIndex)
                    End If
                Catch ex As Exception
                    ' A failure while reading or writing the lock table is reported with the same
                    ' message as a lock held by another user, and the load stops.
                    Dim part_one As String = "Unable to enter this Child Safe Compliance as another user is either editing this Compliance or is in the Child Safe Setup area." & Carriage_R_D
                    Dim part_two As String = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Child Safe Compliance. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Child Safe Compliance found in the Setup area at the Main Menu."
                    MsgBox(part_one & part_two, MsgBoxStyle.Information, Pc)
                    Exit Sub
                End Try


            End If

            Format_Progress_Run = 1

            'This section of code looks at the data that is found on the filers and entered this information into the people table.
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0

            If Master_Table.Rows.Count = 0 Then
                ' An empty Master_Table goes to the same exit path as a load that matches no one.
                GoTo 100
            End If

            ' Each filter table is opened once before the loop. Type 3 uses separate OpenSV,
            ' OpenSV2 and OpenSV3 sets so the LRow, LRow2 and LRow3 lookups below each search
            ' their own table.
            Select Case load_type
                Case 2
                    OpenSV("SELECT * FROM [tbl_careplus_store_active_people] WHERE [compliance_id]=" & ComboItemD(Project, -1) & ";")
                Case 3
                    If risk_load > 0 Then
                        OpenSV("SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & ComboItemD(Project, -1) & ";")
                    End If
                    If status_load > 0 Then
                        OpenSV2("SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & ComboItemD(Project, -1) & ";")
                    End If
                    If review_load > 0 Then
                        OpenSV3("SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & ComboItemD(Project, -1) & ";")
                    End If
            End Select

            For loop_counter = 0 To Master_Table.Rows.Count - 1
                Select Case load_type
                    Case 1
                        ' Column 3 holds the person id used as item data. People shows columns 0
                        ' and 1 in that order, while memory_name gets them reversed, so row values
                        ' A and B give "A B" in People and "B A" in memory_name.
                        ListBuild(People, Master_Table.Rows(loop_counter).Item(0) & " " & Master_Table.Rows(loop_counter).Item(1), Val(Master_Table.Rows(loop_counter).Item(3)))
                        memory_name.Items.Add(Master_Table.Rows(loop_counter).Item(1) & " " & Master_Table.Rows(loop_counter).Item(0))
                    Case 2
                        ' Type 2 keeps only people with a row in the active people store for this
                        ' compliance.
                        If LRow("person_id=" & Val(Master_Table.Rows(loop_counter).Item(3))).length > 0 Then
                            ListBuild(People, Master_Table.Rows(loop_counter).Item(0) & " " & Master_Table.Rows(loop_counter).Item(1), Val(Master_Table.Rows(loop_counter).Item(3)))
                            memory_name.Items.Add(Master_Table.Rows(loop_counter).Item(1) & " " & Master_Table.Rows(loop_counter).Item(0))
                        End If
                    Case 3
                        Dim risk_found As Integer
                        Dim status_found As Integer
                        Dim review_found As Integer
                        ' A filter id of 0 means no filter, and that test counts as passed (-1).
                        ' For example, with risk_load 4 and the other two at 0, a person is listed
                        ' only when the risk store has a row for that person with risk_id 4.
                        If risk_load > 0 Then
                            If LRow("person_id=" & Val(Master_Table.Rows(loop_counter).Item(3)) & " AND risk_id=" & risk_load).length > 0 Then
                                risk_found = -1
                            Else
                                risk_found = 0
                            End If
                        Else
                            risk_found = -1
                        End If
                        If status_load > 0 Then
                            If LRow2("person_id=" & Val(Master_Table.Rows(loop_counter).Item(3)) & " AND status_id=" & status_load).length > 0 Then
                                status_found = -1
                            Else
                                status_found = 0
                            End If
                        Else
                            status_found = -1
                        End If
                        If review_load > 0 Then
                            If LRow3("person_id=" & Val(Master_Table.Rows(loop_counter).Item(3)) & " AND reviews_id =" & review_load).length > 0 Then
                                review_found = -1
                            Else
                                review_found = 0
                            End If
                        Else
                            review_found = -1
                        End If
                        ' True converts to -1 here, so a person is added only when all three tests
                        ' have set -1.
                        If risk_found = True And status_found = True And review_found = True Then
                            ListBuild(People, Master_Table.Rows(loop_counter).Item(0) & " " & Master_Table.Rows(loop_counter).Item(1), Val(Master_Table.Rows(loop_counter).Item(3)))
                            memory_name.Items.Add(Master_Table.Rows(loop_counter).Item(1) & " " & Master_Table.Rows(loop_counter).Item(0))

                        End If
                End Select

            Next
            ' A list with at least one person skips the empty-load handling below.
            If People.Items.Count <> 0 Then GoTo Next_stage

100:
            'Open tab choice
            Enable_Disable_tabs(0)
            Reset_To_Start()

            ' unlock_net is set only around this call, so it affects only this Unlock_network call
            ' after an empty load.
            unlock_net = True
            Unlock_network()
            unlock_net = 0
            MsgBox("No people found for loading in", MsgBoxStyle.Information, Pc)
            Exit Sub

Next_stage:

            ' The first person is selected before the tabs are enabled, and Reset_Change runs
            ' last, so loading the record does not count as a user edit.
            People.SelectedIndex = 0
            Enable_Disable_tabs(True)
            Reset_Change()
            People.Focus()
        Catch ex As Exception
            Dim neg_one As String = ""
            err("Child Safe Load Record", ex, neg_one, 0)

        End Try
    End Sub
    Private Sub Reset_To_Start()

        ' Both name lists are cleared together so their entries stay in the same order.
        People.Items.Clear()
        memory_name.Items.Clear()
        Enable_Disable_tabs(0)
        Compliance_tab.SelectedIndex = 0

        ' Disable_Selection is set only while the tab refreshes and is cleared straight after.
        Disable_Selection = True
        Compliance_tab.Refresh()
        Disable_Selection = 0
    End Sub

    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        ' Value1 is the itemdata given in CarePlus_Load, 0 for records and 1 for reports.
        current_tab = CType(Item_list.SelectedItem, Common_ListItem.ItemData).Value1

        ' After the form has loaded, a security_level(6) of 0 shows the reports message and exits
        ' before TabControl changes, whichever item was picked. current_tab is put back to 0.
        If loaded = True Then
            If security_level(6) = 0 Then
                MsgBox("The security level you have does not allow you to Access Child Safe Reports", MsgBoxStyle.Information, Pc)
                current_tab = 0
                Exit Sub
            End If
        End If

        If current_tab = 1 Then
            If change = True Then
                ' Pending edits are saved when moving to reports only if Risk is enabled.
                If Risk.Enabled = True Then
                    Save_Record(Current_person_id)
                End If
            End If
        End If

        TabControl.SelectedIndex = current_tab
        If current_tab = 0 Then
            ToolStripButton_Load.Enabled = True
            ' Remove and Documents follow the enabled state of Risk on the records tab.
            If Risk.Enabled = True Then
                ToolStripButton_Remove.Enabled = True
                ToolStripButton_Documents.Enabled = True
            Else
                ToolStripButton_Remove.Enabled = False
                ToolStripButton_Documents.Enabled = False
            End If
            ToolStripButton_Sort.Enabled = False
            ToolStripButton_format.Enabled = False
            ToolStripButton_process.Enabled = False
        End If
        If current_tab = 1 Then
            ToolStripButton_Load.Enabled = False
            ToolStripButton_Remove.Enabled = False
            ToolStripButton_Documents.Enabled = False
            ToolStripButton_format.Enabled = True
            ToolStripButton_process.Enabled = True
            ' Sort is offered only when the selected report is 902.
            If Selected_report_To_run = 902 Then
                ToolStripButton_Sort.Enabled = True
            Else
                ToolStripButton_Sort.Enabled = False
            End If
        End If

    End Sub

    Private Sub CarePlus_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' Shown can fire again, and loaded makes the setup below run only once.
        If loaded = True Then Exit Sub
        loaded = True

        'disable all tabs

        Enable_Disable_tabs(0)
        ' DoEvents lets the form finish painting with the tabs disabled before the report tree is
        ' built.
        Application.DoEvents()
        'First run of the childsafe_system
        Build_CarePlus_Report_tree(Report_tree, ImageList1)

        If Project.Items.Count = 0 Then
            Dim IncidentNumber As String
            IncidentNumber = "Currently the Child Safe area is yet to be setup with any Compliances." & Carriage_R_D & "To create a Child Safe Compliances return to the main menu then choose the 'Setup' option then choose Child Safe"
            MsgBox(IncidentNumber, MsgBoxStyle.Information, Pc)
            ToolStripButton_Load.Enabled = False
            Item_list.Enabled = False
        End If
        ' Values below 8, or exactly 10, go through the password dialog and set user_name from
        ' PassA at the end. Any other value grants every level as 1 and uses the training user.
        If current_loaded_church < 8 Or current_loaded_church = 10 Then
            pass1 = 0
            ChildSafe_Password.ShowDialog()
            ' A pass1 still at 0 after the password dialog means no access was granted, and the
            ' form closes once Show has returned (Mono runs Shown inside Show, before the main menu hides).
            If pass1 = 0 Then
                BeginInvoke(New MethodInvoker(AddressOf Close))
                Exit Sub
            Else
                For i = 0 To 11
                    ' The twelve levels granted by the password dialog are copied from
                    ' Global_pass1 into this form's own array.
                    security_level(i) = Global_pass1(i)
                Next
            End If
        Else
            For i = 0 To 11
                security_level(i) = 1
            Next
            ChildSafe_Security_Training.ShowDialog()
            user_name = "Training Data User"
        End If

        ''next check security

        If security_level(0) = 0 Then
            Notes_Panel.Visible = True
        Else
            Notes_Panel.Visible = False
        End If
        If security_level(1) = 0 Then
            Application_panel.Visible = True
        Else
            Application_panel.Visible = False
        End If
        If security_level(2) = 0 Then
            referee_panel.Visible = True
        Else
            referee_panel.Visible = False
        End If
        If security_level(3) = 0 Then
            Incident_Panel.Visible = True
        Else
            Incident_Panel.Visible = False
        End If
        If security_level(4) = 0 Then
            Audit_Panel.Visible = True
        Else
            Audit_Panel.Visible = False
        End If
        ' The same test as above, so only the password path replaces the user name.
        If current_loaded_church < 8 Or current_loaded_church = 10 Then
            user_name = PassA
        End If
    End Sub
End Class
