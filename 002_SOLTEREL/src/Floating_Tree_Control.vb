''' <summary>
''' Shows a tree of reports, records the user's pick in shared module-level variables, and runs the
''' chosen report in a modal Report_Viewer. Load fills the tree and sets the family or individual
''' format button from Default_Report_Format. Selecting a node sets either Selected_report_To_run or
''' Custom_Report_to_run and Custom_Report_type. The Process button, double-click, the Enter key and
''' the format dialog all end in Btn_Process_Click. Closing disposes the format forms captured at
''' load unless Dont_Unload_format_window_from_Groups is set.
''' </summary>
Public Class Floating_Tree_Control
    ''' <summary>
    ''' Holds the rest of an "X" node's name from AfterSelect, and zero for any other node;
    ''' DoubleClick opens Custom_Full_Display only when it is positive.
    ''' </summary>
    Dim Full_view As Integer

    Private Sub Floating_Tree_Control_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only when this flag is zero are the format forms stored at load disposed and family
        ' positioning reset; otherwise they stay open for other callers.
        If Dont_Unload_format_window_from_Groups = 0 Then
            Access_Form_Page.Dispose()
            Access_Form_Sort.Dispose()
            Format_Enable_Family_Position = 0
            Dispose_Format_Windows()
        End If
        Me.Dispose()
    End Sub
    Public Sub New()
        'Following code included to allow autoscaling on different screen size systems
        Scale_Mode_Auto_Set(Me) : Call InitializeComponent() : Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Floating_Tree_Control_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The default My.Forms instances are kept so that FormClosing disposes exactly these
        ' objects.
        Access_Form_Page = My.Forms.Format_Page
        Access_Form_Sort = My.Forms.Format_Sort

        Build_Report_tree(Report_tree, ImageList1)

        Report_tree.HideSelection = False
        If Default_Report_Format = 0 Then
            family_format.Checked = True
        Else
            Individual_format.Checked = True

        End If
    End Sub

    Private Sub Btn_Process_Click(sender As Object, e As EventArgs) Handles Btn_Process.Click
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
            MsgBox("Please select a report to run before continuing", MsgBoxStyle.Information, Pc) : Exit Sub 'bypass running the report 
        End If

        ' A checked family button maps to -1; the individual format maps to 0.
        If Me.family_format.Checked = True Then Format_Family_Mode = -1 Else Format_Family_Mode = 0  'set family mode 

        Basic_Report_Viewer = 0

        ' If either check returns -1, the run stops before the busy cursor and the viewer appear.
        If Pre_Flight_Test() = -1 Then Exit Sub
        If Find_Report_People() = -1 Then Exit Sub


        Me.Refresh() : Application.DoEvents() : CursorBusy() : Call Report_Pre_Setup()

        'canned report specific
        Report_Mode_Operation = 1
        ' The viewer runs modally and is disposed as soon as it closes.
        Dim child_form As Report_Viewer = New Report_Viewer
        child_form.ShowDialog()
        child_form.Dispose()
    End Sub

    ''' <summary>The people a report runs on: here Master_Table as the caller built it before showing the tree; -1 stops the run.</summary>
    Protected Overridable Function Find_Report_People() As Integer
        Return 0
    End Function

    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect

        Dim Report_enable As Integer

        ' This is reset first, so a node whose name starts with none of A to E leaves no custom
        ' report selected. For example, a node named "B12" sets type 2 and uses its text as the
        ' report name.
        Custom_Report_type = 0 'wrong type of node selection
        Select Case Left1(e.Node.Name, 1)
            Case "A" : Custom_Report_to_run = e.Node.Text : Custom_Report_type = 1
            Case "B" : Custom_Report_to_run = e.Node.Text : Custom_Report_type = 2
            Case "C" : Custom_Report_to_run = e.Node.Text : Custom_Report_type = 3
            Case "D" : Custom_Report_to_run = e.Node.Text : Custom_Report_type = 4
            Case "E" : Custom_Report_to_run = e.Node.Text : Custom_Report_type = 5
        End Select

        Full_view = 0
        ' Right1 is given the name length minus one, so for a name like "X5" it is asked for one
        ' character.
        If Left1(e.Node.Name, 1) = "X" Then Full_view = Right1(e.Node.Name, Len(e.Node.Name) - 1)

        If Left1(e.Node.Name, 1) = "R" Then Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1)) : Report_enable = -1
        ' The Else belongs only to the "S" test, so an "S" node is runnable but disables Panel1,
        ' and every other node re-enables it.
        If Left1(e.Node.Name, 1) = "S" Then Panel1.Enabled = False : Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1)) : Report_enable = -1 Else Panel1.Enabled = True 'since selection is not an active report

        'Validate Process button 
        If Report_enable = 0 And Custom_Report_type = 0 Then Btn_Process.Enabled = False : Selected_report_To_run = 0 : Exit Sub Else Btn_Process.Enabled = True

    End Sub

    Private Sub Report_tree_BeforeCollapse(ByVal sender As System.Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' Folder nodes, named with "F", show image 0 when collapsed and image 1 when expanded.
        If Left1(e.Node.Name, 1) = "F" Then e.Node.ImageIndex = 0 : e.Node.SelectedImageIndex = 0
    End Sub

    Private Sub Report_tree_BeforeExpand(ByVal sender As System.Object, e As System.Windows.Forms.TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand
        If Left1(e.Node.Name, 1) = "F" Then e.Node.ImageIndex = 1 : e.Node.SelectedImageIndex = 1
    End Sub

    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick
        If Full_view > 0 Then
            ' pass1 carries Full_view into the dialog and comes back as the chosen custom type,
            ' with -1 meaning nothing to run; PassA returns the report name.
            pass1 = Full_view : Custom_Full_Display.ShowDialog() : If pass1 = -1 Then Exit Sub
            Custom_Report_to_run = PassA : Custom_Report_type = pass1
        End If
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then Exit Sub '-skip report if not selected for run afterwards
        Btn_Process_Click(Btn_Process, EventArgs.Empty)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Floating_Tree_Control_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        ' Selecting the first root node raises AfterSelect, so the Process button state is correct
        ' when the form opens.
        Me.Report_tree.SelectedNode = Me.Report_tree.Nodes.Item(0)
    End Sub

    Private Sub btn_format_Click(sender As Object, e As EventArgs) Handles btn_format.Click
        Format_Page.ShowDialog()
        ' A value of -1 after the dialog closes starts a run; it is cleared first so that later
        ' visits do not repeat it.
        If Format_Load_Now = -1 Then Format_Load_Now = 0 : Btn_Process.PerformClick()
    End Sub

    Private Sub Report_tree_KeyDown(sender As Object, e As KeyEventArgs) Handles Report_tree.KeyDown
        ' Enter is also seen by KeyPress, which toggles the selected branch.
        If e.KeyCode = Keys.Enter Then Btn_Process.PerformClick()
    End Sub

    Private Sub Report_tree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Report_tree.KeyPress
        'Code activates the + - indicator on the root level directory items
        If Char.ToUpper(e.KeyChar) = Chr(Keys.Enter) Then
            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded = True Then
                Report_tree.SelectedNode.Collapse()
            Else
                Dim save_item As Object = Report_tree.SelectedNode
                ' Collapsing everything first keeps only one branch open; the node is saved and
                ' reselected so that the node being expanded is the one that was selected.
                Report_tree.CollapseAll() : Report_tree.SelectedNode = save_item : Report_tree.SelectedNode.Expand()
            End If
        End If
    End Sub

    Private Sub Individual_format_CheckedChanged(sender As Object, e As EventArgs) Handles Individual_format.CheckedChanged
    End Sub
End Class
