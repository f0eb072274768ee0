''' <summary>
''' Edits the recurring absence settings of one person on one duty, and writes each change back to
''' the database as soon as it is made. Choosing a project fills the duty list, and choosing a duty
''' fills the people list. Choosing a person loads that person's tbl_roster_people row into the
''' checkboxes, day lists, interval lists and start date. Each change handler on those controls
''' calls save_records, which writes the whole set back to the person held in saving_position and,
''' when Cloud_Active is set, also sends the values as a delimited update. The shared flag
''' loading_program is -1 while code fills the controls, so those handlers do not save half-loaded
''' values, and the Single, Copy and Review buttons pass the current selection to other forms
''' through shared Pass variables before opening them modally.
''' </summary>
Public Class Roster_Absence
    Dim roster_today As String
    ''' <summary>
    ''' Roster_people_id of the person whose settings are shown. It is set only after that person's
    ''' row has loaded, and save_records writes to this id instead of re-reading the list, so edits
    ''' go to the row that was loaded.
    ''' </summary>
    Dim saving_position As Integer
    Dim p_change As Integer
    Private Sub Roster_Absence_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Roster_Absence_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

 
    ''' <summary>
    ''' Guard flag that is -1 while code is filling controls and 0 while the user is editing. Each
    ''' change handler returns early unless it is 0, and save_records returns early on -1, so values
    ''' being loaded are not written back.
    ''' </summary>
    Dim loading_program As Integer
    ''' <summary>
    ''' Runs with loading_program at -1, so building the lists below cannot trigger saves. The flag
    ''' is returned to 0 only after every step has succeeded.
    ''' </summary>
    Private Sub Roster_Absence_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Help_Setup.LoadHelp(Me)
            loading_program = -1
            Me.Text = "Roster Absences"

            'loading projects and other parameters
            OpenSV("Qry_roster_load_project")
            ' Each row of Qry_roster_load_project becomes one combo entry, with the project name
            ' as its text and roster_project_id as its value. No project is selected here; the
            ' Shown handler chooses it.
            For p = 0 To MaxRowSV
                Tool_ComboBuild(Project, ViewSV("roster_project", p), ViewSV("roster_project_id", p))
            Next


            'setup list below duties, setup every week present and set absence to none
            load_setups()

            roster_today = PassA

            loading_program = 0
        Catch ex As Exception
            err("Roster Absence Load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the fixed choice lists. The stored every_week value is the list index itself: 0 means
    ''' None and index n means an interval of n+1 weeks, so index 3 is "4 Weeks". In the same way,
    ''' avail_day stores 0 for Sunday through 6 for Saturday. Items are appended without clearing,
    ''' and this is called once, from Load.
    ''' </summary>
    Sub load_setups()
        Me.every_week.Items.Add("None")
        Me.every_week.Items.Add("2 Weeks")
        Me.every_week.Items.Add("3 Weeks")
        Me.every_week.Items.Add("4 Weeks")
        Me.every_week.Items.Add("5 Weeks")
        Me.every_week.Items.Add("6 Weeks")
        Me.every_week.Items.Add("7 Weeks")
        Me.every_week.Items.Add("8 Weeks")
        Me.every_week.Items.Add("9 Weeks")
        Me.every_week.Items.Add("10 Weeks")
        Me.every_week.Items.Add("11 Weeks")
        Me.every_week.Items.Add("12 Weeks")
        Me.every_week.Items.Add("13 Weeks")
        Me.every_week.Items.Add("14 Weeks")
        Me.every_week.Items.Add("15 Weeks")
        Me.every_week.Items.Add("16 Weeks")
        Me.every_week.Items.Add("17 Weeks")
        Me.every_week.Items.Add("18 Weeks")
        Me.every_week.Items.Add("19 Weeks")
        Me.every_week.Items.Add("20 Weeks")
       
        Me.avail_day.Items.Add("Sunday")
        Me.avail_day.Items.Add("Monday")
        Me.avail_day.Items.Add("Tuesday")
        Me.avail_day.Items.Add("Wednesday")
        Me.avail_day.Items.Add("Thursday")
        Me.avail_day.Items.Add("Friday")
        Me.avail_day.Items.Add("Saturday")
        ' Set while loading_program is -1, so the avail_day handler skips the save.
        Me.avail_day.SelectedIndex = 0
    End Sub
    'select the available duty which will list the people available for duty to allow for the selection of the person
    Private Sub Avail_Duties_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avail_Duties.SelectedIndexChanged
        Try
            ' When no duty is chosen (index -1), the people list and controls are left as they
            ' are.
            If Avail_Duties.SelectedIndex > -1 Then
                Dim str As String
                ' Suppresses saves while the controls below are reset to defaults. The
                ' availability panel stays disabled until a person is picked from the rebuilt
                ' list, which starts with nothing selected.
                loading_program = -1
                people_avail.Items.Clear()
                Availability_panel.Enabled = False

                OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & ListItemD(Avail_Duties, -1) & ";")
                ' build the main roster
                For p = 0 To MaxRowSV
                    ' Each entry shows surname and given name, with " + Family" appended when
                    ' add_family is 1. Its value is roster_people_id, which the later queries use.
                    str = Roster_Surname(p) & " " & Given_Name("QRY_1", p, Dtset_S_V)
                    If ViewSV("add_family", p) = 1 Then
                        str = str & " + Family"
                    End If
                    ListBuild(people_avail, str, ViewSV("roster_people_id", p))
                Next

                'setting the previous user absence
                absence_label.Visible = False
                'first build the loading setup default to 0
                btn_Single.Image = My.Resources.Absence_none
                ab1.Checked = 0
                ab2.Checked = 0
                ab3.Checked = 0
                ab4.Checked = 0
                ab5.Checked = 0
                avail_day.SelectedIndex = 0

                ' With loading_program at -1 the every_week handler exits at once, so the
                ' every_day list is cleared here instead, and the recurring panels keep their
                ' current enabled state.
                every_week.SelectedIndex = 0
                every_day.Items.Clear()

                every_monday.Checked = 0
                every_Tuesday.Checked = 0
                every_Wednesday.Checked = 0
                every_Thursday.Checked = 0
                every_Friday.Checked = 0
                every_Saturday.Checked = 0
                every_Sunday.Checked = 0
                every_start.Value = Now()

                loading_program = 0

                ' Copy and Review need a selected person, so they stay disabled until
                ' people_avail_SelectedIndexChanged enables them.
                btn_Copy.Enabled = False
                btn_review.Enabled = False
            End If


        Catch ex As Exception
            err("Roster Absence Duty", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the single-date absence dialog for the selected person, passing the title in PassB,
    ''' the roster and duty path in PassC and the person id in pass1. After the modal dialog closes,
    ''' tbl_roster_absence is queried again, so the button image and label show whether any rows now
    ''' exist for that person.
    ''' </summary>
    Private Sub btn_Single_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Single.Click
        If people_avail.SelectedIndex <> -1 Then

            Dim i As Integer
            Dim myOBj_name As String
            myOBj_name = ListDesc(people_avail, -1)
            ' InStr is 1-based and returns 0 when there is no '&', so the name is rebuilt only
            ' when it contains one. In that case an extra '&' is inserted at the position of the
            ' first one.
            i = InStr(myOBj_name, "&")
            If i > 0 Then
                myOBj_name = Left1(myOBj_name, i) & "&" & Right1(myOBj_name, Len(myOBj_name) - i)
            End If

            PassB = "Add Absences for " & myOBj_name & " for..."

            PassC = Roster_Name & " \ " & ListDesc(Avail_Duties, -1)


            pass1 = ListItemD(people_avail, -1)

            Roster_Absence_Single.ShowDialog()

            OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & ListItemD(people_avail, -1) & ";")
            If MaxRowSV > -1 Then
                btn_Single.Image = My.Resources.Absence_active
                absence_label.Visible = True
            Else
                btn_Single.Image = My.Resources.Absence_none
                absence_label.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the selected person's saved settings into the controls with saving disabled, then
    ''' records that person's id in saving_position and enables editing. The absence indicator
    ''' depends only on whether tbl_roster_absence holds any row for the person.
    ''' </summary>
    Private Sub people_avail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles people_avail.SelectedIndexChanged

        Try
            Dim row As Integer
            Dim absence_row As Integer
            Dim this_many_weeks As Integer

            ' With no selection there is nothing to load, and loading_program is left unchanged.
            If people_avail.SelectedIndex = -1 Then Exit Sub
            loading_program = -1

            row = ListItemD(people_avail, -1)


            OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & ListItemD(people_avail, -1) & ";")
            absence_row = MaxRowSV
            If absence_row > -1 Then
                btn_Single.Image = My.Resources.Absence_active
                absence_label.Visible = True
            Else
                btn_Single.Image = My.Resources.Absence_none
                absence_label.Visible = False
            End If


            ' If this person's row is missing, the controls keep their previous values.
            ' saving_position still moves to this id, and save_records will then find no row to
            ' write.
            OpenSV("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & row & ";")
            If MaxRowSV > -1 Then
                ab1.Checked = ViewSV("absent_1st", 0)
                ab2.Checked = ViewSV("absent_2nd", 0)
                ab3.Checked = ViewSV("absent_3rd", 0)
                ab4.Checked = ViewSV("absent_4th", 0)
                ab5.Checked = ViewSV("absent_5th", 0)
                avail_day.SelectedIndex = ViewSV("absent_day", 0)

                every_week.SelectedIndex = ViewSV("every_week", 0)
                every_day.Items.Clear()

                ' Rebuilds every_day with one entry per week of the interval. For every_week index
                ' 3 (4 weeks) the loop runs i = 0..2 and adds "1 Week", "2 Weeks" and "3 Weeks";
                ' index 0 (None) adds nothing.
                For i = 0 To Me.every_week.SelectedIndex - 1
                    If i = 0 Then
                        Me.every_day.Items.Add("1 Week")
                    Else
                        Me.every_day.Items.Add(i + 1 & " Weeks")
                    End If
                Next
                ' A stored every_day index beyond the rebuilt list falls back to the first entry:
                ' with 3 entries, a stored 5 exceeds 2 and becomes 0. When the list is empty
                ' nothing is selected. A stored -1, saved while nothing was selected, passes the
                ' test and leaves the selection cleared.
                this_many_weeks = ViewSV("every_day", 0)
                If this_many_weeks > Me.every_day.Items.Count - 1 Then
                    If Me.every_day.Items.Count > 0 Then Me.every_day.SelectedIndex = 0
                Else
                    Me.every_day.SelectedIndex = this_many_weeks
                End If


                every_monday.Checked = ViewSV("every_monday", 0)
                every_Tuesday.Checked = ViewSV("every_tuesday", 0)
                every_Wednesday.Checked = ViewSV("every_wednesday", 0)
                every_Thursday.Checked = ViewSV("every_thursday", 0)
                every_Friday.Checked = ViewSV("every_Friday", 0)
                every_Saturday.Checked = ViewSV("every_Saturday", 0)
                every_Sunday.Checked = ViewSV("every_Sunday", 0)

                ' An empty every_start means no weekday was ticked at the last save, so the picker
                ' shows the current date instead.
                If Len(ViewSV("every_start", 0)) > 0 Then
                    every_start.Value = Date_Short_Time(ViewSV("every_start", 0))
                Else
                    every_start.Value = Now()
                End If

                ' Index 0 is None, so the recurring-absence panels are disabled. This repeats what
                ' every_week_SelectedIndexChanged would do, because that handler is skipped while
                ' loading.
                If every_week.SelectedIndex = 0 Then
                    Absence1_panel.Enabled = False
                    Absence2_panel.Enabled = False
                Else
                    Absence1_panel.Enabled = True
                    Absence2_panel.Enabled = True
                End If
            End If

            ' Set last, so once loading_program is back to 0, save_records targets the person just
            ' loaded.
            saving_position = row
            p_change = 0
            loading_program = 0
            Availability_panel.Enabled = True
            btn_Copy.Enabled = True
            btn_review.Enabled = True
        Catch ex As Exception
            err("Roster Absence People", ex, "", 0)
        End Try
    End Sub

    Private Sub Availability_panel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Availability_panel.Paint

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    ''' <summary>
    ''' Applies a new repeat interval. None disables the recurring panels and resets the start date;
    ''' then every_day is rebuilt to match, its first entry is selected and the settings are saved.
    ''' Because loading_program is 0 here, setting every_start.Value and every_day.SelectedIndex can
    ''' each raise their own handlers and save before the explicit save_records call at the end.
    ''' </summary>
    Private Sub every_week_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_week.SelectedIndexChanged
        If loading_program <> 0 Then Exit Sub

        If every_week.SelectedIndex = 0 Then
            Absence1_panel.Enabled = False
            Absence2_panel.Enabled = False
            every_start.Value = Now()
        Else
            Absence1_panel.Enabled = True
            Absence2_panel.Enabled = True
        End If

        every_day.Items.Clear()
        For i = 0 To Me.every_week.SelectedIndex - 1
            If i = 0 Then
                Me.every_day.Items.Add("1 Week")
            Else
                Me.every_day.Items.Add(i + 1 & " Weeks")
            End If
        Next

        If every_day.Items.Count > 0 Then
            every_day.SelectedIndex = 0
        End If
        save_records()
    End Sub

    ''' <summary>
    ''' Writes all absence controls back to the tbl_roster_people row for saving_position in one
    ''' pass, so any single change re-saves the whole set. Checkboxes are stored as 1 or 0 and lists
    ''' as their selected index. A person and a duty must both be selected; otherwise the user is
    ''' told and nothing is written.
    ''' </summary>
    Sub save_records()
        Try
            Dim temp As String = ""

            ' Returns before the selection checks, so a load in progress never shows the selection
            ' prompts.
            If loading_program = -1 Then Exit Sub

            'a person and a duty must be selected
            If Me.people_avail.SelectedIndex = -1 Then
                MsgBox("Please select a person first before setting their absence", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Me.Avail_Duties.SelectedIndex = -1 Then
                MsgBox("Please select a duty first before setting a persons absence", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' The record is edited at row 0. If no row has this id, nothing is written, either
            ' locally or to the cloud.
            OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & saving_position & ";")
            If MaxRowSE > -1 Then

                If ab1.Checked Then EditSE("absent_1st", 0, 1) Else EditSE("absent_1st", 0, 0)
                If ab2.Checked Then EditSE("absent_2nd", 0, 1) Else EditSE("absent_2nd", 0, 0)
                If ab3.Checked Then EditSE("absent_3rd", 0, 1) Else EditSE("absent_3rd", 0, 0)
                If ab4.Checked Then EditSE("absent_4th", 0, 1) Else EditSE("absent_4th", 0, 0)
                If ab5.Checked Then EditSE("absent_5th", 0, 1) Else EditSE("absent_5th", 0, 0)

                EditSE("absent_day", 0, Me.avail_day.SelectedIndex)
                EditSE("every_week", 0, Me.every_week.SelectedIndex)
                ' every_day is -1 when the interval is None and its list is empty, and that -1 is
                ' what gets stored.
                EditSE("every_day", 0, Me.every_day.SelectedIndex)
                ' tem becomes -1 if any weekday box is ticked, and only then is a start date kept.
                Dim tem As Integer = 0
                If every_monday.Checked Then
                    tem = -1
                    EditSE("every_monday", 0, 1)
                Else
                    EditSE("every_monday", 0, 0)
                End If
                If every_Tuesday.Checked Then
                    tem = -1
                    EditSE("every_Tuesday", 0, 1)
                Else
                    EditSE("every_Tuesday", 0, 0)
                End If
                If every_Wednesday.Checked Then
                    tem = -1
                    EditSE("every_Wednesday", 0, 1)
                Else
                    EditSE("every_Wednesday", 0, 0)
                End If
                If every_Thursday.Checked Then
                    tem = -1
                    EditSE("every_Thursday", 0, 1)
                Else
                    EditSE("every_Thursday", 0, 0)
                End If
                If every_Friday.Checked Then
                    tem = -1
                    EditSE("every_Friday", 0, 1)
                Else
                    EditSE("every_Friday", 0, 0)
                End If
                If every_Saturday.Checked Then
                    tem = -1
                    EditSE("every_Saturday", 0, 1)
                Else
                    EditSE("every_Saturday", 0, 0)
                End If
                If every_Sunday.Checked Then
                    tem = -1
                    EditSE("every_Sunday", 0, 1)
                Else
                    EditSE("every_Sunday", 0, 0)
                End If
                ' now fill in the fields
                If tem = -1 Then
                    EditSE("every_start", 0, Date_Short_Time(every_start.Value))
                Else
                    ' With no weekday ticked, every_start is stored empty, which
                    ' people_avail_SelectedIndexChanged reads as a cue to show the current date.
                    EditSE("every_start", 0, "")
                End If

                SaveSE()


                ' The cloud update is one string: "36", saving_position, the five ab flags, the
                ' Monday to Sunday flags, the avail_day, every_week and every_day indexes, and
                ' then the start date, all separated by "☺". Booleans are concatenated as their
                ' text form (True or False), unlike the 1 and 0 stored locally, and the start date
                ' is sent whether or not a weekday is ticked.
                If Cloud_Active = True Then
                    temp = saving_position & "☺"
                    temp = temp & ab1.Checked & "☺" & ab2.Checked & "☺" & ab3.Checked & "☺" & ab4.Checked & "☺" & ab5.Checked
                    temp = temp & "☺" & every_monday.Checked & "☺" & every_Tuesday.Checked & "☺" & every_Wednesday.Checked & "☺" & every_Thursday.Checked & "☺" & every_Friday.Checked & "☺" & every_Saturday.Checked & "☺" & every_Sunday.Checked
                    temp = temp & "☺" & avail_day.SelectedIndex
                    temp = temp & "☺" & every_week.SelectedIndex
                    temp = temp & "☺" & every_day.SelectedIndex
                    temp = temp & "☺" & Convert_Date_For_Cloud(every_start.Value)
                    Create_Cloud_Roster_Record_Update("36☺" & temp)
                End If
            End If

        Catch ex As Exception
            err("Roster Absence save records", ex, "", 0)
        End Try


    End Sub

    ''' <summary>
    ''' This handler and the ones below it only pass a user change on to save_records when
    ''' loading_program is 0. They differ only in the control they watch.
    ''' </summary>
    Private Sub ab1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ab1.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub ab2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ab2.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub ab3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ab3.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub ab4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ab4.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub ab5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ab5.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub avail_day_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles avail_day.SelectedIndexChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_day_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_day.SelectedIndexChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_monday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_monday.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_Tuesday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_Tuesday.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_Wednesday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_Wednesday.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_Thursday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_Thursday.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_Friday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_Friday.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_Saturday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_Saturday.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_Sunday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_Sunday.CheckedChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    Private Sub every_start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles every_start.ValueChanged
        If loading_program <> 0 Then Exit Sub
        save_records()
    End Sub

    ''' <summary>
    ''' Selects the project whose index is held in pass1, which raises Project_SelectedIndexChanged
    ''' and so loads the duties and the first duty's people. Any exception, such as pass1 falling
    ''' outside the list, is ignored, and the form is then left with no project selected.
    ''' </summary>
    Private Sub Roster_Absence_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

            If Project.Items.Count > 0 Then Project.SelectedIndex = pass1
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the copy/clear dialog for the selected person and duty. It passes the person id in
    ''' pass5, the person's list text in PassD, the duty in PassC and pass6, and the project name in
    ''' PassB. Afterwards it calls people_avail_SelectedIndexChanged directly to reload the person's
    ''' row, so the controls show anything the dialog changed.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Copy.Click
        Focus_object.Focus()


        If Me.people_avail.SelectedIndex = -1 Then
            MsgBox("Please select a person name first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If Me.Avail_Duties.SelectedIndex = -1 Then
            MsgBox("Please select a duty first before using the Copy/Clear function", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim i As Integer
        Dim wk As String

        'manipulate the name to provide an & in the correct place
        wk = ListDesc(people_avail, -1)
        i = InStr(wk, "&")
        If i > 0 Then
            wk = Left1(wk, i) & "&" & Right1(wk, Len(wk) - i)
        End If

        PassB = wk
        pass5 = ListItemD(people_avail, -1)
        PassD = ListDesc(people_avail, -1)

        PassC = ListDesc(Avail_Duties, -1)
        pass6 = ListItemD(Avail_Duties, -1)

        PassB = Tool_ComboDesc(Project, -1)
        Roster_Absence_Copy.ShowDialog(Me)


        people_avail_SelectedIndexChanged(sender, Dummy)
    End Sub

    ''' <summary>
    ''' Opens the review dialog for the selected person, with the title in PassB, the project and
    ''' duty path in PassC, the person id in pass1 and the raw list text in PassA. Unlike Copy, it
    ''' does not require a duty to be selected.
    ''' </summary>
    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_review.Click
        Focus_object.Focus()
        Dim i As Integer
        Dim wk1 As String

        If Me.people_avail.SelectedIndex = -1 Then
            MsgBox("Please choose the person that you wish to do an analysis on", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        'basic setups
        wk1 = ListDesc(people_avail, -1)
        i = InStr(wk1, "&")
        If i > 0 Then
            wk1 = Left1(wk1, i) & "&" & Right1(wk1, Len(wk1) - i)
        End If
        PassB = wk1 & " Not Available for..."

        PassC = Tool_ComboDesc(Project, -1) & " \ " & ListDesc(Avail_Duties, -1)

        pass1 = ListItemD(people_avail, -1)

        'getting the family name and head persons name
        PassA = ListDesc(people_avail, -1)

        Roster_Absence_Review.ShowDialog(Me)
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click

        Focus_object.Focus()
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        Focus_object.Focus()
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Project_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.Click

    End Sub

    ''' <summary>
    ''' Refills the duty list for the chosen project. Selecting a duty then raises
    ''' Avail_Duties_SelectedIndexChanged, which loads that duty's people.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged

        'get the appropriate duty by project
        Try
            Focus_object.Focus()
            Avail_Duties.Items.Clear()

            If Project.SelectedIndex > -1 Then
                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & Tool_ComboItemD(Project, -1) & ";")
                For d = 0 To MaxRowSV

                    ListBuild(Avail_Duties, Duty_Fix(ViewSV("duty", d)), ViewSV("duty_id", d))

                Next

                If Avail_Duties.Items.Count > 0 Then
                    ' A pass2 value set by a caller preselects a duty once. It is then reset to
                    ' -1, so later project changes fall back to the first duty.
                    If pass2 > -1 Then
                        Avail_Duties.SelectedIndex = pass2
                        pass2 = -1

                    Else
                        Avail_Duties.SelectedIndex = 0
                    End If
                End If

            End If
        Catch ex As Exception
            err("Roster Absence Load Duties", ex, "", 0)
        End Try

    End Sub

   
End Class
