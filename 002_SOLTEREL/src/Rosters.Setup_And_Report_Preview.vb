' Runs the roster screen: startup, the Manage Roster / Reports side list that switches tabs and
' toolbar buttons, the report tree whose selection drives a preview image and report run, the date
' list for the chosen roster event, and cleanup on closing. Handlers share module-level flags that
' use -1 for true and 0 for false, such as loaded, Selected_report_To_run,
' Report_Preview_Activated and Roster_Design_Duty_Top. Roster_Load fills controls through
' load_startup before Rosters_Shown sets loaded to -1, so side list changes made during loading
' are ignored. Closing records the design format as the presence or absence of a settings file,
' releases the roster lock row on networks and disposes the pre-flight windows.
Imports System.IO

Partial Public Class Rosters
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' Scaling is set up before InitializeComponent creates the controls and set again after
        ' they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Rosters_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        ' Report_Preview_Activated works as a one-shot request: it is cleared first so the preview
        ' reload below runs once per request, not on every activation.
        If Report_Preview_Activated = -1 Then
            Report_Preview_Activated = 0
            Me.Load_Roster_Preview(-1)
        End If
        If Select_date.SelectedIndex > -1 Then
            ' Passes the text of the selected date to roster_date_position each time the form is
            ' activated.
            roster_date_position(ListDesc(Select_date, -1))
        End If
    End Sub
    Private Sub Roster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim X1 As Integer
        ' The design format setting is kept only as the existence of Roster_Design_Format.dat;
        ' Roster_Load reads existence, not the written time. Write and delete failures are
        ' swallowed so closing always continues.
        If Roster_Design_Duty_Top = -1 Then
            Try
                Dim writer As New System.IO.StreamWriter(Local_Path & "local_settings\Roster_Design_Format.dat")
                writer.Write(Now)
                writer.Close()
                writer.Dispose()
            Catch ex As Exception
            End Try
        Else
            Try
                If File.Exists(Local_Path & "local_settings\Roster_Design_Format.dat") Then
                    File.Delete(Local_Path & "local_settings\Roster_Design_Format.dat")
                End If
            Catch ex As Exception
            End Try
        End If
        'Unlocks the current Roster Event so it is accessable by other users
        If Network = -1 Then
            ' The lock row for the current roster event is removed only on a network, when a
            ' roster is current (above -1) and Panel1 is enabled; errors are ignored so a failed
            ' unlock cannot stop the form closing.
            If current_Roster > -1 AndAlso Panel1.Enabled = True Then
                Try
                    X1 = current_Roster
                    OpenSE("SELECT * FROM [tbl_roster_locked] WHERE [roster_locked]=" & X1 & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                Catch ex As Exception
                End Try
            End If
        End If
        ' Shared roster flags go back to their defaults so the next opening of this screen starts
        ' from the same state as a fresh load.
        Roster_Split_Duty = -1
        Roster_Contact_Active = 0
        Roster_Disable_Project = 0
        Pre_Flight_Roster_Setup.Dispose()
        Roster_Auto_Build.Dispose()
        Roster_Auto_Build_Options.Dispose()
        Pre_Flight_Roster_Team_Setup.Dispose()
        Pre_Flight_Roster_Contact_Setup.Dispose()

        ' Clearing the loaded roster names and IDs means no roster is considered loaded once this
        ' screen is gone.
        Current_loaded_Short_Roster_name = ""
        Current_loaded_Short_Roster_ID = 0

        Current_loaded_Roster_name = ""
        Current_loaded_Roster_ID = 0

        Reset_pre_Flight_windows()

        Return_To_Main_Menu(Me)
    End Sub

    ''' <summary>
    ''' Clearing Rosters_Filters_Teams_Loaded and disposing the pre-flight windows is reused by the
    ''' report process button when Roster_PreFlight_needs_Resetting is -1.
    ''' </summary>
    Public Sub Reset_pre_Flight_windows()

        Rosters_Filters_Teams_Loaded = 0

        Pre_Flight_Roster_Church.Dispose()
        Pre_Flight_Roster_Personal.Dispose()
        Pre_Flight_Create_Roster.Dispose()
        Pre_Flight_Roster_Involvment.Dispose()
        Pre_Flight_Event_Duty.Dispose()

    End Sub

    Private Sub Roster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CD As String
        Try

            Roster_Split_Duty = -1
            PictureBox1.Image = My.Resources.Report_Background
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            LoadHelp(Me)
            Prepare_Tab(TabControl, 0)

            ' The reference values 0 and 1 become Value1 of each side list item and are used
            ' directly as TabControl indexes.
            Dim name1() As String = New String() {"Manage Roster", "Reports"}
            Dim ref1() As Integer = New Integer() {0, 1}
            Create_List(name1, ref1, Item_list)

            Roster_surnames = -1


            ' load_startup may set individual_surnames from the database, but the file check below
            ' runs afterwards and overrides it.
            load_startup()

            Roster_Personal_Show_All_Duties = -1
            Roster_Personal_Show_All_Events = 0
            Roster_Filter_active = 0
            Roster_Hidden_Email = 0
            Roster_Email_Add_church_roster = 0


            ' Date_Order2 is checked only when this file exists; Load_Roster_Dates reads
            ' Date_Order1 to choose its query.
            If File.Exists(Local_Path & "local_settings\Roster_Date_Direction.dat") = True Then
                Date_Order2.Checked = True
            End If

            ' A missing Roster_Enable_Individual.dat means individual surnames are on, so the
            ' default is checked.
            If File.Exists(Local_Path & "local_settings\Roster_Enable_Individual.dat") = False Then
                individual_surnames.Checked = True
            Else
                individual_surnames.Checked = False
            End If


            If File.Exists(Local_Path & "local_settings\Roster_Design_Format.dat") = True Then
                Roster_Design_Duty_Top = -1
            Else
                Roster_Design_Duty_Top = 0
            End If
        Catch ex As Exception
            ' Any load failure is passed to err with an empty string and the form stays open.
            CD = ""
            err("Roster Load", ex, CD, 0)
        End Try

    End Sub

    Private Sub Roster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Rosters_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Setting loaded to -1 here enables the side list handler; DoEvents lets the form paint
        ' before the message box below can appear.
        loaded = -1
        Application.DoEvents()

        If Project.Items.Count = 0 Then
            setup_panel.Enabled = False
            MsgBox("Currently the Roster Program is yet to be setup with any Roster Events" & Carriage_R_D & "To create a Roster Event return to the main menu then choose the Setup option then choose Rosters", MsgBoxStyle.Information, Pc)
        End If
        ' The tree is built after the form is shown; node names starting with R or F drive the
        ' tree handlers below.
        Roster_Report_Tree_Build.Build_Roster_Report_tree(Me.Report_tree, Me.ImageList1)

    End Sub


    ''' <summary>
    ''' Reads the view setup row, fills the Project combo with each roster event name and ID, then
    ''' restores the saved position and records Roster_id and Roster_Name for the selection.
    ''' </summary>
    Public Sub load_startup()
        Dim Count As Integer

        OpenSV("tbl_roster_view_setup")
        ' MaxRowSV is tested against -1 as the empty result, so only a present setup row can set
        ' the checkbox.
        If MaxRowSV > -1 Then
            individual_surnames.Checked = ViewSV("front_screen_surnames", 0)
        End If

        OpenSV("Qry_roster_load_project")

        ' When MaxRowSV is -1 this loop runs zero times and the combo stays empty, which takes the
        ' Else branch below.
        For Count = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("roster_project", Count), ViewSV("roster_project_id", Count))
        Next

        library_id = -1
        If Project.Items.Count > 0 Then
            Retrieve_Project_Position(7, Project)
            Roster_id = ComboItemD(Project, Project.SelectedIndex)
            Roster_Name = ComboDesc(Project, -1)
        Else
            ' With no roster events both the setup panel and the side list are disabled, so no tab
            ' can be chosen.
            setup_panel.Enabled = False
            Item_list.Enabled = False
        End If


    End Sub


    Private Sub ToolStripButton_Help_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(6)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 6)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim CloseCountR1 As Integer
        Toolbox_Close(CloseCountR1)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As System.EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub


    '*********************************************************************************
    '**                                                                             **
    '**                         SUB PROGRAM TO Handle List item Being Clicked       **
    '**                                                                             **
    '*********************************************************************************

    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Item_list.SelectedIndexChanged

        Dim Selected_item As ItemData
        ' Ignores selection changes until Rosters_Shown has set loaded.
        If loaded = 0 Then Exit Sub
        Selected_item = Item_list.SelectedItem
        current_tab = Selected_item.Value1
        TabControl.SelectedIndex = current_tab


        ' Manage Roster tab: Load is offered only while Panel1 is disabled, and the report buttons
        ' are turned off; the Reports tab reverses this.
        If current_tab = 0 Then
            If Panel1.Enabled = False Then
                ToolStripButton_Load.Enabled = True
            Else
                ToolStripButton_Load.Enabled = False
            End If

            ToolStripButton_process.Enabled = False
            ToolStripButton_Filters.Enabled = False
            ToolStripButton_format.Enabled = False

        Else

            ToolStripButton_Load.Enabled = False
            ToolStripButton_process.Enabled = True
            ToolStripButton_Filters.Enabled = True
            ToolStripButton_format.Enabled = True

        End If
    End Sub


    Private Sub ToolStripButton_process_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton_process.Click
        Dim X14Ax As String
        Try

            ' Checks run in order: a roster event must exist, a report must be chosen, pre-flight
            ' windows are reset if flagged, then a Pre_Flight_Roster_Test result of -1 cancels the
            ' run.
            If Project.Items.Count = 0 Then
                MsgBox("Unable to run any reports as no Roster Events have been setup yet", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Selected_report_To_run = 0 Then
                MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Roster_PreFlight_needs_Resetting = -1 Then
                Roster_PreFlight_needs_Resetting = 0
                Reset_pre_Flight_windows()
            End If

            If Pre_Flight_Roster_Test() = -1 Then
                Exit Sub
            End If

            ' These flags are set before Report_Pre_Setup and before the viewer is created.
            Report_Preview_button_show = -1
            Report_Pre_Setup()

            Report_Mode_Operation = 8

            Dim RV2 As New Report_Viewer

            ' Shown modally, so the viewer is disposed only after the user closes it.
            RV2.ShowDialog()
            RV2.Dispose()

        Catch ex As Exception
            X14Ax = ""
            err("Roster Main Report Area Process", ex, X14Ax, 0)
        End Try

    End Sub

    Private Sub Report_tree_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles Report_tree.AfterSelect
        On Error Resume Next
        Dim X14AC As Integer

        ' Only report nodes named R followed by a number select a report, e.g. node R12 sets
        ' Selected_report_To_run to 12 and loads its preview; any other node leaves X14AC at 0,
        ' which clears the selection.
        If Microsoft.VisualBasic.Left(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Microsoft.VisualBasic.Right(e.Node.Name, Len(e.Node.Name) - 1))
            X14AC = -1
        End If
        Me.Load_Roster_Preview(X14AC)
    End Sub
    Private Sub Report_tree_BeforeCollapse(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' Folder nodes use image 0 when collapsed and image 1 when expanded.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub
    Private Sub Report_tree_BeforeExpand(sender As Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub
    Private Sub Report_tree_DoubleClick(sender As Object, e As System.EventArgs) Handles Report_tree.DoubleClick
        ' Load_Roster_Preview(0) resets Selected_report_To_run to 0, so a double-click after
        ' selecting a folder node does nothing.
        If Selected_report_To_run <> Nothing Then
            ToolStripButton_process_Click(sender, Dummy)

        End If
    End Sub
    Private Sub Report_tree_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Report_tree.KeyDown
        ' Enter in the tree runs the report just as a double-click does.
        If e.KeyCode = Keys.Enter Then
            Report_tree_DoubleClick(sender, Dummy)
        End If
    End Sub
    Private Sub Report_tree_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Report_tree.KeyPress
        ' Enter on a collapsed node collapses the whole tree and expands only that node; the
        ' selection is saved first and restored so the collapse cannot move it.
        If Char.ToUpper(e.KeyChar) = ControlChars.Cr Then

            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded = True Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim sel As Object = Report_tree.SelectedNode
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = sel
                Report_tree.SelectedNode.Expand()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A fnd of 0 hides the preview, clears the selected report and disables Process; any other
    ''' value shows the selected report's preview image.
    ''' </summary>
    Public Sub Load_Roster_Preview(ByVal fnd As Integer)
        Dim fix As String
        fix = ""
        If fnd = 0 Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_process.Enabled = False

        Else
            ToolStripButton_process.Enabled = True
            ' The user's preview folder is tried first, then the shared one, e.g. report 12 looks
            ' for 12.Rjg in Preview_Path_User and falls back to Preview_Path.
            fix = Preview_Path_User & Selected_report_To_run & ".Rjg"
            If File.Exists(fix) = False Then
                fix = Preview_Path & Selected_report_To_run & ".Rjg"
            End If
            If File.Exists(fix) = True Then
                ' The old image is disposed only after the new one is assigned, so the PictureBox
                ' never shows a disposed image.
                Dim Old_image As Image = Preview_Report.Image
                Preview_Report.Image = Gdip_GetImageFromFile(fix)
                If Old_image IsNot Nothing Then Old_image.Dispose()


                Preview_cover.Visible = False
                Preview_Report.Visible = True
                Preview_Background.Visible = True
            Else
                ' With no preview file Process stays enabled, and only the cover is shown.
                Preview_cover.Visible = True
                Preview_Report.Visible = False
                Preview_Background.Visible = False
            End If

        End If
    End Sub
    Private Sub Preview_Report_Click(sender As Object, e As System.EventArgs) Handles Preview_Report.Click
        Dim fix As String
        fix = ""
        ' Custom report types 1 to 5 pick a file extension and are looked for only in the user's
        ' preview folder; other reports use the same user-then-shared lookup as
        ' Load_Roster_Preview.
        If Custom_Report_type > 0 Then
            Select Case Custom_Report_type
                Case 1
                    fix = Preview_Path_User & Custom_Report_to_run & ".CDr"
                Case 2
                    fix = Preview_Path_User & Custom_Report_to_run & ".CDx"
                Case 3
                    fix = Preview_Path_User & Custom_Report_to_run & ".CRp"
                Case 4
                    fix = Preview_Path_User & Custom_Report_to_run & ".CRx"
                Case 5
                    fix = Preview_Path_User & Custom_Report_to_run & ".CLt"
            End Select
        Else
            fix = Preview_Path_User & Selected_report_To_run & ".Rjg"
            If File.Exists(fix) = False Then
                fix = Preview_Path & Selected_report_To_run & ".Rjg"
            End If
        End If
        If File.Exists(fix) = True Then
            ' The full preview opens only when the chosen file exists.
            Full_Preview.ShowDialog()
        End If
    End Sub


    Public Sub Load_Roster_Dates()
        Dim Count As Integer
        Dim fnd As Integer

        Select_date.Items.Clear()

        ' Date_Order1 uses qry_roster_date_load and Date_Order2 the ascending query, both filtered
        ' by the current Roster_id.
        If Date_Order1.Checked = True Then
            OpenSV("SELECT * FROM [qry_roster_date_load] WHERE [roster_project_id]=" & Roster_id & ";")
        Else
            OpenSV("SELECT * FROM [qry_roster_date_load_Asscending] WHERE [roster_project_id]=" & Roster_id & ";")
        End If
        For Count = 0 To MaxRowSV
            ' Each date is listed as short date text with its date_id.
            ListBuild(Select_date, Date_Short_Time(ViewSV("Date1", Count)), ViewSV("date_id", Count))
        Next

        If Select_date.Items.Count > 0 Then
            Btn_Date_Notes.Enabled = True
            btn_Date_Analysis.Enabled = True
            fnd = 0
            ' After a reload the date whose text matches date_memory is selected again; with no
            ' match, or an empty date_memory, the first date is selected.
            If Len(date_memory) > 0 Then
                For Count = 0 To Select_date.Items.Count - 1
                    If date_memory = Select_date.Items(Count).ToString Then
                        Select_date.SelectedIndex = Count
                        fnd = -1
                        Exit For
                    End If
                Next
            End If
            If fnd = 0 Then
                Select_date.SelectedIndex = 0
            End If
        Else
            ' With no dates the note and analysis buttons are disabled and nothing is selected.
            Btn_Date_Notes.Enabled = False
            btn_Date_Analysis.Enabled = False
        End If

    End Sub

End Class
