''' <summary>
''' Collects the projects, duties, date range and layout for a roster, checks them against the
''' report's size limits, and then opens the roster dialog. Checking projects fills the duty list
''' and the date lists from queries. Duties with the same name are merged into one entry, and all
''' their ids are kept in duty_store. Checking duties builds an id filter string and turns the date
''' controls on or off. Process copies the choices into shared globals, may run a progress dialog
''' first, and then shows Pre_Flight_Create_Roster. Shared flags use -1 for on and 0 for off.
''' </summary>
Public Class Pre_Flight_Roster_Church
    ''' <summary>
    ''' Each row belongs to one entry in the Duty list, using the number stored with that entry. Its
    ''' columns hold that entry's duty_id values in order, and the first 0 marks the end of the
    ''' list. It is resized in Project_ItemCheck and read in Duty_ItemCheck and btn_Process_Click.
    ''' </summary>
    Dim duty_store(,) As Integer
    ''' <summary>
    ''' Project filter such as " ([roster_project_id]=3 OR [roster_project_id]=7)". It is an empty
    ''' string when no project is checked.
    ''' </summary>
    Dim project_id As String
    ''' <summary>
    ''' Duty filter such as " AND ([Duty_id]=12 OR [Duty_id]=15)", which is appended after the
    ''' project filter. It is empty when no checked duty has an id.
    ''' </summary>
    Dim Duty_build As String
    Dim Grid_view As Integer
    ''' <summary>
    ''' Set to -1 in Shown. Load skips its one-time setup once this is -1, and the Design radio
    ''' handlers ignore changes until it is set.
    ''' </summary>
    Dim loaded As Integer

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        ' pass1 stays 0 only when the roster dialog returns records and this form closes. Cancel
        ' and an empty roster both leave it at -1.
        pass1 = 0
        If Duty.CheckedItems.Count = 0 Then
            Dim box As Integer = MsgBox("Please select a Duty before continuing", MsgBoxStyle.Information, PC)
            Exit Sub
        End If
        If start.SelectedIndex = -1 Then
            Dim box As Integer = MsgBox("Please Select a From date before continuing", MsgBoxStyle.Information, PC)
            Exit Sub
        End If
        If Finish.SelectedIndex = -1 Then
            Dim box As Integer = MsgBox("Please Select a To date before continuing", MsgBoxStyle.Information, PC)
            Exit Sub
        End If
        Dim day1, day2, day3, rc, cc, i As Integer
        ' Swapping the indexes makes the order of the two picks irrelevant. day3 counts the dates
        ' inclusively: indexes 5 and 2 become 2 and 5, which gives 4 dates.
        Try
            day1 = start.SelectedIndex
            day2 = Finish.SelectedIndex
            If day1 > day2 Then
                Common_Dates.Swap_Number(day1, day2)
            End If
            day3 = (day2 - day1) + 1
        Catch ex As Exception
        End Try
        ' The two layouts swap axes, so the limits swap too. Duties across the top allow at most
        ' 30 duties and 300 dates. Dates across the top allow at most 300 duties and 30 dates.
        If Design1.Checked = True Then
            If Duty.CheckedItems.Count > 30 Then
                Dim box As Integer = MsgBox("Only a maximum of 30 duties is available to be displayed across the top of the report, please deselect some duties.", MsgBoxStyle.Information, PC)
                Exit Sub
            End If

            If day3 > 300 Then
                Dim box As Integer = MsgBox("The Roster can only display up to 300 dates at a time with dates running down the side of the report, please reduce the date range for creating this roster.", MsgBoxStyle.Information, PC)
                Exit Sub
            End If
        Else
            If Duty.CheckedItems.Count > 300 Then
                Dim box As Integer = MsgBox("Only a maximum of 300 duties is available to be displayed with duties running down the side of the report, please deselect some duties.", MsgBoxStyle.Information, PC)
                Exit Sub
            End If
            If day3 > 30 Then
                Dim box As Integer = MsgBox("The Roster can only display up to 30 dates running across the top of the report, please reduce the date range for creating this roster.", MsgBoxStyle.Information, PC)
                Exit Sub
            End If
        End If

        If Design1.Checked = True Then
            Roster_Design_Duty_Top = 0
        Else
            Roster_Design_Duty_Top = -1
        End If

        ' Disposing the default instance makes the next ShowDialog build a new form, so no state
        ' is left over from an earlier run.
        Pre_Flight_Create_Roster.Dispose()
        Roster_Start_Date = CommonClass.ListDesc(start, -1)
        Roster_Finish_Date = CommonClass.ListDesc(Finish, -1)
        Roster_Project_Report.Items.Clear()
        ' Only the checked projects are copied into Roster_Project_Report, each with its
        ' description and item data.
        For i = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(i) = True Then
                CommonClass.ListBuild(Roster_Project_Report, CommonClass.ListDesc(Project, i), CommonClass.ListItemD(Project, i))
            End If
        Next i
        ' Holds one id per checked duty, in the Duty list's current order, which the up and down
        ' buttons can change. Only column 0 of each row is taken, so a merged name passes on just
        ' its first duty_id.
        ReDim Roster_Duty_Selected(Duty.CheckedItems.Count - 1)
        rc = 0
        cc = 0
        For i = 0 To Duty.Items.Count - 1
            If Duty.GetItemChecked(i) = True Then
                rc = CommonClass.ListItemD(Duty, i)
                Roster_Duty_Selected(cc) = duty_store(rc, 0)
                cc = cc + 1
            End If
        Next i
        ' If any of the three format filters is active, the progress dialog runs before the roster
        ' is created, and Roster_Filter_active tells later code to use that filter.
        If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()
            Roster_Filter_active = -1
        Else
            Roster_Filter_active = 0
        End If

        Pre_Flight_Create_Roster.ShowDialog()

        ' When the roster comes back empty, the form stays open so the user can change the
        ' selection.
        If Roster_No_Records = -1 Then
            pass1 = -1
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        ' Help is keyed by the form's Tag.
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Pre_Flight_Roster_Church_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
    End Sub

    Private Sub Pre_Flight_Roster_Church_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Pre_Flight_Church_Roster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes every key press to the help handler along with the form's Tag.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' Scaling is set before and after InitializeComponent so the controls built by the
        ' designer get rescaled.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Pre_Flight_Church_Roster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The radio buttons and the three button images are taken from the shared globals each
            ' time the form loads, so settings from an earlier run show up again.
            If Roster_Design_Duty_Top = 0 Then
                Design1.Checked = True
            Else
                Design2.Checked = True
            End If
            If Roster_Contact_Active = 0 Then
                Btn_Contact.Image = My.Resources.Contact_Phone
            Else
                Btn_Contact.Image = My.Resources.Contact_Phone_Active
            End If
            If Roster_Setup_Active = -1 Then
                btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
            Else
                btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
            End If
            If Roster_Team_Active = -1 Then
                Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
            Else
                Btn_Team_Setup.Image = My.Resources.Team_Setup_None
            End If

            ' Shown sets loaded to -1, so the help, the fonts and the project list are set up only
            ' before the form has first been shown.
            If loaded = -1 Then Exit Sub
            LoadHelp(Me)
            Change_To_Arial_10_Font(Project)
            Change_To_Arial_10_Font(Duty)

            OpenSV("Qry_roster_load_project")
            ' Each project row adds its name, with roster_project_id as the item's data. That data
            ' later goes straight into the filter strings.
            For i = 0 To MaxRowSV
                CommonClass.ListBuild(Project, ViewSV("roster_project", i), ViewSV("roster_project_id", i))
            Next i

        Catch ex As Exception
            Dim errmessage As String = ""
            err("Pre Flight Roster Church - Load Form", ex, errmessage, 0)
            Exit Sub
        End Try
    End Sub

    Private Sub btn_Roster_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Roster_Setup.Click
        ' The flag is cleared before the dialog opens. The button then shows the active image only
        ' if the dialog set the flag back to a value other than 0.
        Roster_Setup_Active = 0
        Pre_Flight_Roster_Setup.ShowDialog()
        If Roster_Setup_Active = 0 Then
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
        Else
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
        End If
    End Sub

    Private Sub Btn_Team_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Team_Setup.Click
        ' The same pattern as Roster Setup: clear Roster_Team_Active, show the dialog, then choose
        ' the image from whatever the dialog left.
        Roster_Team_Active = 0
        Pre_Flight_Roster_Team_Setup.ShowDialog()
        If Roster_Team_Active = 0 Then
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
        Else
            Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the clicked item's state changes. So e.NewValue is used for e.Index
    ''' and GetItemChecked for every other item. Because the duty and date lists are rebuilt here,
    ''' the current choices are saved first and restored afterwards.
    ''' </summary>
    Private Sub Project_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Project.ItemCheck

        Dim r, c As Integer
        Dim ds, df As String
        Dim Counter, results, hold2 As Integer
        Dim rcount, i As Integer
        Dim I_id As Integer
        Dim H_Duty As String
        Dim d1 As String
        Try
            ' The checked duty names are saved by text, since the list is about to be cleared. The
            ' dates are saved only if at least one duty was checked.
            Dim hold(Duty.Items.Count) As String
            r = 0
            c = 0
            ds = ""
            df = ""
            For i = 0 To Duty.Items.Count - 1
                If Duty.GetItemChecked(i) = True Then
                    hold(r) = CommonClass.ListDesc(Duty, i)
                    r += 1
                    c = -1
                End If
            Next i
            If c = -1 Then
                ds = CommonClass.ListDesc(start, -1)
                df = CommonClass.ListDesc(Finish, -1)
            End If

            start.Items.Clear()
            Finish.Items.Clear()
            Duty.Items.Clear()
            ' Clearing duty_store resets every slot to 0. Slot 0 means empty in both loops below.
            ReDim duty_store(200, 200)
            project_id = ""

            results = 0
            ' Builds one OR term per project that will be checked. For example, ids 3 and 7 give
            ' "…=3 OR …=7 OR ". The final " OR " is cut off and the result is wrapped in brackets.
            For i = 0 To Project.Items.Count - 1
                If i = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        results += 1
                        project_id = project_id & "[roster_project_id]=" & CommonClass.ListItemD(Project, i) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(i) = True Then
                        results += 1
                        project_id = project_id & "[roster_project_id]=" & CommonClass.ListItemD(Project, i) & " OR "
                    End If
                End If
            Next i

            If Len(project_id) > 0 Then
                Btn_Team_Setup.Enabled = True
                btn_Roster_Setup.Enabled = True
                Btn_Contact.Enabled = True
                Btn_Save.Enabled = True
                project_id = Left1(project_id, (Len(project_id) - 4))
                project_id = " (" & project_id & ")"
            Else
                Btn_Save.Enabled = False
                btn_Roster_Setup.Enabled = False
                Btn_Contact.Enabled = False
                Btn_Team_Setup.Enabled = False
            End If

            Roster_Output_Project = project_id
            If Len(project_id) > 0 Then
                OpenSV("SELECT * FROM [qry_roster_display_duty] WHERE " & project_id & ";")
                ' Each returned row adds at most one duty name, so the row count bounds the rows
                ' needed in duty_store.
                ReDim duty_store(Math.Max(200, MaxRowSV), 200)
                ' Duty names are compared case-insensitively after Duty_Fix. A name seen before
                ' adds its duty_id to the first free slot in that entry's row. A new name is added
                ' to the list and starts the next row.
                For i = 0 To MaxRowSV
                    H_Duty = Duty_Fix(ViewSV("master_duty", i))
                    Counter = 0
                    For rcount = 0 To Duty.Items.Count - 1
                        If UCase(H_Duty) = UCase(CommonClass.ListDesc(Duty, rcount)) Then
                            ' Setting hold2 to 201 and rcount to the last index ends each For loop
                            ' early, once the slot or match has been found.
                            For hold2 = 0 To 200
                                If duty_store(rcount, hold2) = 0 Then
                                    duty_store(rcount, hold2) = ViewSV("duty_id", i)
                                    hold2 = 201
                                End If
                            Next hold2
                            Counter = -1
                            rcount = Duty.Items.Count - 1
                        End If
                    Next rcount
                    If Counter = 0 Then
                        I_id = ViewSV("duty_id", i)
                        ' The new entry is tagged with the list count before it is added. After
                        ' the add, that count equals Duty.Items.Count - 1, which is the duty_store
                        ' row filled next.
                        CommonClass.ListBuild(Duty, H_Duty, Duty.Items.Count)
                        For hold2 = 0 To 200
                            If duty_store(Duty.Items.Count - 1, hold2) = 0 Then
                                duty_store(Duty.Items.Count - 1, hold2) = I_id
                                hold2 = 201
                            End If
                        Next hold2
                    End If
                Next i
                ' Gets the distinct dates in newest-first order and puts the same list in both
                ' From and To. Dates that format to an empty string are skipped.
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & project_id & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                For i = 0 To MaxRowSV
                    d1 = Date_Short_Time(ViewSV("Date1", i))
                    If Len(d1) > 0 Then
                        start.Items.Add(d1)
                        Finish.Items.Add(d1)
                    End If
                Next i
            End If
            c = 0
            ' The same check-state rule as above decides whether any project is still checked,
            ' which controls whether the duty list can be used.
            For i = 0 To Project.Items.Count - 1
                If i = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        c = -1
                        Exit For
                    End If
                Else
                    If Project.GetItemChecked(i) = True Then
                        c = -1
                        Exit For
                    End If
                End If
            Next i
            If c = -1 Then
                If Duty_label.Enabled = False Then
                    Duty_label.Enabled = True
                    Duty.Enabled = True
                End If
            Else
                If Duty_label.Enabled = True Then
                    Duty_label.Enabled = False
                    Duty.Enabled = False
                End If
            End If
            ' The duty list was just rebuilt with nothing checked, so the date controls and
            ' Process are always turned off here. Re-checking duties below turns them back on
            ' through Duty_ItemCheck.
            Label4.Enabled = False
            Finish.Enabled = False
            date_label.Enabled = False
            start.Enabled = False
            btn_Process.Enabled = False
            Panel1.Enabled = False
            Turn_Grid_off()
            If Duty.Items.Count > 0 Then
                btn_Duty_tag.Enabled = True
                btn_duty_Untag.Enabled = True
            Else
                btn_Duty_tag.Enabled = False
                btn_duty_Untag.Enabled = False
            End If
            c = 0
            ' The upper bound is worked out once, while r still holds the number of saved names,
            ' so the loop runs over exactly those names. Names that no longer exist under the new
            ' projects stay unchecked.
            For r = 0 To (r - 1)
                For i = 0 To Duty.Items.Count - 1
                    If CommonClass.ListDesc(Duty, i) = hold(r) Then
                        Duty.SetItemChecked(i, True)
                        c = -1
                    End If
                Next i
            Next r
            ' The saved dates are restored by matching their text, and only if some saved duty
            ' could be checked again.
            If c = -1 Then
                If Len(ds) > 0 Then
                    For i = 0 To start.Items.Count - 1
                        If ds = start.Items.Item(i).ToString Then
                            start.SelectedIndex = i
                            Exit For
                        End If
                    Next i
                End If
                For i = 0 To Finish.Items.Count - 1
                    If Len(df) > 0 Then
                        If df = Finish.Items.Item(i).ToString Then
                            Finish.SelectedIndex = i
                            Exit For
                        End If
                    End If
                Next i
            End If
            Sort_Out_Teams(Btn_Team_Setup)
        Catch ex As Exception
            Dim errmessage As String = ""
            err("Pre Flight Roster Church - Load Setup", ex, errmessage, 0)
            Exit Sub
        End Try
    End Sub

    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
    End Sub

    Private Sub Duty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Duty.GotFocus
        ' Clearing the project highlight means only one list shows a highlighted row at a time.
        Project.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Like Project_ItemCheck, the clicked item uses e.NewValue because its checked state has not
    ''' changed yet. Every id in each checked entry's duty_store row is added until the first 0.
    ''' </summary>
    Private Sub Duty_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Duty.ItemCheck

        Dim Selected As Integer
        Dim i, duty_id, ds As Integer
        Try

            Selected = 0
            Duty_build = ""
            For i = 0 To Duty.Items.Count - 1
                If i = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        duty_id = CommonClass.ListItemD(Duty, i)
                        ' Reads through the row from slot 0 and stops at the first empty slot. A
                        ' row holding 12 and 15 adds two OR terms.
                        For ds = 0 To 200
                            If duty_store(duty_id, ds) > 0 Then
                                Duty_build = Duty_build & "[Duty_id]=" & duty_store(duty_id, ds) & " OR "
                                Selected = -1
                            Else
                                Exit For
                            End If
                        Next ds
                    End If
                Else
                    If Duty.GetItemChecked(i) = True Then
                        duty_id = CommonClass.ListItemD(Duty, i)
                        For ds = 0 To 200
                            If duty_store(duty_id, ds) > 0 Then
                                Duty_build = Duty_build & "[Duty_id]=" & duty_store(duty_id, ds) & " OR "
                                Selected = -1
                            Else
                                Exit For
                            End If
                        Next ds
                    End If
                End If
            Next i
            ' Cuts off the last " OR " and adds the result after the project filter with AND.
            If Len(Duty_build) > 0 Then
                Duty_build = Left1(Duty_build, (Len(Duty_build) - 4))
                Duty_build = " AND (" & Duty_build & ")"
            End If
            Roster_Output_Duty = Duty_build

            ' The date controls change only when their state differs from before. Turning them off
            ' also clears both date selections, so Process always needs fresh dates.
            If Selected = -1 Then
                If date_label.Enabled = False Then
                    Label4.Enabled = True
                    Finish.Enabled = True
                    date_label.Enabled = True
                    start.Enabled = True
                    btn_Process.Enabled = True
                    Panel1.Enabled = True
                End If
            Else
                Turn_Grid_off()
                If date_label.Enabled = True Then
                    Label4.Enabled = False
                    Finish.Enabled = False
                    date_label.Enabled = False
                    start.Enabled = False
                    btn_Process.Enabled = False
                    Panel1.Enabled = False
                    start.SelectedIndex = -1
                    Finish.SelectedIndex = -1
                End If
            End If
        Catch ex As Exception
            Dim errmessage As String = ""
            err("Pre Flight Roster Church - Duty Check", ex, errmessage, 0)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The up and down buttons reorder the Duty list, so they are enabled only while a duty row is
    ''' highlighted.
    ''' </summary>
    Public Sub Turn_Grid_off()
        Label7.Enabled = False
        btn_up.Enabled = False
        btn_down.Enabled = False
    End Sub
    Public Sub Turn_Grid_on()
        Label7.Enabled = True
        btn_up.Enabled = True
        btn_down.Enabled = True
    End Sub

    Private Sub Duty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Duty.SelectedIndexChanged
        ' Highlighting a duty row turns on the reorder controls.
        If Duty.SelectedIndex > -1 Then
            Turn_Grid_on()
        End If
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        ' Reorders the Duty list, which sets the order of Roster_Duty_Selected when Process runs.
        ' The result is not used.
        If CommonClass.Move_Up(Duty) = True Then
        End If
    End Sub

    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_down.Click
        If CommonClass.Move_Down(Duty) = True Then
        End If
    End Sub

    Private Sub start_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles start.GotFocus
        ' Focusing a date list clears the highlights in both other lists and turns off reordering.
        Duty.SelectedIndex = -1
        Project.SelectedIndex = -1

        Turn_Grid_off()
    End Sub

    Private Sub start_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles start.SelectedIndexChanged
    End Sub

    Private Sub Finish_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Finish.GotFocus
        ' Does the same as start_GotFocus, for the To list.
        Duty.SelectedIndex = -1
        Project.SelectedIndex = -1
        Turn_Grid_off()
    End Sub

    Private Sub Finish_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Finish.SelectedIndexChanged
    End Sub

    Private Sub Pre_Flight_Roster_Church_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Marks setup as complete. Refresh and DoEvents draw the form before
        ' Roster_Load_Filters_Teams runs.
        loaded = -1
        Me.Refresh()
        Application.DoEvents()
        Roster_Load_Filters_Teams()
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Roster_Personal_Individual_Format = 0
        ' The shared date globals are updated from the lists before saving, so the saved roster
        ' records the current range.
        Roster_Start_Date = CommonClass.ListDesc(start, -1)
        Roster_Finish_Date = CommonClass.ListDesc(Finish, -1)
        Save_Rosters(Project, Duty)
    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        ' Any result other than -1 refreshes the layout radios, the dates and the three button
        ' images from the globals that Load_Rosters may have changed. Dates are matched by their
        ' text.
        If Load_Rosters(Project, Duty) <> -1 Then
            If Roster_Design_Duty_Top = 0 Then
                Design1.Checked = True
            Else
                Design2.Checked = True
            End If
            For i = 0 To start.Items.Count - 1
                If Roster_Start_Date = start.Items.Item(i).ToString Then
                    start.SelectedIndex = i
                    Exit For
                End If
            Next i
            For i = 0 To Finish.Items.Count - 1
                If Roster_Finish_Date = Finish.Items.Item(i).ToString Then
                    Finish.SelectedIndex = i
                    Exit For
                End If
            Next
            If Roster_Contact_Active = 0 Then
                Btn_Contact.Image = My.Resources.Contact_Phone
            Else
                Btn_Contact.Image = My.Resources.Contact_Phone_Active
            End If
            If Roster_Team_Active = 0 Then
                Btn_Team_Setup.Image = My.Resources.Team_Setup_None
            Else
                Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
            End If

            If Roster_Setup_Active = 0 Then
                btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
            Else
                btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
            End If
        End If
    End Sub

    Private Sub Btn_Contact_Click(sender As Object, e As EventArgs) Handles Btn_Contact.Click
        ' The image shows whatever Roster_Contact_Active holds after the dialog closes. Unlike the
        ' other setup buttons, the flag is not cleared first.
        Pre_Flight_Roster_Contact_Setup.ShowDialog()
        If Roster_Contact_Active = 0 Then
            Btn_Contact.Image = My.Resources.Contact_Phone
        Else
            Btn_Contact.Image = My.Resources.Contact_Phone_Active
        End If
    End Sub

    Private Sub Design1_CheckedChanged(sender As Object, e As EventArgs) Handles Design1.CheckedChanged
        ' Changes made before the form is shown do not write back, because Load sets these radios
        ' from the global itself.
        If loaded = 0 Then Exit Sub
        If Design1.Checked = True Then
            Roster_Design_Duty_Top = 0
        End If
    End Sub

    Private Sub Design2_CheckedChanged(sender As Object, e As EventArgs) Handles Design2.CheckedChanged
        If loaded = 0 Then Exit Sub
        If Design2.Checked = True Then
            Roster_Design_Duty_Top = -1
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_Duty_tag.Click
        ' Each SetItemChecked raises Duty_ItemCheck, so the duty filter is rebuilt once for every
        ' item.
        For i = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(i, True)
        Next i
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_duty_Untag.Click
        ' Unchecking every item leaves Duty_build empty, which turns off the date controls and
        ' Process.
        For i = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(i, False)
        Next i
    End Sub
End Class
