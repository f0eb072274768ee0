' Builds the contacts-export screen. The user picks a group, loads families or individuals into
' the checked list `people`, tags the ones to keep, and publishes them to a CSV file through the
' `Publish_To_Google` dialog. Option changes after a load clear and disable the list, so the user
' must load again before publishing. The same options, plus those held on the `Notes_Data` and
' `Date_Filter_Smartphone` forms, can be saved to a line-per-value `.Smt` template and read back
' in the same order. Three side files hold the checked item values of three `Notes_Data` lists.
' Flags use -1 for on and 0 for off throughout.
Option Explicit On
Public Class SmartPhone_Main_Menu
    ''' <summary>
    ''' Stays 0 until the first Shown pass has picked the starting group; every option-change
    ''' handler exits while it is 0, so designer-time and startup changes do not clear the list.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Running count of tagged rows in `people`, shown in `Label_Tag`; reset to the full row count
    ''' after a load and recounted after family tagging.
    ''' </summary>
    Dim item_count As Integer
    ''' <summary>
    ''' Set to -1 while `people_ItemCheck` checks or unchecks family members itself, so the
    ''' `ItemCheck` events raised by those calls are ignored instead of recursing.
    ''' </summary>
    Dim tagging_family As Integer
    ''' <summary>
    ''' Set to -1 while `ToolStripButton_Load_Click` fills and checks `people`, so bulk checking
    ''' does not run the tagging logic.
    ''' </summary>
    Dim loading_people As Integer
    Dim shown_iphone_message As Integer
    ''' <summary>
    ''' Name of the template last saved or retrieved, without folder or extension; when set, Save
    ''' writes to it again without asking for a name.
    ''' </summary>
    Dim Current_file As String
    ''' <summary>
    ''' Form caption as built in Load, before any template name is appended, so each save or
    ''' retrieve can rebuild the title as caption plus the name in brackets.
    ''' </summary>
    Dim Caption_title As String
    ''' <summary>
    ''' Set to -1 while a template is being retrieved, so the group and platform change handlers
    ''' return early.
    ''' </summary>
    Dim Loading_Template As Integer
    ''' <summary>
    ''' Re-entry guard for `birthdate_CheckedChanged` while that handler unchecks the box itself.
    ''' </summary>
    Dim security_no_access As Integer
    ''' <summary>
    ''' Group name remembered from the last session, read in Load and applied in Shown once the
    ''' group list exists.
    ''' </summary>
    Dim Group_Data_Setup As String
    Public Sub New()
        ' `Scale_Mode_Auto_Set` runs before the designer controls are created and
        ' `Scale_Mode_Rescale_Set` after them, so the two calls bracket `InitializeComponent`;
        ' keep that order when adding setup code.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Saves the selected group as the only row of `Tbl_Smartphone_Last_Group` so the next Load can
    ''' restore it, then clears the two surname flags and hands control back to the main menu.
    ''' </summary>
    Private Sub Host_Main_Menu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' These globals are read elsewhere while building the list; zeroing them keeps a later
            ' session from inheriting this form's surname choices.
            Smartphone_Show_Hidden_Surname = 0
            Smartphone_trigger_individual_surname = 0
            OpenSE("Tbl_Smartphone_Last_Group")
            ' Existing rows are removed first, so the table holds at most the one row added below
            ' and Load can always read row 0.
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
            End If
            AddRowSE()
            ' With no group selected, `SelectedIndex` is -1 and this lookup throws; the empty
            ' Catch swallows that, so the save and the `Access_Form_Page` dispose are skipped but
            ' closing still continues below.
            RowDataSE("Last_Group_Used", Google_Groups.Items(Google_Groups.SelectedIndex).ToString)
            UpdateRowSE()
            SaveSE()
            Access_Form_Page.Dispose()
        Catch ex As Exception

        End Try
        ' Runs outside the Try so the global reset and the return to the main menu happen even
        ' when saving the last group failed.
        Reset_Format_Setup = 0
        Return_To_Main_Menu(Me)
    End Sub
    Private Sub Host_Main_Menu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Sets the caption, window size and help, fills the group list, and reads the last-used group
    ''' name; selecting that group waits until Shown, when `loaded` is still 0 and the list is
    ''' complete.
    ''' </summary>
    Private Sub SmartPhone_Main_Menu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Access_Form_Page = Format_Page
            Text = "Pastoral Care Smartphone"
            ' Set to -1 while this form is open and back to 0 in FormClosing.
            Reset_Format_Setup = -1
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            ' Captured after `Setup_Caption` has appended the database and mode tags, so template
            ' names are added after those tags.
            Caption_title = Text
            LoadHelp(Me)

            Change_To_Arial_10_Font(people)

            ' Groups must be loaded before the saved name is read, because Shown matches that name
            ' against these items.
            load_groups()
            Pre_Flight_Manual_Report_Date_Options = 0
            Notes_Data_loaded = 0
            ' The inner Try keeps a missing or unreadable last-group table from aborting the rest
            ' of Load; `Group_Data_Setup` then stays empty and Shown falls back to the first
            ' group.
            Try
                OpenSV("Tbl_Smartphone_Last_Group")
                ' `MaxRowSV` is the last row index, so -1 means the table is empty and nothing is
                ' read.
                If MaxRowSV > -1 Then
                    Group_Data_Setup = ViewSV("Last_Group_Used", 0)
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception
            err("Load Host", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the database name and then any mode tags to the caption, each in brackets. For
    ''' example, a base title "Pastoral Care Smartphone" with database DB in network mode becomes
    ''' "Pastoral Care Smartphone (DB) (Network Mode)". `frm` is late-bound, so any object with a
    ''' `Text` property works.
    ''' </summary>
    Public Sub Setup_Caption(ByVal frm As Object)
        frm.Text = frm.text & " (" & Church_DB_Name & ")"
        If Network = -1 Then
            frm.Text = frm.Text & " (Network Mode)"
        End If
        If USB_Delpoyment_Active = -1 Then
            frm.Text = frm.Text & " (USB Mode)"
        End If
    End Sub
    ''' <summary>
    ''' Centres the form horizontally and pins it to the top edge, but only on a 1024 by 768 primary
    ''' screen. On any other resolution the designer start position is kept.
    ''' </summary>
    Private Sub startup_window_positioning()
        'Alter the start position of the windows, depending on the screen resolution
        Dim intScreen_Width As Integer
        Dim intScreen_Height As Integer
        'horizontal screen resolution
        intScreen_Width = Screen.PrimaryScreen.Bounds.Width
        'vertical screen resolution
        intScreen_Height = Screen.PrimaryScreen.Bounds.Height
        If intScreen_Width = 1024 And intScreen_Height = 768 Then
            ' only set the start up position if it is 1024 * 768
            StartPosition = FormStartPosition.Manual
            ' A form 800 wide gives Left = (1024 - 800) / 2 = 112.
            Left = (intScreen_Width - Width) / 2
            Top = 0
        End If
    End Sub

    Private Sub SmartPhone_Main_Menu_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    End Sub
    ''' <summary>
    ''' Runs its body once, on the first Shown: it selects the group whose text equals the
    ''' remembered `Group_Data_Setup`. If there is no match, or no name was saved, it selects the
    ''' first group, "My Contacts". If the list is empty, nothing is selected.
    ''' </summary>
    Private Sub SmartPhone_Menu_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            If loaded = 0 Then

                Dim i As Integer
                Dim strmsg As String
                Try
                    If Google_Groups.Items.Count > 0 Then
                        Dim found As Integer
                        found = 0
                        For i = 0 To Google_Groups.Items.Count - 1
                            ' The comparison is case-sensitive, unlike the one used when a
                            ' template is retrieved.
                            If Group_Data_Setup = Google_Groups.Items(i).ToString Then
                                Google_Groups.SelectedIndex = i
                                found = -1
                                Exit For
                            End If
                        Next i
                        If found = 0 Then
                            Google_Groups.SelectedIndex = 0
                        End If
                    End If

                    ' From here on the option-change handlers act, because `loaded` is no longer
                    ' 0.
                    loaded = -1
                    loaded = -1
                Catch ex As Exception
                    strmsg = ""
                    err("Main Menu Shown", ex, strmsg, 0)
                End Try

            End If
        Catch ex As Exception
            err("Main Menu Shown", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Empties and disables the list and every tagging and publishing control, so nothing loaded
    ''' under earlier options can be tagged or published. The option handlers call this whenever a
    ''' setting that affects loading changes, and the user must press Load again.
    ''' </summary>
    Public Sub Turn_controls_off()
        people.Items.Clear()
        people.Enabled = False
        Label_Tag.Enabled = False
        Label_loaded.Enabled = False
        Btn_Tag_all.Enabled = False
        btn_Untag_all.Enabled = False
        ToolStripButton_Publish.Enabled = False
        tag_fam.Enabled = False
        tag_in.Enabled = False
        Selection_Panel.Enabled = False
        in_panel.Enabled = False
    End Sub
    ''' <summary>
    ''' Re-enables the controls after a successful load. `in_panel` is enabled only in individuals
    ''' mode, so its options stay unavailable for family lists.
    ''' </summary>
    Public Sub Turn_controls_on()
        people.Enabled = True
        Label_Tag.Enabled = True
        Label_loaded.Enabled = True
        Btn_Tag_all.Enabled = True
        btn_Untag_all.Enabled = True
        ToolStripButton_Publish.Enabled = True
        tag_fam.Enabled = True
        tag_in.Enabled = True
        Selection_Panel.Enabled = True
        If load_individuals.Checked = True Then
            in_panel.Enabled = True
        Else
            in_panel.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each `SetItemChecked` call raises `people_ItemCheck`, which updates `item_count` and the
    ''' label one row at a time; with family tagging on, that handler also sweeps the family.
    ''' </summary>
    Private Sub Btn_Tag_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Tag_all.Click
        Dim i As Integer
        For i = 0 To people.Items.Count - 1
            people.SetItemChecked(i, True)
        Next i
    End Sub

    Private Sub btn_Untag_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Untag_all.Click
        Dim i As Integer
        For i = 0 To people.Items.Count - 1
            people.SetItemChecked(i, False)
        Next i
    End Sub

    ''' <summary>
    ''' Keeps the tag count and label in step with each check change. In family mode, it checks or
    ''' unchecks every row sharing the family value of the clicked row. Returns at once during a
    ''' bulk load or while it is itself setting family rows.
    ''' </summary>
    Private Sub people_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles people.ItemCheck
        Dim mode As Integer
        Dim ID As Integer
        Dim pid As Integer
        Dim i As Integer
        Dim msg As String

        Try
            If loading_people = -1 Then
                Exit Sub
            End If
            If tagging_family = -1 Then
                Exit Sub
            End If
            ' `NewValue` is the state about to be applied; the box has not changed yet when this
            ' event fires. For example, checking a row with 5 tagged gives `item_count` 6 and
            ' `mode` 1.
            If e.NewValue = CheckState.Checked Then
                item_count = item_count + 1
                mode = 1
            Else
                item_count = item_count - 1
                mode = 2
            End If
            If load_individuals.Checked = True Then
                Label_Tag.Text = "Individuals Tagged = " & item_count
            Else
                Label_Tag.Text = "Families Tagged = " & item_count
            End If
            ' Family tagging: the family value read with index -1 is compared against each row's
            ' value from column 1. Every matching row is given the same state as the clicked row.
            If tag_fam.Checked = True Then
                ID = ListItemD2(people, 1, -1)
                ' Raised before the loop, because each `SetItemChecked` below fires this handler
                ' again, and the guard at the top makes those nested calls return.
                tagging_family = -1
                For i = 0 To people.Items.Count - 1
                    pid = ListItemD2(people, 1, i)
                    If ListItemD2(people, 1, i) = ID Then
                        If mode = 1 Then
                            people.SetItemChecked(i, True)
                        Else
                            people.SetItemChecked(i, False)
                        End If
                    End If
                Next i
                ' The incremental count cannot account for the family rows changed in the loop, so
                ' it is rebuilt from the actual check states. For example, tagging a family of 4
                ' when 10 were tagged gives 14, not 11.
                item_count = 0
                For i = 0 To people.Items.Count - 1
                    If people.GetItemChecked(i) = True Then
                        item_count = item_count + 1
                    End If
                Next i
                If load_individuals.Checked = True Then
                    Label_Tag.Text = "Individuals Tagged = " & item_count
                Else
                    Label_Tag.Text = "Families Tagged = " & item_count
                End If
                ' Cleared only on success; if an exception is raised inside the loop, the flag
                ' stays -1 and later checks are ignored.
                tagging_family = 0
            End If
        Catch ex As Exception
            msg = ""
            err("Tagging People", ex, msg, 0)
        End Try
    End Sub

    Private Sub people_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles people.SelectedIndexChanged
    End Sub

    Private Sub business_Phone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles business_Phone.CheckedChanged

    End Sub
    ''' <summary>
    ''' Switching to individuals turns on the sort flag and the surname option. `Show_Hidden`
    ''' becomes available only if `Individual_Surname` is already checked. Any loaded list is
    ''' cleared, because it was built for the other mode.
    ''' </summary>
    Private Sub load_individuals_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_individuals.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        If load_individuals.Checked = True Then
            Format_Sort_Active = -1
            Individual_Surname.Enabled = True
            If Individual_Surname.Checked = True Then
                Show_Hidden.Enabled = True
            End If
        Else
            Format_Sort_Active = 0
        End If
        If people.Enabled = True Then
            Turn_controls_off()
        End If
    End Sub
    ''' <summary>
    ''' Family mode does not use the surname options, so they are unchecked, disabled and their
    ''' global flag cleared. Then any loaded list is discarded.
    ''' </summary>
    Private Sub load_families_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_families.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        Smartphone_trigger_individual_surname = 0
        Show_Hidden.Enabled = False
        Individual_Surname.Enabled = False
        Show_Hidden.Enabled = False
        Individual_Surname.Checked = False
        Show_Hidden.Checked = False
        If load_families.Checked = True Then
            Format_Sort_Active = 0
        End If
        If people.Enabled = True Then
            Turn_controls_off()
        End If
    End Sub
    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Opens the group editor, then rebuilds the group list and reselects the group that was
    ''' selected before, matched by its text. If that group no longer exists, it falls back to the
    ''' first item. `strgrp` stays empty when nothing was selected beforehand.
    ''' </summary>
    Private Sub btn_add_Groups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_Groups.Click
        Try
            Dim strgrp As String
            strgrp = ""
            Dim found As Integer
            found = 0
            If Google_Groups.SelectedIndex > -1 Then
                strgrp = Google_Groups.Items(Google_Groups.SelectedIndex).ToString
            End If
            Group_Setup.ShowDialog()
            load_groups()
            Dim i As Integer
            For i = 0 To Google_Groups.Items.Count - 1
                If strgrp = Google_Groups.Items(i).ToString Then
                    Google_Groups.SelectedIndex = i
                    found = -1
                    Exit For
                End If
            Next i
            If found = 0 Then
                If Google_Groups.Items.Count > 0 Then
                    Google_Groups.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            err("Add contacts", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the group drop-down. "My Contacts" is always item 0, followed by one entry per row
    ''' of `Tbl_Smartphone_Groups` in table order. With an empty table, `MaxRowSV` is -1, the loop
    ''' runs zero times, and only "My Contacts" remains.
    ''' </summary>
    Public Sub load_groups()
        Try
            Google_Groups.Items.Clear()
            Google_Groups.Items.Add("My Contacts")
            OpenSV("Tbl_Smartphone_Groups")
            Dim i As Integer
            For i = 0 To MaxRowSV
                Google_Groups.Items.Add(ViewSV("Smartphone_Groups", i))
            Next i
        Catch ex As Exception
            err("Load Groups", ex)
        End Try
    End Sub

    Private Sub ToolStripButton_Close_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs the master-table build as a modal progress dialog, then fills `people` from its
    ''' results. In family mode the rows come from `Master_Table2`, after the family dialog;
    ''' otherwise they come from `Master_Table`. Every row is checked, so all loaded rows start
    ''' tagged, and the labels and `item_count` are set to the row count.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load.Click
        Try
            Format_Progress_Run = 1
            ' Set to -1 only for the duration of the build dialog and cleared right after it.
            Sort_Force_Indiviudal_Family_Order = -1

            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            ' Suppresses `people_ItemCheck` while every row is checked below; `item_count` is then
            ' set directly from the row count instead of 1 per event.
            loading_people = -1
            Dim i As Integer
            Dim ID As Integer
            Dim pid As Integer
            If Master_Table.Rows.Count > 0 Then
                If load_families.Checked = True Then
                    Load_Families_SmartPhone.ShowDialog()
                    people.Items.Clear()
                    For i = 0 To Master_Table2.Rows.Count - 1
                        ' The `Val` of column 1 is passed for both the third and fourth arguments,
                        ' and the next four columns are passed as they stand.
                        Smartphone_ListBuild2(people, Master_Table2.Rows(i).Item(0), Val(Master_Table2.Rows(i).Item(1)), Val(Master_Table2.Rows(i).Item(1)), Master_Table2.Rows(i).Item(3), Master_Table2.Rows(i).Item(4), Master_Table2.Rows(i).Item(5), Master_Table2.Rows(i).Item(6))
                        ' `SetItemChecked(i, ...)` relies on `Smartphone_ListBuild2` having just
                        ' added row `i`, so list rows and table rows stay index-aligned.
                        people.SetItemChecked(i, True)
                    Next i
                Else
                    'individuals
                    people.Items.Clear()
                    For i = 0 To Master_Table.Rows.Count - 1
                        ID = Val(Master_Table.Rows(i).Item(2))
                        pid = Val(Master_Table.Rows(i).Item(3))
                        ' The display text is column 0 and column 1 joined with a space; the two
                        ' numeric columns are converted with `Val`, and the constant arguments 0
                        ' and -7 are passed as they stand.
                        Smartphone_ListBuild2(people, Master_Table.Rows(i).Item(0) & " " & Master_Table.Rows(i).Item(1), Val(Master_Table.Rows(i).Item(2)), Val(Master_Table.Rows(i).Item(3)), 0, Master_Table.Rows(i).Item(1), Master_Table.Rows(i).Item(0), -7)
                        people.SetItemChecked(i, True)
                    Next i
                End If
            End If
            ' Reached also when `Master_Table` is empty, since `people` was cleared only inside
            ' the branches above. An empty result resets both labels to 0 and keeps the controls
            ' off.
            If people.Items.Count = 0 Then
                MsgBox("No people found for loading in", MsgBoxStyle.Information, Pc)
                If load_individuals.Checked = True Then
                    Label_loaded.Text = "Individuals Loaded = " & 0

                    Label_Tag.Text = "Individuals Tagged = " & 0
                Else
                    Label_loaded.Text = "Families Loaded = " & 0
                    Label_Tag.Text = "Families Tagged = " & 0
                End If
                Turn_controls_off()
            Else
                If load_individuals.Checked = True Then
                    Label_loaded.Text = "Individuals Loaded = " & people.Items.Count
                    Label_Tag.Text = "Individuals Tagged = " & people.Items.Count
                    item_count = people.Items.Count
                Else
                    Label_loaded.Text = "Families Loaded = " & people.Items.Count
                    Label_Tag.Text = "Families Tagged = " & people.Items.Count
                    item_count = people.Items.Count
                End If
                Turn_controls_on()
            End If
            loading_people = 0
        Catch ex As Exception
            Dim strmsg As String
            strmsg = ""
            err("Loading people", ex, strmsg)
        End Try
    End Sub
    ''' <summary>
    ''' Checks that at least one row is tagged and that a group is selected, then refreshes the date
    ''' bounds and notes flag and asks for a target CSV. It stores the chosen path in
    ''' `Created_Google_File` and opens the publish dialog owned by this form. Cancelling the file
    ''' dialog or leaving the name empty returns without publishing.
    ''' </summary>
    Private Sub ToolStripButton_Publish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Publish.Click
        Try
            If people.CheckedItems.Count = 0 Then
                MsgBox("Nobody has been tagged yet so as to publish their information", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                If Google_Groups.SelectedIndex = -1 Then
                    MsgBox("Please Select a Group Membership to publish the records to first." & Carriage_R_D & "If you are yet to add a Group then press the 'Add' button to add new Groups.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' Must run before publishing, because the publish dialog reads the global date
                ' bounds that `Setup_dates` fills from the date filter form.
                Setup_dates()
                ' Called only for its side effect of setting the global `Notes_Data_loaded`; the
                ' returned flag is ignored here.
                IS_Notes_Active()
                Dim SaveFileDialog1 As New SaveFileDialog
                SaveFileDialog1.Filter = "Csv|*.csv"
                SaveFileDialog1.Title = "Create File to..."
                SaveFileDialog1.FileName = "Google_Contacts_Import.csv"
                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                If SaveFileDialog1.FileName = "" Then
                    MsgBox("Unable to create file as no filename was selected", MsgBoxStyle.Information, Pc)
                    Exit Sub
                Else
                    Created_Google_File = SaveFileDialog1.FileName
                    Publish_To_Google.ShowDialog(Me)
                End If
            End If
        Catch ex As Exception
            err("Publish Button", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the filter dialog, then shows the active-filter icon if any of the four filter flags
    ''' is non-zero. If the dialog asked for an immediate load through `Format_Load_Now`, the flag
    ''' is cleared first so the reload runs once, and the Load handler is called directly.
    ''' </summary>
    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        Try
            Format_Enable_Family_Position = -1
            Format_Filters.ShowDialog()
            If Format_Filter_Active = 0 _
                    And Format_Filter_Tagging_Active = 0 _
                    And Format_Filter_More_Active = 0 _
                    And Format_Filter_data_Active = 0 Then
                ToolStripButton_Filters.Image = My.Resources.Filter_None
            Else
                ToolStripButton_Filters.Image = My.Resources.Filter_Active
            End If
            If Format_Load_Now = -1 Then
                Format_Load_Now = 0
                ToolStripButton_Load_Click(sender, Dummy)
            End If
        Catch ex As Exception
            err("Filters Button", ex)
        End Try
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Drop_Tool_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Drop_Tool_About.Click
        About.ShowDialog()
    End Sub

    ''' <summary>
    ''' Not wired to any control in this class. The two guards return during template loading and
    ''' before the first Shown, and nothing follows them.
    ''' </summary>
    Private Sub p_windows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Loading_Template = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Both guards return early, and the handler does nothing after them, so a group change on its
    ''' own never clears the loaded list.
    ''' </summary>
    Private Sub Google_Groups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Google_Groups.SelectedIndexChanged
        If Loading_Template = -1 Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Tells the notes form through `pass1` whether families (-1) or individuals (0) are loaded,
    ''' then shows it. Afterwards, the button icon is set to active if any notes or date filter
    ''' option is in use.
    ''' </summary>
    Private Sub Btn_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Notes.Click
        If load_families.Checked = True Then
            pass1 = -1
        Else
            pass1 = 0
        End If
        Notes_Data.ShowDialog()
        If IS_Notes_Active() = -1 Or IS_Dates_Active() = -1 Then
            Btn_Notes.Image = My.Resources.notes_active
        Else
            Btn_Notes.Image = My.Resources.notes_none
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into the global surname flag read by the list build. `Show_Hidden` is
    ''' only usable while this is checked. Any loaded list is cleared, because its contents depend
    ''' on this choice.
    ''' </summary>
    Private Sub Individual_Surname_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Individual_Surname.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        If Individual_Surname.Checked = True Then
            Smartphone_trigger_individual_surname = -1
            Show_Hidden.Enabled = True
        Else
            Smartphone_trigger_individual_surname = 0
            Show_Hidden.Enabled = False
        End If
        If people.Enabled = True Then
            Turn_controls_off()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into the global hidden-surname flag and clears any loaded list for the
    ''' same reason.
    ''' </summary>
    Private Sub Show_Hidden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Show_Hidden.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If
        If Show_Hidden.Checked = True Then
            Smartphone_Show_Hidden_Surname = -1
        Else
            Smartphone_Show_Hidden_Surname = 0
        End If
        If people.Enabled = True Then
            Turn_controls_off()
        End If
    End Sub

    Private Sub publish_hidden_data_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles publish_hidden_data.CheckedChanged
        If publish_hidden_data.Checked = True Then
        End If
    End Sub

    ''' <summary>
    ''' Saves to the current template name without asking, when one is known. Otherwise it asks for
    ''' a name through `Save_Template`, where `pass1` = 0 means the dialog was cancelled. The name
    ''' reaches `Common_Save_Template` through the global `PassA` in both cases.
    ''' </summary>
    Private Sub Tool_Save_Record_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Save_Record.Click
        Dim strmsg As String
        Try
            If Len(Current_file) > 0 Then
                PassA = Current_file
            Else
                Save_Template.ShowDialog()
                If pass1 = 0 Then
                    Exit Sub
                End If
            End If
60:         Common_Save_Template()
        Catch ex As Exception
            strmsg = ""
            err("Save Template A ", ex, strmsg)
        End Try
    End Sub
    ''' <summary>
    ''' Always asks for a name, even when a template is already current, so the settings can be
    ''' written under a new name; `pass1` = 0 again means cancelled.
    ''' </summary>
    Private Sub Tool_Save_As_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Save_As.Click
        Dim strmsg As String
        Try
            Save_Template.ShowDialog()
            If pass1 = 0 Then
                Exit Sub
            End If
60:         Common_Save_Template()
        Catch ex As Exception
            strmsg = ""
            err("Save Template B ", ex, strmsg)
        End Try
    End Sub
    ''' <summary>
    ''' Writes every option on this form, `Notes_Data` and `Date_Filter_Smartphone` to
    ''' `Template_Folder` &amp; `PassA` &amp; ".Smt", one value per line, and makes that name the
    ''' current template. Booleans are written as "True" or "False". The retrieve handler reads the
    ''' lines back strictly by position, so any line added, removed or moved here must be mirrored
    ''' there.
    ''' </summary>
    Public Sub Common_Save_Template()
        Dim fname As String
        Dim l As Integer
        Dim caption_Saved As String
        Dim msg As String
        Dim sw As IO.StreamWriter
        Dim cc_rec As String
        Dim srt As Integer
        Try
            fname = Template_Folder & PassA & ".Smt"
            ' Set before writing, so the caption and the side-file names below use the new name
            ' even if a later write fails.
            Current_file = PassA
            Text = Caption_title & " (" & Current_file & ")"


            sw = New IO.StreamWriter(fname)
            If load_families.Checked = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If

            sw.WriteLine(Individual_Surname.Checked)
            sw.WriteLine(Show_Hidden.Checked)
            If tag_in.Checked = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            ' `srt` has not been assigned yet, so this line always holds 0; retrieve reads it into
            ' `lngA` and then skips the blank line below, keeping both files in step.
            sw.WriteLine(srt)
            sw.WriteLine("")
            If Google_Groups.SelectedIndex > -1 Then
                ' The group is stored by its text, not its index, so retrieve can find it again
                ' even if the list order has changed.
                sw.WriteLine(Google_Groups.Items(Google_Groups.SelectedIndex).ToString)
            Else
                sw.WriteLine("")
            End If
            sw.WriteLine(publish_hidden_data.Checked)
            sw.WriteLine(Publish_check.Checked)
            sw.WriteLine(Res.Checked)
            sw.WriteLine(post.Checked)
            sw.WriteLine(Phone.Checked)
            sw.WriteLine(fm_mobile.Checked)
            sw.WriteLine(fm_fax.Checked)
            sw.WriteLine(fm_email.Checked)
            sw.WriteLine(birthdate.Checked)
            sw.WriteLine(p_mobile.Checked)
            sw.WriteLine(Personal_email.Checked)
            sw.WriteLine(business_fax.Checked)
            sw.WriteLine(business_email.Checked)
            sw.WriteLine(business_Phone.Checked)
            'Notes
            sw.WriteLine(Notes_Data.birthdate.Checked)
            sw.WriteLine(Notes_Data.p_mobile.Checked)
            sw.WriteLine(Notes_Data.Personal_email.Checked)
            sw.WriteLine(Notes_Data.business_email.Checked)
            sw.WriteLine(Notes_Data.business_Phone.Checked)
            sw.WriteLine(Notes_Data.business_fax.Checked)
            sw.WriteLine(Notes_Data.Family_Condition.Checked)
            sw.WriteLine(Notes_Data.Personal_Condition.Checked)
            sw.WriteLine(Notes_Data.Gender.Checked)
            sw.WriteLine(Notes_Data.F_edited.Checked)
            sw.WriteLine(Notes_Data.f_Created.Checked)
            sw.WriteLine(Notes_Data.title.Checked)
            sw.WriteLine(Notes_Data.other_surname.Checked)
            sw.WriteLine(Notes_Data.School_year.Checked)
            sw.WriteLine(Notes_Data.Middle_Name.Checked)
            sw.WriteLine(Notes_Data.Preffered_Name.Checked)
            sw.WriteLine(Notes_Data.Occupation.Checked)
            sw.WriteLine(Notes_Data.Status.Checked)
            sw.WriteLine(Notes_Data.in_group.Checked)
            sw.WriteLine(Notes_Data.ministry.Checked)
            sw.WriteLine(Notes_Data.medical.Checked)
            sw.WriteLine(Notes_Data.Relationship.Checked)
            sw.WriteLine(Notes_Data.sms_list.Checked)
            sw.WriteLine(Notes_Data.email_list.Checked)
            sw.WriteLine(Notes_Data.family_group.Checked)
            sw.WriteLine(Notes_Data.Other_contact.Checked)
            sw.WriteLine(Notes_Data.family_events.Checked)
            sw.WriteLine(Notes_Data.visitation.Checked)
            sw.WriteLine(Notes_Data.Pre.Checked)
            sw.WriteLine(Notes_Data.post_notes.Checked)
            sw.WriteLine(Notes_Data.visit_last.Checked)
            sw.WriteLine(Notes_Data.opt_family_Memo.Checked)
            sw.WriteLine(Notes_Data.notebook_visitation.Checked)
            sw.WriteLine(Notes_Data.notebook_general.Checked)
            sw.WriteLine(Notes_Data.Notebook_Personal.Checked)
            If Notes_Data.notes_Start.Checked = True Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If
            cc_rec = Trim(Notes_Data.Additional_Comments.Text)
            ' Line breaks in the comments are replaced with the "!@#$" marker so the text fits on
            ' one line of the template; retrieve turns the marker back into `Carriage_R`.
            cc_rec = cc_rec.Replace(Carriage_R, "!@#$")
            sw.WriteLine(cc_rec)

            sw.WriteLine(Date_Filter_Smartphone.Date_filtering_in.Checked)
            sw.WriteLine(Date_Filter_Smartphone.Date_filtering_event.Checked)
            sw.WriteLine(Date_Filter_Smartphone.Date_filtering_Fm.Checked)
            sw.WriteLine(Date_Filter_Smartphone.Date_filtering_visit.Checked)

            ' The later checks win, so `srt` becomes 1, 2 or 3 for the checked option. If none is
            ' checked, it keeps the 0 from above, and retrieve then leaves all three radio buttons
            ' as they are.
            If Date_Filter_Smartphone.op1.Checked Then
                srt = 1
            End If
            If Date_Filter_Smartphone.Op2.Checked Then
                srt = 2
            End If
            If Date_Filter_Smartphone.Op3.Checked Then
                srt = 3
            End If
            sw.WriteLine(srt)

            If Date_Filter_Smartphone.visit_op1.Checked Then
                sw.WriteLine("True")
            Else
                sw.WriteLine("False")
            End If

            ' All eight dates are written even when their filter is off, so the file always has
            ' the same number of lines. Dates are written as text in the current culture's format,
            ' and retrieve assigns that text straight back to each `Value`.
            sw.WriteLine(Date_Filter_Smartphone.Date_From1.Value)
            sw.WriteLine(Date_Filter_Smartphone.Date_To1.Value)
            sw.WriteLine(Date_Filter_Smartphone.Date_From2.Value)
            sw.WriteLine(Date_Filter_Smartphone.Date_To2.Value)
            sw.WriteLine(Date_Filter_Smartphone.Date_From3.Value)
            sw.WriteLine(Date_Filter_Smartphone.Date_To3.Value)
            sw.WriteLine(Date_Filter_Smartphone.Date_From4.Value)
            sw.WriteLine(Date_Filter_Smartphone.Date_To4.Value)

            sw.Close()
            sw.Dispose()
            ' Each of the three `Notes_Data` lists gets its own side file with the `ListItemD`
            ' value of each checked item, one per line. The file is written only when at least one
            ' item is checked.
            If Notes_Data.in_date.CheckedItems.Count > 0 Then
                fname = Template_Folder & Current_file & ".SIT"
                sw = New IO.StreamWriter(fname)
                Dim itm As Object
                For Each itm In Notes_Data.in_date.CheckedItems
                    ' `srt` is reused here as the item index; `IndexOf` finds that item's position
                    ' so `ListItemD` can read its value.
                    srt = Notes_Data.in_date.Items.IndexOf(itm)
                    l = ListItemD(Notes_Data.in_date, srt)
                    sw.WriteLine(l)
                Next
                sw.Close()
                sw.Dispose()
            End If
            If Notes_Data.flexi.CheckedItems.Count > 0 Then
                fname = Template_Folder & Current_file & ".SXT"
                sw = New IO.StreamWriter(fname)
                Dim itm As Object
                For Each itm In Notes_Data.flexi.CheckedItems
                    srt = Notes_Data.flexi.Items.IndexOf(itm)
                    l = ListItemD(Notes_Data.flexi, srt)
                    sw.WriteLine(l)
                Next
                sw.Close()
                sw.Dispose()
            End If
            If Notes_Data.fm_date.CheckedItems.Count > 0 Then
                fname = Template_Folder & Current_file & ".SFT"
                sw = New IO.StreamWriter(fname)
                Dim itm As Object
                For Each itm In Notes_Data.fm_date.CheckedItems
                    srt = Notes_Data.fm_date.Items.IndexOf(itm)
                    l = ListItemD(Notes_Data.fm_date, srt)
                    sw.WriteLine(l)
                Next
                sw.Close()
                sw.Dispose()
            End If
            ' Uses `PassA`, which equals `Current_file` at this point, for the confirmation
            ' message.
            msg = "Template " & PassA & " has now been saved"
            MsgBox(msg, MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            err("Save Template", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a template through `Load_Template`, where `pass1` = -1 means cancelled. It reads
    ''' the `.Smt` lines in the exact order `Common_Save_Template` wrote them and applies each value
    ''' to its control. It then checks the three `Notes_Data` lists from the side files. If the
    ''' `.Smt` file is missing, only the name and caption change, and the notes icon is refreshed.
    ''' </summary>
    Private Sub ToolStripButton2_retrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2_retrieve.Click
        Dim sr As IO.StreamReader = Nothing
        Dim fname As String
        Dim strA As String
        Dim lngA As Integer
        Dim caption_Saved As String
        Dim data As Double
        Dim sdate As String
        Try
            Manual_Dates_Active = 0
            Load_Template.ShowDialog()
            If pass1 = -1 Then
                Exit Sub
            End If
            fname = PassA
            ' Raised before any control is changed, so the group and platform handlers stay
            ' inactive while values are applied. The family and individual radio handlers still
            ' run and clear any loaded list.
            Loading_Template = -1
            strA = Template_Folder & fname & ".Smt"
            Current_file = fname
            Text = Caption_title & " (" & Current_file & ")"
            If IO.File.Exists(strA) Then
                sr = New IO.StreamReader(strA)
                strA = sr.ReadLine
                If strA = "True" Then
                    load_families.Checked = True
                Else
                    load_individuals.Checked = True
                End If

                ' `fix_Val` gives -1 for "True" and 0 otherwise, and assigning -1 to `Checked`
                ' converts to True. A missing or short line therefore reads as unchecked rather
                ' than failing.
                Individual_Surname.Checked = fix_Val(sr.ReadLine)
                Show_Hidden.Checked = fix_Val(sr.ReadLine)

                strA = sr.ReadLine
                If strA = "True" Then
                    tag_in.Checked = True
                Else
                    tag_fam.Checked = True
                End If

                ' The always-0 line written by save is read here and not used; the first `nogroup`
                ' read below skips the blank line, and the second holds the group name.
                lngA = sr.ReadLine
                Dim nogroup As String
                nogroup = sr.ReadLine
                nogroup = sr.ReadLine
                Dim i As Integer
                For i = 0 To Google_Groups.Items.Count - 1
                    ' Matched case-insensitively. If no group matches, the current selection is
                    ' kept.
                    If UCase(nogroup) = UCase(Google_Groups.Items(i).ToString) Then
                        Google_Groups.SelectedIndex = i
                        Exit For
                    End If
                Next i
                ' Tells `birthdate_CheckedChanged` not to show its access message while the
                ' template sets that box; the box is still unchecked if access is denied.
                Loading_in_saved_records = -1
                publish_hidden_data.Checked = fix_Val(sr.ReadLine)
                Publish_check.Checked = fix_Val(sr.ReadLine)


                Res.Checked = fix_Val(sr.ReadLine)
                post.Checked = fix_Val(sr.ReadLine)
                Phone.Checked = fix_Val(sr.ReadLine)
                fm_mobile.Checked = fix_Val(sr.ReadLine)
                fm_fax.Checked = fix_Val(sr.ReadLine)
                fm_email.Checked = fix_Val(sr.ReadLine)
                birthdate.Checked = fix_Val(sr.ReadLine)
                p_mobile.Checked = fix_Val(sr.ReadLine)
                Personal_email.Checked = fix_Val(sr.ReadLine)
                business_fax.Checked = fix_Val(sr.ReadLine)
                business_email.Checked = fix_Val(sr.ReadLine)
                business_Phone.Checked = fix_Val(sr.ReadLine)
                'Notes

                Notes_Data.birthdate.Checked = fix_Val(sr.ReadLine)
                Notes_Data.p_mobile.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Personal_email.Checked = fix_Val(sr.ReadLine)
                Notes_Data.business_email.Checked = fix_Val(sr.ReadLine)
                Notes_Data.business_Phone.Checked = fix_Val(sr.ReadLine)
                Notes_Data.business_fax.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Family_Condition.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Personal_Condition.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Gender.Checked = fix_Val(sr.ReadLine)
                Notes_Data.F_edited.Checked = fix_Val(sr.ReadLine)
                Notes_Data.f_Created.Checked = fix_Val(sr.ReadLine)
                Notes_Data.title.Checked = fix_Val(sr.ReadLine)
                Notes_Data.other_surname.Checked = fix_Val(sr.ReadLine)
                Notes_Data.School_year.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Middle_Name.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Preffered_Name.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Occupation.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Status.Checked = fix_Val(sr.ReadLine)
                Notes_Data.in_group.Checked = fix_Val(sr.ReadLine)
                Notes_Data.ministry.Checked = fix_Val(sr.ReadLine)
                Notes_Data.medical.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Relationship.Checked = fix_Val(sr.ReadLine)
                Notes_Data.sms_list.Checked = fix_Val(sr.ReadLine)
                Notes_Data.email_list.Checked = fix_Val(sr.ReadLine)
                Notes_Data.family_group.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Other_contact.Checked = fix_Val(sr.ReadLine)
                Notes_Data.family_events.Checked = fix_Val(sr.ReadLine)
                Notes_Data.visitation.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Pre.Checked = fix_Val(sr.ReadLine)
                Notes_Data.post_notes.Checked = fix_Val(sr.ReadLine)
                Notes_Data.visit_last.Checked = fix_Val(sr.ReadLine)
                Notes_Data.opt_family_Memo.Checked = fix_Val(sr.ReadLine)
                Notes_Data.notebook_visitation.Checked = fix_Val(sr.ReadLine)
                Notes_Data.notebook_general.Checked = fix_Val(sr.ReadLine)
                Notes_Data.Notebook_Personal.Checked = fix_Val(sr.ReadLine)
                strA = sr.ReadLine
                If strA = "True" Then
                    Notes_Data.notes_Start.Checked = True
                Else
                    ' Only the True case is stored, so any other value selects the opposite radio
                    ' button; the same pattern is used for `visit_op1` and `visit_op2` below.
                    Notes_Data.Notes_End.Checked = True
                End If

                strA = sr.ReadLine
                ' An empty line clears the existing comments.
                If Len(strA) > 0 Then
                    strA = strA.Replace("!@#$", Carriage_R)
                    Notes_Data.Additional_Comments.Text = strA
                Else
                    Notes_Data.Additional_Comments.Text = ""
                End If

                Date_Filter_Smartphone.Date_filtering_in.Checked = fix_Val(sr.ReadLine)
                Date_Filter_Smartphone.Date_filtering_event.Checked = fix_Val(sr.ReadLine)
                Date_Filter_Smartphone.Date_filtering_Fm.Checked = fix_Val(sr.ReadLine)
                Date_Filter_Smartphone.Date_filtering_visit.Checked = fix_Val(sr.ReadLine)


                Dim LngB As Double
                ' Reads the sort option saved as 1, 2 or 3; 0, or any other value, leaves the
                ' current radio button unchanged.
                LngB = Val(sr.ReadLine)
                If LngB = 1 Then
                    Date_Filter_Smartphone.op1.Checked = True
                ElseIf LngB = 2 Then
                    Date_Filter_Smartphone.Op2.Checked = True
                ElseIf LngB = 3 Then
                    Date_Filter_Smartphone.Op3.Checked = True
                End If

                strA = sr.ReadLine
                If strA = "True" Then
                    Date_Filter_Smartphone.visit_op1.Checked = True
                Else
                    Date_Filter_Smartphone.visit_op2.Checked = True
                End If


                ' The four date pairs are read in save order. A pair is applied only when its
                ' filter is on, so values from disabled filters do not replace what is on screen.
                ' The skipped reads keep the reader aligned with the next pair.
                If Date_Filter_Smartphone.Date_filtering_in.Checked = True Then
                    Date_Filter_Smartphone.Date_From1.Value = sr.ReadLine
                    Date_Filter_Smartphone.Date_To1.Value = sr.ReadLine
                Else
                    strA = sr.ReadLine
                    strA = sr.ReadLine
                End If
                If Date_Filter_Smartphone.Date_filtering_Fm.Checked = True Then
                    Date_Filter_Smartphone.Date_From2.Value = sr.ReadLine
                    Date_Filter_Smartphone.Date_To2.Value = sr.ReadLine
                Else
                    strA = sr.ReadLine
                    strA = sr.ReadLine
                End If
                If Date_Filter_Smartphone.Date_filtering_event.Checked = True Then
                    Date_Filter_Smartphone.Date_From3.Value = sr.ReadLine
                    Date_Filter_Smartphone.Date_To3.Value = sr.ReadLine
                Else
                    strA = sr.ReadLine
                    strA = sr.ReadLine
                End If
                If Date_Filter_Smartphone.Date_filtering_visit.Checked = True Then
                    Date_Filter_Smartphone.Date_From4.Value = sr.ReadLine
                    Date_Filter_Smartphone.Date_To4.Value = sr.ReadLine
                Else
                    strA = sr.ReadLine
                    strA = sr.ReadLine
                End If

                sr.Close()
                sr.Dispose()


                Dim fd As Integer
                ' All items are unchecked first, so a list whose side file is absent ends up with
                ' nothing checked.
                For i = 0 To Notes_Data.in_date.Items.Count - 1
                    Notes_Data.in_date.SetItemChecked(i, False)
                Next i
                fname = Template_Folder & Current_file & ".SIT"
                If IO.File.Exists(fname) Then
                    sr = New IO.StreamReader(fname)
                    Do While sr.Peek <> -1
                        ' Each stored value is matched against the `ListItemD` value of every
                        ' item, and the first match is checked. Values with no matching item are
                        ' skipped.
                        fd = Val(sr.ReadLine)
                        For i = 0 To Notes_Data.in_date.Items.Count - 1
                            If ListItemD(Notes_Data.in_date, i) = fd Then
                                Notes_Data.in_date.SetItemChecked(i, True)
                                Exit For
                            End If

                        Next i
                    Loop
                    sr.Close()
                    sr.Dispose()
                End If

                For i = 0 To Notes_Data.flexi.Items.Count - 1
                    Notes_Data.flexi.SetItemChecked(i, False)
                Next i
                fname = Template_Folder & Current_file & ".SXT"
                If IO.File.Exists(fname) Then
                    sr = New IO.StreamReader(fname)
                    Do While sr.Peek <> -1
                        fd = Val(sr.ReadLine)
                        For i = 0 To Notes_Data.flexi.Items.Count - 1
                            If ListItemD(Notes_Data.flexi, i) = fd Then
                                Notes_Data.flexi.SetItemChecked(i, True)
                                Exit For
                            End If

                        Next i
                    Loop
                    sr.Close()
                    sr.Dispose()
                End If

                For i = 0 To Notes_Data.fm_date.Items.Count - 1
                    Notes_Data.fm_date.SetItemChecked(i, False)
                Next i
                fname = Template_Folder & Current_file & ".SFT"
                If IO.File.Exists(fname) Then
                    sr = New IO.StreamReader(fname)
                    Do While sr.Peek <> -1
                        fd = Val(sr.ReadLine)
                        For i = 0 To Notes_Data.fm_date.Items.Count - 1
                            If ListItemD(Notes_Data.fm_date, i) = fd Then
                                Notes_Data.fm_date.SetItemChecked(i, True)
                                Exit For
                            End If

                        Next i
                    Loop
                    sr.Close()
                    sr.Dispose()
                End If

            End If

            ' The notes icon is refreshed whether or not the template file was found.
            If IS_Notes_Active() = -1 Or IS_Dates_Active() = -1 Then
                Btn_Notes.Image = My.Resources.notes_active
            Else
                Btn_Notes.Image = My.Resources.notes_none
            End If
            ' These two flags are reset only on success; after an exception they stay -1 until the
            ' next successful retrieve.
            Loading_Template = 0
            Loading_in_saved_records = 0


        Catch ex As Exception
            If sr IsNot Nothing Then
                sr.Dispose()
            End If
            err("Retrieve Template", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Converts a saved line to the -1/0 flag used across this form: exactly "True" gives -1.
    ''' Anything else, including "true", an empty string or Nothing at end of file, gives 0.
    ''' </summary>
    Function fix_Val(ByVal v As String) As Integer
        If v = "True" Then
            fix_Val = -1
        Else
            fix_Val = 0
        End If
    End Function

    ''' <summary>
    ''' Not wired to any control in this class, and does nothing beyond its guard.
    ''' </summary>
    Private Sub p_Android_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Loading_Template = -1 Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns -1 if any of the four date filters on `Date_Filter_Smartphone` is switched on,
    ''' otherwise 0.
    ''' </summary>
    Public Function IS_Dates_Active() As Integer
        Dim i_NA As Integer
        If Date_Filter_Smartphone.Date_filtering_in.Checked = True Then i_NA = -1
        If Date_Filter_Smartphone.Date_filtering_event.Checked = True Then i_NA = -1
        If Date_Filter_Smartphone.Date_filtering_Fm.Checked = True Then i_NA = -1
        If Date_Filter_Smartphone.Date_filtering_visit.Checked = True Then i_NA = -1
        If i_NA = -1 Then
            IS_Dates_Active = -1
        Else
            IS_Dates_Active = 0
        End If
    End Function

    ''' <summary>
    ''' Returns -1 when any notes option is in use: any of the 35 checkboxes, non-empty additional
    ''' comments, or at least one checked item in any of the three lists. Otherwise it returns 0. It
    ''' also stores the result in the global `Notes_Data_loaded`, so calling it is how that global
    ''' is refreshed.
    ''' </summary>
    Public Function IS_Notes_Active() As Integer
        Dim i_NA As Integer
        Dim i As Integer
        If Notes_Data.birthdate.Checked = True Then i_NA = -1
        If Notes_Data.p_mobile.Checked = True Then i_NA = -1
        If Notes_Data.Personal_email.Checked = True Then i_NA = -1
        If Notes_Data.business_email.Checked = True Then i_NA = -1
        If Notes_Data.business_Phone.Checked = True Then i_NA = -1
        If Notes_Data.business_fax.Checked = True Then i_NA = -1
        If Notes_Data.Family_Condition.Checked = True Then i_NA = -1
        If Notes_Data.Personal_Condition.Checked = True Then i_NA = -1
        If Notes_Data.Gender.Checked = True Then i_NA = -1
        If Notes_Data.F_edited.Checked = True Then i_NA = -1
        If Notes_Data.f_Created.Checked = True Then i_NA = -1
        If Notes_Data.title.Checked = True Then i_NA = -1
        If Notes_Data.other_surname.Checked = True Then i_NA = -1
        If Notes_Data.School_year.Checked = True Then i_NA = -1
        If Notes_Data.Middle_Name.Checked = True Then i_NA = -1
        If Notes_Data.Preffered_Name.Checked = True Then i_NA = -1
        If Notes_Data.Occupation.Checked = True Then i_NA = -1
        If Notes_Data.Status.Checked = True Then i_NA = -1
        If Notes_Data.in_group.Checked = True Then i_NA = -1
        If Notes_Data.ministry.Checked = True Then i_NA = -1
        If Notes_Data.medical.Checked = True Then i_NA = -1
        If Notes_Data.Relationship.Checked = True Then i_NA = -1
        If Notes_Data.sms_list.Checked = True Then i_NA = -1
        If Notes_Data.email_list.Checked = True Then i_NA = -1
        If Notes_Data.family_group.Checked = True Then i_NA = -1
        If Notes_Data.Other_contact.Checked = True Then i_NA = -1
        If Notes_Data.family_events.Checked = True Then i_NA = -1
        If Notes_Data.visitation.Checked = True Then i_NA = -1
        If Notes_Data.Pre.Checked = True Then i_NA = -1
        If Notes_Data.post_notes.Checked = True Then i_NA = -1
        If Notes_Data.visit_last.Checked = True Then i_NA = -1
        If Notes_Data.opt_family_Memo.Checked = True Then i_NA = -1
        If Notes_Data.notebook_visitation.Checked = True Then i_NA = -1
        If Notes_Data.notebook_general.Checked = True Then i_NA = -1
        If Notes_Data.Notebook_Personal.Checked = True Then i_NA = -1
        If Len(Notes_Data.Additional_Comments.Text) > 0 Then i_NA = -1
        ' One checked item is enough, so each list scan stops at its first hit.
        For i = 0 To Notes_Data.in_date.Items.Count - 1
            If Notes_Data.in_date.GetItemChecked(i) = True Then
                i_NA = -1
                Exit For
            End If
        Next i
        For i = 0 To Notes_Data.flexi.Items.Count - 1
            If Notes_Data.flexi.GetItemChecked(i) = True Then
                i_NA = -1
                Exit For
            End If
        Next i
        For i = 0 To Notes_Data.fm_date.Items.Count - 1
            If Notes_Data.fm_date.GetItemChecked(i) = True Then
                i_NA = -1
                Exit For
            End If
        Next i
        If i_NA = -1 Then
            Notes_Data_loaded = -1
            IS_Notes_Active = -1
        Else
            Notes_Data_loaded = 0
            IS_Notes_Active = 0
        End If
    End Function

    ''' <summary>
    ''' Copies the date filter form into the global report bounds read during publishing. Each
    ''' enabled filter copies its From and To values and then passes both to `Fix_actual_Dates`.
    ''' Each disabled filter sets both bounds to an empty string. The radio options are also turned
    ''' into table-order codes from 0 to 2.
    ''' </summary>
    Public Sub Setup_dates()
        Try
            If Date_Filter_Smartphone.Date_filtering_in.Checked = True Then
                In_date_Report_lower_Date = Date_Filter_Smartphone.Date_From1.Value
                In_date_Report_Upper_Date = Date_Filter_Smartphone.Date_To1.Value
                Fix_actual_Dates(In_date_Report_lower_Date, In_date_Report_Upper_Date)
            Else
                In_date_Report_lower_Date = ""
                In_date_Report_Upper_Date = ""
            End If
            If Date_Filter_Smartphone.Date_filtering_Fm.Checked = True Then
                Fm_Date_Report_lower_Date = Date_Filter_Smartphone.Date_From2.Value
                Fm_Date_Report_Upper_Date = Date_Filter_Smartphone.Date_To2.Value
                Fix_actual_Dates(Fm_Date_Report_lower_Date, Fm_Date_Report_Upper_Date)
            Else
                Fm_Date_Report_lower_Date = ""
                Fm_Date_Report_Upper_Date = ""
            End If
            If Date_Filter_Smartphone.Date_filtering_event.Checked = True Then
                Event_Report_lower_Date = Date_Filter_Smartphone.Date_From3.Value
                Event_Report_Upper_Date = Date_Filter_Smartphone.Date_To3.Value
                Fix_actual_Dates(Event_Report_lower_Date, Event_Report_Upper_Date)
            Else

                Event_Report_lower_Date = ""
                Event_Report_Upper_Date = ""
            End If
            ' `op1`, `Op2` and `Op3` map to orders 0, 1 and 2. If none is checked,
            ' `Event_Report_Table_order` keeps its previous value.
            If Date_Filter_Smartphone.op1.Checked = True Then Event_Report_Table_order = 0
            If Date_Filter_Smartphone.Op2.Checked = True Then Event_Report_Table_order = 1
            If Date_Filter_Smartphone.Op3.Checked = True Then Event_Report_Table_order = 2
            If Date_Filter_Smartphone.Date_filtering_visit.Checked = True Then
                Visit_Report_lower_Date = Date_Filter_Smartphone.Date_From4.Value
                Visit_Report_Upper_Date = Date_Filter_Smartphone.Date_To4.Value
                Fix_actual_Dates(Visit_Report_lower_Date, Visit_Report_Upper_Date)
            Else

                Visit_Report_lower_Date = ""
                Visit_Report_Upper_Date = ""
            End If
            ' Same mapping for visits. `visit_op3` is read here but is not part of the saved
            ' template.
            If Date_Filter_Smartphone.visit_op1.Checked = True Then Visit_Report_Table_order = 0
            If Date_Filter_Smartphone.visit_op2.Checked = True Then Visit_Report_Table_order = 1
            If Date_Filter_Smartphone.visit_op3.Checked = True Then Visit_Report_Table_order = 2


        Catch ex As Exception
            err("Setup Dates", ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Refuses to let the birthdate option be ticked when security mode is on (-1) and
    ''' `security_level(25)` is 0. It explains why unless a template is being loaded, then unchecks
    ''' the box. Unchecking and all other cases pass through.
    ''' </summary>
    Private Sub birthdate_CheckedChanged(sender As Object, e As EventArgs) Handles birthdate.CheckedChanged
        If security_no_access = -1 Then
            Exit Sub
        End If
        ' Only a change to checked is checked against security, so the handler's own uncheck
        ' below, and any user uncheck, return here.
        If birthdate.Checked = False Then
            Exit Sub
        End If
        If security_mode <> -1 Then
            Exit Sub
        End If
        If security_level(25) <> 0 Then
            Exit Sub
        End If
        'security
        If Loading_in_saved_records = 0 Then
            MsgBox("Unable to publish any Birthdates as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
        End If
        ' The guard is raised around the uncheck because it raises this event again.
        security_no_access = -1
        birthdate.Checked = False
        security_no_access = 0
    End Sub

    Private Sub btn_Instructions_Click(sender As Object, e As EventArgs) Handles btn_Instructions.Click
        Instructions.ShowDialog()
    End Sub

    Private Sub ToolStripButton1_save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_save.Click

    End Sub

    Private Sub Selection_Panel_Paint(sender As Object, e As PaintEventArgs) Handles Selection_Panel.Paint

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click

        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(11)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, 26)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim a_tutorial_control_temp As Integer
        Toolbox_Close(a_tutorial_control_temp)
    End Sub

    ''' <summary>
    ''' Both `Tutor_Location` entries are set before `ToolBox_Help` is called, so that call sees the
    ''' new values.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Tutor_Location(0) = 16
        Tutor_Location(1) = 9
        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
