''' <summary>
''' Lets the user choose a project, a span of years and which financial and attendance categories to
''' include or graph, then reports the outcome through pass1 and closes. Choosing a project refills
''' both grids from the database. The change handlers keep the two tick columns of each row
''' consistent and switch the Graph button on or off through test_graph. Process checks the year
''' span, the graph settings file and the tick counts before it sets pass1 to 0, and Cancel sets it
''' to -1. The loaded flag, set in Shown, keeps the cell handlers idle until the form is on screen.
''' </summary>
Public Class Pre_Flight_Weekly_Yearly_Analysis
    ''' <summary>
    ''' Set to -1 once the form is shown. The cell handlers do nothing while it is 0, and Load exits
    ''' early once it is -1.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Re-entry guard for the cell handlers, which change cells themselves and so raise
    ''' CellValueChanged again.
    ''' </summary>
    Dim state_change As Integer
    Private Sub Pre_Flight_Weekly_Monthly_Analysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Auto scaling is set before the designer builds the controls, and the rescale runs after
    ''' them, so the two calls must stay on either side of InitializeComponent.
    ''' </summary>
    Public Sub New()

        ' Set the scaling mode for this form
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Pre_Flight_Weekly_Monthly_Analysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skips the whole setup when the form has already been shown, so the projects, years and
        ' handlers are not added a second time.
        If loaded = -1 Then Exit Sub

        LoadHelp(Me) ' Loads the main help form
        Access_Form_Weekly_Yearly = Me
        'Prevent the dreaded enhanced scaling
        Change_To_Arial_10_Font(Money_in)
        Change_To_Arial_10_Font(Attendance_in)

        ' Read in all the weekly and project information
        OpenSV("Qry_weekly_load_project")
        ' Fills the project list. Restoring the saved choice afterwards fires
        ' Project_SelectedIndexChanged, which loads the category grids.
        For j = 0 To MaxRowSV
            'Add project in the right project field
            ComboBuild(Project, ViewSV("weekly_project", j), ViewSV("weekly_project_id", j))
        Next

        'Retrieve the highlighted project for the user
        If (Project.Items.Count > 0) Then Retrieve_Project_Position(8, Project)

        Dim ok_year As Integer

        ' Both year lists hold 2000 to 2030, so an index is the year minus 2000. For example, 2024
        ' is index 24. The current year is selected only when it falls in that range.
        ok_year = -1
        For i = 2000 To 2030
            Y_From.Items.Add(i)
            Y_To.Items.Add(i)
            If i = Now.Year Then ok_year = i
        Next
        If ok_year > -1 Then
            Y_From.SelectedIndex = ok_year - 2000
            Y_To.SelectedIndex = ok_year - 2000
        End If

        ' The dirty-state handlers commit a checkbox edit at once, so CellValueChanged fires on
        ' the click rather than when the cell loses focus.
        AddHandler Money_in.CurrentCellDirtyStateChanged, AddressOf money_in_CurrentCellDirtyStateChanged
        AddHandler Attendance_in.CurrentCellDirtyStateChanged, AddressOf Attendance_in_CurrentCellDirtyStateChanged
    End Sub
    Private Sub money_in_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        Dim cell As DataGridViewCell = Money_in.CurrentRow.Cells(1)
        If Money_in.IsCurrentCellDirty Then
            Money_in.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub Attendance_in_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        Dim cell As DataGridViewCell = Attendance_in.CurrentRow.Cells(1)
        If Attendance_in.IsCurrentCellDirty Then
            Attendance_in.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub Money_in_CellValueChanged2(sender As Object, e As DataGridViewCellEventArgs)
    End Sub

    Private Sub Pre_Flight_Weekly_Monthly_Analysis_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' From here on the cell handlers react to user edits.
        loaded = -1

    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Checks the choices in order and stops at the first failing rule with a message. pass1 is set
    ''' to 0 only if every check passes.
    ''' </summary>
    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim date_order As Integer

        Dim year_counter As Integer
        Dim year_to As Integer
        Dim year_from As Integer

        ' Indexes stand in for years, because both lists start at 2000 with a step of one.
        year_from = Y_From.SelectedIndex
        year_to = Y_To.SelectedIndex

        If year_from > year_to Then
            Swap_Number(year_from, year_to)
        End If
        ' Both ends are inclusive, so a difference of 11 is 12 years. For example, indexes 3 to 15
        ' differ by 12 and are rejected.
        If year_to - year_from > 11 Then
            MsgBox("The analysis period is up to a maximum of 12 years, please select a date range that fits this first", vbOKOnly + vbInformation, PC)
            Exit Sub
        End If

        ' The Graph button is enabled only while some row is ticked in column 2, so the settings
        ' file is needed only when graphs are wanted.
        If btn_Graph.Enabled = True Then
            If System.IO.File.Exists(Local_Path & "local_settings\Graph.dat") = False Then
                MsgBox("Graphs are yet to be configured for the first time within Pastoral Care, please press the Graph button to configure", vbOKOnly + vbInformation, PC)
                Exit Sub
            End If
        End If

        date_order = 0

        year_counter = 0
        ' First pass counts the graph ticks (column 2) in both grids against the limit of 12.
        For j = 0 To Money_in.Rows.Count - 1
            If Money_in.Rows(j).Cells(2).Value = True Then
                year_counter = year_counter + 1
            End If
        Next

        For j = 0 To Attendance_in.Rows.Count - 1
            If Attendance_in.Rows(j).Cells(2).Value = True Then
                year_counter = year_counter + 1
            End If
        Next
        If year_counter > 12 Then
            MsgBox("You can only have a maximum of 12 graphs on this report, please deselect some of the graphs before continuing", vbOKOnly + vbInformation, PC)
            Exit Sub
        End If


        ' The count carries on from the graph ticks and adds the column 1 ticks. For example, 3
        ' graph ticks and 5 column 1 ticks give 8, tested against 200. date_order becomes -1 if
        ' any column 1 tick exists.
        For j = 0 To Money_in.Rows.Count - 1
            If Money_in.Rows(j).Cells(1).Value = True Then
                date_order = -1
                year_counter = year_counter + 1
            End If
        Next
        For j = 0 To Attendance_in.Rows.Count - 1
            If Attendance_in.Rows(j).Cells(1).Value = True Then
                date_order = -1
                year_counter = year_counter + 1
            End If
        Next
        If year_counter > 200 Then
            MsgBox("A maximum of 200 categories can only be display displayed at once, please un select some categories", vbOKOnly + vbInformation, PC)
            Exit Sub
        End If
        If date_order = 0 Then
            MsgBox("Please select either a financial or attendance category first before continuing", vbOKOnly + vbInformation, PC)
            Exit Sub
        End If
        ' pass1 tells the caller the outcome: 0 after a valid Process, -1 after Cancel.
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds both grids for the chosen project. Clearing first and calling test_graph leaves the
    ''' Graph button disabled until a graph is ticked again.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
        Dim project_id As Integer

        If Project.SelectedIndex = -1 Then Exit Sub

        Money_in.Rows.Clear()
        Attendance_in.Rows.Clear()
        test_graph()
        project_id = ComboItemD(Project, -1)
        'open the financial categories
        OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [Group_type]=1 AND [weekly_project_id]=" & project_id & ";")
        ' Group type 1 rows go to Money_in and type 2 rows to Attendance_in. Each row holds the
        ' name, two unticked boxes and the group id.
        For j = 0 To MaxRowSV2
            Money_in.Rows.Add(ViewSV2("group1", j), False, False, ViewSV2("group_id", j))
        Next
        OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [Group_type]=2 AND [weekly_project_id]=" & project_id & ";")
        For j = 0 To MaxRowSV2
            Attendance_in.Rows.Add(ViewSV2("group1", j), False, False, ViewSV2("group_id", j))
        Next
        ' Slot 8 matches the Retrieve_Project_Position call in Load, so the choice is restored
        ' next time.
        Save_Project_Position(8, Project)
    End Sub

    ''' <summary>
    ''' Keeps each row consistent: ticking graph (column 2) also ticks column 1, and unticking
    ''' column 1 also unticks graph. So column 2 is never True while column 1 is False after a user
    ''' edit.
    ''' </summary>
    Private Sub Money_in_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Money_in.CellValueChanged
        If loaded = 0 Then Exit Sub
        If state_change = -1 Then Exit Sub
        ' Raised before the cells are changed here, so the nested CellValueChanged calls this
        ' causes return at once.
        state_change = -1
        If e.ColumnIndex = 2 Then
            If Money_in.CurrentRow.Cells(2).Value = True Then
                If Money_in.CurrentRow.Cells(1).Value = False Then
                    Money_in.CurrentRow.Cells(1).Value = True
                End If
            End If
        End If
        If e.ColumnIndex = 1 Then
            If Money_in.CurrentRow.Cells(1).Value = False Then
                If Money_in.CurrentRow.Cells(2).Value = True Then
                    Money_in.CurrentRow.Cells(2).Value = False
                End If
            End If
        End If
        ' Runs after every handled edit, so the Graph button follows the current graph ticks.
        test_graph()
        state_change = 0
    End Sub

    ''' <summary>
    ''' Same rules as Money_in_CellValueChanged, applied to the attendance grid.
    ''' </summary>
    Private Sub Attendance_in_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Attendance_in.CellValueChanged
        If loaded = 0 Then Exit Sub
        If state_change = -1 Then Exit Sub
        state_change = -1
        If e.ColumnIndex = 2 Then
            If Attendance_in.CurrentRow.Cells(2).Value = True Then
                If Attendance_in.CurrentRow.Cells(1).Value = False Then
                    Attendance_in.CurrentRow.Cells(1).Value = True
                End If
            End If
        End If
        If e.ColumnIndex = 1 Then
            If Attendance_in.CurrentRow.Cells(1).Value = False Then
                If Attendance_in.CurrentRow.Cells(2).Value = True Then
                    Attendance_in.CurrentRow.Cells(2).Value = False
                End If
            End If
        End If
        test_graph()
        state_change = 0
    End Sub

    ''' <summary>
    ''' graph_ok starts at 0 and becomes -1 at the first graph tick in either grid. The attendance
    ''' grid is searched only if the financial grid has none.
    ''' </summary>
    Sub test_graph()
        Dim graph_ok As Integer
        'test if any financial graphs selected
        For j = 0 To Money_in.Rows.Count - 1
            If Money_in.Rows(j).Cells(2).Value = True Then
                graph_ok = -1
                Exit For
            End If
        Next
        'If no graph is yet selected the test if any attendance graphs selected
        If graph_ok = 0 Then
            For j = 0 To Attendance_in.Rows.Count - 1
                If Attendance_in.Rows(j).Cells(2).Value = True Then
                    graph_ok = -1
                    Exit For
                End If
            Next
        End If
        If graph_ok = 0 Then
            btn_Graph.Enabled = False
        Else
            btn_Graph.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the graph setup as a modal dialog. Process checks for its settings file before closing
    ''' this form.
    ''' </summary>
    Private Sub btn_Graph_Click(sender As Object, e As EventArgs) Handles btn_Graph.Click
        Weekly_Graph_Setup.ShowDialog()
    End Sub

    Private Sub Money_in_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Money_in.CellContentClick

    End Sub
End Class
