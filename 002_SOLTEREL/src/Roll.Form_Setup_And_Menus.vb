' Sets up the Roll form and routes its toolbar and menu commands. On load it applies the window,
' caption, help, font and tab settings and builds the two-entry action list. It then fills the
' Project combo from the Qry_roll_load_project query; when there are no projects, both the list
' and the setup panel are disabled. The filter button reopens the filter dialog, updates its icon
' and can rerun the load or process action, depending on which list entry is selected. The
' Navigate and Exit commands first offer to save pending changes and call Unlock_network before
' leaving.
Partial Public Class Roll
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 11 elements (0 to 10), and f_setup is 21 by 12.
    ''' </summary>
    Public button_attendance(10) As Integer
    Public f_setup(20, 11) As Integer 'allows for 20 base variable 11 is max array number per group of detailed info
    '--------------------------------------------------------------------------------------------------------------------------------------------
    Dim New_mauanal_postion As Integer = -1


    '----------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Roll_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' The -1 value is a one-shot request. It is cleared before the preview loads so that later
        ' Activated events on this form do not reload it again.
        If Report_Preview_Activated = -1 Then
            Report_Preview_Activated = 0
            Load_Roll_Preview(-1)
        End If
    End Sub
    '---------------------------------------------------------------------------------------------

    Public Sub New()
        ' The order matters here: the auto scale mode is set before the designer controls are
        ' built, and the rescale is applied only after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roll_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try

            Me.PictureBox1.Image = My.Resources.Report_Background
            Reset_Format_Setup = -1
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            LoadHelp(Me)
            Change_To_Arial_10_Font(attendance)
            Prepare_Tab(TabControl, 0)
            ' These arrays are parallel: each text pairs with the pointer at the same index. Index
            ' 0 is Add/Edit Records, which the filter handler tests when choosing Load or Process.
            Dim setup_menu_data() As String = New String() {"Add/Edit Records", "Reports"}
            Dim setup_menu_pointer() As Integer = New Integer() {0, 1}
            Create_List(setup_menu_data, setup_menu_pointer, Item_list)
            Setup_Form_Settings()
            ' When portraits are disabled, the portrait is hidden and the setup panel is given a
            ' fixed height of 571.
            If Disable_portrait_display = -1 Then
                family_portrait.Visible = False
                setup_panel.Height = 571
            End If
        Catch ex As Exception
            Dim ErrorTxt = ""
            err("Roll Load event", ex, ErrorTxt, 0)
        End Try
    End Sub
    Public Sub Setup_Form_Settings()
        Try
            OpenSV("Qry_roll_load_project")
            ' MaxRowSV is the last row index, so the loop includes it; each row adds a project
            ' name paired with its id.
            For item = 0 To MaxRowSV
                ComboBuild(Project, ViewSV("roll_project", item), ViewSV("roll_project_id", item))
            Next
            ' With no projects there is nothing to edit or report on, so the action list and setup
            ' panel are disabled instead of positioned.
            If Project.Items.Count > 0 Then
                Retrieve_Project_Position(6, Project)

            Else
                Item_list.Enabled = False
                setup_panel.Enabled = False
            End If
            Change_To_Arial_10_Font(Visitors_grid)
            Visitors_grid.EnableHeadersVisualStyles = False
            Visitors_grid.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

        Catch ex As Exception
            Dim ErrorTxt = ""
            err("Roll Load Project", ex, ErrorTxt, 0)
        End Try
    End Sub
    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        Format_Filters.ShowDialog()
        ' The icon shows no filter only when all three flags are 0; any other value in any flag
        ' marks filters as active.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And
          Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        ' The dialog sets -1 to request an immediate reload. The flag is cleared first so that it
        ' fires only once, then index 0 (Add/Edit Records) runs Load and any other entry runs
        ' Process.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            If Item_list.SelectedIndex = 0 Then
                ToolStripButton_Load_Click(sender, Dummy)
            Else
                ToolStripButton_Process_Click(sender, Dummy)
            End If
        End If
    End Sub
    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        ' Moving focus off the current control lets its leave and validation handling run before
        ' the form closes.
        Exit_focus.Focus()
        Me.Close()
    End Sub
    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub
    Private Sub ToolStripMenuItem_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub
    Private Sub ToolStripMenuItem_Manual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(5) 'manual page number
    End Sub
    Private Sub ToolStripMenuItem_Navigate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click

        ' Saving and unlocking apply only while a record is open in the enabled entry panel.
        ' Answering Yes saves and continues, while No cancels the navigation and leaves the record
        ' open and unsaved.
        If entry_Panel.Enabled = True Then
            If change = True Then
                Dim MsgBox_Result = MsgBox("Data exists that needs saving" + Carriage_R_D +
                                           "Save Data now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If MsgBox_Result = MsgBoxResult.Yes Then
                    Save_Roll(False, True)

                End If
                If MsgBox_Result = MsgBoxResult.No Then Exit Sub
            End If
            Unlock_network()
        End If
        ToolBox_Navigate(Me, 3)
    End Sub
    Private Sub ToolStripMenuItem_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        ' This follows the same save-or-cancel and unlock sequence as Navigate, but ends by
        ' calling Toolbox_Close instead of moving to another form.
        If entry_Panel.Enabled = True Then
            If change = True Then
                Dim MsgBox_Result = MsgBox("Data exists that needs saving" + Carriage_R_D +
                             "Save Data now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If MsgBox_Result = MsgBoxResult.Yes Then
                    Save_Roll(False, True)

                End If
                If MsgBox_Result = MsgBoxResult.No Then Exit Sub
            End If
            Unlock_network()
        End If
        Toolbox_Close()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Each help and About entry calls ToolBox_Help with the form's Tag and its own selector,
        ' numbered 1 to 5.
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

    Private Sub ToolStripMenuItem_QuickDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub


End Class
