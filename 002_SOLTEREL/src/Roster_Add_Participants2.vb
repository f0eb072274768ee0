Imports System.IO
Public Class Roster_Add_Participants2
    ''' <summary>
    ''' Set to -1 while this form fills or re-checks its lists from code; the People selection, duty
    ''' selection and ItemCheck handlers return at once while it is -1, so rebuilt check marks are
    ''' not written back as additions or removals.
    ''' </summary>
    Dim loading As Int32
    ''' <summary>
    ''' Stays 0 until the Shown event sets it to -1; while 0, the "no people" message boxes are not
    ''' raised and the Participants_only and All_people handlers do not reload anything.
    ''' </summary>
    Dim loaded As Int32
    ''' <summary>
    ''' Set to -1 only while load_filters runs; while it is -1, unchecking a duty skips the "Are you
    ''' sure" prompt in available_duties_ItemCheck.
    ''' </summary>
    Dim Activate_loading As Int32
    ''' <summary>
    ''' Set to -1 while the parameter controls (add_family, Frequency, Max_amount, display,
    ''' Not_Auto) are set from code, so their change handlers do not save those values back to
    ''' tbl_roster_people.
    ''' </summary>
    Dim activate_change As Int32
    ''' <summary>
    ''' Opened in the Load handler only when Cloud_Active is -1, written by
    ''' Create_Cloud_People_Records, and closed in FormClosing.
    ''' </summary>
    Dim Person_Update_Cloud_Writer As StreamWriter
    Dim Stream_File As String
    ''' <summary>
    ''' On closing, the cloud update file is flushed and closed; any error here is swallowed so the
    ''' form can still close.
    ''' </summary>
    Private Sub Roster_Edit_Duty_Members_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Cloud_Active = -1 Then
            Try
                Person_Update_Cloud_Writer.Close()
                Person_Update_Cloud_Writer.Dispose()
                ' A file with no lines means nothing changed in this session, so it is deleted
                ' rather than left behind empty.
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    File.Delete(Stream_File)
                End If
            Catch ex As Exception
            End Try
        End If
        MyBase.Dispose()
    End Sub
    Private Sub Roster_Edit_Duty_Members_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Appends one line per change to the cloud update file; each line is a leading numeric record
    ''' code followed by fields separated by Chr(1). Every caller checks Cloud_Active = -1 first,
    ''' because the writer is only created in that case. A failed write shows Cloud_Error_Message
    ''' instead of raising.
    ''' </summary>
    Public Sub Create_Cloud_People_Records(ByVal Data_To_Save As String)
        Try
            Person_Update_Cloud_Writer.WriteLine(Data_To_Save)
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub
    Private Sub Roster_Edit_Duty_Members_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadHelp(Me)
            Change_To_Arial_10_Font(available_duties)
            ' Index 0 is "No Limit" and index n holds the number n, so the handlers can store
            ' SelectedIndex straight into the database; for example, choosing 5 stores 5, and "No
            ' Limit" stores 0.
            Frequency.Items.Add("No Limit")
            For build_list = 1 To 50
                Frequency.Items.Add(build_list)
            Next
            Max_amount.Items.Add("No Limit")
            For build_list = 1 To 50
                Max_amount.Items.Add(build_list)
            Next
            Frequency.SelectedIndex = 0
            Max_amount.SelectedIndex = 0
            OpenSV("Qry_roster_load_project")
            ' The first Project entry, "All Roster Events" with id 0, makes index 0 mean all
            ' events, which Project_SelectedIndexChanged and Roster_Edit_Duty_Members_Shown rely
            ' on.
            Tool_ComboBuild(Project, "All Roster Events", 0)
            For SV = 0 To MaxRowSV
                Tool_ComboBuild(Project, ViewSV("roster_project", SV), ViewSV("roster_project_id", SV))
            Next
            If Project.Items.Count > 0 Then
                Project.SelectedIndex = 0
            End If
            If Cloud_Active = -1 Then
                ' The True argument opens the file in append mode, so lines already in the update
                ' file are kept and new ones are added after them.
                Stream_File = Cloud_File_Roster_Update()
                Person_Update_Cloud_Writer = New StreamWriter(Stream_File, True)
            End If
        Catch ex As Exception
            err("Roster Participants2 Duty Members", ex, "", 0)
        End Try
    End Sub
    Private Sub ToolStripButton_Close_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Close.Click
        focus_box.Focus()
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        focus_box.Focus()
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Project_Click(sender As Object, e As EventArgs) Handles Project.Click

    End Sub
    ''' <summary>
    ''' Rebuilds the form for the chosen event. When Participants_only is checked it refills People
    ''' from the roster setup query, then clears every duty check and reloads the duty list, either
    ''' for all events or for the chosen one. loading is -1 throughout, so none of these
    ''' programmatic changes reach the database.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Try
            focus_box.Focus()
            loading = -1
            Dim surname_order As Int32
            Dim sort_string As String
            Dim Build_Query As String
            Dim Project_Requirement As String
            If Participants_only.Checked = True Then
                People.Items.Clear()
                ToolStripButton1_roll.Enabled = False
                ' The Boolean comparison converts to Int32 as -1 for True and 0 for False, so
                ' surname_order is -1 when the owning Rosters form has individual_surnames
                ' checked; the same value is passed to roster_surname_reports to build each name.
                surname_order = CType(Me.Owner, Rosters).individual_surnames.Checked = True
                If surname_order = -1 Then
                    sort_string = " ORDER BY [sort_surname], [name], [Position1]"
                Else
                    sort_string = " ORDER BY [Surname], [primary_name], [Position1]"
                End If
                ' Index 0 ("All Roster Events") reads qry_roster_duty_setup2 with no WHERE clause;
                ' any other index filters qry_roster_duty_setup on the selected Roster_project_id.
                If Project.SelectedIndex > 0 Then
                    Project_Requirement = "[Roster_project_id]=" & Tool_ComboItemD(Project, -1)
                    Build_Query = "SELECT * FROM [qry_roster_duty_setup] WHERE " & Project_Requirement & sort_string & ";"
                Else
                    Build_Query = "SELECT * FROM [qry_roster_duty_setup2] " & sort_string & ";"
                End If
                OpenSV(Build_Query)
                For SV = 0 To MaxRowSV
                    ListBuild(People, roster_surname_reports(surname_order, SV) & " " & Given_Name("QRY_1", SV, Dtset_S_V), ViewSV("person_id", SV))
                Next
                If People.Items.Count = 0 Then
                    ' The message is shown only after the form has been shown, so the initial load
                    ' does not raise it.
                    If loaded = -1 Then
                        MsgBox("There are no people found who have been added to the roster to this event." & Carriage_R_D & "To Load in new people from the Pastoral Care Data Base choose the Load in All People option", vbInformation, Pc)
                    End If
                    People.Enabled = False
                    Label3.Enabled = False
                Else
                    People.Enabled = True
                    Label3.Enabled = True
                End If
            End If
            ' Because loading is -1 here, clearing the checks does not fire removals in
            ' available_duties_ItemCheck.
            For sv = 0 To available_duties.Items.Count - 1
                If available_duties.GetItemChecked(sv) = True Then
                    available_duties.SetItemChecked(sv, False)
                End If
            Next
            If Project.SelectedIndex = 0 Then
                load_duties_all()
            Else
                load_duties_sub()
            End If
            If People.Items.Count = 0 Then
                available_duties.Enabled = False
                Label1.Enabled = False
            Else
                available_duties.Enabled = True
                Label1.Enabled = True
            End If
            available_duties.SelectedIndex = -1
            loading = 0
        Catch ex As Exception
            err("Roster Participants2 Event Change", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the duties of every event, labelled "event \ duty". Each duty row's roster_project_id
    ''' is looked up in tbl_roster_project, and a duty whose project id has no match there is left
    ''' out of the list.
    ''' </summary>
    Sub load_duties_all()
        Try
            Dim person_index As Int32
            Dim project_id As Int32
            Dim project_match As Object
            Dim project_name As String
            Dim duty_name As String
            loading = -1
            available_duties.Items.Clear()
            available_duties.Enabled = False
            ' The current person is remembered and the selection cleared, so that restoring it
            ' after the reload counts as a change and People_SelectedIndexChanged re-checks that
            ' person's duties against the new list.
            person_index = People.SelectedIndex
            People.SelectedIndex = -1
            ' The parameter panel stays disabled until a checked duty is selected again.
            Panel1.Enabled = False
            OpenSV("qry_roster_duty_load")
            OpenSV2("tbl_roster_project")
            For SV = 0 To MaxRowSV
                project_id = ViewSV("roster_project_id", SV)
                project_match = LRow2("Roster_project_id=" & project_id)
                If project_match.length > 0 Then
                    project_name = Vrow(project_match(0)("roster_project"))
                    duty_name = Duty_Fix(ViewSV("duty", SV))
                    ListBuild(available_duties, project_name & " \ " & duty_name, ViewSV("duty_id", SV))
                End If
            Next
            If loaded = -1 Then
                If People.Items.Count = 0 Then
                    MsgBox("Presently no people have been attached to any roster duty. To load people in from the Pastoral Care database please choose the Participants option in the Roster Toolbar then choose Add People to Duties", vbInformation, Pc)
                End If
            End If
            ' loading must go back to 0 before the selection is restored, otherwise
            ' People_SelectedIndexChanged would return without re-checking the duties.
            loading = 0
            If person_index > -1 Then
                People.SelectedIndex = person_index
            Else
                If People.Items.Count > 0 Then
                    People.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            err("Roster Participants2 Load all Duties", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as load_duties_all, but only the duties of the selected event are read, and they
    ''' are shown by duty name without the event prefix.
    ''' </summary>
    Sub load_duties_sub()
        Try
            Dim person_index As Int32
            loading = -1
            available_duties.Items.Clear()
            available_duties.Enabled = False
            person_index = People.SelectedIndex
            People.SelectedIndex = -1
            Panel1.Enabled = False
            OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & Tool_ComboItemD(Project, -1) & ";")
            For SV = 0 To MaxRowSV
                ListBuild(available_duties, Duty_Fix(ViewSV("duty", SV)), ViewSV("duty_id", SV))
            Next
            loading = 0
            If person_index > -1 Then
                People.SelectedIndex = person_index
            Else
                If People.Items.Count > 0 Then
                    People.SelectedIndex = 0
                End If
            End If
            ' Unlike the people message in load_duties_all, this one does not check loaded, so it
            ' can appear during the initial load as well.
            If available_duties.Items.Count = 0 Then
                MsgBox("Currently no Duties have been attached to the current Event, Duties are attached to Events in the Roster Setup area found by returning to the Main Menu and selecting Setup", vbInformation, Pc)
            End If
        Catch ex As Exception
            err("Roster Participants2 Load Duty Sub", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' When a person is picked, the parameter panel is reset with activate_change at -1 so nothing
    ''' is saved, and every duty check is cleared. Then each tbl_roster_people row for that person
    ''' is matched to a duty_id in available_duties and that duty is checked.
    ''' </summary>
    Private Sub People_SelectedIndexChanged(sender As Object, e As EventArgs) Handles People.SelectedIndexChanged
        Try
            If loading = -1 Then
                Exit Sub
            End If
            If People.SelectedIndex = -1 Then
                Exit Sub
            End If
            ToolStripButton1_roll.Enabled = True
            Panel1.Enabled = False
            activate_change = -1
            add_family.Checked = False
            Frequency.SelectedIndex = 0
            Max_amount.SelectedIndex = 0
            display.Text = ""
            activate_change = 0
            available_duties.Enabled = True
            Dim dt_id As Int32
            ' While loading is -1, the SetItemChecked calls below do not reach add_people in the
            ' ItemCheck handler.
            loading = -1
            For sv = 0 To available_duties.Items.Count - 1
                If available_duties.GetItemChecked(sv) = True Then
                    available_duties.SetItemChecked(sv, False)
                End If
            Next
            OpenSV("SELECT * FROM [tbl_roster_people] WHERE [person_id] = " & ListItemD(People, -1) & ";")
            For SV = 0 To MaxRowSV
                dt_id = ViewSV("duty_id", SV)
                For dts = 0 To available_duties.Items.Count - 1
                    If ListItemD(available_duties, dts) = dt_id Then
                        available_duties.SetItemChecked(dts, True)
                        ' A duty_id appears once in the list, so the search stops at the first
                        ' match.
                        Exit For
                    End If
                Next
            Next
            available_duties.SelectedIndex = -1
            loading = 0
        Catch ex As Exception
            err("Roster Participants2 Person Selection", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the check state changes, so e.NewValue holds the state about to be
    ''' set; assigning CheckState.Checked back to it cancels an uncheck.
    ''' </summary>
    Private Sub available_duties_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles available_duties.ItemCheck
        If loading = -1 Then
            Exit Sub
        End If
        pass2 = 33
        pass1 = -1
        Dim duty_id As Int32
        duty_id = ListItemD(available_duties, e.Index)
        If e.NewValue = CheckState.Checked Then
            add_people(duty_id)
        Else
            Dim control_variable As Int32
            ' The confirmation is asked only for a user uncheck; during load_filters
            ' (Activate_loading = -1) the removal goes ahead without a prompt.
            If Activate_loading = 0 Then
                If MsgBox("Are you sure that you wish to remove " & ListDesc(People, -1) & " from the duty " & ListDesc(available_duties, -1) & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbNo Then
                    e.NewValue = CheckState.Checked
                    Exit Sub
                End If
            End If
            remove_people(control_variable, duty_id)
            If control_variable = -1 Then
                e.NewValue = CheckState.Checked
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only when both a person and a duty are selected. It deletes that person's
    ''' tbl_roster_people row for the duty, renumbers position1 for the remaining members in
    ''' qry_roster_load_people order, resets the parameter panel, and deletes matching rows in
    ''' tbl_roster_not_connected and tbl_roster_to_connected.
    ''' </summary>
    Sub remove_people(fl As Int32, dt_id As Int32)
        Try
            fl = 0
            If People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
                pass1 = -1
                Dim person_id As Int32
                Dim position1 As Int32
                Dim roster_people_id As Int32
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & dt_id & " AND [person_id]= " & ListItemD(People, -1) & ";")
                If MaxRowSE > -1 Then
                    ' The value read from the roster_people_id column is kept in person_id and is
                    ' the key used later for the two connection-table deletes; if no row is found
                    ' it stays 0.
                    person_id = ViewSE("roster_people_id", 0)
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                'OK at this stage the person has been remove from the attachment table
                'This sub however shifts down all of the positions automatically
                OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & dt_id & ";")
                ' Positions are rewritten from 1 upward, one row at a time; for example, members
                ' at 1, 2, 3 and 4 with position 2 removed become 1, 2 and 3.
                position1 = 1
                If MaxRowSV > -1 Then
                    For SV = 0 To MaxRowSV
                        roster_people_id = ViewSV("roster_people_id", SV)
                        OpenSE("SELECT * FROM [tbl_roster_people] WHERE [roster_people_id] = " & roster_people_id & ";")
                        If MaxRowSE > -1 Then
                            EditSE("position1", 0, position1)
                            position1 = position1 + 1
                            SaveSE()
                        End If
                    Next
                End If
                Panel1.Enabled = False
                add_family.Checked = False
                Frequency.SelectedIndex = 0
                Max_amount.SelectedIndex = 0
                display.Text = ""
                OpenSE("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & person_id & ";")
                DeleteAllRowsSE()
                SaveSE()
                OpenSE("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & person_id & ";")
                DeleteAllRowsSE()
                SaveSE()
            End If
        Catch ex As Exception
            err("Roster Participants2 Remove People", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Attaches the selected person to the duty. It requires test_if_person_exists to return 0 and
    ''' no existing row for that person and duty, so a repeated check adds nothing. The new row gets
    ''' its id from get_unique_id and goes at the end of the duty's order, and a cloud record with
    ''' code "8" carries the same four values.
    ''' </summary>
    Sub add_people(dt_id As Int32)
        Try
            If People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
                Dim person_id As Int32
                person_id = ListItemD(People, -1)
                If test_if_person_exists(person_id) = 0 Then
                    Dim position1 As Int32
                    OpenSV("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & dt_id & ";")
                    ' MaxRowSV is the last row index (-1 when empty), so adding 2 gives the next
                    ' position: with no members the new person is 1, and with 3 members (MaxRowSV
                    ' = 2) the new person is 4.
                    position1 = 2 + MaxRowSV
                    OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & dt_id & " AND [person_id]= " & person_id & ";")
                    If MaxRowSE = -1 Then
                        Dim roster_people_id As Int32
                        ' The row is written only when get_unique_id returns -1; any other result
                        ' adds nothing.
                        If get_unique_id(roster_people_id, 26) = -1 Then
                            AddRowSE()
                            RowDataSE("roster_people_id", roster_people_id)
                            RowDataSE("person_id", person_id)
                            RowDataSE("duty_id", dt_id)
                            RowDataSE("position1", position1)
                            UpdateRowSE()
                            SaveSE()
                            If Cloud_Active = -1 Then
                                Create_Cloud_People_Records("8" & Chr(1) & roster_people_id & Chr(1) & person_id & Chr(1) & dt_id & Chr(1) & position1)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Participants2 Add People Sub", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' A checked duty with a person selected loads its saved parameters into the panel; anything
    ''' else resets the panel with activate_change at -1, so the reset is not saved.
    ''' </summary>
    Private Sub available_duties_SelectedIndexChanged(sender As Object, e As EventArgs) Handles available_duties.SelectedIndexChanged
        If loading = -1 Then
            Exit Sub
        End If
        If available_duties.SelectedIndex = -1 Then
            Exit Sub
        End If
        If available_duties.GetItemChecked(available_duties.SelectedIndex) = True And People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
            get_parameters()
        Else
            Panel1.Enabled = False
            activate_change = -1
            add_family.Checked = False
            Frequency.SelectedIndex = 0
            Max_amount.SelectedIndex = 0
            display.Text = ""
            activate_change = 0
        End If
    End Sub
    ''' <summary>
    ''' Fills the parameter panel from qry_roster_load_people for the selected person and duty,
    ''' holding activate_change at -1 so the controls' handlers do not write the values back. The
    ''' Finally block returns activate_change to 0 even if loading fails.
    ''' </summary>
    Sub get_parameters()
        Try
            Dim priority As Int32
            Dim maximum As Int32
            activate_change = -1
            Panel1.Enabled = True
            OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & ListItemD(available_duties, -1) & " AND [person_id]= " & ListItemD(People, -1) & ";")
            If MaxRowSV > -1 Then
                If ViewSV("add_family", 0) = 1 Then
                    add_family.Checked = True
                Else
                    add_family.Checked = False
                End If
                display.Text = ViewSV("display", 0)
                priority = ViewSV("people_priority_frequency", 0)
                If priority > 0 Then
                    ' The stored frequency is used directly as the list index, because index n
                    ' holds the number n; a value of 0 or below selects "No Limit".
                    Frequency.SelectedIndex = priority
                Else
                    Frequency.SelectedIndex = 0
                End If
                maximum = ViewSV("people_max", 0)
                ' A stored people_max of 1000 is the value Not_Auto_CheckedChanged writes when
                ' Not_Auto is checked, so it is shown as Not_Auto checked with Max_amount at "No
                ' Limit".
                If maximum = 1000 Then
                    Not_Auto.Checked = True
                    Max_amount.SelectedIndex = 0
                Else

                    Not_Auto.Checked = False
                    If maximum > 0 Then
                        Max_amount.SelectedIndex = maximum
                    Else
                        Max_amount.SelectedIndex = 0
                    End If
                End If
            Else
                Panel1.Enabled = False
                add_family.Checked = False
                Frequency.SelectedIndex = 0
                Max_amount.SelectedIndex = 0
                display.Text = ""
            End If
        Catch ex As Exception
            err("Roster Participants2 Get Parameters Sub", ex, "", 0)
        Finally
            activate_change = 0
        End Try
    End Sub
    ''' <summary>
    ''' loaded is set before the event is selected, so the selection change and the later radio
    ''' handlers can run with messages enabled. pass1, set before the form opens, picks the starting
    ''' event and is reset to 0 once used.
    ''' </summary>
    Private Sub Roster_Edit_Duty_Members_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            loaded = -1
            If Project.Items.Count > 0 Then
                Project.SelectedIndex = pass1
            Else
                MsgBox("Unable to Add people as no Events have been added to the Roster Setup area." & "The Roster Setup area can be accessed from the Main Menu then Choose Setup and select Rosters.", vbInformation, Pc)
                Me.Close()
                Exit Sub
            End If
            pass1 = 0
        Catch ex As Exception
        End Try
    End Sub
    Private Sub display_TextChanged(sender As Object, e As EventArgs) Handles display.TextChanged

    End Sub
    ''' <summary>
    ''' Saves the trimmed display text on the person's attachment row for the selected duty, and
    ''' queues cloud record "9" with duty id, person id and that text. Nothing is saved while
    ''' activate_change is -1.
    ''' </summary>
    Private Sub display_Validated(sender As Object, e As EventArgs) Handles display.Validated
        Try
            If activate_change = -1 Then
                Exit Sub
            End If
            If People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(available_duties, -1) & " AND [person_id]= " & ListItemD(People, -1) & ";")
                If MaxRowSE > -1 Then
                    EditSE("Display", 0, Trim(display.Text))
                    SaveSE()
                    If Cloud_Active = -1 Then
                        Create_Cloud_People_Records("9" & Chr(1) & ListItemD(available_duties, -1) & Chr(1) & ListItemD(People, -1) & Chr(1) & Trim(display.Text))
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Participants2 Display Validated", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' add_family is stored as 1 or 0, and the same value T goes into cloud record "10".
    ''' </summary>
    Private Sub add_family_CheckedChanged(sender As Object, e As EventArgs) Handles add_family.CheckedChanged
        Try
            If activate_change = -1 Then
                Exit Sub
            End If
            If People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(available_duties, -1) & " AND [person_id]= " & ListItemD(People, -1) & ";")
                If MaxRowSE > -1 Then
                    Dim T As Int32
                    If add_family.Checked = True Then
                        EditSE("add_family", 0, 1)
                        T = 1
                    Else
                        EditSE("add_family", 0, 0)
                        T = 0
                    End If
                    SaveSE()
                    If Cloud_Active = -1 Then
                        Create_Cloud_People_Records("10" & Chr(1) & ListItemD(available_duties, -1) & Chr(1) & ListItemD(People, -1) & Chr(1) & T)
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Participants2 Duty Save Family members", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the Frequency index as people_priority_frequency (0 for "No Limit") and queues cloud
    ''' record "11".
    ''' </summary>
    Private Sub Frequency_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Frequency.SelectedIndexChanged
        Try
            If activate_change = -1 Then
                Exit Sub
            End If
            If People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(available_duties, -1) & " AND [person_id]= " & ListItemD(People, -1) & ";")
                If MaxRowSE > -1 Then
                    EditSE("people_priority_frequency", 0, Frequency.SelectedIndex)
                    SaveSE()
                    If Cloud_Active = -1 Then
                        Create_Cloud_People_Records("11" & Chr(1) & ListItemD(available_duties, -1) & Chr(1) & ListItemD(People, -1) & Chr(1) & Frequency.SelectedIndex)
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Participants2 Save Frequency", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the Max_amount index as people_max (0 for "No Limit") and queues cloud record "12".
    ''' </summary>
    Private Sub Max_amount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Max_amount.SelectedIndexChanged
        Try
            If activate_change = -1 Then
                Exit Sub
            End If
            If People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(available_duties, -1) & " AND [person_id]= " & ListItemD(People, -1) & ";")
                If MaxRowSE > -1 Then
                    EditSE("people_max", 0, Max_amount.SelectedIndex)
                    SaveSE()
                    If Cloud_Active = -1 Then
                        Create_Cloud_People_Records("12" & Chr(1) & ListItemD(available_duties, -1) & Chr(1) & ListItemD(People, -1) & Chr(1) & Max_amount.SelectedIndex)
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Participants2 Save Max Amount", ex, "", 0)
        End Try
    End Sub
    Sub load_filters()
        'This queries the people from the database and then load in choicee to the roster table
        Try
            ' Activate_loading at -1 makes the duty unchecks further down skip the removal
            ' confirmation in available_duties_ItemCheck.
            Activate_loading = -1
            ToolStripButton1_roll.Enabled = False
            Format_Progress_Run = 1
            Format_Sort_Active = -1
            Sort_Force_Indiviudal_Family_Order = -1
            ' The progress dialog fills Master_Table using the global format flags set just above;
            ' those flags are reset once the dialog returns.
            Build_Master_Table_Progress.ShowDialog()
            Format_Sort_Active = 0
            Roster_Load_in_people = 0
            Sort_Force_Indiviudal_Family_Order = 0
            People.Items.Clear()
            For person = 0 To Master_Table.Rows.Count - 1
                ' Columns 0 and 1 form the displayed name and column 3 is the person id; Val turns
                ' a non-numeric id into 0.
                ListBuild(People, Master_Table.Rows(person).Item(0) & " " & Master_Table.Rows(person).Item(1), Val(Master_Table.Rows(person).Item(3)))
            Next
            ' This clears all of the duties even if duties are selected
            For dts = 0 To available_duties.Items.Count - 1
                If available_duties.GetItemChecked(dts) = True Then
                    available_duties.SetItemChecked(dts, False)
                End If
            Next
            'If no one is loaded then this is a warning
            If People.Items.Count = 0 Then
                MsgBox("No people found for loading in", vbInformation, Pc)
                People.Enabled = False
                Label3.Enabled = False
            Else
                People.Enabled = True
                Label3.Enabled = True
                ' Selecting the first person fires People_SelectedIndexChanged, which checks that
                ' person's existing duties.
                People.SelectedIndex = 0
            End If
            If People.Items.Count = 0 Then
                available_duties.Enabled = False
                Label1.Enabled = False
            Else
                available_duties.Enabled = True
                Label1.Enabled = True
            End If
            Activate_loading = 0
        Catch ex As Exception
            err("Roster Add Participants2 Load People", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The filter icon shows as active when any one of the three filter flags is non-zero, and the
    ''' people list is reloaded with the chosen filters.
    ''' </summary>
    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click
        Format_Filters.ShowDialog()
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
        End If
        load_filters()
    End Sub

    ''' <summary>
    ''' Both option controls raise CheckedChanged when the choice changes, so only the one becoming
    ''' checked reloads. The filter button is disabled because this view lists people already
    ''' attached to roster duties.
    ''' </summary>
    Private Sub Participants_only_CheckedChanged(sender As Object, e As EventArgs) Handles Participants_only.CheckedChanged
        'as much as possible we are trying to reuse code and cycle the data through subs wherever possible
        If Not Participants_only.Checked = True Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If
        ToolStripButton_Filters.Enabled = False
        ' Project_SelectedIndexChanged is called directly to rebuild People and the duty list for
        ' the current event.
        Project_SelectedIndexChanged(sender, Dummy)
    End Sub
    Private Sub All_people_CheckedChanged(sender As Object, e As EventArgs) Handles All_people.CheckedChanged
        'as much as possible we are trying to reuse code and cycle the data through subs wherever possible
        If Not All_people.Checked = True Then
            Exit Sub
        End If
        If loaded = 0 Then
            Exit Sub
        End If
        ToolStripButton_Filters.Enabled = True
        People.Items.Clear()
        load_filters()
    End Sub

    ''' <summary>
    ''' Opens the personal rostering report for the selected person; Secure_Test(3) greater than 0
    ''' blocks it, and the report opens only when Pre_Flight_Roster_Test does not return -1.
    ''' </summary>
    Private Sub ToolStripButton1_roll_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_roll.Click
        'Loads Personal Rostering in report only mode with the filters
        If Secure_Test(3) > 0 Then
            Exit Sub
        End If
        If People.SelectedIndex = -1 Then
            MsgBox("Please select which person you would like to view their attendance first", vbInformation, Pc)
            Exit Sub
        End If
        Roster_Analysis_id = ListItemD(People, -1)
        Selected_report_To_run = 808
        Roster_Analysis_active = -1 'This identifies that the Roster_analysis is actively being displayed
        If Not Pre_Flight_Roster_Test() = -1 Then
            Roster_Analysis_active = 0
            Pre_Flight_Individual_Family_Analysis.Dispose()
            Report_Preview_button_show = -1
            Report_Pre_Setup()
            Report_Mode_Operation = 8
            Dim Report As New Report_Viewer()
            Report.ShowDialog()
            Report.Dispose()
        End If
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' The enabled state of Frequency, Max_amount and their labels is updated before the
    ''' activate_change check, so it also follows the value set by get_parameters. A user change
    ''' stores 1000 in people_max when checked, or the current Max_amount index when unchecked, with
    ''' the same "12" cloud record as Max_amount_SelectedIndexChanged.
    ''' </summary>
    Private Sub Not_Auto_CheckedChanged(sender As Object, e As EventArgs) Handles Not_Auto.CheckedChanged
        Try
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
            If activate_change = -1 Then
                Exit Sub
            End If
            If People.SelectedIndex > -1 And available_duties.SelectedIndex > -1 Then
                OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & ListItemD(available_duties, -1) & " AND [person_id]= " & ListItemD(People, -1) & ";")
                If MaxRowSE > -1 Then
                    If Not_Auto.Checked = True Then
                        EditSE("people_max", 0, 1000)
                        If Cloud_Active = -1 Then
                            Create_Cloud_People_Records("12" & Chr(1) & ListItemD(available_duties, -1) & Chr(1) & ListItemD(People, -1) & Chr(1) & 1000)
                        End If
                    Else
                        EditSE("people_max", 0, Max_amount.SelectedIndex)
                        If Cloud_Active = -1 Then
                            Create_Cloud_People_Records("12" & Chr(1) & ListItemD(available_duties, -1) & Chr(1) & ListItemD(People, -1) & Chr(1) & Max_amount.SelectedIndex)
                        End If
                    End If
                    ' One SaveSE covers both branches, so the cloud record is queued just before
                    ' the local save.
                    SaveSE()

                End If
            End If
        Catch ex As Exception
            err("Roster Participants2 Save Frequency", ex, "", 0)
        End Try
    End Sub
End Class
