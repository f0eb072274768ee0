''' <summary>
''' Lets the user take one person's recorded absence and either copy it to other roster memberships
''' or clear it from them. The targets are either the person's other duties or every family member
''' on this roster event or on all events. Load reads the person and duty from shared variables,
''' then runs copy_o_CheckedChanged, which uses reset_family to fill People_do with the person's
''' duties or C_Family with the family scopes. btn_copy_Click does the duty-level work itself and
''' hands family mode to fix_family. Both take a snapshot of the source absence rows into A_From and
''' A_to, rebuild tbl_roster_absence for each target and set the pattern columns of
''' tbl_roster_people from the owning Roster_Absence form's controls.
''' </summary>
Public Class Roster_Absence_Copy
    ''' <summary>
    ''' person_id and family_id are filled from the first row of qry_roster_availability_function
    ''' for person_in; they stay 0 if that query returns nothing or has not run yet.
    ''' </summary>
    Private person_id As Integer
    Private family_id As Integer
    ''' <summary>
    ''' Stays 0 until the "only one duty" message has been shown, then is -1, so the message appears
    ''' at most once per form instance even though the list is rebuilt on every option change.
    ''' </summary>
    Private message_done As Integer
    ''' <summary>
    ''' Holds the duty_id that is left out when People_do is built: the current duty in copy mode,
    ''' so an absence is not copied onto itself, and -1 in clear mode, so no listed duty is skipped
    ''' unless its id is -1.
    ''' </summary>
    Private id_check As Integer
    ''' <summary>
    ''' The Roster_people_id whose absence rows are the source for every copy; it is also the key
    ''' used to look up person_id and family_id.
    ''' </summary>
    Private person_in As Integer
    Private duty_name As String
    Private person_name As String
    Private duty_id As Integer

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Roster_Absence_Copy_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Roster_Absence_Copy_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        ' Scale_Mode_Auto_Set has to run before InitializeComponent and Scale_Mode_Rescale_Set
        ' after it, so the scaling calls bracket the designer setup.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Stays 0 while the designer raises CheckedChanged events during construction, and every
    ''' option handler returns at once until Load sets it to -1 (True as an Integer).
    ''' </summary>
    Private loaded As Integer
    Private Sub Roster_Absence_Copy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call LoadHelp(Me)
            Call Change_To_Arial_10_Font(People_do)
            ' pass5, PassC, PassD and pass6 must be set by the caller before the form is shown,
            ' because they are read only here.
            person_in = pass5
            duty_name = PassC
            person_name = PassD
            duty_id = pass6
            ' This is set before the direct call below, because copy_o_CheckedChanged returns at
            ' once while loaded is still 0.
            loaded = -1
            ' Calls the handler directly to build the initial list; the sender of Load and Dummy
            ' stand in for the event arguments, and the handler does not read either of them.
            Call copy_o_CheckedChanged(sender, Dummy)
            Exit Sub
        Catch ex As Exception
            Call err("Roster Absence Copy Load", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any change of copy_o's Checked state, on or off, rebuilds the view. reset_family runs first
    ''' so that id_check matches the mode before rows are filtered. In family mode the method stops
    ''' there, because no duty list is needed.
    ''' </summary>
    Private Sub copy_o_CheckedChanged(sender As Object, e As EventArgs) Handles copy_o.CheckedChanged
        Dim Opp As Integer  'Onscreen person
        Try
            If loaded = 0 Then Exit Sub
            Call reset_family()
            If fm_o.Checked = True Then Exit Sub

            Call OpenSV("SELECT * FROM [qry_roster_availability_function] WHERE [Roster_people_id] = " & person_in & ";")
            ' MaxRowSV is used as the index of the last row, so -1 means no row was found and
            ' person_id and family_id keep their earlier values.
            If MaxRowSV > -1 Then
                person_id = ViewSV("person_id", 0)
                family_id = ViewSV("surname_id", 0)
            End If

            ' reset_family may have enabled both buttons from the old list count. Both are
            ' disabled here, btn_tag is enabled again below once duties are listed, and btn_copy
            ' waits until People_do_ItemCheck sees a checked item.
            btn_tag.Enabled = False
            btn_copy.Enabled = False

            People_do.Items.Clear()
            Call OpenSV("SELECT * FROM [qry_roster_duty_report_person] WHERE [person_id]=" & person_id & ";")
            ' Each row of the person's duties becomes an item reading "project \ duty" with
            ' duty_id as its value. For example, with id_check 7, rows for duties 7, 12 and 15
            ' give two items, for 12 and 15.
            For Opp = 0 To MaxRowSV
                If id_check <> ViewSV("duty_id", Opp) Then
                    Call ListBuild(People_do, ViewSV("roster_project", Opp) & " \ " & Duty_Fix(ViewSV("duty", Opp)), ViewSV("duty_id", Opp))
                End If
            Next

            If People_do.Items.Count > 0 Then
                btn_tag.Enabled = True
            End If

            ' An empty list after filtering means the person belongs only to the excluded duty, so
            ' the user is told that there is nothing to copy to.
            If message_done = 0 Then
                If People_do.Items.Count = 0 Then
                    message_done = -1
                    MsgBox("This person is only attached to one duty so you are unable to copy their absence to any other duties until they become a member of another duty", vbInformation, Pc)
                End If
            End If
            Exit Sub
        Catch ex As Exception
            Call err("Roster Absence Copy setup", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the caption, button text and enabled state for the four combinations of in_o/fm_o and
    ''' copy_o. C_Family is always cleared first so that its two entries match the current copy or
    ''' clear mode. When in_o is checked, the buttons are enabled from whatever People_do holds at
    ''' this moment, which may be the list from before a rebuild.
    ''' </summary>
    Public Sub reset_family()
        Try
            C_Family.Items.Clear()
            If in_o.Checked = True Then
                If People_do.Items.Count > 0 Then
                    btn_tag.Enabled = True
                    btn_copy.Enabled = True
                Else
                    btn_tag.Enabled = False
                    btn_copy.Enabled = False
                End If

                If copy_o.Checked = True Then
                    person_l.Text = "Copy the " & PassB & " \ " & duty_name & " absence to the following duties for " & person_name & " which he\she is a part of"
                    ' The copy mode hides the current duty from the list; see id_check.
                    id_check = duty_id
                    btn_copy.Text = "C&opy"
                Else
                    person_l.Text = "Clear absence to the following duties for " & person_name & " which he\she is a part of"
                    id_check = -1
                    btn_copy.Text = "C&lear"
                End If
                C_Family.Visible = False
            Else
                ' In family mode the copy button works without any ticked duty, because the scope
                ' comes from C_Family, and fix_family asks for confirmation before it does
                ' anything.
                btn_copy.Enabled = True
                btn_tag.Enabled = False
                person_l.Text = "With " & person_name & " family"
                btn_tag.Enabled = False
                If copy_o.Checked = True Then
                    C_Family.Items.Add("Copy absences to all family members on any duty with the " & PassB & " roster event")
                    C_Family.Items.Add("Copy absences to all family members for all events and duties")
                    btn_copy.Text = "C&opy"
                Else
                    C_Family.Items.Add("Clear absences to all family members duties on the " & PassB & " roster event")
                    C_Family.Items.Add("Clear absences to all family members on all duties on all roster events")
                    btn_copy.Text = "C&lear"
                End If
                ' Index 0 always means "this roster event only" and index 1 means "all events",
                ' and fix_family relies on that order for both the copy and the clear entries.
                C_Family.SelectedIndex = 0
                C_Family.Visible = True
            End If
            Exit Sub
        Catch ex As Exception
            Call err("Roster Absence Copy Reset Family", ex, "", 0)
        End Try
    End Sub
    Private Sub Clear_o_CheckedChanged(sender As Object, e As EventArgs) Handles Clear_o.CheckedChanged
        If loaded = 0 Then Exit Sub
    End Sub
    Private Sub in_o_CheckedChanged(sender As Object, e As EventArgs) Handles in_o.CheckedChanged
        ' All three option handlers, this one included, return without work until Load has
        ' finished.
        If loaded = 0 Then Exit Sub
        People_do.Visible = True
        C_Family.Visible = False
        Call reset_family()
    End Sub
    Private Sub fm_o_CheckedChanged(sender As Object, e As EventArgs) Handles fm_o.CheckedChanged
        If loaded = 0 Then Exit Sub
        People_do.Visible = False
        C_Family.Visible = True
        Call reset_family()
    End Sub
    ''' <summary>
    ''' ItemCheck is raised before the item's state changes, so the changing item is judged by
    ''' e.NewValue and every other item by GetItemChecked. btn_copy is enabled only if at least one
    ''' item will be checked afterwards, for example when unticking the last checked item disables
    ''' it.
    ''' </summary>
    Private Sub People_do_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles People_do.ItemCheck
        Dim Opp As Integer
        Dim TrueFlag As Integer
        ' TrueFlag is an Integer, so True is stored as -1 and False as 0.
        TrueFlag = False
        For Opp = 0 To People_do.Items.Count - 1
            If Opp = e.Index Then
                If e.NewValue = CheckState.Checked Then
                    TrueFlag = True
                    Exit For
                End If
            Else
                If People_do.GetItemChecked(Opp) = True Then
                    TrueFlag = True
                    Exit For
                End If
            End If
        Next
        If TrueFlag = True Then
            btn_copy.Enabled = True
        Else
            btn_copy.Enabled = False
        End If
    End Sub

    Private Sub People_do_SelectedIndexChanged(sender As Object, e As EventArgs) Handles People_do.SelectedIndexChanged
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each SetItemChecked call raises People_do_ItemCheck, and that is what enables btn_copy once
    ''' items are ticked.
    ''' </summary>
    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim Opp As Integer
        For Opp = 0 To People_do.Items.Count - 1
            People_do.SetItemChecked(Opp, True)
        Next
        Exit Sub
    End Sub

    Private Sub btn_copy_Click(sender As Object, e As EventArgs) Handles btn_copy.Click
        Dim TrueFlag As Integer
        Dim Opp As Integer
        Dim Topp As Integer
        Dim v_duty As String
        Dim v_family As Integer
        Try
            ' Family mode skips the duty selection entirely and sends the whole operation to
            ' fix_family, whose exceptions land in this method's Catch.
            If fm_o.Checked = True Then
                Call fix_family()
                Exit Sub
            End If

            For Opp = 0 To People_do.Items.Count - 1
                If People_do.GetItemChecked(Opp) = True Then
                    TrueFlag = True
                    Exit For
                End If
            Next
            ' TrueFlag starts at 0 and becomes -1 only when a checked item is found, so 0 means
            ' nothing was ticked.
            If TrueFlag = 0 Then
                Opp = MsgBox("Please choose a duty first", vbInformation, Pc)
                Exit Sub
            End If
            v_duty = ""
            ' Builds an OR filter from the value of each checked item, and the length given to
            ' Left1 is four short to drop the trailing " or ". For example, ticked duties 5 and 9
            ' give " AND ([Duty_id]=5 or [Duty_id]=9)".
            For Opp = 0 To People_do.Items.Count - 1
                If People_do.GetItemChecked(Opp) = True Then
                    v_duty = v_duty & "[Duty_id]=" & ListItemD(People_do, Opp) & " or "
                End If
            Next
            v_duty = " AND (" & Left1(v_duty, Len(v_duty) - 4) & ")"

            Call CursorBusy()

            A_From.Items.Clear()
            A_to.Items.Clear()

            ' The source rows are copied into A_From and A_to before any target is rewritten, so
            ' every target gets the same snapshot whatever the loop below deletes.
            Call OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & person_in & ";")
            For Opp = 0 To MaxRowSV
                A_From.Items.Add(Date_Short_Time(ViewSV("absent_from", Opp)))
                A_to.Items.Add(Date_Short_Time(ViewSV("absent_to", Opp)))
            Next

            If copy_o.Checked = True Then
                ' Each returned roster_people_id is one membership of person_id on a selected
                ' duty, and each has its absence rows replaced completely: all rows are deleted,
                ' then one row is added per snapshot pair.
                Call OpenSV("SELECT * FROM [qry_roster_availability_copy] WHERE [person_id] = " & person_id & v_duty & ";")
                For Opp = 0 To MaxRowSV
                    v_family = ViewSV("roster_people_id", Opp)
                    Call OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & v_family & ";")
                    Call DeleteAllRowsSE2()
                    For Topp = 0 To A_From.Items.Count - 1
                        Call AddRowSE2()
                        Call RowDataSE2("roster_people_id", v_family)
                        Call RowDataSE2("absent_from", ListDesc(A_From, Topp))
                        Call RowDataSE2("absent_to", ListDesc(A_to, Topp))
                        Call UpdateRowSE2()
                    Next
                    Call SaveSE2()

                    Call OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & v_family & ";")
                    If MaxRowSE > -1 Then
                        ' The pattern columns come from the controls of the owning Roster_Absence
                        ' form, so this form must be shown with that form as Owner, or the CType
                        ' fails and the Catch reports the error.
                        If CType(Owner, Roster_Absence).ab1.Checked = True Then
                            Call EditSE("absent_1st", 0, 1)
                        Else
                            Call EditSE("absent_1st", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).ab2.Checked = True Then
                            Call EditSE("absent_2nd", 0, 1)
                        Else
                            Call EditSE("absent_2nd", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).ab3.Checked = True Then
                            Call EditSE("absent_3rd", 0, 1)
                        Else
                            Call EditSE("absent_3rd", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).ab4.Checked = True Then
                            Call EditSE("absent_4th", 0, 1)
                        Else
                            Call EditSE("absent_4th", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).ab5.Checked = True Then
                            Call EditSE("absent_5th", 0, 1)
                        Else
                            Call EditSE("absent_5th", 0, 0)
                        End If

                        ' The SelectedIndex of each list is stored as it is, so the column values
                        ' follow the item order in those lists.
                        Call EditSE("absent_day", 0, CType(Owner, Roster_Absence).avail_day.SelectedIndex)
                        Call EditSE("every_week", 0, CType(Owner, Roster_Absence).every_week.SelectedIndex)
                        Call EditSE("every_day", 0, CType(Owner, Roster_Absence).every_day.SelectedIndex)

                        ' TrueFlag is reused here to record whether any weekday is ticked;
                        ' every_start is stored only in that case and is otherwise set to an empty
                        ' string.
                        TrueFlag = False
                        If CType(Owner, Roster_Absence).every_monday.Checked = True Then
                            TrueFlag = True
                            Call EditSE("every_monday", 0, 1)
                        Else
                            Call EditSE("every_monday", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).every_Tuesday.Checked = True Then
                            TrueFlag = True
                            Call EditSE("every_Tuesday", 0, 1)
                        Else
                            Call EditSE("every_Tuesday", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).every_Wednesday.Checked = True Then
                            TrueFlag = True
                            Call EditSE("every_Wednesday", 0, 1)
                        Else
                            Call EditSE("every_Wednesday", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).every_Thursday.Checked = True Then
                            TrueFlag = True
                            Call EditSE("every_Thursday", 0, 1)
                        Else
                            Call EditSE("every_Thursday", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).every_Friday.Checked = True Then
                            TrueFlag = True
                            Call EditSE("every_Friday", 0, 1)
                        Else
                            Call EditSE("every_Friday", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).every_Saturday.Checked = True Then
                            TrueFlag = True
                            Call EditSE("every_Saturday", 0, 1)
                        Else
                            Call EditSE("every_Saturday", 0, 0)
                        End If
                        If CType(Owner, Roster_Absence).every_Sunday.Checked = True Then
                            TrueFlag = True
                            Call EditSE("every_Sunday", 0, 1)
                        Else
                            Call EditSE("every_Sunday", 0, 0)
                        End If
                        If TrueFlag = True Then
                            Call EditSE("every_start", 0, Date_Short_Time(CType(Owner, Roster_Absence).every_start.Value))
                        Else
                            Call EditSE("every_start", 0, "")
                        End If

                        Call SaveSE()
                    End If
                Next
                Call CursorFree()
                Opp = MsgBox("The absence has been copied across to the selected duties", vbInformation, Pc)
            Else
                ' Clearing uses the same target set as copying, but it only deletes the absence
                ' rows and resets every pattern column to 0 and every_start to an empty string.
                Call OpenSV("SELECT * FROM [qry_roster_availability_copy] WHERE [person_id] = " & person_id & v_duty & ";")
                For Opp = 0 To MaxRowSV
                    v_family = ViewSV("roster_people_id", Opp)
                    Call OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & v_family & ";")
                    Call DeleteAllRowsSE2()
                    Call SaveSE2()

                    Call OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & v_family & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("absent_1st", 0, 0)
                        Call EditSE("absent_2nd", 0, 0)
                        Call EditSE("absent_3rd", 0, 0)
                        Call EditSE("absent_4th", 0, 0)
                        Call EditSE("absent_5th", 0, 0)
                        Call EditSE("absent_day", 0, 0)
                        Call EditSE("every_week", 0, 0)
                        Call EditSE("every_day", 0, 0)
                        Call EditSE("every_monday", 0, 0)
                        Call EditSE("every_Tuesday", 0, 0)
                        Call EditSE("every_Wednesday", 0, 0)
                        Call EditSE("every_Thursday", 0, 0)
                        Call EditSE("every_Friday", 0, 0)
                        Call EditSE("every_Saturday", 0, 0)
                        Call EditSE("every_Sunday", 0, 0)
                        Call EditSE("every_start", 0, "")
                        Call SaveSE()
                    End If
                Next
                Call CursorFree()
                Opp = MsgBox("The absence has been cleared from the selected duties", vbInformation, Pc)
            End If

            ' The ☺-separated record carries the tag 38, the source ids, the same duty filter text
            ' and the copy flag, so that the change can be repeated elsewhere.
            If Cloud_Active = True Then
                Call Create_Cloud_Roster_Record_Update("38☺" & person_in & "☺" & person_id & "☺" & v_duty & "☺" & copy_o.Checked)
            End If

            Exit Sub
        Catch ex As Exception
            Call err("Roster Absence Copy Button", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Runs the family-wide copy or clear after a Yes/No confirmation. Scope index 0 limits the
    ''' targets to the family's memberships in Roster_id, and any other index takes every membership
    ''' with that surname_id. There is no Try here, so errors go to btn_copy_Click's handler.
    ''' </summary>
    Public Sub fix_family()
        Dim Opp As Integer
        Dim Topp As Integer
        Dim v_family As Integer
        Dim TrueFlag As Integer
        If copy_o.Checked Then
            If C_Family.SelectedIndex = 0 Then
                Opp = MsgBox("This option sets the families absence all the duties they are currently assigned to within only " & PassB & " roster event." & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc)
            Else
                Opp = MsgBox("This option sets a families absence to all the duties they are currently assigned to within all roster events." & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc)
            End If
        Else
            If C_Family.SelectedIndex = 0 Then
                Opp = MsgBox("This option clears the families absence to all the duties they are currently assigned to within only " & PassB & " roster event." & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc)
            Else
                Opp = MsgBox("This option clears a families absence to all the duties they are currently assigned to within all roster events." & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc)
            End If
        End If
        ' Opp holds the MsgBox result only until this check and is then reused as a loop counter.
        If Opp = vbNo Then Exit Sub
        Call CursorBusy()
        If copy_o.Checked = True Then
            A_From.Items.Clear()
            A_to.Items.Clear()

            ' As in btn_copy_Click, the source rows are read once before the loop, because
            ' person_in's own membership may be among the family targets and would otherwise be
            ' deleted before it is read.
            Call OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & person_in & ";")
            For Opp = 0 To MaxRowSV
                A_From.Items.Add(Date_Short_Time(ViewSV("absent_from", Opp)))
                A_to.Items.Add(Date_Short_Time(ViewSV("absent_to", Opp)))
            Next

            If C_Family.SelectedIndex = 0 Then
                Call OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & family_id & " AND [roster_project_id] = " & Roster_id & ";")
            Else
                Call OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & family_id & ";")
            End If
            ' Each family membership found has its absence rows deleted and rebuilt from the
            ' snapshot, then gets the same pattern columns as in btn_copy_Click's copy branch.
            For Opp = 0 To MaxRowSV
                v_family = ViewSV("roster_people_id", Opp)
                Call OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & v_family & ";")
                Call DeleteAllRowsSE2()
                For Topp = 0 To A_From.Items.Count - 1
                    Call AddRowSE2()
                    Call RowDataSE2("roster_people_id", v_family)
                    Call RowDataSE2("absent_from", ListDesc(A_From, Topp))
                    Call RowDataSE2("absent_to", ListDesc(A_to, Topp))
                    Call UpdateRowSE2()
                Next
                Call SaveSE2()

                Call OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & v_family & ";")
                If MaxRowSE > -1 Then
                    If CType(Owner, Roster_Absence).ab1.Checked = True Then
                        Call EditSE("absent_1st", 0, 1)
                    Else
                        Call EditSE("absent_1st", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).ab2.Checked = True Then
                        Call EditSE("absent_2nd", 0, 1)
                    Else
                        Call EditSE("absent_2nd", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).ab3.Checked = True Then
                        Call EditSE("absent_3rd", 0, 1)
                    Else
                        Call EditSE("absent_3rd", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).ab4.Checked = True Then
                        Call EditSE("absent_4th", 0, 1)
                    Else
                        Call EditSE("absent_4th", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).ab5.Checked = True Then
                        Call EditSE("absent_5th", 0, 1)
                    Else
                        Call EditSE("absent_5th", 0, 0)
                    End If

                    Call EditSE("absent_day", 0, CType(Owner, Roster_Absence).avail_day.SelectedIndex)
                    Call EditSE("every_week", 0, CType(Owner, Roster_Absence).every_week.SelectedIndex)
                    Call EditSE("every_day", 0, CType(Owner, Roster_Absence).every_day.SelectedIndex)

                    TrueFlag = False
                    If CType(Owner, Roster_Absence).every_monday.Checked = True Then
                        TrueFlag = True
                        Call EditSE("every_monday", 0, 1)
                    Else
                        Call EditSE("every_monday", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).every_Tuesday.Checked = True Then
                        TrueFlag = True
                        Call EditSE("every_Tuesday", 0, 1)
                    Else
                        Call EditSE("every_Tuesday", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).every_Wednesday.Checked = True Then
                        TrueFlag = True
                        Call EditSE("every_Wednesday", 0, 1)
                    Else
                        Call EditSE("every_Wednesday", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).every_Thursday.Checked = True Then
                        TrueFlag = True
                        Call EditSE("every_Thursday", 0, 1)
                    Else
                        Call EditSE("every_Thursday", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).every_Friday.Checked = True Then
                        TrueFlag = True
                        Call EditSE("every_Friday", 0, 1)
                    Else
                        Call EditSE("every_Friday", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).every_Saturday.Checked = True Then
                        TrueFlag = True
                        Call EditSE("every_Saturday", 0, 1)
                    Else
                        Call EditSE("every_Saturday", 0, 0)
                    End If
                    If CType(Owner, Roster_Absence).every_Sunday.Checked = True Then
                        TrueFlag = True
                        Call EditSE("every_Sunday", 0, 1)
                    Else
                        Call EditSE("every_Sunday", 0, 0)
                    End If
                    If TrueFlag = True Then
                        Call EditSE("every_start", 0, Date_Short_Time(CType(Owner, Roster_Absence).every_start.Value))
                    Else
                        Call EditSE("every_start", 0, "")
                    End If
                    Call SaveSE()
                End If
            Next
        End If
        ' This branch depends on Clear_o being checked rather than on copy_o being unchecked, so
        ' it runs only when Clear_o is actually selected.
        If Clear_o.Checked = True Then
            If C_Family.SelectedIndex = 0 Then
                Call OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & family_id & " AND [roster_project_id] = " & Roster_id & ";")
            Else
                Call OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & family_id & ";")
            End If
            For Opp = 0 To MaxRowSV
                v_family = ViewSV("roster_people_id", Opp)
                Call OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & v_family & ";")
                Call DeleteAllRowsSE2()
                Call SaveSE2()

                Call OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & v_family & ";")
                If MaxRowSE > -1 Then
                    Call EditSE("absent_1st", 0, 0)
                    Call EditSE("absent_2nd", 0, 0)
                    Call EditSE("absent_3rd", 0, 0)
                    Call EditSE("absent_4th", 0, 0)
                    Call EditSE("absent_5th", 0, 0)
                    Call EditSE("absent_day", 0, 0)
                    Call EditSE("every_week", 0, 0)
                    Call EditSE("every_day", 0, 0)
                    Call EditSE("every_monday", 0, 0)
                    Call EditSE("every_Tuesday", 0, 0)
                    Call EditSE("every_Wednesday", 0, 0)
                    Call EditSE("every_Thursday", 0, 0)
                    Call EditSE("every_Friday", 0, 0)
                    Call EditSE("every_Saturday", 0, 0)
                    Call EditSE("every_Sunday", 0, 0)
                    Call EditSE("every_start", 0, "")
                    Call SaveSE()
                End If
            Next
        End If

        ' The record tagged 39 carries every input the family operation used, including the scope
        ' index and both option states.
        If Cloud_Active = True Then
            Call Create_Cloud_Roster_Record_Update("39☺" & person_in & "☺" & Roster_id & "☺" & family_id & "☺" & copy_o.Checked & "☺" & Clear_o.Checked & "☺" & C_Family.SelectedIndex & "☺" & duty_id)
        End If
        ' The cursor is released only after the cloud record, and the closing message is chosen
        ' from the same two flags as the work: copy or clear, and this event or all events.
        Call CursorFree()
        If copy_o.Checked = True Then
            If C_Family.SelectedIndex = 0 Then
                Opp = MsgBox("All family members within the " & PassB & " roster event have been copied with " & person_name & " absences", vbInformation, Pc)
            Else
                Opp = MsgBox("All family members within all roster events have been copied with " & person_name & " absences", vbInformation, Pc)
            End If
        Else
            If C_Family.SelectedIndex = 0 Then
                Opp = MsgBox("All family members within the " & PassB & " roster event have been cleared of their absences", vbInformation, Pc)
            Else
                Opp = MsgBox("All family members within all roster events have been cleared of their absences", vbInformation, Pc)
            End If
        End If
    End Sub
End Class
