''' <summary>
''' Lets the user pick a report from a tree, choose family or individual layout, and optionally
''' limit the data by compliance-based filters and date filters before running it. Selecting a tree
''' node sets the shared variables Custom_Report_type, Custom_Report_to_run and
''' Selected_report_To_run, which the process and double-click handlers then read. Processing runs a
''' pre-flight test, then two modal steps that fill and re-check Master_Table, then report setup,
''' and finally opens Report_Viewer modally. Flags follow the -1 for true and 0 for false
''' convention. Load fills the compliance list, and choosing a compliance entry reloads every filter
''' list for it.
''' </summary>
Public Class PreFlight_Standard_Report
    ''' <summary>
    ''' Id stored with the selected Project item. It is spliced into each filter query in
    ''' load_Filters.
    ''' </summary>
    Dim compliance_id As Integer
    ''' <summary>
    ''' Stays 0 until the form is first shown, then becomes -1. Load uses it to skip the full setup
    ''' on a later load.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Number taken from the name of an "X" tree node, so "X7" gives 7. It is 0 for any other node,
    ''' and only a double-click acts on it.
    ''' </summary>
    Dim Full_view As Integer
    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Try

            ' Copies the checkboxes into shared flags as -1 or 0 so that the later report steps
            ' can read them.
            If No_Data.Checked = True Then
                No_Care_Plus_Data_Option = -1
            Else
                No_Care_Plus_Data_Option = 0
            End If

            If family_format.Checked = True Then
                Format_Family_Mode = -1
            Else
                Format_Family_Mode = 0
            End If

            Basic_Report_Viewer = 0
            Report_Preview_button_show = -1
            ' A -1 from the pre-flight test stops the run before any table is built.
            If Pre_Flight_Check.Pre_Flight_Test() = -1 Then Exit Sub
            ' Builds Master_Table modally. Cancel_Operation is -1 when that build was cancelled.
            Build_Master_Table_Progress.ShowDialog()
            Top_Window(Me)
            If Cancel_Operation = -1 Then Exit Sub

            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for placing on the report", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Refresh()
            PreFlight_Find_CarePlus_Data.ShowDialog()
            Top_Window(Me)

            ' The row count is tested again because the CarePlus data dialog runs between the two
            ' checks.
            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for placing on the report", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Refresh()
            Application.DoEvents()
            CursorBusy()
            Report_Pre_Setup()
            ' Mode 1 is set just before the viewer opens. The viewer is disposed once its modal
            ' dialog closes.
            Report_Mode_Operation = 1
            Dim A2 As New Report_Viewer()
            A2.ShowDialog()
            A2.Dispose()
            ' Reset only on the success path. If an exception occurs, the flag keeps the value set
            ' at the top.
            No_Care_Plus_Data_Option = 0
        Catch ex As Exception
            Dim strInputString As String
            strInputString = ""
            ' Failures are passed to err with a context title and an empty input string.
            err("Child Safe PreFlight Build Standard Report", ex, strInputString, 0)
        End Try
    End Sub
    Private Sub PreFlight_Filters_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Auto scale mode is applied before the designer builds the controls, and the rescale is
        ' applied after it.
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub PreFlight_Filters_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Restores the layout radio buttons from the shared mode, which Process and Cancel
            ' both save.
            If Format_Family_Mode = -1 Then
                family_format.Checked = True
            Else
                Individual_format.Checked = True
            End If
            If loaded = 0 Then
                ' On a first load, any date-filter dialog left active from earlier is disposed and
                ' its flag cleared, so a fresh form starts without date filters.
                If CarePlus_Dates_Active = -1 Then
                    PreFlight_Date_Filters.Dispose()
                    CarePlus_Dates_Active = 0
                End If
            Else
                ' On a later load, only the date button icon is refreshed before leaving early.
                If CarePlus_Dates_Active = 0 Then
                    Btn_filter.Image = My.Resources.Dates_None
                Else
                    Btn_filter.Image = My.Resources.Dates_Active
                End If
                Exit Sub
            End If
            Call LoadHelp(Me)
            Access_CarePlus_Build_standard = Me
            Call Change_To_Arial_10_Font(Procedure)
            ' The order matters here: filling Project and restoring its saved position raises
            ' SelectedIndexChanged, which loads the filters, and only then is the tree built.
            Setup_Compliane_and_filters()
            Build_Report_tree(Report_tree, ImageList1)
        Catch ex As Exception
            Dim strInputString As String
            strInputString = ""
            err("Child Safe PreFlight Load Standard Report", ex, strInputString, 0)
        End Try
    End Sub
    Public Sub Setup_Compliane_and_filters()
        OpenSV("qry_careplus_load_compliance")
        ' The loop bound is inclusive, so MaxRowSV is the last row index. Each compliance is added
        ' with its id as the item value.
        For X = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("compliance", X), ViewSV("compliance_id", X))
        Next

        If Project.Items.Count > 0 Then
            ' Position slot 3 is the same slot that Project_SelectedIndexChanged saves to, so the
            ' last choice is reselected.
            Call Retrieve_Project_Position(3, Project)
        End If
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        ' Index -1 occurs while the list is cleared or empty, and nothing is saved or loaded then.
        If Project.SelectedIndex = -1 Then Exit Sub
        Call Save_Project_Position(3, Project)
        compliance_id = ComboItemD(Project, Project.SelectedIndex)
        load_Filters()
    End Sub
    Public Sub load_Filters()
        If Project.SelectedIndex = -1 Then Exit Sub
        ' All five lists are emptied first so that entries from the previous compliance do not
        ' build up.
        Risk.Items.Clear()
        Status.Items.Clear()
        Review.Items.Clear()
        incident_status_combo.Items.Clear()
        Procedure.Items.Clear()
        '------------------------------------------------------baseline
        ComboBuild(Risk, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" & CStr(compliance_id) & ";")
        For X = 0 To MaxRowSV
            ComboBuild(Risk, ViewSV("risk", X), ViewSV("risk_id", X))
        Next
        '------------------------------------------------------baseline
        ComboBuild(Status, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" & CStr(compliance_id) & ";")
        For X = 0 To MaxRowSV
            ComboBuild(Status, ViewSV("status", X), ViewSV("status_id", X))
        Next
        '------------------------------------------------------baseline
        ComboBuild(Review, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" & CStr(compliance_id) & ";")
        For X = 0 To MaxRowSV
            ComboBuild(Review, ViewSV("reviews", X), ViewSV("reviews_id", X))
        Next
        '------------------------------------------------------baseline
        ComboBuild(incident_status_combo, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_incident] WHERE [compliance_id]=" & CStr(compliance_id) & ";")
        For X = 0 To MaxRowSV
            ComboBuild(incident_status_combo, ViewSV("Incident", X), ViewSV("incident_id", X))
        Next
        ' Every combo starts on item 0, "No Selection", so no filter applies until the user picks
        ' one.
        Risk.SelectedIndex = 0
        Status.SelectedIndex = 0
        Review.SelectedIndex = 0
        incident_status_combo.SelectedIndex = 0
        '------------------------------------------------------baseline
        OpenSV("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" & CStr(compliance_id) & ";")
        For X = 0 To MaxRowSV
            ListBuild(Procedure, ViewSV("procedure1", X), ViewSV("procedure_id", X))
        Next
    End Sub
    Private Sub CarePlus_Filters_CheckedChanged(sender As Object, e As EventArgs) Handles CarePlus_Filters.CheckedChanged
        ' Filters and No_Data exclude each other: checking filters clears No_Data, and
        ' No_Data_CheckedChanged clears the filters.
        If CarePlus_Filters.Checked = True Then
            Filter_panel.Enabled = True
            No_Data.Checked = False
        Else
            Filter_panel.Enabled = False
        End If
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Btn_filter_Click(sender As Object, e As EventArgs) Handles Btn_filter.Click
        PreFlight_Date_Filters.ShowDialog()
        Top_Window(Me)
        ' After the dialog closes, the icon shows whether date filters are now active.
        If CarePlus_Dates_Active = 0 Then
            Btn_filter.Image = My.Resources.Dates_None
        Else
            Btn_filter.Image = My.Resources.Dates_Active
        End If
    End Sub

    Private Sub Filter_panel_Paint(sender As Object, e As PaintEventArgs) Handles Filter_panel.Paint

    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        ' The layout choice is saved even on cancel so that the next Load restores it. pass1 is
        ' set to -1 before closing.
        If family_format.Checked = True Then
            Format_Family_Mode = -1
        Else
            Format_Family_Mode = 0
        End If

        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Procedure_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Procedure.SelectedIndexChanged

    End Sub

    Private Sub custom_personal_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub PreFlight_Standard_Report_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
        Application.DoEvents()
        ' Clearing the selection first makes sure that reselecting node 0 raises AfterSelect.
        Report_tree.SelectedNode = Nothing ' the node left selected by the last run fires no AfterSelect when selected again
        Report_tree.SelectedNode = Report_tree.Nodes(0)
    End Sub

    Private Sub Report_tree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles Report_tree.AfterSelect
        Custom_Report_type = 0
        ' The first letter of the node name decides the case. "A" to "E" map to custom types 1 to
        ' 5, and the node text becomes the report name.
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
            Full_view = Right1(e.Node.Name, Len(e.Node.Name) - 1)
        End If

        Dim ok_button As Integer
        If Left1(e.Node.Name, 1) = "R" Then
            ' Val of the rest of the name gives the report number, so "R12" gives 12.
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            ok_button = -1
        End If

        ' An "S" node disables Panel1 and still enables Process. Any other node re-enables Panel1.
        If Left1(e.Node.Name, 1) = "S" Then
            Panel1.Enabled = False
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            ok_button = -1
        Else
            Panel1.Enabled = True

        End If

        ' ok_button starts at 0. For example, a folder "F" node sets neither ok_button nor a type,
        ' so Process is disabled and Selected_report_To_run is cleared.
        If ok_button = 0 And Custom_Report_type = 0 Then
            btn_Process.Enabled = False
            Selected_report_To_run = 0
        Else
            btn_Process.Enabled = True
        End If
    End Sub

    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse
        ' Folder nodes switch to image 0 when collapsed and to image 1 when expanded.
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
        ' For an "X" node, pass1 carries the number into Custom_Full_Display. If it comes back as
        ' -1 the action is cancelled; otherwise PassA supplies the report name and pass1 the type.
        If Full_view > 0 Then
            pass1 = Full_view
            Custom_Full_Display.ShowDialog()
            Top_Window(Me)

            If pass1 = -1 Then
                Exit Sub
            End If

            Custom_Report_to_run = PassA
            Custom_Report_type = pass1
        End If

        ' This check is needed because the direct call below does not look at whether the Process
        ' button is enabled.
        If Selected_report_To_run = 0 And Custom_Report_type = 0 Then
            Exit Sub
        End If

        btn_Process_Click(btn_Process, EventArgs.Empty)
    End Sub

    Private Sub Report_tree_KeyDown(sender As Object, e As KeyEventArgs) Handles Report_tree.KeyDown
        ' PerformClick respects the button's enabled state, unlike the direct call made on
        ' double-click.
        If e.KeyCode = Keys.Enter Then btn_Process.PerformClick()
    End Sub

    Private Sub Report_tree_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Report_tree.KeyPress
        ' On Enter, an open node is collapsed. A closed node causes the whole tree to collapse
        ' before that node is expanded, so only one branch stays open.
        If Char.ToUpper(e.KeyChar) <> Chr(13) Then Exit Sub
        If Report_tree.SelectedNode Is Nothing Then Exit Sub
        If Report_tree.SelectedNode.IsExpanded = True Then
            Report_tree.SelectedNode.Collapse()
        Else
            Dim TempNode As Object
            TempNode = Report_tree.SelectedNode
            Report_tree.CollapseAll()
            Report_tree.SelectedNode = TempNode
            Report_tree.SelectedNode.Expand()
        End If
    End Sub

    Private Sub No_Data_CheckedChanged(sender As Object, e As EventArgs) Handles No_Data.CheckedChanged
        ' Only checking the box acts here. Unchecking it leaves the CarePlus filters as they are.
        If No_Data.Checked = False Then Exit Sub
        CarePlus_Filters.Checked = False

    End Sub
End Class
