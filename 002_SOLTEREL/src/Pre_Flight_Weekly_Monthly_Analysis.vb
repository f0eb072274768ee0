' Collects the settings for a weekly/monthly report: a project, the financial and attendance
' categories to include or graph, and a date range, calendar year or financial year. Load fills
' the project list and years 2005–2030. Choosing a project fills both category grids and the date
' lists. In each grid, column 1 marks a category as included and column 2 marks it for a graph,
' and the cell handlers keep a graphed row also included. Process validates the choices and closes
' with pass1 = 0, while Cancel closes with pass1 = -1.
Imports System.IO
Public Class Pre_Flight_Weekly_Monthly_Analysis
    ''' <summary>
    ''' Stays 0 until the form is first shown, then becomes -1. The cell handlers ignore changes
    ''' while it is 0, and a later Load only rebuilds the date lists.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 while a cell handler changes the other checkbox in the same row, so the
    ''' CellValueChanged event that change raises exits at once instead of recursing.
    ''' </summary>
    Dim state_change As Integer
    Sub New()

        ' Scale form according to screen dpi settings (always set at start of the new() function)
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' All controls around the "InitializeComponent" call are scaled to the current screen resolution.
        InitializeComponent()

        ' Rescales controls with certain positions based original designer dimensions.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Pre_Flight_Weekly_Monthly_Analysis_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Pre_Flight_Weekly_Monthly_Analysis_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Once the form has been shown, the project list, years and added handlers from the first
        ' load are kept, and only the date lists are refreshed.
        If loaded = -1 Then
            Call Load_dates()
            Exit Sub
        End If

        Call LoadHelp(Me)
        Access_Form_weekly_Monthly = Me

        Call Change_To_Arial_10_Font(Money_in)
        Call Change_To_Arial_10_Font(Attendance_in)


        Call OpenSV("Qry_weekly_load_project")

        For i = 0 To MaxRowSV
            Call ComboBuild(Project, ViewSV("weekly_project", i), ViewSV("weekly_project_id", i))
        Next

        If Project.Items.Count > 0 Then
            ' Slot 8 is the same one Project_SelectedIndexChanged saves to, so the last chosen
            ' project is reselected.
            Call Retrieve_Project_Position(8, Project)
        End If

        Dim count As Integer = -1

        ' count keeps the current year if it falls in the list, and its index is year minus 2005
        ' (2025 gives index 20). Outside 2005–2030 no year is selected.
        For i = 2005 To 2030
            A_Year.Items.Add(i)
            If i = Now.Year Then count = i
        Next

        If count > -1 Then
            A_Year.SelectedIndex = count - 2005
        End If


        ' A checkbox edit normally raises CellValueChanged only after the cell loses focus.
        ' Committing on the dirty-state change makes the click itself reach the CellValueChanged
        ' handlers.
        AddHandler Money_in.CurrentCellDirtyStateChanged, AddressOf money_in_CurrentCellDirtyStateChanged
        AddHandler Attendance_in.CurrentCellDirtyStateChanged, AddressOf Attendance_in_CurrentCellDirtyStateChanged

    End Sub

    Private Sub money_in_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        Dim c As DataGridViewCell = Money_in.CurrentRow.Cells(1)
        ' Commits the pending checkbox edit straight away so Money_in_CellValueChanged runs on the
        ' click.
        If Money_in.IsCurrentCellDirty Then
            Money_in.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub Attendance_in_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        Dim c As DataGridViewCell = Attendance_in.CurrentRow.Cells(1)
        ' Same immediate commit for the attendance grid.
        If Attendance_in.IsCurrentCellDirty Then
            Attendance_in.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub Money_in_CellValueChanged2(sender As Object, e As DataGridViewCellEventArgs)

    End Sub


    Private Sub Pre_Flight_Weekly_Monthly_Analysis_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' From here on, cell changes are handled and any later Load only reloads dates.
        loaded = -1

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        Call LoadHelpButton(Me.Tag)

    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click

        Dim c As Integer

        Dim max_num As Integer
        Dim max_check As Integer

        ' When pass2 = 2, the included rows (column 1) of both grids are counted. The count is
        ' stored in pass3 and may not exceed 9.
        If pass2 = 2 Then
            c = 0
            For i = 0 To Money_in.Rows.Count - 1
                If Money_in.Rows(i).Cells(1).Value = True Then c = c + 1
            Next

            For i = 0 To Attendance_in.Rows.Count - 1
                If Attendance_in.Rows(i).Cells(1).Value = True Then c = c + 1
            Next
            pass3 = c
            If c > 9 Then
                MsgBox("You can only have a maximum of 9 categories selected for this report, please deselect some before continuing", vbInformation, Pc)
                Exit Sub
            End If
        End If

        ' Only for pass2 = 0 in range mode: both combos need a selection. Their text is converted
        ' to Date, and the two dates must fall in the same year.
        If pass2 = 0 Then
            If R_Range.Checked Then

                Dim d As Date
                Dim d2 As Date
                If a_From.SelectedItem Is Nothing OrElse A_To.SelectedItem Is Nothing Then
                    MsgBox("Please select a date range before continuing", vbInformation, Pc)
                    Exit Sub
                End If
                d = a_From.SelectedItem.ToString
                d2 = A_To.SelectedItem.ToString

                If d.Year <> d2.Year Then
                    MsgBox("For this report the selected dates need to be in the same year", vbInformation, Pc)
                    Exit Sub
                End If
            End If
        End If

        ' Graph limit is 12 when pass2 = 0 and 20 otherwise.
        If pass2 = 0 Then max_num = 12 Else max_num = 20

        ' The Graph button is enabled only while some graph box is ticked (see test_graph), so the
        ' graph settings file must already exist under Local_Path.
        If btn_Graph.Enabled = True Then
            If File.Exists(Local_Path & "local_settings\Graph.dat") = False Then
                MsgBox("Graphs are yet to be configured for the first time within Pastoral Care, please press the Graph button to configure", vbInformation, Pc)
                Exit Sub
            End If
        End If

        ' Counts the rows marked for a graph (column 2) across both grids.
        c = 0
        For i = 0 To Money_in.Rows.Count - 1
            If Money_in.Rows(i).Cells(2).Value = True Then c = c + 1
        Next
        For i = 0 To Attendance_in.Rows.Count - 1
            If Attendance_in.Rows(i).Cells(2).Value = True Then c = c + 1
        Next

        If c > max_num Then
            MsgBox("You can only have a maximum of " & max_num & " graphs on this report, please deselect some of the graphs before continuing", vbInformation, Pc)
            Exit Sub
        End If

        ' c is not reset here, so included rows are added to the graph count before the 200 check.
        ' For example, 5 graphs plus 196 included rows gives 201 and is rejected. max_check turns
        ' -1 once any row is included.
        For i = 0 To Money_in.Rows.Count - 1
            If Money_in.Rows(i).Cells(1).Value = True Then
                max_check = -1
                c = c + 1
            End If
        Next
        If Attendance_in.Rows.Count > 0 Then
            For i = 0 To Attendance_in.Rows.Count - 1
                If Attendance_in.Rows(i).Cells(1).Value = True Then
                    max_check = -1
                    c = c + 1
                End If
            Next
        End If

        If c > 200 Then
            MsgBox("A maximum of 200 categories can only be display displayed at once, please un select some categories", vbInformation, Pc)
            Exit Sub
        End If

        ' max_check is still 0 only when no row in either grid has column 1 ticked.
        If max_check = 0 Then
            MsgBox("Please select either a financial or attendance category first before continuing", vbInformation, Pc)
            Exit Sub
        End If

        ' pass1 = 0 tells the caller to process the report.
        pass1 = 0
        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        ' pass1 = -1 tells the caller the form was cancelled.
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        If Project.SelectedIndex <> -1 Then

            Money_in.Rows.Clear()
            Attendance_in.Rows.Clear()
            Dim project_id As Integer

            project_id = ComboItemD(Project, -1)

            ' Group_type 1 rows go to Money_in and Group_type 2 rows go to Attendance_in. Each row
            ' holds the name, included = False, graph = False and the group_id in column 3.
            Call OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [Group_type]=1 AND [weekly_project_id]=" & project_id & ";")
            For i = 0 To MaxRowSV2
                Money_in.Rows.Add(ViewSV2("group1", i), False, False, ViewSV2("group_id", i))
            Next

            Call OpenSV2("SELECT * FROM [qry_weekly_load] WHERE [Group_type]=2 AND [weekly_project_id]=" & project_id & ";")
            For i = 0 To MaxRowSV2
                Attendance_in.Rows.Add(ViewSV2("group1", i), False, False, ViewSV2("group_id", i))
            Next

            ' Every graph box is now False, so this disables the Graph button.
            test_graph()

            Call Save_Project_Position(8, Project)

            ' The date combos depend on the project, so they are rebuilt for the new selection.
            Call Load_dates()

        End If

    End Sub

    Private Sub Money_in_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Money_in.CellValueChanged

        ' Ignores changes before the form is shown, and nested changes raised by this handler's
        ' own edits.
        If loaded = 0 Then Exit Sub
        If state_change = -1 Then
            Exit Sub
        End If

        state_change = -1
        ' Ticking the graph box also ticks the include box, so a graphed category is always
        ' included.
        If e.ColumnIndex = 2 Then
            If Me.Money_in.CurrentRow.Cells(2).Value = True Then
                If Me.Money_in.CurrentRow.Cells(1).Value = False Then
                    Me.Money_in.CurrentRow.Cells(1).Value = True
                End If
            End If
        End If

        ' Unticking the include box clears the graph box, which keeps the same rule from the other
        ' direction.
        If e.ColumnIndex = 1 Then
            If Me.Money_in.CurrentRow.Cells(1).Value = False Then
                If Me.Money_in.CurrentRow.Cells(2).Value = True Then
                    Me.Money_in.CurrentRow.Cells(2).Value = False
                End If
            End If
        End If

        ' Re-evaluates whether the Graph button should be enabled after the change.
        test_graph()

        state_change = 0
    End Sub

    Private Sub Attendance_in_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Attendance_in.CellValueChanged

        If loaded = 0 Then Exit Sub
        If state_change = -1 Then
            Exit Sub
        End If

        state_change = -1

        ' Same rules as Money_in: graph implies included, and clearing included clears graph.
        If e.ColumnIndex = 2 Then
            If Me.Attendance_in.CurrentRow.Cells(2).Value = True Then
                If Me.Attendance_in.CurrentRow.Cells(1).Value = False Then
                    Me.Attendance_in.CurrentRow.Cells(1).Value = True
                End If
            End If
        End If

        If e.ColumnIndex = 1 Then
            If Me.Attendance_in.CurrentRow.Cells(1).Value = False Then
                If Me.Attendance_in.CurrentRow.Cells(2).Value = True Then
                    Me.Attendance_in.CurrentRow.Cells(2).Value = False
                End If
            End If
        End If

        test_graph()

        state_change = 0

    End Sub
    ''' <summary>
    ''' Enables btn_Graph when at least one row in either grid has column 2 ticked. The GoTo leaves
    ''' both loops at the first ticked row, and check_num stays 0 when none is found.
    ''' </summary>
    Sub test_graph()

        Dim check_num As Integer

        For i = 0 To Money_in.Rows.Count - 1
            If Money_in.Rows(i).Cells(2).Value = True Then
                check_num = -1
                GoTo config
            End If
        Next

        For i = 0 To Attendance_in.Rows.Count - 1
            If Attendance_in.Rows(i).Cells(2).Value = True Then
                check_num = -1
                GoTo config
            End If
        Next

config:
        If check_num = -1 Then
            btn_Graph.Enabled = True
        Else
            btn_Graph.Enabled = False
        End If

    End Sub

    Private Sub btn_Graph_Click(sender As Object, e As EventArgs) Handles btn_Graph.Click

        Weekly_Graph_Setup.ShowDialog()

    End Sub
    ''' <summary>
    ''' Fills a_From and A_To with the same dates for the selected project, using the date id as the
    ''' combo data. If any dates exist, the first is selected in both. With no project selected,
    ''' both lists are left empty.
    ''' </summary>
    Sub Load_dates()

        a_From.Items.Clear()
        A_To.Items.Clear()

        If Project.SelectedIndex > -1 Then

            Call OpenSV("SELECT * FROM [Qry_weekly_load_dates] WHERE [weekly_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

            For i = 0 To MaxRowSV

                Dim item As String
                Dim item_id As Integer
                item = Date_Short_Time(ViewSV("weekly_date", i))
                item_id = ViewSV("weekly_date_id", i)

                Call ComboBuild(a_From, item, item_id)
                Call ComboBuild(A_To, item, item_id)

            Next

            If a_From.Items.Count > 0 Then
                a_From.SelectedIndex = 0
                A_To.SelectedIndex = 0
            End If

        End If

    End Sub
    ''' <summary>
    ''' Range mode uses the From/To dates, so the year picker and financial label are not used.
    ''' </summary>
    Private Sub R_Range_CheckedChanged(sender As Object, e As EventArgs) Handles R_Range.CheckedChanged
        Date_Panel.Enabled = True
        A_Year.Enabled = False
        fin_label.Text = ""
    End Sub
    Private Sub r_Financial_CheckedChanged(sender As Object, e As EventArgs) Handles r_Financial.CheckedChanged
        Date_Panel.Enabled = False
        A_Year.Enabled = True
        fin_label.Text = ""

        ' With Roster_Date_Ausy_USA = 1 the label is day-first, otherwise month-first. For year
        ' 2024 the label reads "01/07/2023 to 30/06/2024". Trim removes the leading space Str adds
        ' to positive numbers.
        If Roster_Date_Ausy_USA = 1 Then
            fin_label.Text = "01/07/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 30/06/" & A_Year.Text
        Else
            fin_label.Text = "07/01/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 06/30/" & A_Year.Text
        End If

    End Sub
    Private Sub R_Calender_CheckedChanged(sender As Object, e As EventArgs) Handles R_Calendar.CheckedChanged
        Date_Panel.Enabled = False
        A_Year.Enabled = True
        fin_label.Text = ""
    End Sub
    ''' <summary>
    ''' The label is cleared in calendar mode. In any other mode it is rebuilt with the same
    ''' financial-year text as r_Financial_CheckedChanged.
    ''' </summary>
    Private Sub A_Year_SelectedIndexChanged(sender As Object, e As EventArgs) Handles A_Year.SelectedIndexChanged
        If R_Calendar.Checked = True Then
            fin_label.Text = ""
        Else
            If Roster_Date_Ausy_USA = 1 Then
                fin_label.Text = "01/07/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 30/06/" & A_Year.Text
            Else
                fin_label.Text = "07/01/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 06/30/" & A_Year.Text
            End If
        End If
    End Sub

    Private Sub Money_in_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Money_in.CellContentClick

    End Sub
End Class
