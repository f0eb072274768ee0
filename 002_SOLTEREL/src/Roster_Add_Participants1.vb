''' <summary>
''' Lets the user attach people to the roster duties of an event, order those members and set
''' options for each one. Each change is saved straight to tbl_roster_people and, when Cloud_Active
''' is set, also appended as a replay line to a cloud update file. Control runs from the Project
''' combo to that event's duties in Select_Duty, and from the chosen duty to its members in
''' Available_people. The People list is filled either from existing roster participants or, through
''' Load_filters, from the filtered Master_Table. Adding, removing, moving and sorting members also
''' rewrite every member's position through update_records. The flags loading_f and
''' dont_save_add_family stop the option-panel save handlers while the form itself sets those
''' controls, and loaded keeps the radio-button handlers idle until the form is shown.
''' </summary>
Public Class Roster_Add_Participants1
    ''' <summary>
    ''' loading_f and dont_save_add_family are -1 while code fills the option panel, so the save
    ''' handlers exit instead of writing back. loaded stays 0 until Shown sets it to -1, which gates
    ''' the People source radio handlers.
    ''' </summary>
    Dim loading_f, dont_save_add_family, loaded As Integer
    ''' <summary>
    ''' Opened in Load only when Cloud_Active is set, and closed in FormClosing; every cloud replay
    ''' line for this form goes through it.
    ''' </summary>
    Dim Person_Update_Cloud_Writer As System.IO.StreamWriter
    ''' <summary>
    ''' Path returned by Cloud_File_Roster_Update, kept so FormClosing can check the file's size and
    ''' delete it if nothing was written.
    ''' </summary>
    Dim Stream_File As String
    ''' <summary>
    ''' The cloud writer is closed before the file size is read, so buffered lines are flushed first
    ''' and the length is accurate.
    ''' </summary>
    Private Sub Roster_Add_Participants_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Focus_object.Focus()
        Application.DoEvents()

        If Cloud_Active = True Then
            Try
                ' When cloud mode is on but the writer was never created, this throws and the
                ' empty Catch ignores it, so closing still goes ahead.
                Person_Update_Cloud_Writer.Close()
                Person_Update_Cloud_Writer.Dispose()
                ' A session that made no cloud changes leaves a zero-length file, which is deleted
                ' so no empty replay file remains.
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    System.IO.File.Delete(Stream_File)
                End If
            Catch ex As Exception
            End Try
        End If ' a file was opened so a file is saved
        ' The form is disposed here, after the cloud file has been dealt with.
        MyBase.Dispose()
    End Sub

    Private Sub Roster_Add_Participants_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Passes every key press on the form, with the form's Tag, to Help_Setup so the help key
        ' can open this form's help.
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs on the form before its controls are created, and
    ''' Scale_Mode_Rescale_Set runs after InitializeComponent has built them.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    'create cloud files for person adds cloud records for replay
    Sub Create_Cloud_People_Records(ByVal Data_To_Save As String)
        ' Writes one replay line per call. The callers build lines as a numeric code followed by
        ' fields separated by the ☺ character. Callers check Cloud_Active first, because the
        ' writer exists only in cloud mode.
        Try
            Person_Update_Cloud_Writer.WriteLine(Data_To_Save)

        Catch ex As Exception
            ' Any write failure is reported through Cloud_Error_Message and is not passed on to
            ' the caller, so the database save that came before it stands.
            Cloud_Error_Message()
        End Try
        Exit Sub
    End Sub
    ''' <summary>
    ''' Fills the two limit combos and the Project combo, then opens the cloud replay file when
    ''' cloud mode is on. Any failure is reported through err under this form's load label.
    ''' </summary>
    Private Sub Roster_Add_Participants_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim catch_fix As String
        Try


            Call Help_Setup.LoadHelp(Me)
            'load months
            Frequency.Items.Add("No Limit")
            ' Index 0 is "No Limit" and index n holds the number n, for 51 items in all. The save
            ' handlers can therefore store SelectedIndex itself as the value: picking 3 stores 3,
            ' and picking No Limit stores 0.
            For load_count = 1 To 50
                Frequency.Items.Add(load_count)
            Next
            Max_amount.Items.Add("No Limit")
            For load_count = 1 To 50
                Max_amount.Items.Add(load_count)
            Next

            ' Both combos start on "No Limit"; Available_people has no selection yet, so the save
            ' handlers write nothing.
            Frequency.SelectedIndex = 0
            Max_amount.SelectedIndex = 0

            ' Each roster_project row becomes a Project item carrying roster_project_id, which
            ' Project_SelectedIndexChanged later reads back with Tool_ComboItemD.
            OpenSV("Qry_roster_load_project")
            For get_rows = 0 To MaxRowSV
                Tool_ComboBuild(Project, ViewSV("roster_project", get_rows), ViewSV("roster_project_id", get_rows))
            Next

            'make cloud change files
            If Cloud_Active = True Then
                ' The True argument opens the file for appending, so lines already in it are kept
                ' and new ones are added after them.
                Stream_File = Cloud_File_Roster_Update()
                Person_Update_Cloud_Writer = New System.IO.StreamWriter(Stream_File, True)
            End If
        Catch ex As Exception
            catch_fix = ""

            ' catch_fix is passed empty to err together with a label that names where the error
            ' came from.
            err("Roster Add Participants1 Load", ex, catch_fix, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        'close 
        Focus_object.Focus()
        Me.Close()
    End Sub

    Private Sub ToolStripButton_history_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        'activate and run format filters
        Focus_object.Focus()
        ' The filter dialog is modal, so the global filter flags read just below already hold the
        ' user's choices.
        Format_Filters.ShowDialog()
        'select how button should look.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            'pick the no filter button Me.
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            'pick active filters button Me.
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        ' A pending -1 "load now" request is cleared here, because Load_filters is called
        ' unconditionally right after.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            'reset so run now flag is set to off pass thru after this is record changed may be turned on again.
        End If
        ' The People list is always rebuilt after the dialog closes, even if no filter changed.
        Call Load_filters()

    End Sub
    ''' <summary>
    ''' Rebuilds the People list from Master_Table by running Build_Master_Table_Progress with the
    ''' global sort flags set. It is called from the filter button and when All_people is chosen.
    ''' </summary>
    Public Sub Load_filters()
        Dim catch_fix As String
        Try
            Focus_object.Focus()

            'run filtering event
            Format_Progress_Run = 1
            ' These globals are set only for the duration of the modal progress dialog and are
            ' reset right after it returns.
            Format_Sort_Active = -1
            Sort_Force_Indiviudal_Family_Order = True

            ' Master_Table rows are read only after this modal dialog has closed.
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            Format_Sort_Active = 0
            Roster_Load_in_people = 0
            People.Items.Clear()
            ' Columns 0 and 1 are joined with a space as the display text, and Val of column 3
            ' becomes the item id. A row whose column 3 is not numeric gets id 0.
            For y = 0 To Master_Table.Rows.Count - 1
                ListBuild(People, Master_Table.Rows(y).Item(0) & " " & Master_Table.Rows(y).Item(1), Val(Master_Table.Rows(y).Item(3)))
            Next
            ' With no rows the list and the Add button are disabled, so a person cannot be added
            ' from an empty list.
            If People.Items.Count = 0 Then
                MsgBox("No people found for loading in", vbInformation, PC)
                People.Enabled = False
                Label3.Enabled = False
                btn_add_people.Enabled = False
            Else
                People.Enabled = True
                Label3.Enabled = True
                ' Add stays disabled here. Setting SelectedIndex to 0 on the next line fires
                ' People_SelectedIndexChanged, which turns Add on while the button is still
                ' disabled.
                btn_add_people.Enabled = False
                People.SelectedIndex = 0
            End If
        Catch ex As Exception
            catch_fix = ""

            err("Roster Add Participants1 Load People", ex, catch_fix, 0)
        End Try
    End Sub

    Private Sub Project_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project.Click
    End Sub

    ''' <summary>
    ''' A new event clears the duty and member lists, then reloads that event's duties. Selecting a
    ''' duty in turn fills the member list.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
        'load roster duties here based upon what was selected
        Dim catch_fix As String
        Try
            Focus_object.Focus()
            Select_Duty.Items.Clear()
            btn_remove_people.Enabled = False 'make inactive
            Available_people.Items.Clear()
            ' With no event selected the lists stay cleared and no query is run.
            If Not Project.SelectedIndex > -1 Then
                Exit Sub
            End If
            ' The selected item's roster_project_id goes straight into the WHERE clause of the
            ' duty query.
            OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & Tool_ComboItemD(Project, -1) & ";")
            For get_rows = 0 To MaxRowSV
                'list build just needs the name not the duty which is a code not needed.
                ListBuild(Select_Duty, Duty_Fix(ViewSV("duty", get_rows)), ViewSV("duty_id", get_rows))
            Next
            ' A pass2 value above -1 picks a duty index set before the form opened and is then
            ' reset to -1, so it applies only once. Otherwise the first duty is chosen, which
            ' loads its members.
            If Select_Duty.Items.Count > 0 Then
                If pass2 > -1 Then
                    Select_Duty.SelectedIndex = pass2
                    pass2 = -1
                Else
                    Select_Duty.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            catch_fix = ""

            err("Roster Participation1 Load Duties", ex, catch_fix, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Reloads the members of the chosen duty from qry_roster_load_people in query order, then
    ''' clears the member selection and resets the option panel.
    ''' </summary>
    Private Sub Select_Duty_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Select_Duty.SelectedIndexChanged
        Dim duty_id As Integer
        Dim person_name, catch_fix As String
        Try
            Available_people.Items.Clear()
            'observe for no values
            If Select_Duty.SelectedIndex = -1 Then
                Exit Sub
            End If
            'Get the duty id of this selection
            duty_id = ListItemD(Select_Duty, -1)
            ' duty_id is the id stored with the selected Select_Duty item by ListBuild in
            ' Project_SelectedIndexChanged.
            OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & duty_id & ";")
            For get_rows = 0 To MaxRowSV
                ' Each entry shows surname then given name and carries both person_id and
                ' Roster_people_id. Later code reads slot 1 as the person id and slot 2 as the
                ' roster_people_id.
                person_name = Roster_Surname(get_rows) & " " & Given_Name("QRY_1", get_rows, Dtset_S_V)
                'current build name, allows sorting by names
                ListBuild2(Available_people, person_name, ViewSV("person_id", get_rows), ViewSV("Roster_people_id", get_rows), -7)
            Next
            ' No member is selected after a reload, so the move, sort and remove buttons stay off
            ' until the user picks one.
            Available_people.SelectedIndex = -1
            btn_remove_people.Enabled = False
            btn_up.Enabled = False
            btn_down.Enabled = False
            Btn_sorted.Enabled = False
            ' The attendance button stays available only if a person is still selected in the
            ' People list.
            If People.SelectedIndex = -1 Then
                ToolStripButton1_roll.Enabled = False
            End If
            btn_remove_people.Enabled = False ' don't allow remove until select an item

            'change the background text to show what duty is selected
            Members_label.Text = Select_Duty.Items(Select_Duty.SelectedIndex).ToString & " Members"
            ' Blanks and disables the option panel without saving, because no member is selected.
            Reset_Panel()
        Catch ex As Exception
            catch_fix = ""

            err("Roster Participants1 Select Duty SelectIindex", ex, catch_fix, 0)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a member runs the same confirm-and-remove path as the Remove button.
    ''' </summary>
    Private Sub Available_people_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_people.DoubleClick
        btn_remove_people.PerformClick()
    End Sub

    Private Sub Available_people_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Available_people.GotFocus
        ' Only one of the two lists keeps a selection at a time; the roll report and the option
        ' panel depend on this to know which person is meant.
        People.SelectedIndex = -1
    End Sub


    ''' <summary>
    ''' Turns the member buttons on or off to match the selection, then loads the selected member's
    ''' tbl_roster_people row into the option panel.
    ''' </summary>
    Private Sub Available_people_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Available_people.SelectedIndexChanged
        Try
            'selected index is -1 when last is removed activate area if item eists.
            If Available_people.SelectedIndex > -1 Then
                ' The buttons are switched only when their state actually changes, with
                ' btn_remove_people.Enabled serving as the marker for the current state.
                If btn_remove_people.Enabled = False Then
                    btn_remove_people.Enabled = True
                    btn_up.Enabled = True
                    btn_down.Enabled = True
                    Btn_sorted.Enabled = True
                    ToolStripButton1_roll.Enabled = True
                    btn_remove_people.Enabled = True ' people available allow remove
                    Panel1.Enabled = True 'enable the properties panel

                End If
            Else
                If btn_remove_people.Enabled = True Then
                    btn_remove_people.Enabled = False
                    btn_up.Enabled = False
                    btn_down.Enabled = False
                    Btn_sorted.Enabled = False
                    ToolStripButton1_roll.Enabled = False
                    btn_remove_people.Enabled = False ' no people available disable.
                    Reset_Panel()
                End If
            End If
            ' loading_f is -1 while the controls below are set, so their Changed handlers exit and
            ' do not save the values back.
            If Available_people.SelectedIndex > -1 Then '-1 description when after a person removed the last
                loading_f = -1 'true 
                'open the database and load in the current record
                OpenSV("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(Select_Duty, -1) & " AND [Roster_people_id]= " & ListItemD2(Available_people, 2, -1) & ";")
                ' The row is matched by duty and roster_people_id. If no row is found, the panel
                ' falls back to the defaults in the Else branch.
                If MaxRowSV > -1 Then
                    ' add_family is stored as 1 or 0; any value other than 1 leaves the box
                    ' unchecked.
                    If ViewSV("add_family", 0) = 1 Then
                        add_family.Checked = True
                    Else
                        add_family.Checked = False
                    End If
                    display.Text = ViewSV("display", 0)
                    ' A stored frequency of 0 or less shows No Limit, and 1 to 50 selects the
                    ' matching index, for example 4 selects item "4".
                    Dim Frequency_local As Integer = ViewSV("people_priority_frequency", 0)

                    If Frequency_local > 0 Then
                        Frequency.SelectedIndex = Frequency_local
                    Else
                        Frequency.SelectedIndex = 0
                    End If
                    Dim max_local As Integer = ViewSV("people_max", 0)
                    ' people_max 1000 is the value Not_Auto_CheckedChanged stores when Not_Auto is
                    ' checked. It is shown as Not_Auto checked with Max_amount reset to No Limit,
                    ' not as a number in the list.
                    If max_local = 1000 Then
                        Not_Auto.Checked = True
                        Max_amount.SelectedIndex = 0
                    Else
                        Not_Auto.Checked = False
                        If max_local > 0 Then
                            Max_amount.SelectedIndex = max_local
                        Else
                            Max_amount.SelectedIndex = 0
                        End If
                    End If
                Else
                    add_family.Checked = False
                    Frequency.SelectedIndex = 0
                    Max_amount.SelectedIndex = 0
                    display.Text = ""
                End If
                ' Clearing the flag lets later user edits in the panel save again.
                loading_f = 0 '0 = no loading in progress enabling saves; 
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 available People", ex, catch_fix, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Attaches the selected People entry to the selected duty. It refuses the add if that person
    ''' is already in the member list or already has a tbl_roster_people row for the duty.
    ''' </summary>
    Private Sub btn_add_people_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add_people.Click
        'add a roster duty assignment after testing for double entry
        Dim people_id, duty_id, roster_people_id As Integer
        Dim catch_fix As String
        Try
            ' The message depends on the case: the event has no duties at all, or the user simply
            ' hasn't picked one.
            If Select_Duty.SelectedIndex = -1 Then
                If Select_Duty.Items.Count = 0 Then
                    MsgBox("Currently no Duties have been attached to the current Event, Duties are attached to Events in the Roster Setup area found by returning to the Main Menu and selecting Setup", vbInformation, PC)
                Else
                    MsgBox("Please select a Duty to attach a person to first", vbInformation, PC)
                End If
                Exit Sub
            ElseIf People.SelectedIndex = -1 Or Select_Duty.SelectedIndex = -1 Then
                Exit Sub
            End If
            'set all of the duplicate tests.
            people_id = ListItemD(People, -1)
            ' people_id is the id carried by the People item; depending on how the list was
            ' filled, that is person_id or Master_Table column 3.
            duty_id = ListItemD(Select_Duty, -1)
            ' test if person exists 
            If test_if_person_exists(people_id) = 0 Then
                ' determine if selected person has already been added
                For get_rows = 0 To Available_people.Items.Count - 1
                    ' The member list is checked first, in memory. The database query below also
                    ' catches rows that are not shown in the list.
                    If people_id = ListItemD2(Available_people, 1, get_rows) Then
                        'person is already attached to the duty
                        MsgBox(ListDesc(People, -1) & " is already a part of the " & ListDesc(Select_Duty, -1) & " duty", vbInformation, PC)
                        Exit Sub
                    End If
                Next
                'checks that not a record already there for this duty for this person
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & duty_id & " AND [person_id]= " & people_id & ";")
                ' A new row is added only when no row links this duty and person.
                If MaxRowSE = -1 Then 'nothing returned  add it
                    ' The new row is written only when get_unique_id returns True, in which case
                    ' it has filled roster_people_id.
                    If get_unique_id(roster_people_id, 26) = True Then
                        AddRowSE()
                        RowDataSE("roster_people_id", roster_people_id)
                        RowDataSE("person_id", people_id)
                        RowDataSE("duty_id", duty_id)
                        UpdateRowSE()
                        SaveSE()
                        If Cloud_Active = True Then
                            ' Replay line with code 1: roster_people_id, person_id and duty_id.
                            Call Create_Cloud_People_Records("1☺" & roster_people_id & "☺" & people_id & "☺" & duty_id)
                        End If
                    End If
                    'add the new title in the availability list incase user selects it again
                    ListBuild2(Available_people, ListDesc(People, -1), people_id, roster_people_id, -7) 'expensive list no_record request

                    ' The new member was appended last, so update_records renumbers every member
                    ' and the new one gets position equal to the member count.
                    update_records()
                End If
                ' pass1 is set to -1 after every add, remove, move, sort or add_family change.
                pass1 = -1 'always set to redo the selection when add or remove
            End If

        Catch ex As Exception
            catch_fix = ""

            err("Roster Participants1 People", ex, catch_fix, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected member's tbl_roster_people row after confirmation, updates the list and
    ''' its selection, then deletes connection rows that reference the member's roster_people_id.
    ''' </summary>
    Private Sub btn_remove_people_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove_people.Click
        'Remove people to the list by searching for a specific id not in the list box
        Dim duty_id, people_id, previous_index As Integer
        Dim roster_people_id As Integer
        Try
            If Select_Duty.SelectedIndex = -1 Or Available_people.SelectedIndex = -1 Then
                Exit Sub
            End If
            ' Answering No leaves both the database and the list unchanged.
            If MsgBox("Are you sure that you wish to remove " & ListDesc(Available_people, -1) & " from the duty " & ListDesc(Select_Duty, -1) & "?", vbQuestion + vbYesNo, PC) = vbNo Then
                Exit Sub
            End If

            ' pass1 is set here, before the delete, so it is set even if a later step fails.
            pass1 = -1 'always set to redo the selection when add or remove
            'remove the selected item
            duty_id = ListItemD(Select_Duty, -1)
            people_id = ListItemD2(Available_people, 1, -1)

            ' The row is found by duty and person_id, from slot 1 of the selected member item.
            OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & duty_id & " AND [person_id]= " & people_id & ";")
            If MaxRowSE > -1 Then
                ' roster_people_id is read before the delete, because the connection cleanup below
                ' needs it after the row is gone.
                roster_people_id = ViewSE("roster_people_id", 0)

                DeleteAllRowsSE()
                SaveSE()
                If Cloud_Active = True Then
                    ' Replay line with code 2: duty_id and person_id.
                    Call Create_Cloud_People_Records("2☺" & duty_id & "☺" & people_id)
                End If
            End If

            ' end of remove code
            previous_index = Available_people.SelectedIndex 'store current index if nothing is left adjust selector below
            Available_people.Items.RemoveAt(Available_people.SelectedIndex) 'delete the selected record
            ' The selection moves to the item above the removed one: removing index 3 selects
            ' index 2, and removing index 0 selects the new index 0. An empty list disables the
            ' member buttons instead.
            If Available_people.Items.Count > 0 Then
                If previous_index - 1 > -1 Then
                    Available_people.SelectedIndex = previous_index - 1
                Else
                    Available_people.SelectedIndex = 0
                End If
            Else
                btn_up.Enabled = False
                btn_down.Enabled = False
                Btn_sorted.Enabled = False
                ToolStripButton1_roll.Enabled = False
                btn_remove_people.Enabled = False ' no people available disable.
                Reset_Panel()
            End If
            'in case there is any connections remove them now
            OpenSE("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & roster_people_id & ";")
            ' Deletes the tbl_roster_not_connected rows whose not_to_be_connected field holds the
            ' removed roster_people_id, then the same is done for tbl_roster_to_connected.
            DeleteAllRowsSE()
            SaveSE()

            OpenSE("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & roster_people_id & ";")
            DeleteAllRowsSE()
            SaveSE()
            ' Closes the gap left in the positions, so the remaining members are numbered 1 to
            ' Count again.
            update_records()
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 Remove", ex, catch_fix, 0)
        End Try
    End Sub


    'allow scrolling though wiht key board and selecting with enter.
    Private Sub People_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles People.DoubleClick
        ' Double-clicking a person adds them to the selected duty through the Add button.
        btn_add_people.PerformClick()
    End Sub

    Private Sub People_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles People.GotFocus
    End Sub

    Private Sub People_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles People.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the People list adds the person in the same way as a double-click.
            btn_add_people.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Selecting a person clears any member selection and enables Add and the attendance button.
    ''' Deselecting disables both.
    ''' </summary>
    Private Sub People_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles People.SelectedIndexChanged
        Try

            ' Clearing the member selection also fires Available_people_SelectedIndexChanged,
            ' which disables the member buttons and resets the panel.
            Available_people.SelectedIndex = -1
            If People.SelectedIndex > -1 Then
                ' As in the member list, the controls are changed only when the Add button's state
                ' actually flips.
                If btn_add_people.Enabled = False Then
                    btn_add_people.Enabled = True
                    ToolStripButton1_roll.Enabled = True
                    btn_up.Enabled = False
                    btn_down.Enabled = False
                    Btn_sorted.Enabled = False
                    btn_remove_people.Enabled = False
                    Reset_Panel()
                End If
            Else
                If btn_add_people.Enabled = True Then
                    btn_add_people.Enabled = False
                    ToolStripButton1_roll.Enabled = False
                End If
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Add Participants1 People SelectIindex", ex, catch_fix, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selected member up one place. Only when Move_Up reports a change are all positions
    ''' saved again.
    ''' </summary>
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        Try

            ' When Move_Up returns anything other than True, nothing is saved and pass1 is left as
            ' it was.
            If Move_Up(Available_people) = True Then
                'Listbox is updated save the order of the list box
                update_records()
                pass1 = -1
                'save value
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 move up", ex, catch_fix, 0)
        End Try
    End Sub
    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_down.Click
        Try

            ' Works like the Up button: positions are saved again only when Move_Down reports a
            ' change.
            If Move_Down(Available_people) = True Then
                'Listbox is updated save the order of the list box
                update_records()
                pass1 = -1
                'save value
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 move down", ex, catch_fix, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sorts the member list alphabetically once, after confirmation, then saves the new order as
    ''' positions.
    ''' </summary>
    Private Sub Btn_sorted_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_sorted.Click
        Try

            If MsgBox("Would you like to order Duty Members alphabetical?", vbQuestion + vbYesNo, PC) = vbNo Then
                Exit Sub
            End If
            ' A list of zero or one members is turned away with a message, and nothing is sorted
            ' or saved.
            If Available_people.Items.Count < 2 Then
                MsgBox("You need more than two items entered before you can sort them", vbInformation, PC)
                Exit Sub
            End If
            ' Setting Sorted to True sorts the existing items, and setting it back to False keeps
            ' that order while letting later adds and moves place items freely.
            Available_people.Sorted = True
            Available_people.Sorted = False

            'cannot test for changes due to possibility of similar names Therefore resave all even if nothing changes
            update_records()
            pass1 = -1
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 sorted", ex, catch_fix, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Writes position1 for every member of the selected duty, matched by duty_id and person_id.
    ''' This makes the database order match the list order after any change to the list.
    ''' </summary>
    Public Sub update_records()
        Dim duty_id As Integer
        Dim catch_fix As String
        Try
            ' Lets pending UI events, such as a selection change from removal, finish before the
            ' list is read.
            Application.DoEvents()
            'save the position of every member in the list
            duty_id = ListItemD(Select_Duty, -1)
            For get_rows = 0 To Available_people.Items.Count - 1
                ' One query and one save per member, so the cost grows with the member count.
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & duty_id & " AND [person_id]= " & ListItemD2(Available_people, 1, get_rows) & ";")
                If MaxRowSE > -1 Then
                    ' The stored position is 1-based: the top member gets position1 = 1.
                    EditSE("position1", 0, get_rows + 1)
                    SaveSE()
                    If Cloud_Active = True Then
                        ' Replay line with code 7: duty_id, person_id and the 0-based index. Three
                        ' members give positions 1, 2, 3 in the database and 0, 1, 2 in the cloud
                        ' lines.
                        Call Create_Cloud_People_Records("7☺" & duty_id & "☺" & ListItemD2(Available_people, 1, get_rows) & "☺" & get_rows)
                    End If
                End If
                'end of for next do loop
            Next
        Catch ex As Exception
            catch_fix = ""

            err("Roster Participants1 update Records", ex, catch_fix, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the option panel to its defaults and disables it. dont_save_add_family is raised for
    ''' the duration so the change handlers don't write the defaults into the database.
    ''' </summary>
    Sub Reset_Panel()
        ' Set before any control is changed, because changing the controls below fires their save
        ' handlers.
        dont_save_add_family = -1 'on reset don't save because record was deleted.
        Panel1.Enabled = False
        display.Text = ""
        add_family.Checked = False
        Frequency.SelectedIndex = 0
        Max_amount.SelectedIndex = 0
        dont_save_add_family = 0
    End Sub

    ''' <summary>
    ''' Saves the add_family box for the selected member as 1 or 0, unless the panel is being reset
    ''' or loaded by code.
    ''' </summary>
    Private Sub add_family_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles add_family.CheckedChanged
        Try
            'change the status of the add family selector and save it here.
            If dont_save_add_family = -1 Then
                Exit Sub
            End If
            ' The two guards stop the save while Reset_Panel or a member load is changing the box.
            If loading_f = -1 Then
                Exit Sub
            End If
            If Available_people.SelectedIndex > -1 Then
                'save value
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(Select_Duty, -1) & " AND [roster_people_id]= " & ListItemD2(Available_people, 2, -1) & ";")
                ' The row is matched by duty and roster_people_id, from slot 2 of the member item.
                If MaxRowSE > -1 Then
                    Dim family_save As Integer
                    If add_family.Checked = True Then
                        family_save = 1
                        EditSE("add_family", 0, 1)
                    Else
                        family_save = 0
                        EditSE("add_family", 0, 0)

                    End If
                    If Cloud_Active = True Then
                        ' Replay line with code 4: duty_id, roster_people_id and 0 or 1. This line
                        ' is written before SaveSE, unlike the other option handlers.
                        Call Create_Cloud_People_Records("4☺" & ListItemD(Select_Duty, -1) & "☺" & ListItemD2(Available_people, 2, -1) & "☺" & family_save)
                    End If
                    SaveSE()
                End If
                ' pass1 is also set when no member is selected, although nothing is saved then.
                pass1 = -1
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 save add family", ex, catch_fix, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the selected index as people_priority_frequency: No Limit stores 0, and item n stores
    ''' n.
    ''' </summary>
    Private Sub Frequency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frequency.SelectedIndexChanged
        'save frequency changes here.
        Try
            If dont_save_add_family = -1 Then
                Exit Sub
            End If
            If loading_f = -1 Then
                Exit Sub
            End If
            If Available_people.SelectedIndex > -1 Then
                'save value
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(Select_Duty, -1) & " AND [roster_people_id]= " & ListItemD2(Available_people, 2, -1) & ";")
                If MaxRowSE > -1 Then
                    ' Replay code 5 follows with the same stored value.
                    EditSE("people_priority_frequency", 0, Frequency.SelectedIndex)
                    SaveSE()
                    If Cloud_Active = True Then
                        Call Create_Cloud_People_Records("5☺" & ListItemD(Select_Duty, -1) & "☺" & ListItemD2(Available_people, 2, -1) & "☺" & Frequency.SelectedIndex)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 save frequency", ex, catch_fix, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the selected index as people_max in the same way. A Not_Auto member's 1000 is written
    ''' by Not_Auto_CheckedChanged instead.
    ''' </summary>
    Private Sub Max_amount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Max_amount.SelectedIndexChanged
        'check save or not due to the datat being updated.
        'save the max amount record
        Try
            If dont_save_add_family = -1 Then
                Exit Sub
            End If

            If loading_f = -1 Then
                Exit Sub
            End If
            If Available_people.SelectedIndex > -1 Then
                'save value
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(Select_Duty, -1) & " AND [roster_people_id]= " & ListItemD2(Available_people, 2, -1) & ";")
                If MaxRowSE > -1 Then
                    ' Replay code 6 carries the same index; Not_Auto also uses code 6, with the
                    ' value 1000.
                    EditSE("people_max", 0, Max_amount.SelectedIndex)
                    SaveSE()
                    If Cloud_Active = True Then
                        Call Create_Cloud_People_Records("6☺" & ListItemD(Select_Duty, -1) & "☺" & ListItemD2(Available_people, 2, -1) & "☺" & Max_amount.SelectedIndex)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 save max amount", ex, catch_fix, 0)
        End Try
    End Sub

    Private Sub display_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles display.TextChanged

    End Sub
    ''' <summary>
    ''' The display text is saved only when the box is validated, on leaving it, not on each
    ''' keystroke. The text is trimmed before it is stored.
    ''' </summary>
    Private Sub display_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles display.Validated
        Try

            If dont_save_add_family = -1 Then
                Exit Sub
            End If
            If loading_f = -1 Then
                Exit Sub
            End If
            If Available_people.SelectedIndex > -1 Then
                'save value
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(Select_Duty, -1) & " AND [roster_people_id]= " & ListItemD2(Available_people, 2, -1) & ";")
                If MaxRowSE > -1 Then
                    ' Replay code 3 carries the same trimmed text.
                    EditSE("Display", 0, Trim(display.Text))
                    SaveSE()
                    If Cloud_Active = True Then
                        Call Create_Cloud_People_Records("3☺" & ListItemD(Select_Duty, -1) & "☺" & ListItemD2(Available_people, 2, -1) & "☺" & Trim(display.Text))
                    End If
                End If
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1 save substitute", ex, catch_fix, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Runs after Load. It selects the event in pass1, or closes the form when no events exist,
    ''' then fills the People list as participants only.
    ''' </summary>
    Private Sub Roster_Add_Participants_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' From here on, the Participants_only and All_people handlers act on their events.
            loaded = -1
            If Project.Items.Count > 0 Then
                ' pass1 picks the event index; it is then set to 0 below.
                Project.SelectedIndex = pass1
            Else
                MsgBox("Unable to Add people as no Events have been added to the Roster Setup area.The Roster Setup area can be accessed from the Main Menu then Choose Setup and select Rosters.", vbInformation, PC)
                ' With no events, the form closes, and the empty FormClosing cleanup still runs.
                Me.Close()
                Exit Sub
            End If
            pass1 = 0
            ' Called directly, so the participant list is built even if Participants_only didn't
            ' fire a CheckedChanged event after loaded was set.
            Participants_only_CheckedChanged(sender, Dummy)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills People with everyone already on the roster (qry_roster_duty_setup2) when
    ''' Participants_only is checked, and disables the filter button.
    ''' </summary>
    Private Sub Participants_only_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Participants_only.CheckedChanged
        Dim suo As Integer
        Dim order_type As String
        If Participants_only.Checked = True Then
            ' Does nothing until Shown has set loaded, so the designer's initial checking of the
            ' radio button doesn't trigger a query.
            If loaded <> 0 Then
                ToolStripButton_Filters.Enabled = False
                'display list 
                People.Items.Clear()
                ' The owner form is cast to Rosters, so this form must be shown with a Rosters
                ' owner. suo becomes -1 when individual_surnames is checked and 0 otherwise.
                suo = CType(CType(Owner, Rosters).individual_surnames.Checked, Integer)
                ' Comparing with True matches the -1 case, which orders by sort_surname and name.
                ' Otherwise the list is ordered by Surname and primary_name.
                If suo = True Then
                    order_type = " ORDER BY [sort_surname], [name], [Position1]"
                Else
                    order_type = " ORDER BY [Surname], [primary_name], [Position1]"
                End If

                ' suo is also passed to roster_surname_reports to build each displayed surname.
                OpenSV("SELECT * FROM [qry_roster_duty_setup2] " & order_type & ";")
                For y = 0 To MaxRowSV
                    ListBuild(People, roster_surname_reports(suo, y) & " " & Given_Name("QRY_1", y, Dtset_S_V), ViewSV("person_id", y))
                Next

                ' With no participants, the People list and the Add button are disabled and the
                ' user is told to switch to loading all people.
                If People.Items.Count = 0 Then
                    MsgBox("No people found who have been added to the roster for this event." & Carriage_R_D & "To Load in new people from the Pastoral Care Data Base choose the Load All People option", vbInformation, PC)
                    People.Enabled = False
                    Label3.Enabled = False
                    btn_add_people.Enabled = False
                    People.SelectedIndex = -1
                    Exit Sub
                End If

                ' Add stays off until the selection on the next line fires
                ' People_SelectedIndexChanged.
                btn_add_people.Enabled = False
                People.Enabled = True
                Label3.Enabled = True
                People.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switching to all people enables filtering and rebuilds People from the filtered Master_Table
    ''' through Load_filters.
    ''' </summary>
    Private Sub All_people_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles All_people.CheckedChanged

        If All_people.Checked = True Then
            If loaded <> 0 Then
                ToolStripButton_Filters.Enabled = True
                People.Items.Clear()
                Call Load_filters()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the individual attendance report for the selected person, taken from the People list
    ''' or, failing that, from the member list.
    ''' </summary>
    Private Sub ToolStripButton1_roll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1_roll.Click
        ' The report path runs only when Secure_Test(3) returns 0 or less; otherwise the click
        ' does nothing.
        If Secure_Test(3) <= 0 Then
            'a person must be selected prior to attending this report
            If People.SelectedIndex = -1 And Available_people.SelectedIndex = -1 Then
                MsgBox("Please select which person you would like to view their attendance first", vbInformation, PC)
                Exit Sub
            End If
            'load a single person as a single id
            If People.SelectedIndex > -1 Then
                ' The id comes from whichever list has a selection; the lists clear each other's
                ' selection, so only one can apply.
                Roster_Analysis_id = CommonClass.ListItemD(People, -1)
            Else
                Roster_Analysis_id = CommonClass.ListItemD2(Available_people, 1, -1)
            End If
            ' These global report settings are set before the pre-flight test reads them.
            Selected_report_To_run = 808
            Roster_Analysis_active = True
            ' The viewer opens only when Pre_Flight_Roster_Test does not return True.
            ' Roster_Analysis_active is cleared first, so it is set only for that test.
            If Pre_Flight_Roster_Test() <> True Then
                Roster_Analysis_active = False 'turn off It is one time only to swap active and in-active
                Pre_Flight_Individual_Family_Analysis.Dispose()
                Report_Preview_button_show = True
                Call Report_Pre_Setup()
                Report_Mode_Operation = 8
                Dim Report_Start = New Report_Viewer
                Report_Start.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the frequency and max controls only when Not_Auto is clear. Then, outside loading,
    ''' it saves people_max as 1000 when checked or as the selected Max_amount index when cleared.
    ''' </summary>
    Private Sub Not_Auto_CheckedChanged(sender As Object, e As EventArgs) Handles Not_Auto.CheckedChanged

        Try
            ' The enabling runs before the save guards, so the controls also follow Not_Auto while
            ' a member's values are being loaded.
            If Not_Auto.Checked = False Then
                Label6.Enabled = True
                Label7.Enabled = True
                Frequency.Enabled = True
                Max_amount.Enabled = True

            Else
                Label6.Enabled = False
                Label7.Enabled = False
                Frequency.Enabled = False
                Max_amount.Enabled = False
            End If

            ' Beyond this point the handler only saves, so code-driven changes stop here.
            If dont_save_add_family = -1 Then
                Exit Sub
            End If

            If loading_f = -1 Then
                Exit Sub
            End If
            If Available_people.SelectedIndex > -1 Then
                'save value
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(Select_Duty, -1) & " AND [roster_people_id]= " & ListItemD2(Available_people, 2, -1) & ";")
                If MaxRowSE > -1 Then
                    ' 1000 is the value the member load reads back to check Not_Auto, so the two
                    ' must stay the same.
                    If Not_Auto.Checked = True Then
                        EditSE("people_max", 0, 1000)
                        If Cloud_Active = True Then
                            Call Create_Cloud_People_Records("6☺" & ListItemD(Select_Duty, -1) & "☺" & ListItemD2(Available_people, 2, -1) & "☺" & 1000)
                        End If
                    Else
                        ' When Not_Auto is cleared, the current Max_amount index is saved again,
                        ' which replaces the 1000.
                        EditSE("people_max", 0, Max_amount.SelectedIndex)
                        If Cloud_Active = True Then
                            Call Create_Cloud_People_Records("6☺" & ListItemD(Select_Duty, -1) & "☺" & ListItemD2(Available_people, 2, -1) & "☺" & Max_amount.SelectedIndex)
                        End If
                    End If
                    SaveSE()

                End If
            End If
        Catch ex As Exception
            Dim catch_fix As String
            catch_fix = ""

            err("Roster Participants1b save frequency", ex, catch_fix, 0)
        End Try
    End Sub
End Class
