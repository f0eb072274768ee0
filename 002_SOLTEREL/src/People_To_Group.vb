''' <summary>
''' Lets the user load a list of people, pick one, and see in one grid every status, group,
''' ministry, medical entry, relationship, date, flexi field and mailing list linked to that person
''' or their family. Loading builds Master_Table behind a progress dialog and fills People from it.
''' Selecting a person stores two ids in the form's fields, and load_groups then appends one grid
''' row per database record. Display hands the chosen row to Editor_Members through shared pass
''' variables, and the report button copies the grid into a shared grid before opening a report
''' viewer. Most other handlers forward to shared toolbox and help routines.
''' </summary>
Public Class People_To_Group

    ''' <summary>
    ''' Ids read back from the selected People item and used by load_groups; they keep their old
    ''' values until another person is selected.
    ''' </summary>
    Dim person_id As Integer
    Dim family_id As Integer

    Private Sub People_tp_Group_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Return_To_Main_Menu(Me)

    End Sub

    Private Sub People_tp_Group_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag)

    End Sub

    Sub New()

        ' Scale_Mode_Auto_Set runs before the designer builds the controls and
        ' Scale_Mode_Rescale_Set after, so keep both calls on either side of InitializeComponent.
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub People_tp_Group_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Setup_Window_Size(Me)
        Setup_Caption(Me)
        LoadHelp(Me)

        ' Only the Relationship grid gets the Arial 10 font; the other controls keep their
        ' designer fonts.
        Change_To_Arial_10_Font(Relationship)

    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click

        LoadHelpButton(Me.Tag)

    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click

        Me.Close()

    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click

        ToolBox_Family(Me)

    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click

        Group_Activate()

    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click

        Toolbox_Manual_specific_page(14)

    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click

        ToolBox_Navigate(Me, 14)

    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click

        Dim i As Integer

        ' i is never assigned, so Toolbox_Close receives the Integer default of 0.
        Toolbox_Close(i)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click

        ' Each help menu item passes the form's Tag and a different topic number (1 to 7 across
        ' this form) to ToolBox_Help.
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

    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click

        ' After the filter dialog closes, the button shows Filter_None only when all three filter
        ' flags are 0; any non-zero flag shows Filter_Active.
        Format_Filter_Load_Icon = -1

        Format_Filters.ShowDialog()

        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then

            ToolStripButton_Filters.Image = My.Resources.Resources.Filter_None

        Else

            ToolStripButton_Filters.Image = My.Resources.Resources.Filter_Active

        End If

        If Format_Load_Now = True Then

            ' The flag is cleared before the reload, so one request from the dialog triggers
            ' exactly one load.
            Format_Load_Now = False

            Me.ToolStripButton_Load_Click(sender, Dummy)

        End If

    End Sub

    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click

        ' These shared values are set before Build_Master_Table_Progress is shown, and
        ' Master_Table is read only after that dialog returns.
        Format_Progress_Run = 1

        Sort_Force_Indiviudal_Family_Order = -1

        Build_Master_Table_Progress.ShowDialog()

        People.Items.Clear()

        Dim i As Integer

        For i = 0 To Master_Table.Rows.Count - 1

            ' The display text joins columns 0 and 1 with a space, for example "Smith" and "John"
            ' give "Smith John". Columns 2 and 3 go through Val, so a non-numeric value is stored
            ' as 0.
            ListBuild2(People, Master_Table.Rows(i)(0) & " " & Master_Table.Rows(i)(1), Val(Master_Table.Rows(i)(2)), Val(Master_Table.Rows(i)(3)), -7)

        Next i

        ' People becomes usable only once it has been refilled.
        People.Enabled = True

    End Sub


    Private Sub People_SelectedIndexChanged(sender As Object, e As EventArgs) Handles People.SelectedIndexChanged

        Try

            ' SelectedIndex is -1 when nothing is selected, for example after People.Items.Clear,
            ' and then nothing is reloaded.
            If People.SelectedIndex > -1 Then

                CursorBusy()

                person_id = ListItemD2(People, 2, People.SelectedIndex)
                family_id = ListItemD2(People, 1, People.SelectedIndex)

                ' load_groups only appends rows, so the grid must be emptied first or the previous
                ' person's rows would remain.
                Relationship.Rows.Clear()

                load_groups()

                ' Display and Report stay enabled only while the grid has at least one row.
                If Relationship.Rows.Count > 0 Then

                    Display_group.Enabled = True
                    Tool_Report.Enabled = True

                Else

                    Display_group.Enabled = False
                    Tool_Report.Enabled = False

                End If

                CursorFree()

            End If

        Catch ex As Exception

            err("People to Group load groups", ex)

        End Try

    End Sub

    Public Sub load_groups()

        ' Each block runs one query, with the integer id concatenated into the SQL, and loops from
        ' 0 to MaxRowSV inclusive. Each row holds a label, a name, a numeric category code and the
        ' record id. Codes run 0 to 5 and 7 to 12, and 6 is not used here.
        OpenSV("SELECT * FROM [qry_status_load] WHERE Person_id=" & person_id & ";")

        Dim i As Integer

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Status", ViewSV("status", i), 0, ViewSV("status_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_group_load] WHERE Person_id=" & person_id & ";")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Individual Group", ViewSV("group1", i), 1, ViewSV("group_id", i))

        Next i

        ' The same ministry query is run twice: Ministry_Type 1 gives the Active rows and 2 gives
        ' the Potential rows.
        OpenSV("SELECT * FROM [qry_ministry_load] WHERE Person_id=" & person_id & " AND Ministry_Type=1;")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Active Ministry", ViewSV("ministry", i), 2, ViewSV("ministry_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_ministry_load] WHERE Person_id=" & person_id & " AND Ministry_Type=2;")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Potential Ministry", ViewSV("ministry", i), 3, ViewSV("ministry_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_medical_load] WHERE Person_id=" & person_id & ";")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Medical", ViewSV("medical", i), 4, ViewSV("medical_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_relationship_load] WHERE Person_id=" & person_id & ";")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Relationship", ViewSV("Relationship", i), 5, ViewSV("relationship_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_individual_date_load] WHERE Person_id=" & person_id & ";")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Individual Date", ViewSV("Date_Description", i), 7, ViewSV("in_date_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_flexi_load] WHERE Person_id=" & person_id & ";")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Flexi Field", ViewSV("flexi", i), 8, ViewSV("flexi_id", i))

        Next i

        ' List_Type 2 rows are labelled SMS List and List_Type 1 rows Email List.
        OpenSV("SELECT * FROM [qry_lists_editor_load] WHERE Person_id=" & person_id & " AND List_Type=2;")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("SMS List", ViewSV("list_name", i), 9, ViewSV("list_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_lists_editor_load] WHERE Person_id=" & person_id & " AND List_Type=1;")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Email List", ViewSV("list_name", i), 10, ViewSV("list_id", i))

        Next i

        ' The two family blocks filter on Surname_id with family_id instead of person_id, so every
        ' member of the same family sees the same rows here.
        OpenSV("SELECT * FROM [qry_family_group_load] WHERE Surname_id=" & family_id & ";")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Family Group", ViewSV("group1", i), 11, ViewSV("family_group_id", i))

        Next i

        OpenSV("SELECT * FROM [qry_family_date_load] WHERE Surname_id=" & family_id & ";")

        For i = 0 To MaxRowSV

            Relationship.Rows.Add("Family Date", ViewSV("date_description", i), 12, ViewSV("family_date_id", i))

        Next i

    End Sub

    Private Sub Relationship_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Relationship.CellContentClick

    End Sub

    Private Sub Relationship_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Relationship.CellDoubleClick

        ' A double-click follows the same path as the Display button.
        Display_group_Click(sender, Dummy)

    End Sub

    Private Sub Relationship_SelectionChanged(sender As Object, e As EventArgs) Handles Relationship.SelectionChanged

    End Sub

    Private Sub Display_group_Click(sender As Object, e As EventArgs) Handles Display_group.Click

        ' CurrentCell is Nothing when the grid has no rows, and then the editor is not opened.
        If Relationship.CurrentCell IsNot Nothing AndAlso Relationship.CurrentCell.RowIndex > -1 Then

            ' Column 3 (record id), column 2 (category code) and column 1 (name) are placed in
            ' shared variables before Editor_Members opens. For example, a row ("Medical", name,
            ' 4, id) gives pass2 = 4.
            pass1 = Relationship.Rows(Relationship.CurrentCell.RowIndex).Cells(3).Value
            pass2 = Relationship.Rows(Relationship.CurrentCell.RowIndex).Cells(2).Value
            PassA = Relationship.Rows(Relationship.CurrentCell.RowIndex).Cells(1).Value

            Editor_Members.ShowDialog()

        End If

    End Sub

    Private Sub Tool_Report_Click(sender As Object, e As EventArgs) Handles Tool_Report.Click

        Try

            ' The shared grid is fully unbound and stripped of columns so that rows can be added
            ' by hand to two fresh text columns.
            Datagridview_Global.Columns.Clear()
            Datagridview_Global.DataBindings.Clear()

            Datagridview_Global.DataSource = Nothing
            Datagridview_Global.DataMember = Nothing

            Dim i As Integer

            For i = 0 To 1

                Datagridview_Global.Columns.Add(New DataGridViewTextBoxColumn)

            Next i

            For i = 0 To Relationship.Rows.Count - 1

                ' Only the label and name columns are copied; the code and id columns are left out
                ' of the report.
                Datagridview_Global.Rows.Add(Relationship.Rows(i).Cells(0).Value, Relationship.Rows(i).Cells(1).Value)

            Next i

            ' This overwrites any PassA value left by Display_group_Click with the selected
            ' person's description.
            PassA = ListDesc(People, -1)

            Selected_report_To_run = 500

            Format_Family_Mode = 0

            Access_Form_Page = Format_Page
            Access_Form_Sort = Format_Sort

            ' When Pre_Flight_Test returns True the report is abandoned before the busy cursor or
            ' viewer is set up.
            If Pre_Flight_Test() = True Then Exit Sub

            CursorBusy()

            Report_Pre_Setup()

            Basic_Report_Viewer = True

            Report_Mode_Operation = 1

            Dim Report_Viewer As New Report_Viewer

            Report_Viewer.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly.
            Report_Viewer.Dispose()

        Catch ex As Exception

            err("People to Group create report", ex)

        End Try

    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click

        ToolBox_Help(Me.Tag, 6)

    End Sub

    Private Sub OnlineTutorToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click

        Venue_Booking_Activate()

    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click

        ' Both Tutor_Location entries are set before ToolBox_Help is called with topic 7.
        Tutor_Location(0) = 15

        Tutor_Location(1) = 9

        ToolBox_Help(Me.Tag, 7)

    End Sub
End Class
