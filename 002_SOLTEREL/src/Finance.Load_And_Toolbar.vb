' Sets up and drives the finance form's window, lists and toolbar. The constructor places
' InitializeComponent between two scale-mode calls, and the load handler fills the two-entry item
' list and the project combo, then may hide the family portrait depending on settings. The
' Navigate and Exit menu items both offer to save unsaved entry data before unlocking and moving
' on. The filter button shows the filter dialog, updates its own icon and can rerun loading or
' processing. When the form is activated, it reloads the preview if Report_Preview_Activated is
' set to -1.
Partial Public Class Finance
    Inherits System.Windows.Forms.Form

    Private WithEvents Records As System.Windows.Forms.DataGridView

    Private Sub Finance_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' A value of -1 means a preview reload is pending. It is reset to 0 before loading, so
        ' later activations do not reload again.
        If Report_Preview_Activated = -1 Then
            Report_Preview_Activated = 0
            Load_Finance_Preview(True)
        End If
    End Sub

    Public Sub New()
        ' The two scale-mode calls wrap InitializeComponent, one before the designer creates the
        ' controls and one after.
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Finance_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim temp_v1 As Integer
        Try
            PictureBox1.Image = My.Resources.Report_Background
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            LoadHelp(Me)

            Prepare_Tab(TabControl, 0)

            ' The two entries map to keys 0 and 1. The filter handler treats index 0 as Add/Edit
            ' Records and any other index as Reports.
            Dim item As String() = New String(1) {"Add/Edit Records", "Reports"}
            Dim item_key As Integer() = New Integer(1) {0, 1}

            Create_List(item, item_key, Item_list)

            Setup_Form_Settings()

            ' temp_v1 stays 0 unless security mode is on with level 4 set and level 5 clear. In
            ' that case it holds True, which as an Integer is -1, so the comparison with True
            ' below succeeds.
            If security_mode = True Then
                temp_v1 = 0
                If security_level(4) = True And security_level(5) = False Then
                    temp_v1 = True
                End If
            End If

            ' Hiding the portrait frees space, so the setup panel is given a fixed height of 572.
            If Disable_portrait_display = True Or temp_v1 = True Then
                setup_panel.Height = 572
                family_portrait.Visible = False
            End If

        Catch ex As Exception
            Dim proj As String = ""
            err("Finance Load event", ex, proj, 0)
        End Try
    End Sub

    Sub Setup_Form_Settings()
        ' The query's rows are read from 0 to MaxRowSV, and each row adds a project name with its
        ' id to the combo.
        OpenSV("Qry_finance_load_project")

        Dim n As Integer
        For n = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("finance_project", n), ViewSV("finance_project_id", n))
        Next

        ' With no projects, the item list and setup panel are disabled so no work can start.
        If Project.Items.Count > 0 Then
            Retrieve_Project_Position(4, Project)
        Else
            Item_list.Enabled = False
            setup_panel.Enabled = False
        End If

        ' Header visual styles are switched off so that the gray header colour is actually drawn.
        Change_To_Arial_10_Font(Records)
        Records.EnableHeadersVisualStyles = False
        Records.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Focus_Box.Focus()
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(4)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ' The prompt appears only when the entry panel is enabled and change is set. Yes saves and
        ' continues, while No aborts navigation without unlocking. Unlock_network runs for any
        ' enabled panel that is not aborted.
        If Entry_Panel.Enabled = True Then
            If change = True Then
                Dim Msg, Style, Message
                Msg = "Data exists that needs saving" + Carriage_R_D + "Save Data now?"
                Style = vbYesNo + vbQuestion
                Message = MsgBox(Msg, Style, Pc)

                If Message = vbYes Then
                    save_finance(0, True)
                End If

                If Message = vbNo Then
                    Exit Sub
                End If
            End If
            Unlock_network()
        End If

        ToolBox_Navigate(Me, 4)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        ' Uses the same save prompt and unlock rule as Navigate, then closes through the toolbox.
        If Entry_Panel.Enabled = True Then
            If change = True Then
                Dim Msg, Style, Message
                Msg = "Data exists that needs saving" + Carriage_R_D + "Save Data now?"
                Style = vbYesNo + vbQuestion
                Message = MsgBox(Msg, Style, Pc)

                If Message = vbYes Then
                    save_finance(0, True)
                End If

                If Message = vbNo Then
                    Exit Sub
                End If
            End If
            Unlock_network()
        End If

        ' index is never assigned, so Toolbox_Close receives 0.
        Dim index As Integer
        Toolbox_Close(index)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripButton1_save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_save.Click
        ' Focus is moved off the current control before saving. The first argument is 0 for a
        ' save, while Update passes True.
        Focus_Box.Focus()
        save_finance(0, 0)
    End Sub

    Private Sub ToolStripButton1_Update_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Update.Click
        Focus_Box.Focus()
        save_finance(True, 0)
    End Sub

    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click
        Format_Filters.ShowDialog()
        ' Receipt_Filter_memory is cleared after every use of the dialog.
        Receipt_Filter_memory = 0

        ' The icon shows no filter only when all three filter flags are 0.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        ' Format_Load_Now is cleared before rerunning so the rerun happens once. Index 0 reruns
        ' Load and any other index reruns Process, each given Dummy as its event args.
        If Format_Load_Now = True Then
            Format_Load_Now = 0
            If Item_list.SelectedIndex = 0 Then
                ToolStripButton_Load_Click(sender, Dummy)
            Else
                ToolStripButton_Process_Click(sender, Dummy)
            End If
        End If
    End Sub
End Class
