''' <summary>
''' Lets the user pick roster projects, the duties in them and a date range, lists everyone rostered
''' in that window, and passes the tagged people and report options to the roster builder through
''' shared globals. Checking a project rebuilds the duty and date lists from the database. Checking
''' a duty rebuilds the SQL duty filter, and choosing dates reloads the people grid, with either one
''' row per person or one row per surname. Before each reload the people the user has untagged are
''' remembered, and afterwards they are untagged again, so refreshing the grid does not undo the
''' user's choices. Process copies the tagged rows into Master_Table and opens the roster dialog,
''' while Save and Load round-trip the same settings through Save_Rosters and Load_Rosters.
''' </summary>
Public Class Pre_Flight_Roster_Personal
    ''' <summary>
    ''' SQL fragment " (...)" of OR-joined project id tests for the checked projects. It is empty
    ''' when no project is checked.
    ''' </summary>
    Dim project_id As String
    ''' <summary>
    ''' SQL fragment " AND (...)" of duty id tests for every checked duty. Duty_ItemCheck builds it,
    ''' and load_People appends it directly after project_id.
    ''' </summary>
    Dim Duty_build As String
    Dim Grid_view As Integer
    ''' <summary>
    ''' Set to -1 once the form has been shown. Until then Load does its full setup, and the format
    ''' and design radio handlers do nothing.
    ''' </summary>
    Dim loaded As Integer

    ''' <summary>
    ''' Ids of the people the user untagged: column 3 values in individual format, column 4 values
    ''' in family format. Only the first pos_tagged_memory entries are in use.
    ''' </summary>
    Dim People_memory() As Integer
    ''' <summary>
    ''' Row r holds every duty_id whose display name matches the duty list item with item data r,
    ''' packed from column 0. A 0 ends the row, so ids are read up to the first empty slot.
    ''' </summary>
    Dim duty_store(,) As Integer

    Dim pos_tagged_memory As Integer
    ''' <summary>
    ''' -1 when the user has changed ticks in the grid since the last snapshot, which tells
    ''' Remember_People to take a new one.
    ''' </summary>
    Dim Roster_memory_change As Integer
    ''' <summary>
    ''' Re-entry guard for Remember_People; it is -1 while a snapshot is being taken.
    ''' </summary>
    Dim memory_active As Integer
    Dim Loading_New_data As Integer


    ''' <summary>
    ''' Cancel sets pass1 to -1, the same value Process leaves when the roster dialog reports no
    ''' records.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        pass1 = -1
        Me.Close()

    End Sub
    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim Node As Integer
        Dim Surname As String
        Dim Loops As Integer
        Dim Namer As String
        Dim Family_id As String

        Dim Continu As Integer

        ' Both shared values are reset at the start of every run; pass1 stays 0 only if the roster
        ' dialog finds records.
        pass1 = 0
        Roster_Personal_Memory = ""

        'Check conditions.

        If Duty.CheckedItems.Count = 0 Then
            MsgBox("Please select a Duty before continuing", 0 + 64 + 0, Pc)
            Return
        End If
        If start.SelectedIndex = -1 Then
            MsgBox("Please Select a From date before continuing", 0 + 64 + 0, Pc)
            Return
        End If
        If Finish.SelectedIndex = -1 Then
            MsgBox("Please Select a To date before continuing", 0 + 64 + 0, Pc)
            Return
        End If
        Dim one1 As Integer
        Dim two2 As Integer
        Dim total As Integer
        Try
            one1 = start.SelectedIndex
            two2 = Finish.SelectedIndex
            ' The two lists may be picked in either order, so the indices are swapped only to
            ' count inclusive dates. For example, indices 7 and 3 give (7 - 3) + 1 = 5 dates. Both
            ' lists hold the same dates, so an index difference is a date count.
            If one1 > two2 Then
                Swap_Number(one1, two2)
            End If
            total = (two2 - one1) + 1
        Catch ex As Exception

        End Try


        ' Design1 puts duties across the top, which limits duties to 30 and dates to 300. The
        ' other design swaps the axes and swaps the limits.
        If Design1.Checked Then
            If Duty.CheckedItems.Count > 30 Then
                MsgBox("Only a maximum of 30 duties is available to be displayed across the top of the report, please deselect some duties.", 0 + 64 + 0, Pc)
                Return
            End If
            If total > 300 Then
                MsgBox("The Roster can only display up to 300 dates at a time with dates running down the side of the report, please reduce the date range for creating this roster.", 0 + 64 + 0, Pc)
                Return
            End If
        Else
            If Duty.CheckedItems.Count > 300 Then
                MsgBox("Only a maximum of 300 duties is available to be displayed with duties running down the side of the report, please deselect some duties.", 0 + 64 + 0, Pc)
                Return
            End If
            If total > 30 Then
                MsgBox("The Roster can only display up to 30 dates running across the top of the report, please reduce the date range for creating this roster.", 0 + 64 + 0, Pc)
                Return
            End If
        End If



        ' Disposing the default form instance means the ShowDialog call below creates a fresh one,
        ' which reads the globals set here.
        Pre_Flight_Create_Roster.Dispose()


        Dim Part_period_id As Integer
        Dim Person_id As Integer

        ' Master_Table is rebuilt with one row per tagged person: surname, given names, the column
        ' 4 value, the person id and 0.
        Setup_master_table(0)
        For Loops = 0 To Name_List.Rows.Count - 1 - 0
            ' Only rows whose column 0 tick box is set are copied.
            If Name_List.Rows.Item(Loops).Cells(0).Value = True Then
                If In_Format.Checked = True Then
                    Person_id = Val(Name_List.Rows.Item(Loops).Cells(3).Value)
                    Part_period_id = Val(Name_List.Rows.Item(Loops).Cells(4).Value)
                    Surname = Name_List.Rows.Item(Loops).Cells(1).Value
                    Namer = Name_List.Rows.Item(Loops).Cells(2).Value
                    Master_Table.Rows.Add(Surname, Namer, Part_period_id, Person_id, 0)
                Else
                    Family_id = CType(Name_List.Rows.Item(Loops).Cells(3).Value.ToString, String)
                    Part_period_id = Val(Name_List.Rows.Item(Loops).Cells(4).Value)
                    Dim Person_identity() As String = Family_id.Split("B"c)
                    For Continu = 0 To UBound(Person_identity)
                        Person_id = Val(Person_identity(Continu))
                        If Person_id > 0 Then
                            Surname = Name_List.Rows.Item(Loops).Cells(1).Value
                            Namer = Name_List.Rows.Item(Loops).Cells(2).Value
                            Master_Table.Rows.Add(Surname, Namer, Part_period_id, Person_id, 0)
                        End If
                    Next

                End If
            End If
        Next
        If Display_Tagged.Checked Then
            Roster_Filter_active = -1
        Else
            Roster_Filter_active = 0
        End If

        ' The start and finish texts are passed exactly as selected; the swap above only affected
        ' the count.
        Roster_Start_Date = ListDesc(start, -1)
        Roster_Finish_Date = ListDesc(Finish, -1)

        ' The report's project list is rebuilt from the checked projects, keeping both their text
        ' and item data.
        Roster_Project_Report.Items.Clear()
        For Node = 0 To Project.Items.Count - 1 - 0
            If Project.GetItemChecked(Node) = True Then
                ListBuild(Roster_Project_Report, ListDesc(Project, Node), ListItemD(Project, Node))
            End If
        Next

        ' Sized to exactly the checked count. Each entry is the first duty_id in that duty name's
        ' duty_store row, taken in the list's current order, so the up and down buttons decide the
        ' report order.
        ReDim Roster_Duty_Selected(Duty.CheckedItems.Count - 1)
        Dim dut As Integer
        Dim Pos_a As Integer

        dut = 0
        Pos_a = 0
        For Node = 0 To Duty.Items.Count - 1 - 0
            If Duty.GetItemChecked(Node) Then
                ' The item data given when the duty was added selects its duty_store row.
                dut = ListItemD(Duty, Node)
                Roster_Duty_Selected(Pos_a) = duty_store(dut, 0)
                Pos_a = Pos_a + 1
            End If
        Next


        ' Report options are stored as -1 for on and 0 for off, the same encoding Btn_Load reads
        ' back.
        If In_Format.Checked Then
            Roster_Personal_Individual_Format = -1
        Else
            Roster_Personal_Individual_Format = 0
        End If


        If All_Duties.Checked Then
            Roster_Personal_Show_All_Duties = -1
        Else
            Roster_Personal_Show_All_Duties = 0
        End If




        If All_events.Checked Then
            Roster_Personal_Show_All_Events = -1
        Else
            Roster_Personal_Show_All_Events = 0
        End If


        ' The roster dialog reads everything set above. If it reports no records, this form stays
        ' open with pass1 = -1 so the user can change the selection.
        Pre_Flight_Create_Roster.ShowDialog()
        If Roster_No_Records = -1 Then
            pass1 = -1
            Return
        End If

        Me.Close()

    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub
    Private Sub Pre_Flight_Roster_Personal_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


    End Sub
    Private Sub Pre_Flight_Personal_Roster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Tag)
    End Sub





    Public Sub New()
        ' This call is required by the Windows Form Designer.


        Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Pre_Flight_Personal_Roster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The design radio and button images are set from the shared flags every time; the
            ' rest of Load runs only while loaded is still 0.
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

            If loaded = -1 Then Exit Sub


            LoadHelp(Me)


            Change_To_Arial_10_Font(Project)
            Change_To_Arial_10_Font(Duty)
            Change_To_Arial_10_Font(Name_List)

            ' OpenSV fills a result set that ViewSV reads. MaxRowSV is the last row index, so the
            ' loop includes it.
            Call OpenSV("Qry_roster_load_project")
            For i = 0 To MaxRowSV
                ListBuild(Project, ViewSV("roster_project", i), ViewSV("roster_project_id", i))
            Next


            ' The grid starts disabled until a project, a duty and both dates have been chosen.
            Turn_Grid_off()
        Catch ex As Exception
            Dim strProc As String = ""
            Call err("Pre Flight Personal Roster Church - Load Form", ex, strProc, 0)
        End Try
    End Sub
    ''' <summary>
    ''' The flag is cleared before the dialog opens, so the button shows the active image only if
    ''' the setup dialog sets the flag again.
    ''' </summary>
    Private Sub btn_Roster_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Roster_Setup.Click

        Roster_Setup_Active = 0
        Pre_Flight_Roster_Setup.ShowDialog()

        If Roster_Setup_Active = 0 Then
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
        Else
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the roster setup button, using Roster_Team_Active.
    ''' </summary>
    Private Sub Btn_Team_Setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Team_Setup.Click
        Roster_Team_Active = 0
        Pre_Flight_Roster_Team_Setup.ShowDialog()

        If Roster_Team_Active = 0 Then
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
        Else
            Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the remembered untags after the grid has been refilled. Ids are matched against
    ''' column 3 (person id) in individual format or column 4 (surname id) in family format. Only
    ''' the first matching row is untagged, and ids with no row in the new grid are ignored.
    ''' </summary>
    Sub Redo_people_Tagged()

        Dim loops As Integer
        Dim loops1 As Integer

        If In_Format.Checked Then
            For loops = 0 To pos_tagged_memory - 1 - 0
                For loops1 = 0 To Name_List.Rows.Count - 1 - 0
                    ' Parsed as (People_memory(loops) = cell value) = True, so this is a plain
                    ' equality test.
                    If People_memory(loops) = Name_List.Item(3, loops1).Value = True Then
                        Name_List.Item(0, loops1).Value = False
                        Exit For
                    End If
                Next
            Next
        Else
            For loops = 0 To pos_tagged_memory - 1 - 0
                For loops1 = 0 To Name_List.Rows.Count - 1 - 0
                    If People_memory(loops) = Name_List.Item(4, loops1).Value = True Then
                        Name_List.Item(0, loops1).Value = False
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Snapshots the ids of every unticked grid row before a reload clears the grid. The array is
    ''' sized to the row count, so it cannot overflow. A snapshot is taken only when the user
    ''' changed ticks since the last one; otherwise the previous list is kept, so repeated reloads
    ''' keep the same untags.
    ''' </summary>
    Sub Remember_People()
        Dim Loops As Integer

        ' Prevents a nested call from rebuilding the list while a snapshot is in progress.
        If memory_active = -1 Then Exit Sub
        memory_active = -1

        If Roster_memory_change = -1 Then
            Roster_memory_change = 0
            ReDim People_memory(Name_List.Rows.Count - 1 - 0)
            pos_tagged_memory = 0
            If In_Format.Checked Then
                For Loops = 0 To Name_List.Rows.Count - 1 - 0
                    If Name_List.Item(0, Loops).Value = False Then
                        People_memory(pos_tagged_memory) = Name_List.Item(3, Loops).Value
                        pos_tagged_memory = pos_tagged_memory + 1
                    End If
                Next
            Else
                For Loops = 0 To Name_List.Rows.Count - 1 - 0
                    If Name_List.Item(0, Loops).Value = False Then
                        People_memory(pos_tagged_memory) = Name_List.Item(4, Loops).Value
                        pos_tagged_memory = pos_tagged_memory + 1
                    End If
                Next
            End If
        End If
        memory_active = 0
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the item being changed is read from
    ''' e.NewValue and every other item from GetItemChecked. The handler saves the checked duty
    ''' names and the selected dates, then rebuilds the duty and date lists for the new project set.
    ''' It then rechecks the same duty names and reselects the same dates wherever they still exist.
    ''' </summary>
    Private Sub Project_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Project.ItemCheck
        'uses a actual + user simulated value to find out if user checked as duty was changed in the checklist box.

        Dim Node As Integer
        Dim Pos_a As Integer
        Dim Node11 As Integer
        Dim Node12 As Integer

        Dim OldRtn As String
        Dim ManDateB As String

        Try
            ' List changes made while the shared loading flag is -1 trigger no rebuild.
            If Loading_New_Roster_data = -1 Then Exit Sub

            '-----------------------------------------------------------------------------
            Remember_People()
            '-----------------------------------------------------------------------------

            Dim Multiple() As String = New String(Duty.Items.Count) {}
            Pos_a = 0
            Node12 = 0
            OldRtn = ""
            ManDateB = ""
            ' Duty names are saved as text because the duty list and its item data are rebuilt
            ' below. Dates are saved only when at least one duty was checked.
            For Node = 0 To Duty.Items.Count - 1 - 0
                If Duty.GetItemChecked(Node) Then
                    Multiple(Pos_a) = ListDesc(Duty, Node)
                    Pos_a = Pos_a + 1
                    Node12 = -1
                End If
            Next

            If Node12 = -1 Then
                OldRtn = ListDesc(start, -1)
                ManDateB = ListDesc(Finish, -1)
            End If

            start.Items.Clear()
            Finish.Items.Clear()
            Duty.Items.Clear()


            ' duty_store is emptied before the rebuild, since zero slots mark unused entries.
            ReDim duty_store(200, 200)
            project_id = ""
            Dim bop As Integer = 0

            ' Example: with projects 5 and 7 checked the loop builds "[roster_project_id]=5 OR
            ' [roster_project_id]=7 OR ". The trailing " OR " (4 characters) is cut below and the
            ' rest wrapped as " ([roster_project_id]=5 OR [roster_project_id]=7)".
            For Node11 = 0 To Project.Items.Count - 1 - 0
                If Node11 = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        bop = bop + 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, Node11) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(Node11) Then
                        bop = bop + 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, Node11) & " OR "
                    End If
                End If
            Next

            ' With at least one project, the setup, contact and save buttons are enabled. With
            ' none they are disabled, and neither the duty query nor the date query runs.
            If Len(project_id) > 0 Then
                Btn_Team_Setup.Enabled = True
                btn_Roster_Setup.Enabled = True
                Btn_Contact.Enabled = True
                Btn_Save.Enabled = True
                project_id = Left1(project_id, Len(project_id) - 4)
                project_id = " (" & project_id & ")"
            Else
                Btn_Save.Enabled = False
                Btn_Contact.Enabled = False
                Btn_Team_Setup.Enabled = False
                btn_Roster_Setup.Enabled = False
            End If


            ' Also shared with the roster builder as its project filter.
            Roster_Output_Project = project_id

            Dim Duty_Hide As String
            Dim Dutys_id As Integer
            Dim oo As Integer
            Dim oo1 As Integer
            Dim pp1 As Integer

            If Len(project_id) > 0 Then
                Call OpenSV("SELECT * FROM [qry_roster_display_duty] WHERE " & project_id & ";")
                ' Each returned row adds at most one duty name, so the row count bounds the rows
                ' needed in duty_store.
                ReDim duty_store(Math.Max(200, MaxRowSV), 200)
                For Node = 0 To MaxRowSV
                    ' Duties are grouped by name after Duty_Fix and compared case-insensitively.
                    ' Several duty_ids with the same name therefore become one list entry, whose
                    ' duty_store row collects all of their ids.
                    Duty_Hide = Duty_Fix(ViewSV("master_duty", Node))

                    oo = 0
                    For pp1 = 0 To Duty.Items.Count - 1 - 0
                        If UCase(Duty_Hide) = UCase(ListDesc(Duty, pp1)) Then
                            oo1 = 0
                            ' Fills the first empty slot in the row. Column 200 is the last one,
                            ' so once slot 200 is taken further ids for that name are dropped.
                            Do While 1 = 1
                                If duty_store(pp1, oo1) = 0 Then
                                    duty_store(pp1, oo1) = ViewSV("duty_id", Node)
                                    Exit Do
                                Else
                                End If
                                oo1 = oo1 + 1
                                If oo1 > 200 Then Exit Do
                            Loop
                            oo = -1
                            Exit For
                        End If
                    Next

                    If oo = 0 Then
                        Dutys_id = ViewSV("duty_id", Node)
                        ' The new item's data is its index at insertion, which from here on is the
                        ' duty_store row for that name.
                        ListBuild(Duty, Duty_Hide, Duty.Items.Count)

                        oo1 = 0
                        Do While 1 = 1
                            If duty_store(Duty.Items.Count - 1, oo1) = 0 Then
                                duty_store(Duty.Items.Count - 1, oo1) = Dutys_id
                                Exit Do
                            Else
                            End If
                            oo1 = oo1 + 1
                            If oo1 > 200 Then Exit Do
                        Loop
                    End If


                Next

                ' Distinct roster dates for the checked projects, newest first. Both date lists
                ' get the same entries, so an index in one list matches the same date in the
                ' other.
                Call OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" + project_id + " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                For i = 0 To MaxRowSV
                    Dim Date_Text As String = Date_Short_Time(ViewSV("Date1", i))
                    If Len(Date_Text) > 0 Then
                        start.Items.Add(Date_Text)
                        Finish.Items.Add(Date_Text)
                    End If
                Next

            End If
            '-----------------------------------------------------------------------------

            'check to see if a project has been selected. if not then leave the rest of the screen disabled.
            Node12 = 0
            ' Checks whether any project will be checked after this change, again using e.NewValue
            ' for the item being changed.
            For Node = 0 To Project.Items.Count - 1 - 0
                If Node = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        Node12 = -1
                        Exit For
                    Else
                        Continue For
                    End If
                Else
                    If Project.GetItemChecked(Node) Then
                        Node12 = -1
                        Exit For
                    End If
                End If
            Next

            If Node12 = -1 Then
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

            ' The date controls and Process are disabled here. Rechecking duties below fires
            ' Duty_ItemCheck, which enables them again when a checked duty has ids.
            Label4.Enabled = False
            Finish.Enabled = False
            date_label.Enabled = False
            start.Enabled = False
            btn_Process.Enabled = False
            Panel4.Enabled = False

            Turn_Grid_off()

            If Duty.Items.Count > 0 Then
                Button1.Enabled = True
                btn_duty_Untag.Enabled = True
            Else
                Button1.Enabled = False
                btn_duty_Untag.Enabled = False
            End If

            'reselect Duty.
            Node12 = 0
            ' Each SetItemChecked fires Duty_ItemCheck. The date lists were cleared above, so no
            ' people load at this point. Reselecting the saved dates below fires the date
            ' handlers, and those reload the grid.
            For Node = 0 To Pos_a - 1 - 0
                For Node6 = 0 To Duty.Items.Count - 1 - 0
                    If ListDesc(Duty, Node6) = Multiple(Node) Then
                        Duty.SetItemChecked(Node6, True)
                        Node12 = -1
                    End If
                Next
            Next

            If Node12 = -1 Then
                ' Only dates that still exist for the new project set are reselected; any other
                ' date stays unselected.
                If Len(OldRtn) > 0 Then
                    For Node4 = 0 To start.Items.Count - 1 - 0
                        If OldRtn = start.Items.Item(Node4).ToString Then
                            start.SelectedIndex = Node4
                            Exit For
                        Else
                        End If
                    Next
                End If
                For Node4 = 0 To Finish.Items.Count - 1 - 0
                    If Len(ManDateB) > 0 Then
                        If ManDateB = Finish.Items.Item(Node4).ToString Then
                            Finish.SelectedIndex = Node4
                            Exit For
                        Else
                        End If
                    End If
                Next
            End If

            Call Sort_Out_Teams(Btn_Team_Setup)

            '-----------------------------------------------------------------------------
            Call Redo_people_Tagged()
            '-----------------------------------------------------------------------------

        Catch ex As Exception
            Dim strProc As String = ""
            Call err("Pre Flight Personal Roster Church - Load Setup", ex, strProc, 0)
        End Try

        '-----------------------------------------------------------------------------

    End Sub
    ''' <summary>
    ''' Uses EnableHeadersVisualStyles as the grid's on/off state: the grid counts as on while it is
    ''' True, so the body runs only when switching from on to off. It clears the rows and disables
    ''' the tag, panel, reorder and details controls.
    ''' </summary>
    Sub Turn_Grid_off()
        Try

            Dim Loops As Integer


            If Name_List.EnableHeadersVisualStyles = True Then
                Name_List.Rows.Clear()
                Name_List.EnableHeadersVisualStyles = 0

                Name_List.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray()
                Name_List.ClearSelection()
                For Loops = 0 To Name_List.Rows.Count - 1 - 0
                    Name_List.Rows(Loops).DefaultCellStyle.ForeColor = Color.LightGray
                Next

                Name_List.Enabled = False
                Label5.Enabled = False

                btn_tag.Enabled = False
                btn_untag.Enabled = False

                Panel1.Enabled = False
                Panel2.Enabled = False
                Panel3.Enabled = False

                Label7.Enabled = False
                btn_up.Enabled = False
                btn_down.Enabled = False

                Btn_Details.Enabled = False
            End If
        Catch ex As Exception
            Dim strProc As String = ""
            Call err("Pre Flight Personal Roster Church - Turn Grid Off", ex, strProc, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of Turn_Grid_off, run only when the grid is off. Details is enabled only when there
    ''' are rows to show.
    ''' </summary>
    Sub turn_grid_on()
        Try

            Dim Loops As Integer
            If Name_List.EnableHeadersVisualStyles = False Then
                Name_List.EnableHeadersVisualStyles = -1
                For Loops = 0 To Name_List.Rows.Count - 1 - 0
                    Name_List.Rows(Loops).DefaultCellStyle.ForeColor = Color.Black
                Next

                Name_List.Enabled = True
                Label5.Enabled = True
                btn_tag.Enabled = True
                btn_untag.Enabled = True

                Panel1.Enabled = True
                Panel2.Enabled = True
                Panel3.Enabled = True

                If Name_List.Rows.Count > 0 Then
                    Btn_Details.Enabled = True
                Else
                    Btn_Details.Enabled = False
                End If

                Label1.Enabled = True
            End If
        Catch ex As Exception
            Dim strProc As String = ""
            Call err("Pre Flight Personal Roster Church - Turn Grid On", ex, strProc, 0)
        End Try

    End Sub
    Private Sub Project_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Project.KeyDown

    End Sub

    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Clears the project highlight so only the focused list shows a selection.
    ''' </summary>
    Private Sub Duty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Duty.GotFocus
        Project.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Rebuilds Duty_build from duty_store for every duty that will be checked after this change.
    ''' Example: a checked duty whose row holds 14 and 31 yields " AND ([Duty_id]=14 OR
    ''' [Duty_id]=31)". When at least one id is found, the date controls are enabled and people are
    ''' reloaded if a start date is set. Otherwise the grid is turned off and both dates are
    ''' cleared.
    ''' </summary>
    Private Sub Duty_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Duty.ItemCheck
        Dim Node As Integer

        Dim Duty_id As Integer

        Dim spot1 As Integer

        Dim Node11 As Integer


        Try

            '-----------------------------------------------------------------------------
            If Loading_New_Roster_data = -1 Then Exit Sub

            '-----------------------------------------------------------------------------
            Remember_People()
            '-----------------------------------------------------------------------------

            Node11 = 0
            Duty_build = ""

            For Node = 0 To Duty.Items.Count - 1 - 0
                If Node = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        Duty_id = ListItemD(Duty, Node)

                        spot1 = 0
                        Do While 1 = 1
                            ' Slots are read from 0 up to the first 0, at most through slot 200.
                            If duty_store(Duty_id, spot1) > 0 Then
                                Duty_build = Duty_build & "[Duty_id]=" & duty_store(Duty_id, spot1) & " OR "
                                Node11 = -1
                            Else
                                Exit Do
                            End If
                            spot1 = spot1 + 1
                            If spot1 > 200 Then Exit Do
                        Loop


                    End If
                Else
                    If Duty.GetItemChecked(Node) Then
                        Duty_id = ListItemD(Duty, Node)

                        spot1 = 0
                        Do While 1 = 1
                            If duty_store(Duty_id, spot1) > 0 Then
                                Duty_build = Duty_build & "[Duty_id]=" & duty_store(Duty_id, spot1) & " OR "
                                Node11 = -1
                            Else
                                Exit Do
                            End If
                            spot1 = spot1 + 1
                            If spot1 > 200 Then Exit Do
                        Loop


                    End If
                End If
            Next

            If Len(Duty_build) > 0 Then
                Duty_build = Left1(Duty_build, Len(Duty_build) - 4)
                Duty_build = " AND (" & Duty_build & ")"
            End If

            ' Shared with the roster builder as its duty filter.
            Roster_Output_Duty = Duty_build
            If Node11 = -1 Then

                ' load_People itself returns early when no finish date is selected.
                If start.SelectedIndex > -1 Then
                    load_People()
                End If

                '-----------------------------------------------------------------------------

                If date_label.Enabled = False Then
                    Label4.Enabled = True
                    Finish.Enabled = True
                    date_label.Enabled = True
                    start.Enabled = True
                    btn_Process.Enabled = True
                    Panel4.Enabled = True
                End If
            Else
                Turn_Grid_off()
                If date_label.Enabled = True Then
                    Label4.Enabled = False
                    Finish.Enabled = False
                    date_label.Enabled = False
                    start.Enabled = False

                    btn_Process.Enabled = False
                    Panel4.Enabled = False

                    ' Clearing the dates fires the date handlers, which return at once for index
                    ' -1.
                    start.SelectedIndex = -1
                    Finish.SelectedIndex = -1
                End If
            End If
            '-----------------------------------------------------------------------------
            Call Redo_people_Tagged()
            '-----------------------------------------------------------------------------
        Catch ex As Exception
            Dim strProc As String = ""
            Call err("Pre Flight Personal Roster Church - Duty Check", ex, strProc, 0)
        End Try

    End Sub

    ''' <summary>
    ''' The up and down buttons act on the highlighted duty, so they are enabled only once a duty is
    ''' highlighted.
    ''' </summary>
    Private Sub Duty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Duty.SelectedIndexChanged
        If Duty.SelectedIndex > -1 Then
            Label7.Enabled = True
            btn_up.Enabled = True
            btn_down.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Reloads the grid from qry_roster_participation_Reminder for the checked projects, the
    ''' checked duties and the chosen date range; each query row is one rostered date and duty. Grid
    ''' columns are: tag, surname, given names, person id (B-delimited ids in family format),
    ''' surname id, and a ";"-joined list of "date \ project \ duty" entries. New rows start tagged,
    ''' and callers re-apply remembered untags afterwards.
    ''' </summary>
    Sub load_People()
        Dim Node As Integer
        Dim Pos_a As Integer

        Dim Parent As String
        Dim ManDateA As String
        Dim ManDateB As String
        Dim Data8 As String
        Dim PartCon As String

        Dim Person_id As Integer
        Dim Surname_id As Integer
        Dim Given_Date As String
        Dim Continu As Integer
        Dim Family_id As String

        Dim Data31 As String


        Try
            If start.SelectedIndex = -1 Then Exit Sub


            If Finish.SelectedIndex = -1 Then Exit Sub


            'get time range.

            CursorBusy()

            ManDateA = ListDesc(start, -1)
            ManDateB = ListDesc(Finish, -1)
            ' Fix_actual_Dates receives both date texts before they go into the filter. The #
            ' delimiters mark them as date literals, and both ends of the range are inclusive.
            Fix_actual_Dates(ManDateA, ManDateB)

            Parent = " AND ([Date1] >=#" & ManDateA & "# AND [Date1] <= #" & ManDateB & "#) "
            ' Sorting by surname, given name and person keeps each person's rows together.
            PartCon = " ORDER BY [Surname], [primary_name], [Position1], [Person_id], [Date1] DESC"

            Call OpenSV2("SELECT * FROM [qry_roster_participation_Reminder] WHERE " & project_id & Duty_build & Parent & PartCon & ";")

            Name_List.Rows.Clear()
            For Node = 0 To MaxRowSV2

                Person_id = ViewSV2("Person_id", Node)

                ' When any format filter flag is -1, only people whose id appears in column 3 of
                ' Master_Table are listed.
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    Pos_a = 0
                    For pp1 = 0 To Master_Table.Rows.Count - 1
                        If Val(Master_Table.Rows(pp1).Item(3)) = Person_id Then
                            Pos_a = -1
                            Exit For
                        End If
                    Next
                    If Pos_a = 0 Then GoTo skip1
                End If
                Surname_id = ViewSV2("Surname_id", Node)
                Given_Date = ViewSV2("Date1", Node) & " \ " & ViewSV2("Roster_project", Node) & " \ " & Duty_Fix(ViewSV2("Duty", Node))

                ' Individual format gives one grid row per person id. Later query rows for the
                ' same person only add their date entry to column 5.
                If In_Format.Checked = True Then

                    Pos_a = 0
                    For Continu = 0 To Name_List.Rows.Count - 1 - 0
                        If Name_List.Rows(Continu).Cells(3).Value = Person_id Then
                            Name_List.Rows(Continu).Cells(5).Value = Name_List.Rows(Continu).Cells(5).Value & ";" & Given_Date
                            Pos_a = -1
                        End If
                    Next

                    If Pos_a = 0 Then
                        Data8 = Given_Name("QRY_1", Node, Dtset_S_V2)
                        Data31 = Roster_Surname3(Node)
                        Name_List.Rows.Add(True, Data31, Data8, Person_id, Surname_id, Given_Date)
                    End If
                End If

                ' Family format gives one grid row per surname id. A new person with that surname
                ' adds a "B<id>B" token to column 3 and their given name, comma-joined, to column
                ' 2. The delimiters keep ids apart: "B12B" is found in "B12BB15B" but not in
                ' "B112B".
                If Fm_Format.Checked = True Then
                    Pos_a = 0
                    For Continu = 0 To Name_List.Rows.Count - 1 - 0
                        If Name_List.Rows(Continu).Cells(4).Value = Surname_id Then


                            Family_id = "B" & Person_id & "B"
                            If InStr(Name_List.Rows(Continu).Cells(3).Value, Family_id) = 0 Then
                                Data8 = Given_Name("QRY_1", Node, Dtset_S_V2)

                                Name_List.Rows(Continu).Cells(2).Value = Name_List.Rows(Continu).Cells(2).Value & "," & Data8
                                Name_List.Rows(Continu).Cells(3).Value = Name_List.Rows(Continu).Cells(3).Value & Family_id
                            End If
                            Name_List.Rows(Continu).Cells(5).Value = Name_List.Rows(Continu).Cells(5).Value & ";" & Given_Date
                            Pos_a = -1
                        End If
                    Next

                    If Pos_a = 0 Then
                        Data8 = Given_Name("QRY_1", Node, Dtset_S_V2)
                        Data31 = Roster_Surname3(Node)
                        Name_List.Rows.Add(True, Data31, Data8, "B" & Person_id & "B", Surname_id, Given_Date)
                    End If
                End If
skip1:
110:
            Next

            ' An empty result turns the grid off and tells the user, and the message mentions
            ' filters when any filter flag is -1.
            If Name_List.Rows.Count > 0 Then
                Call turn_grid_on()
            Else
                Turn_Grid_off()
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    MsgBox("Nobody has been rostered on for the selected Event\Duty\Date" & Carriage_R_D & "Please note you have some filters in place which will be restricting the available people", 0 + 64 + 0, Pc)
                Else
                    MsgBox("Nobody has been rostered on for the selected Event\Duty\Date", 0 + 64 + 0, Pc)
                End If
            End If
            CursorFree()
        Catch ex As Exception
            Dim strProc As String = ""
            Call err("Pre Flight Personal Roster Church - Load People", ex, strProc, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Moves the highlighted duty. The list order is the order in which Process writes
    ''' Roster_Duty_Selected.
    ''' </summary>
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        If Move_Up(Duty) = True Then
        End If
    End Sub

    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_down.Click
        If Move_Down(Duty) = True Then
        End If
    End Sub

    ''' <summary>
    ''' Focus on a date list clears the duty and project highlights, so the reorder controls are
    ''' disabled.
    ''' </summary>
    Private Sub start_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles start.GotFocus
        Duty.SelectedIndex = -1
        Project.SelectedIndex = -1
        Label7.Enabled = False
        btn_up.Enabled = False
        btn_down.Enabled = False
    End Sub
    ''' <summary>
    ''' The order matters: untags are snapshotted, the grid is reloaded, then the untags are
    ''' re-applied, because load_People clears every row. Index -1 is set when dates are cleared and
    ''' is ignored.
    ''' </summary>
    Private Sub start_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles start.SelectedIndexChanged
        If start.SelectedIndex = -1 Then Exit Sub
        Remember_People()
        load_People()
        Call Redo_people_Tagged()
    End Sub

    Private Sub Finish_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Finish.GotFocus
        Duty.SelectedIndex = -1
        Project.SelectedIndex = -1
        Label7.Enabled = False
        btn_up.Enabled = False
        btn_down.Enabled = False
    End Sub
    Private Sub Finish_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Finish.SelectedIndexChanged
        If Finish.SelectedIndex = -1 Then Exit Sub
        Remember_People()
        load_People()
        Call Redo_people_Tagged()
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles All_Duties.CheckedChanged

    End Sub
    ''' <summary>
    ''' The remembered ids belong to column 3 or column 4 depending on the format, so they are
    ''' discarded on a switch. Only the radio that becomes checked reloads, so the grid loads once
    ''' per switch. ReDim with -1 leaves an empty array.
    ''' </summary>
    Private Sub In_Format_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In_Format.CheckedChanged
        If loaded = 0 Then Exit Sub

        ReDim People_memory(-1)
        pos_tagged_memory = 0

        If In_Format.Checked = True Then
            Call load_People()
        End If

    End Sub

    Private Sub Fm_Format_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fm_Format.CheckedChanged
        If loaded = 0 Then Exit Sub

        ReDim People_memory(-1)
        pos_tagged_memory = 0

        If Fm_Format.Checked = True Then
            Call load_People()
        End If

    End Sub
    ''' <summary>
    ''' Passes "given names surname" and the current row's column 5 date entries to the details
    ''' dialog through PassA and PassB.
    ''' </summary>
    Private Sub Btn_Details_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Details.Click


        PassA = Name_List.Rows.Item(Name_List.CurrentRow.Index).Cells(2).Value & " " & Name_List.Rows.Item(Name_List.CurrentRow.Index).Cells(1).Value
        PassB = Name_List.Rows.Item(Name_List.CurrentRow.Index).Cells(5).Value
        PassC = ""

        Pre_flight_Roster_Personal_Details.ShowDialog()


    End Sub

    ''' <summary>
    ''' Any click on cell content, including the tag box, marks the ticks as changed, so the next
    ''' Remember_People takes a new snapshot.
    ''' </summary>
    Private Sub Name_List_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Name_List.CellContentClick
        Roster_memory_change = -1

    End Sub
    Private Sub Name_List_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Name_List.DoubleClick
        Btn_Details.PerformClick()
    End Sub
    ''' <summary>
    ''' Shows the master table progress dialog first when any format filter flag is -1. Setting
    ''' loaded then enables the radio handlers. Refresh and DoEvents paint the form before
    ''' Roster_Load_Filters_Teams runs.
    ''' </summary>
    Private Sub Pre_Flight_Roster_Personal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()
        End If

        loaded = -1
        Me.Refresh()
        Application.DoEvents()
        Call Roster_Load_Filters_Teams()
    End Sub

    ''' <summary>
    ''' Copies the form's options into the same shared flags that Process sets, resets both email
    ''' flags to 0, and then Save_Rosters stores them together with the project and duty lists.
    ''' </summary>
    Private Sub Btn_Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Save.Click

        If In_Format.Checked Then
            Roster_Personal_Individual_Format = -1
        Else
            Roster_Personal_Individual_Format = 0
        End If


        If All_Duties.Checked Then
            Roster_Personal_Show_All_Duties = -1
        Else
            Roster_Personal_Show_All_Duties = 0
        End If




        If All_events.Checked Then
            Roster_Personal_Show_All_Events = -1
        Else
            Roster_Personal_Show_All_Events = 0
        End If

        If Display_Tagged.Checked Then
            Roster_Filter_active = -1
        Else
            Roster_Filter_active = 0
        End If
        Roster_Start_Date = ListDesc(start, -1)
        Roster_Finish_Date = ListDesc(Finish, -1)
        Roster_Hidden_Email = 0
        Roster_Email_Add_church_roster = 0

        Call Save_Rosters(Project, Duty)

    End Sub

    ''' <summary>
    ''' Clears the dates and the change flag first, so list changes made by Load_Rosters neither
    ''' load people nor overwrite the untag snapshot. When Load_Rosters returns -1, the previous
    ''' change flag and dates are restored (reselecting the dates reloads the grid) and nothing else
    ''' changes. Otherwise the loaded shared flags are pushed onto the controls.
    ''' </summary>
    Private Sub Btn_Load_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Load.Click

        Dim Old1 As Integer
        Dim Old2 As Integer
        Dim Old3 As Integer
        Dim Loops As Integer

        Old1 = Roster_memory_change
        Old2 = start.SelectedIndex
        Old3 = Finish.SelectedIndex

        Roster_memory_change = 0
        start.SelectedIndex = -1
        Finish.SelectedIndex = -1

        If Load_Rosters(Project, Duty) = -1 Then
            Roster_memory_change = Old1
            start.SelectedIndex = Old2
            Finish.SelectedIndex = Old3
            Loading_New_data = 0
            Exit Sub
        End If

        If Roster_Design_Duty_Top = 0 Then
            Design1.Checked = True
        Else
            Design2.Checked = True
        End If

        ' Switching format fires its CheckedChanged handler, which discards the untag memory and
        ' reloads the grid.
        If Roster_Personal_Individual_Format = -1 Then
            In_Format.Checked = True
        Else
            Fm_Format.Checked = True
        End If

        If Roster_Personal_Show_All_Duties = -1 Then
            All_Duties.Checked = True
        Else
            All_Duties.Checked = False
        End If


        If Roster_Personal_Show_All_Events = -1 Then
            All_events.Checked = True
        Else
            All_events.Checked = False
        End If


        If Roster_Filter_active = -1 Then
            Display_Tagged.Checked = True
        Else
            Display_Tagged.Checked = False
        End If


        ' Dates are matched by text. Selecting one fires its SelectedIndexChanged handler, which
        ' reloads the grid.
        For Loops = 0 To start.Items.Count - 1 - 0
            If Roster_Start_Date = start.Items.Item(Loops).ToString Then
                start.SelectedIndex = Loops
                Exit For
            Else
            End If
        Next

        For Loops = 0 To Finish.Items.Count - 1 - 0
            If Roster_Finish_Date = Finish.Items.Item(Loops).ToString Then
                Finish.SelectedIndex = Loops
                Exit For
            Else
            End If
        Next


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

        If Roster_Contact_Active = 0 Then
            Btn_Contact.Image = My.Resources.Contact_Phone
        Else
            Btn_Contact.Image = My.Resources.Contact_Phone_Active
        End If

    End Sub

    ''' <summary>
    ''' The image follows whatever Roster_Contact_Active value the dialog leaves.
    ''' </summary>
    Private Sub Btn_Contact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Contact.Click
        Pre_Flight_Roster_Contact_Setup.ShowDialog()

        If Roster_Contact_Active = 0 Then
            Btn_Contact.Image = My.Resources.Contact_Phone
        Else
            Btn_Contact.Image = My.Resources.Contact_Phone_Active
        End If
    End Sub

    ''' <summary>
    ''' Design1 maps to Roster_Design_Duty_Top = 0 (duties across the top) and Design2 to -1. Both
    ''' are ignored until the form has been shown.
    ''' </summary>
    Private Sub Design1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Design1.CheckedChanged
        If loaded = 0 Then Exit Sub
        If Design1.Checked = True Then
            Roster_Design_Duty_Top = 0
        End If
    End Sub
    Private Sub Design2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Design2.CheckedChanged
        If loaded = 0 Then Exit Sub
        If Design2.Checked = True Then
            Roster_Design_Duty_Top = -1
        End If
    End Sub
    ''' <summary>
    ''' Checks every duty. Each SetItemChecked fires Duty_ItemCheck, so the duty filter is rebuilt
    ''' once per item.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_duty_Untag.Click
        Dim Loops As Integer
        For Loops = 0 To Duty.Items.Count - 1 - 0
            Duty.SetItemChecked(Loops, True)
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every duty. Once no checked duty has ids, Duty_ItemCheck turns the grid off and
    ''' clears the dates.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Loops As Integer
        For Loops = 0 To Duty.Items.Count - 1 - 0
            Duty.SetItemChecked(Loops, False)
        Next
    End Sub
    ''' <summary>
    ''' Tags every row with a non-empty surname and marks the ticks as changed.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tag.Click

        Dim Loops As Integer
        For Loops = 0 To Name_List.RowCount - 1 - 0
            If Len(Name_List.Item(1, Loops).Value) > 0 Then
                Name_List.Item(0, Loops).Value = True
            End If
        Next

        Roster_memory_change = -1

    End Sub

    ''' <summary>
    ''' Untags every row. Marking the change makes the next snapshot record all of them as untagged.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_untag.Click
        Dim Loops As Integer
        For Loops = 0 To Name_List.RowCount - 1 - 0
            Name_List.Item(0, Loops).Value = False
        Next
        Roster_memory_change = -1
    End Sub
End Class
