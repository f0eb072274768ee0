' Event handlers for the Tagging form's visit team, date, flexi and report controls. Picking a
' visit team fills the Team_member grid with each member and how many visitation requests they
' have. The View Assigned button passes the selected row to a history dialog through the shared
' Pass variables and can reload the team list afterwards. Checkboxes switch their related inputs
' on and off, and date boxes reject bad text on leaving. The report tree turns a node's name
' prefix into the shared report variables that the process button, double-click and Enter key then
' act on.
Partial Public Class Tagging
    Inherits System.Windows.Forms.Form

    Private Sub Visit_Team_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Visit_Team.SelectedIndexChanged
        Try
            ' Items.Clear in load_startup_Values sets the index to -1 before teams are rebuilt, so
            ' that case is skipped here.
            If Visit_Team.SelectedIndex >= 0 Then
                load_Team_Members()
            End If

        Catch ex As Exception
            Dim err_Info As String = ""
            err_Info = "" : err("visit request team selection", ex, err_Info, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the member grid for the selected team, and runs again whenever Visit_Team's
    ''' selection changes.
    ''' </summary>
    Public Sub load_Team_Members()
        Try
            Dim id_Person As Integer
            Dim count As Integer
            Dim Surname As String
            Dim Name As String
            Dim Infor As String
            Dim Temp_Combo_ID As Integer
            ' search table for input from selected combo box (Visit team) then list the team member in the list box
            Team_member.Rows.Clear()
            ' ComboItemD is given -1 alongside the combo, and the resulting value is concatenated
            ' into the SQL filter on team_id.
            Temp_Combo_ID = ComboItemD(Visit_Team, -1)
            Call OpenSV("SELECT * FROM qry_visitation_team_members WHERE team_id=" & Temp_Combo_ID & ";")
            ' The visitation request table is opened once, outside the loop, and reused to count
            ' each member's requests.
            Call OpenSV2("tbl_Visitation_request")
            For i = 0 To MaxRowSV
                id_Person = ViewSV("person_id", i)
                ' The count is reset for each member, so a member with three matching request rows
                ' shows 3 and one with none shows 0.
                count = 0
                For Each _row2 In LRow2("person_id =" & id_Person)
                    count = count + 1
                Next
                Surname = ViewSV("Surname", i)
                Name = ViewSV("name", i)
                Infor = Surname & " " & Name
                ' Column order matters: btn_View_Assigned_Click reads cells 1 to 4 by position, so
                ' the display name, id, surname and name must stay in slots 1, 2, 3 and 4.
                Team_member.Rows.Add(count, Infor, id_Person, Surname, Name)
            Next

        Catch ex As Exception
            Dim err_Info As String = ""
            err("Tagging Team members", ex, err_Info, 0)
        End Try
    End Sub

    Private Sub Team_member_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Team_member.CellContentClick

    End Sub

    Private Sub Team_member_DoubleClick(sender As Object, e As EventArgs) Handles Team_member.DoubleClick
        ' Double-clicking a row only opens the history when the button is enabled, and it runs the
        ' same code as clicking it.
        If btn_View_Assigned.Enabled = True Then
            btn_View_Assigned.PerformClick()
        End If
    End Sub

    Private Sub Team_member_SelectionChanged(sender As Object, e As EventArgs) Handles Team_member.SelectionChanged
        ' The button is enabled only once the grid has rows and a current row; nothing here
        ' disables it again.
        If Team_member.Rows.Count <> 0 Then
            If Team_member.CurrentRow.Index > -1 Then
                btn_View_Assigned.Enabled = True
            End If
        End If
    End Sub

    Private Sub btn_View_Assigned_Click(sender As Object, e As EventArgs) Handles btn_View_Assigned.Click
        Try
            If Team_member.Rows.Count = 0 Then
                Exit Sub
            End If
            ' Cells 1 to 4 of the current row go into PassA, pass1, PassB and PassC, which the
            ' history dialog shares with this form.
            PassA = Team_member.Rows.Item(Team_member.CurrentRow.Index).Cells(1).Value
            pass1 = Team_member.Rows.Item(Team_member.CurrentRow.Index).Cells(2).Value
            PassB = Team_member.Rows.Item(Team_member.CurrentRow.Index).Cells(3).Value
            PassC = Team_member.Rows.Item(Team_member.CurrentRow.Index).Cells(4).Value
            Pastoral_Visitation_View_Visits.ShowDialog()
            ' pass1 held the person id before the dialog opened, so the team list reloads only if
            ' it reads -1 once the dialog closes.
            If pass1 = -1 Then
                load_startup_Values()
            End If
        Catch ex As Exception
            Dim err_Info As String = ""
            err("visitation request view history", ex, err_Info, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Refills the team combo and restores the remembered team, which in turn reloads the member
    ''' grid.
    ''' </summary>
    Public Sub load_startup_Values()
        Visit_Team.Items.Clear()
        Call OpenSV("Qry_Visitation_Team_Load")
        For i = 0 To MaxRowSV
            ComboBuild(Visit_Team, ViewSV("Team", i), ViewSV("Team_id", i))
        Next
        Try
            If Visit_Team.Items.Count > 0 Then
                ' A remembered index that is past the end of the rebuilt list falls back to the
                ' first team; for example, memory 4 with three teams selects index 0.
                If Visit_team_load_memory < Visit_Team.Items.Count Then
                    ' Setting SelectedIndex after the list was cleared raises
                    ' Visit_Team_SelectedIndexChanged, which calls load_Team_Members.
                    Visit_Team.SelectedIndex = Visit_team_load_memory
                Else
                    Visit_Team.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Send_email_CheckedChanged(sender As Object, e As EventArgs) Handles Send_email.CheckedChanged
        ' The checkbox state is stored before Visitation_Send_Email_Create_File runs.
        Visit_email_load_memory = Send_email.Checked
        Visitation.Visitation_Send_Email_Create_File()
    End Sub

    Private Sub ToolStripDropDownButton_Toolbox_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton_Toolbox.Click
        Test_Validate()
    End Sub

    Private Sub in_input_date_KeyPress(sender As Object, e As KeyPressEventArgs) Handles in_input_date.KeyPress
        ' Date_Only filters keystrokes before they reach the box; the same call guards
        ' Fam_input_date.
        Date_Only(1, e)
    End Sub

    Private Sub in_input_date_TextChanged(sender As Object, e As EventArgs) Handles in_input_date.TextChanged

    End Sub
    Private Sub in_input_date_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles in_input_date.Validating
        Dim date_Text As String = Trim(in_input_date.Text)
        ' A zero from date_Test cancels the event so focus stays in the box, and it sets
        ' Test_Validating to -1; the text keeps its untrimmed form.
        If date_Test(date_Text, 0) = 0 Then
            e.Cancel = True
            Test_Validating = -1
            Exit Sub
        End If
        ' Only accepted text is written back, trimmed of the surrounding spaces.
        in_input_date.Text = date_Text
    End Sub
    Private Sub add_in_date_CheckedChanged(sender As Object, e As EventArgs) Handles add_in_date.CheckedChanged
        ' The label, date box and tag control all follow the checkbox together.
        If add_in_date.Checked Then
            Label_in_date.Enabled = True
            in_input_date.Enabled = True
            in_Date_Tagged.Enabled = True

        Else
            Label_in_date.Enabled = False
            in_input_date.Enabled = False
            in_Date_Tagged.Enabled = False

        End If
    End Sub

    Private Sub remove_in_date_CheckedChanged(sender As Object, e As EventArgs) Handles remove_in_date.CheckedChanged
        If add_in_date.Checked Then
            Label_in_date.Enabled = True
            in_input_date.Enabled = True
        Else
            Label_in_date.Enabled = False
            in_input_date.Enabled = False
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Fam_input_date.KeyPress
        Date_Only(1, e)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Fam_input_date.TextChanged

    End Sub

    Private Sub TextBox1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Fam_input_date.Validating
        Dim date_Text As String = Trim(Fam_input_date.Text)
        ' Same rule as the in date box: rejected text cancels leaving the box and sets
        ' Test_Validating to -1.
        If date_Test(date_Text, 0) = 0 Then
            e.Cancel = True
            Test_Validating = -1
            Exit Sub
        End If
        Fam_input_date.Text = date_Text
    End Sub

    Private Sub add_fam_date_CheckedChanged(sender As Object, e As EventArgs) Handles add_fam_date.CheckedChanged
        If add_fam_date.Checked Then
            Label_fam_date.Enabled = True
            Fam_input_date.Enabled = True
            fam_Date_Tagged.Enabled = True

        Else
            Label_fam_date.Enabled = False
            Fam_input_date.Enabled = False
            fam_Date_Tagged.Enabled = False

        End If
    End Sub
    Private Sub Suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Suburb.SelectedIndexChanged

    End Sub
    Private Sub S_Postal_CheckedChanged(sender As Object, e As EventArgs) Handles S_Postal.CheckedChanged

    End Sub

    Private Sub Visitation_Target_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Visitation_Target.KeyPress
        ' Numbers_Only filters keystrokes so the target box takes digits only.
        Numbers_Only(e, 0)
    End Sub

    Private Sub Visitation_Target_TextChanged(sender As Object, e As EventArgs) Handles Visitation_Target.TextChanged

    End Sub

    Private Sub Enable_visit_target_CheckedChanged(sender As Object, e As EventArgs) Handles Enable_visit_target.CheckedChanged
        If Enable_visit_target.Checked Then
            Visitation_Target.Enabled = True
            Label12.Enabled = True
        Else
            Visitation_Target.Enabled = False
            Label12.Enabled = False
        End If
    End Sub

    Private Sub Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Status.SelectedIndexChanged

    End Sub
    Private Sub Flexi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Flexi.SelectedIndexChanged
        ' Nothing happens while no flexi entry is selected.
        If Flexi.SelectedIndex > -1 Then
            Dim value As Integer
            value = ListItemD(Flexi, Flexi.SelectedIndex)
            Flexi_Items.Items.Clear()
            ' Str puts a leading space before positive numbers, so Trim is needed: for value 7,
            ' Str gives " 7" and the filter ends with =7.
            Call OpenSV("SELECT * FROM [Qry_flexi_Description_list] WHERE [flexi_ID]=" & Trim(Str(value)) & ";")
            For i = 0 To MaxRowSV
                ' Descriptions are added with -1 as their value, so Flexi_Items carries text only.
                ComboBuild(Flexi_Items, ViewSV("Flexi_Description", i), -1)
            Next
        End If
    End Sub

    Private Sub add_flexi_CheckedChanged(sender As Object, e As EventArgs) Handles add_flexi.CheckedChanged
        If add_flexi.Checked Then
            Label_flexi.Enabled = True
            Flexi_Items.Enabled = True
            flexi_tag.Enabled = True
        Else
            Label_flexi.Enabled = False
            Flexi_Items.Enabled = False
            flexi_tag.Enabled = False
        End If
    End Sub

    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect
        Dim report_Selected As Integer
        ' Each selection starts from type 0, so only the A to E prefixes leave a custom report
        ' type set.
        Custom_Report_type = 0
        ' The first letter of the node name picks the custom report type: A to E give 1 to 5, and
        ' the node text becomes the report name.
        Select Case Left1(e.Node.Name, 1)
            Case "A"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 1
            Case "B"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 2
            Case "C"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 3
            Case "D"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 4
            Case "E"
                Custom_Report_to_run = e.Node.Text
                Custom_Report_type = 5
        End Select
        Full_view = 0
        If Left1(e.Node.Name, 1) = "X" Then
            ' For a node named X5, the rest of the name, 5, becomes Full_view, which the
            ' double-click handler opens in Custom_Full_Display.
            Full_view = Right1(e.Node.Name, Len(e.Node.Name) - 1)
        End If
        If Left1(e.Node.Name, 1) = "R" Then
            ' For a node named R12, Val of the rest of the name gives report 12.
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            report_Selected = -1
        End If
        If Left1(e.Node.Name, 1) = "S" Then
            ' S nodes choose a report the same way but turn off sorting; every other node turns
            ' sorting back on.
            ToolStripButton_Sort.Enabled = False
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            report_Selected = -1
        Else
            ToolStripButton_Sort.Enabled = True
        End If
        ' Any node that is not an R, S or A to E node, such as an F folder, clears the selected
        ' report so nothing runs from it.
        If report_Selected = 0 And Custom_Report_type = 0 Then
            Selected_report_To_run = 0
        End If
    End Sub

    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' F nodes swap between image 0 when collapsed and image 1 when expanded.
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub

    Private Sub Report_tree_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        If Left1(e.Node.Name, 1) = "F" Then
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub

    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick
        ' An X node asks Custom_Full_Display first; if the dialog leaves pass1 at -1 nothing runs,
        ' otherwise PassA and pass1 become the report name and type.
        If Full_view > 0 Then
            pass1 = Full_view
            Custom_Full_Display.ShowDialog()
            If pass1 = -1 Then Exit Sub
            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
        End If
        ' The process button is called only when a numbered report or a custom type is chosen.
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
            Exit Sub
        End If
        ToolStripButton1_process_Click(sender, Dummy)
    End Sub

    Private Sub Report_tree_KeyDown(sender As Object, e As KeyEventArgs) Handles Report_tree.KeyDown
        ' Enter runs the process button only while it is enabled; the KeyPress handler below also
        ' reacts to the same Enter.
        If e.KeyCode = Keys.Enter Then
            If ToolStripButton1_process.Enabled = True Then
                ToolStripButton1_process_Click(sender, Dummy)
            End If
        End If
    End Sub

    Private Sub Report_tree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Report_tree.KeyPress
        ' Enter toggles the selected node: an open node closes, and a closed node opens with every
        ' other branch closed.
        If Char.ToUpper(e.KeyChar) = Chr(Keys.Return) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded = True Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim node_store As Object
                ' The node is stored and selected again after CollapseAll so that it is still the
                ' one expanded, even if collapsing its parents moved the selection.
                node_store = Report_tree.SelectedNode
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = node_store
                Report_tree.SelectedNode.Expand()
            End If
        End If
    End Sub

    Private Sub ToolStripButton1_Format_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Format.Click
        Format_Page.ShowDialog()
        ' After the format dialog closes, a set Format_Load_Now flag is cleared and the current
        ' report is run again.
        If Format_Load_Now = True Then
            Format_Load_Now = 0
            ToolStripButton1_process_Click(sender, Dummy)
        End If
    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub TabPage18_Click(sender As Object, e As EventArgs) Handles TabPage18.Click

    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before ToolBox_Help is called with 7.
        Tutor_Location(0) = 15
        Tutor_Location(1) = 6
        ToolBox_Help(Me.Tag, 7)
    End Sub

End Class
