' Drives the reports tab of the visitation form, where picking a report in a tree shows its
' preview image and enables the Process button. Tree selection stores the chosen report number in
' Selected_report_To_run and clears Custom_Report_type. Process click reads both values.
' Double-click, the Enter key and the format dialog all run reports by calling the Process click
' handler. The same tab also enables the visit grid's buttons and opens help topics from the menu.
Imports System.IO

Partial Public Class Pastoral_Visitation
    Inherits System.Windows.Forms.Form

    Private Sub family_load_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub ToolStripButton_Process_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Process.Click
        ' With neither a tree report nor a custom report chosen, there is nothing to run.
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
            MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, Pc)
            Return
        End If
        ' A pre-flight result of -1 ends the run before any table is built.
        If Visitation_Pre_Flight_Test() = -1 Then Return
        Format_Progress_Run = 1
        My.Forms.Build_Master_Table_Progress.ShowDialog()
        ' Master_Table is checked only after the modal progress dialog closes, so an empty table
        ' stops the run before the viewer opens.
        If Master_Table.Rows.Count = 0 Then
            MsgBox("No people found for placing on the report", MsgBoxStyle.Information, Pc)
            Return
        End If

        CommonSub.CursorBusy()

        ' These shared settings are set before the viewer is created, so the viewer starts with
        ' them in place.
        Basic_Report_Viewer = 0
        Report_Preview_button_show = True

        Report_Pre_Setup()
        Report_Mode_Operation = 2
        Dim viewer As New Report_Viewer
        viewer.ShowDialog()
        ' ShowDialog does not dispose the form when it closes, so the viewer is disposed here once
        ' the user shuts it.
        viewer.Dispose()
        Exit Sub
    End Sub

    Private Sub Report_tree_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Report_tree.AfterSelect
        'Show the report or family id report, just the family and fellowship name
        'or just a scaffold so that is can be seen

        On Error Resume Next
        Dim report_directory As String = ""


        ' Picking any tree node resets the custom report type, so Process will use only the tree
        ' selection.
        Custom_Report_type = 0      'This cannot be a custom report.


        If CommonFunction.Left1(e.Node.Name, 1) = "X" Then
            Dim scaffold As Integer = CommonFunction.Right1(e.Node.Name, Len(e.Node.Name) - 1)
        End If
        Dim report_run As Integer

        ' Node names starting with "R" carry the report number after the prefix, for example "R12"
        ' sets Selected_report_To_run to 12.
        If CommonFunction.Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(CommonFunction.Right1(e.Node.Name, Len(e.Node.Name) - 1))
            ' The Integer holds True as -1, so any report node makes the comparison with False (0)
            ' fail and takes the Else branch.
            report_run = True
        End If

        ' Non-report nodes clear the selection and disable Process, so a later double-click or
        ' Enter does nothing.
        If report_run = False Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False
        Else
            ToolStripButton_Process.Enabled = True

            'Try to display it on the users machine first
            report_directory = Preview_Path_User & Selected_report_To_run & ".Rjg"
            If File.Exists(report_directory) = False Then report_directory = Preview_Path & Selected_report_To_run & ".Rjg"

            If File.Exists(report_directory) = True Then
                ' The previous image is kept until the new one is assigned, then disposed so its
                ' file handle and memory are released.
                Dim Old_image As Image = Preview_Report.Image
                Preview_Report.Image = Gdip_GetImageFromFile(report_directory)
                If Old_image IsNot Nothing Then Old_image.Dispose()
                Preview_cover.Visible = False
                Preview_Report.Visible = True
                Preview_Background.Visible = True
            Else
                Preview_cover.Visible = True
                Preview_Report.Visible = False
                Preview_Background.Visible = False
            End If


        End If
    End Sub

    Private Sub Report_tree_BeforeCollapse(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' Only "F" nodes change icon: index 1 while expanded, index 0 while collapsed.
        If CommonFunction.Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub

    Private Sub Report_tree_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        If CommonFunction.Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    Private Sub Report_tree_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Report_tree.DoubleClick


        ' Runs only when a report node is selected, passing Dummy in place of the click arguments.
        If Selected_report_To_run <> 0 Then ToolStripButton_Process_Click(sender, Dummy)
    End Sub

    Private Sub Report_tree_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Report_tree.KeyDown
        If e.KeyCode = Keys.Return Then Report_tree_DoubleClick(sender, Dummy)
    End Sub

    Private Sub Report_tree_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Report_tree.KeyPress
        ' Enter toggles the selected node; expanding first collapses the whole tree and then
        ' reselects the stored node so only one branch stays open.
        If Char.ToUpper(e.KeyChar) = Chr(13) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded = True Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim node As Object = Report_tree.SelectedNode
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = node
                Report_tree.SelectedNode.Expand()
            End If
        End If

    End Sub

    Private Sub ToolStripButton_format_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton_format.Click

        ' The format page opens in mode 1, and if Format_Load_Now is set on return it is cleared
        ' and the report is run at once.
        Format_Window_Mode = 1
        My.Forms.Format_Page.ShowDialog()
        If Format_Load_Now = True Then
            Format_Load_Now = 0
            'need to run the report
            ToolStripButton_Process_Click(sender, Dummy)
        End If
    End Sub

    Private Sub Visit_people_CellContentClick_1(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

    End Sub


    Private Sub Preview_Report_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Preview_Report.Click
        Dim report_directory As String = ""

        ' The same user-first, shared-second path rule as tree selection; the full preview opens
        ' only when a file exists.
        report_directory = Preview_Path_User & Selected_report_To_run & ".Rjg"
        If File.Exists(report_directory) = False Then report_directory = Preview_Path & Selected_report_To_run & ".Rjg"

        If File.Exists(report_directory) = True Then
            My.Forms.Full_Preview.ShowDialog()
        End If
    End Sub

    Private Sub Getting_Started_Menu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub Visit_people_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Visit_people.DoubleClick

        ' The Complete button's enabled state, set in SelectionChanged, decides whether
        ' double-clicking the grid completes a request.
        If btn_Complete.Enabled = False Then
            MsgBox("Currently there are no 'Visitation Requests' for this family to 'complete'", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        btn_Complete.PerformClick()
    End Sub

    Private Sub Visit_people_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Visit_people.SelectionChanged
        ' A zero or non-numeric value in the third column of the current row disables both View
        ' and Complete.
        If Val(Visit_people.Rows(Visit_people.CurrentCell.RowIndex).Cells(2).Value) = 0 Then
            Btn_View.Enabled = False
            btn_Complete.Enabled = False
        Else
            Btn_View.Enabled = True
            btn_Complete.Enabled = True
        End If
    End Sub

    Private Sub Visit_people_CellContentClick_2(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Visit_people.CellContentClick

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem6.Click

        ' Tutor_Location is filled before help topic 7 opens.
        Tutor_Location(0) = 4
        Tutor_Location(1) = 0
        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
