' Drives a roster reminder screen where the user ticks projects, then duties, then a date, and
' gets a grid of rostered people to text. Each project or duty tick rebuilds the dependent list
' and the SQL filter fragments held in project_id and Duty_build. load_People later joins those
' fragments with the chosen date to query who is rostered. People with a mobile are added ticked
' to Send_SMS, and those without go to No_Mobile. Before a grid rebuild Remember_People snapshots
' who was unticked, and afterwards Redo_people_Tagged reapplies that, recounts ticks and reprices
' the texts; the toolbar opens tracking and the send queue, and a timer watches flag files while
' the queue runs.
Partial Public Class SMS_Reminder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once on open: help, spelling and fonts are set up first, then the stored SMS account
    ''' settings are loaded into the Sms_ fields that launch_Queue and the Shown handler pass on
    ''' later, and finally the project list is filled with one entry per query row, carrying the
    ''' project id as the item's data.
    ''' </summary>
    Private Sub SMS_Reminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'populates Main select box

        Try
            Current_loaded_Short_Roster_name = ""
            Call LoadHelp(Me)
            Call Spelling_Setup(Sms_Text, Speller_Switch, -1)
            Call Change_To_Arial_10_Font(Project)
            Call Change_To_Arial_10_Font(Duty)
            Call Change_To_Arial_10_Font(Send_SMS)
            Call Change_To_Arial_10_Font(No_Mobile)

            ' Sets the queue button icon straight away, so unsent queue files are visible as soon
            ' as the form opens.
            Call Check_for_Queue_files()
            Call Sms_Module.Load_In_SMS_Details(Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)

            Return_Id.Text = Sms_Return_Mobile

            ' Check_for_tag runs after the tracking records load; it counts ticked rows in
            ' Tracking_Datagridview_Global to choose the tracking icon.
            Sms_Tracking_Control.load_Records()
            Call Check_for_tag()
            ' The people grids stay off until a project, a duty and a date have all been chosen.
            Call Turn_Grid_off()
            OpenSV("Qry_roster_load_project")

            For X = 0 To MaxRowSV
                ListBuild(Project, ViewSV("roster_project", X), ViewSV("roster_project_id", X))
            Next
        Catch ex As Exception
            Call err("Roster SMS Reminder Load", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Second half of the snapshot made by Remember_People: rows added by load_People start ticked,
    ''' so each remembered id (the first pos_tagged_memory entries) is matched against column 3 and
    ''' that row is unticked, stopping at the first match. For example, a memory holding ids 8 and
    ''' 12 unticks those two people if they are still listed, and ids no longer in the grid are
    ''' passed over.
    ''' </summary>
    Public Sub Redo_people_Tagged()
        Dim cnt As Integer

        For X = 0 To pos_tagged_memory - 1
            For Y = 0 To Send_SMS.Rows.Count - 1
                If People_memory(X) = Send_SMS.Item(3, Y).Value = True Then
                    Send_SMS.Item(0, Y).Value = False
                    Exit For
                End If
            Next
        Next
        ' Counts every ticked row, including ones ticked by hand, so Tag_Amount reflects the grid
        ' as it now stands rather than the count load_People set.
        cnt = 0
        For X = 0 To Send_SMS.RowCount - 1
            If Send_SMS.Item(0, X).Value = True Then
                cnt += 1
            End If
        Next X
        Tag_Amount.Text = cnt

        Call Work_Out_Txt_Costs()
    End Sub
    ''' <summary>
    ''' Records the ids (column 3) of people the user has unticked, so a later reload can reapply
    ''' those choices. memory_active guards against re-entry: while it is -1 the call returns at
    ''' once. The list is only rebuilt when Roster_memory_change is -1, and that flag is reset to 0
    ''' here, so later calls keep the first snapshot. Example: rows for id 5 (ticked) and id 8
    ''' (unticked) give People_memory(0) = 8 and pos_tagged_memory = 1.
    ''' </summary>
    Public Sub Remember_People()
        Dim X As Integer

        If memory_active = -1 Then
            Exit Sub
        End If
        memory_active = -1
        If Roster_memory_change = -1 Then
            Roster_memory_change = 0
            ' Sized to the row count so every row could fit; pos_tagged_memory tracks how many
            ' slots are in use, and Redo_people_Tagged reads only that many.
            ReDim People_memory(Send_SMS.Rows.Count - 1)
            pos_tagged_memory = 0
            For X = 0 To Send_SMS.Rows.Count - 1
                If Send_SMS.Item(0, X).Value = False Then
                    People_memory(pos_tagged_memory) = Send_SMS.Item(3, X).Value
                    pos_tagged_memory += 1
                End If
            Next
        End If
        memory_active = 0
    End Sub
    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Call Me.Close()
    End Sub
    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub SMS_Reminder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Sms_Tracking_Control.Dispose()
        Call Dispose()
    End Sub
    Private Sub SMS_Reminder_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' The error folder is only checked when the to-send folder has no *.Qsm files; a file in
    ''' either folder makes the queue button show image 3, otherwise image 2.
    ''' </summary>
    Public Sub Check_for_Queue_files()
        Dim cnt As Integer = 0

        cnt = CountFiles(Sms_To_Send_Path, "*.Qsm")
        If cnt = 0 Then
            cnt = CountFiles(Sms_Error_Send_Path, "*.Qsm")
        End If
        If cnt > 0 Then
            ToolStripButton_Queue.Image = ImageList1.Images(3)
        Else
            ToolStripButton_Queue.Image = ImageList1.Images(2)
        End If
    End Sub
    ''' <summary>
    ''' Ticks may have changed inside the tracking dialog, so the tracking icon and costs are
    ''' refreshed once it closes.
    ''' </summary>
    Private Sub ToolStripButton1_tracking_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_tracking.Click
        Call Sms_Tracking_Control.ShowDialog()
        Call Check_for_tag()
    End Sub
    Public Sub Check_for_tag()
        ' Starts at 0 and becomes -1 once any tracking row is ticked, which selects the active
        ' icon.
        Dim tag_active As Integer

        ' Reset before counting so the total only reflects ticks in the tracking grid now.
        tracking_tag_total = 0
        For X = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            If Tracking_Datagridview_Global.Rows.Item(X).Cells(0).Value = True Then
                tag_active = -1
                tracking_tag_total += 1
            End If
        Next
        If tag_active = -1 Then
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_active
        Else
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_None
        End If
        Call Work_Out_Txt_Costs()
    End Sub
    Private Sub ToolStripButton_Queue_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Queue.Click
        ' Read by launch_Queue and passed to Activate_Sms_Queue; this button always passes 0.
        Auto_Start_Send = 0
        Call launch_Queue()
    End Sub
    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        ' only here as it messes with the press status light
    End Sub
    ''' <summary>
    ''' Hands the queue every stored account setting, then starts Timer1 to poll for the queue's
    ''' flag files until it finishes.
    ''' </summary>
    Private Sub launch_Queue()

        Call Sms_Module.Activate_Sms_Queue(Auto_Start_Send, Sms_Option, Sms_Name, Sms_Password, Sms_Return_Mobile, Sms_International_Area, Sms_Cost, Sms_First_Digits, Sms_Local_Area, Sms_Low_Amount, Sms_Daylight_Saving)
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' While Queue_Active.Dat exists nothing happens and the timer keeps ticking. Once it is gone
    ''' the queue is taken as finished, so the queue icon is refreshed, polling stops and any
    ''' leftover Queue_Sent.Dat is removed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If System.IO.File.Exists(Sms_Data_Path & "Queue_Active.Dat") = False Then
            Call Check_for_Queue_files()
            Timer1.Enabled = False
            If System.IO.File.Exists(Sms_Data_Path & "Queue_Sent.Dat") Then
                System.IO.File.Delete(Sms_Data_Path & "Queue_Sent.Dat")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs after the form is visible, so the balance dialog shows over it. With both an account
    ''' name and a password present, the settings go to Sms_Get_Balance through the PassA to PassE
    ''' globals, and pass1, pass_1, PassA and pass2 are read back afterwards. Without them pass1 is
    ''' forced to -1, so the no-connection branch runs and Panel1 is disabled.
    ''' </summary>
    Private Sub SMS_Reminder_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            If Len(Sms_Name) > 0 And Len(Sms_Password) > 0 Then
                PassA = Sms_Name
                PassB = Sms_Password
                PassC = Sms_International_Area
                PassD = Sms_Low_Amount
                PassE = Sms_Cost
                Call Sms_Get_Balance.ShowDialog()
            Else
                pass1 = -1
                Call MsgBox("This SMS program is yet to be configured with your personal SMS account settings." _
                & Carriage_R_D _
                & "To configure Pastoral Care return to the 'Main Menu' choose the 'Setup' option then choose 'Global Settings' now choose the 'SMS Configuration area'", vbInformation, Pc)
                Panel1.Enabled = False
            End If

            ' A pass1 of -1 means no balance was obtained, so credit shows as zero. Otherwise
            ' pass1 is reset to 0, the credit comes from pass_1, its label text from PassA and the
            ' text count from pass2.
            If pass1 = -1 Then
                No_Connection.Visible = True
                connection_established.Visible = False
                Label_Available_Credit.Text = "$0.00"
                Label_Txt_available.Text = "0"
                Sms_Credit_Available = 0
            Else
                No_Connection.Visible = False
                connection_established.Visible = True
                pass1 = 0
                Sms_Credit_Available = pass_1
                Label_Available_Credit.Text = PassA
                Label_Txt_available.Text = pass2
            End If
        Catch ex As Exception
            Call err("Roster SMS Reminder Shown", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only moves the selection highlight off the other list; its ticks are untouched.
    ''' </summary>
    Private Sub Project_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project.GotFocus
        Duty.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' ItemCheck fires before the item's state changes, so the clicked item is read from e.NewValue
    ''' while the others use GetItemChecked. The handler rebuilds the duty and date lists and the
    ''' project_id filter from the ticked projects, then restores the earlier duty ticks and date by
    ''' matching their text. While Loading_New_Roster_data is -1 it does nothing.
    ''' </summary>
    Private Sub Project_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Project.ItemCheck
        Dim Save_Duty_A() As String
        Dim Save_Start_A As String
        Dim Save_Status As Integer
        Dim Filter_Active As Integer
        Dim Temp1 As String
        Dim id As Integer
        Dim Temp_Name As String
        Dim UBound_A As Integer
        Try
            If Loading_New_Roster_data = -1 Then
                Exit Sub
            End If
            ' Snapshot taken before anything is cleared, so Redo_people_Tagged at the end can
            ' reapply it.
            Call Remember_People()
            ' Ticked duty texts are saved before the list is cleared, filling only the first
            ' UBound_A slots; the selected date is saved only when at least one duty was ticked.
            ReDim Save_Duty_A(Duty.Items.Count)
            UBound_A = 0
            Save_Status = 0
            Save_Start_A = ""

            For X = 0 To Duty.Items.Count - 1
                If Duty.GetItemChecked(X) Then
                    Save_Duty_A(UBound_A) = ListDesc(Duty, X)
                    UBound_A += 1
                    Save_Status = -1
                End If
            Next
            If Save_Status = -1 Then
                Save_Start_A = ListDesc(start, -1)
            End If

            start.Items.Clear()
            Duty.Items.Clear()
            project_id = ""

            Filter_Active = 0
            ' Builds an OR list of project ids: ticking ids 3 and 7 gives "[roster_project_id]=3
            ' OR [roster_project_id]=7 OR ", trimmed below to " ([roster_project_id]=3 OR
            ' [roster_project_id]=7)". With nothing ticked project_id stays empty, no query runs
            ' and both lists remain empty.
            For X = 0 To Project.Items.Count - 1
                If X = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        Filter_Active += 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, X) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(X) Then
                        Filter_Active += 1
                        project_id = project_id & "[roster_project_id]=" & ListItemD(Project, X) & " OR "
                    End If
                End If
            Next X

            Save_Status = -1
            If Len(project_id) > 0 Then
                ' Dropping four characters removes the trailing " OR ".
                project_id = Left1(project_id, Len(project_id) - 4)
                project_id = " (" & project_id & ")"
            End If
            If Len(project_id) > 0 Then
                ' Duties from every ticked project are listed as "project \ duty", with the
                ' project name looked up by id in tbl_roster_project; a duty whose project row is
                ' not found is left out.
                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & project_id & ";")
                OpenSV2("tbl_roster_project")
                For Z = 0 To MaxRowSV
                    If Save_Status = -1 Then
                        id = ViewSV("roster_project_id", Z)
                        Dim Row As Object = LRow2("Roster_project_id =" & id)
                        If Row.length > 0 Then
                            Temp_Name = Vrow(Row(0)("roster_project"))
                            ListBuild(Duty, Temp_Name & " \ " & Duty_Fix(ViewSV("duty", Z)), ViewSV("duty_id", Z))
                        End If
                    Else
                        ListBuild(Duty, Duty_Fix(ViewSV("duty", Z)), ViewSV("duty_id", Z))
                    End If
                Next Z

                ' One entry per distinct roster date for the same projects, newest first; dates
                ' that Date_Short_Time turns into empty text are skipped.
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & project_id _
                & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")

                For Z = 0 To MaxRowSV
                    Temp1 = Date_Short_Time(ViewSV("Date1", Z))
                    If Len(Temp1) > 0 Then
                        start.Items.Add(Temp1)
                    End If
                Next
            End If

            ' This second pass only asks whether any project is ticked, again using e.NewValue for
            ' the clicked one, and that decides whether the duty controls are usable.
            Filter_Active = 0
            For X = 0 To Project.Items.Count - 1
                If X = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        Filter_Active = -1
                        Exit For
                    End If
                Else
                    If Project.GetItemChecked(X) Then
                        Filter_Active = -1
                        Exit For
                    End If
                End If
            Next X

            If Filter_Active = -1 Then
                If Duty_label.Enabled = False Then
                    Duty_label.Enabled = True
                    Duty.Enabled = True
                    Select_All.Enabled = True
                    Unselect.Enabled = True
                End If
            Else
                If Duty_label.Enabled Then
                    Duty_label.Enabled = False
                    Duty.Enabled = False
                    Select_All.Enabled = False
                    Unselect.Enabled = False
                End If
            End If

            ' The date list is always disabled here; re-ticking a saved duty below raises
            ' Duty_ItemCheck, which enables it again.
            date_label.Enabled = False
            start.Enabled = False
            Call Turn_Grid_off()

            Filter_Active = 0
            ' Re-ticks each duty whose text matches a saved one; duties of an unticked project no
            ' longer exist and are dropped. Each SetItemChecked raises Duty_ItemCheck, which
            ' rebuilds Duty_build, but no people load yet because the cleared date list has no
            ' selection.
            For X = 0 To UBound_A - 1
                For Y = 0 To Duty.Items.Count - 1
                    Temp1 = ListDesc(Duty, Y)
                    If Temp1 = Save_Duty_A(X) Then
                        Duty.SetItemChecked(Y, True)
                        Filter_Active = -1
                    End If
                Next Y
            Next X

            ' The saved date is restored only when some duty survived; setting SelectedIndex
            ' raises start_SelectedIndexChanged, which reloads the people. If that date is no
            ' longer listed, the grid stays off.
            If Filter_Active = -1 Then
                If Len(Save_Start_A) > 0 Then
                    For X = 0 To start.Items.Count - 1
                        Temp1 = start.Items.Item(X).ToString
                        If Save_Start_A = Temp1 Then
                            start.SelectedIndex = X
                            Exit For
                        End If
                    Next X
                End If
            End If

            ' Runs whether or not the grid was reloaded, so counts and costs always match the
            ' current ticks.
            Call Redo_people_Tagged()
        Catch ex As Exception
            Call err("Roster SMS Reminder - Load Setup", ex)
        End Try
    End Sub
    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Only clears the project highlight; project ticks are kept.
    ''' </summary>
    Private Sub Order_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Duty.GotFocus
        Project.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Builds Duty_build from the ticked duties, using e.NewValue for the clicked item. Example:
    ''' duties 12 and 15 ticked give " AND ([Duty_id]=12 OR [Duty_id]=15)", which load_People
    ''' appends to project_id. Any tick enables the date list and reloads people when a date is
    ''' already chosen; no ticks hide the grid and clear the date.
    ''' </summary>
    Private Sub Duty_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Duty.ItemCheck
        Try
            If Loading_New_Roster_data = -1 Then
                Exit Sub
            End If
            Call Remember_People()

            Dim Filter_Active As Integer
            Dim Temp_Duty_Count As Integer

            Filter_Active = 0
            Duty_build = ""

            For X = 0 To Duty.Items.Count - 1
                If X = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        Temp_Duty_Count += 1
                        Duty_build = Duty_build & "[Duty_id]=" & ListItemD(Duty, X) & " OR "
                        Filter_Active = -1
                    End If
                Else
                    If Duty.GetItemChecked(X) Then
                        Temp_Duty_Count += 1
                        Duty_build = Duty_build & "[Duty_id]=" & ListItemD(Duty, X) & " OR "
                        Filter_Active = -1
                    End If
                End If
            Next X

            If Len(Duty_build) > 0 Then
                Duty_build = Left1(Duty_build, Len(Duty_build) - 4)
                Duty_build = " AND (" & Duty_build & ")"
            End If

            If Filter_Active = -1 Then
                If start.SelectedIndex > -1 Then
                    Call load_People()
                End If
                If date_label.Enabled = False Then
                    date_label.Enabled = True
                    start.Enabled = True
                End If
            Else
                Call Turn_Grid_off()
                If date_label.Enabled Then
                    date_label.Enabled = False
                    start.Enabled = False
                    start.SelectedIndex = -1
                End If
            End If
            Call Redo_people_Tagged()
        Catch ex As Exception
            Call err("Roster SMS Reminder - Duty Check", ex)
        End Try
    End Sub
    Private Sub Order_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Duty.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Clears both list highlights only; ticks are kept.
    ''' </summary>
    Private Sub start_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles start.GotFocus
        Duty.SelectedIndex = -1
        Project.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' A selection cleared to -1, as Duty_ItemCheck does, is ignored; a real date choice snapshots
    ''' unticked people, reloads the grids and reapplies the snapshot.
    ''' </summary>
    Private Sub start_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles start.SelectedIndexChanged
        If start.SelectedIndex <> -1 Then
            Call Remember_People()
            Call load_People()
            Call Redo_people_Tagged()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds both people grids for the chosen projects, duties and date, ordered by surname,
    ''' primary name, position and person id. The query joins project_id, Duty_build and a date
    ''' clause, so Project_ItemCheck and Duty_ItemCheck must have built those first. A person
    ''' rostered several times ends up as one row, with later assignments appended to it.
    ''' </summary>
    Sub load_People()
        Dim My_Date As String
        Dim SQL_order As String
        Dim id As Integer
        Dim Surname_ID As Integer
        Dim date1 As String
        Dim FullName As String
        Dim Text_Amount As Integer
        Try
            If start.SelectedIndex = -1 Then
                Exit Sub
            End If
            Call CursorBusy()

            Dim Mobile_Type As String = ""
            My_Date = DB_Date_Format(ListDesc(start, -1))
            ' Chr(35) is "#", so the formatted date is wrapped as a #-delimited date literal
            ' inside the AND clause.
            My_Date = " AND ([Date1] = " & Chr(35) & My_Date & Chr(35) & " )"
            OpenSV("Qry_Sms_Main_Menu_Group")
            SQL_order = " ORDER BY [Surname], [primary_name], [Position1], [Person_id]"
            OpenSV2("SELECT * FROM [qry_roster_participation_Reminder] WHERE " & project_id & Duty_build & My_Date & SQL_order & ";")

            Send_SMS.Rows.Clear()
            No_Mobile.Rows.Clear()
            Text_Amount = 0
            For X = 0 To MaxRowSV2
                id = ViewSV2("Person_id", X)
                ' With any format filter on, only people whose id appears in column 3 of
                ' Master_Table are kept; the rest jump to Record_Fnd and appear in neither grid.
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    Dim cnt1 As Integer = 0
                    For Y = 0 To Master_Table.Rows.Count - 1
                        If Val(Master_Table.Rows(Y).Item(3)) = id Then
                            cnt1 = -1
                            Exit For
                        End If
                    Next Y
                    ' change ask on filtered process not to list fields excluded
                    If cnt1 = 0 Then
                        GoTo Record_Fnd
                    End If
                End If
                'load up next

                Surname_ID = ViewSV2("Surname_id", X)
                ' FullName holds the selected date's text and date1 holds "project\duty"; in
                ' Send_SMS they go into columns 4 and 8.
                FullName = ListDesc(start, -1)
                date1 = ViewSV2("Roster_project", X) & "\" & Duty_Fix(ViewSV2("Duty", X))
                Dim Work_Active As Integer = 0

                ' to build a list of assignments if more than one.
                For Y = 0 To Send_SMS.Rows.Count - 1
                    ' Example: someone rostered on Music\Piano and Music\Vocals gets one row whose
                    ' column 8 reads "Music\Piano; Music\Vocals".
                    If Send_SMS.Item(3, Y).Value = id Then
                        Send_SMS.Item(8, Y).Value = Send_SMS.Item(8, Y).Value & "; " & date1
                        Work_Active = -1
                    End If
                Next
                'build a mo mobile list if more than one
                If Work_Active = 0 Then
                    ' Same merge for people without a mobile, matched on column 2, with ";" and
                    ' FullName appended to column 3.
                    For Y = 0 To No_Mobile.Rows.Count - 1
                        If No_Mobile.Item(2, Y).Value = id Then
                            No_Mobile.Item(3, Y).Value = No_Mobile.Item(3, Y).Value & ";" & FullName
                            Work_Active = -1
                        End If
                    Next
                End If

                ' First sighting of this person, so the mobile lookup decides the grid. Send_SMS
                ' rows are added ticked, in the column order tick, primary name, surname, id, date
                ' text, mobile, mobile type, Surname_ID, assignments, and each one counts toward
                ' Text_Amount.
                If Work_Active = 0 Then
                    ' yet to process person
                    Dim Surname As String
                    Dim primary_name As String
                    Dim Mobile As String

                    Surname = Given_Name("QRY_1", X, Dtset_S_V2)
                    primary_name = Roster_Surname3(X)
                    ' Mobile_Type is filled by reference with the kind of number found, or cleared
                    ' when none is usable.
                    Mobile = Find_Mobile_Nembers(id, Mobile_Type)

                    If Len(Mobile) > 0 Then
                        Text_Amount += 1
                        Send_SMS.Rows.Add(True, primary_name, Surname, id, FullName, Mobile, Mobile_Type, Surname_ID, date1)
                    Else
                        No_Mobile.Rows.Add(primary_name, Surname, id, FullName)
                    End If
                End If
Record_Fnd:
110:
            Next X

            ' Tag_Amount starts as the number of people with a mobile because all are ticked;
            ' callers then run Redo_people_Tagged, which recounts after remembered untagging.
            If Send_SMS.Rows.Count > 0 Or No_Mobile.Rows.Count > 0 Then
                Tag_Amount.Text = Text_Amount
                Call turn_grid_on()
            Else
                Tag_Amount.Text = 0
                Call Turn_Grid_off()
                ' The note about filters is added only when a format filter is active, since it
                ' may have excluded everyone.
                If Format_Filter_Active = -1 Or Format_Filter_Tagging_Active = -1 Or Format_Filter_More_Active = -1 Then
                    Call MsgBox("Nobody has been rostered on for the selected Event\Duty\Date" & Carriage_R_D & "Please note you have some filters in place which will be restricting the available people", vbInformation, Pc)
                Else
                    Call MsgBox("Nobody has been rostered on for the selected Event\Duty\Date", vbInformation, Pc)
                End If
            End If

            If No_Mobile.Rows.Count > 0 Then
                No_Mobile.Rows.Item(No_Mobile.CurrentRow.Index).Selected = False 'take away any highlighting so no warning sign if any blank records
            End If
            Call Work_Out_Txt_Costs()
            Call CursorFree()
        Catch ex As Exception
            Call err("Roster SMS Reminder - Load People", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Prefers the personal mobile and falls back to the family mobile when the personal one yields
    ''' nothing. Unless Hidden_Mobile is checked, a number is only used when its hidden flag is 0;
    ''' checking the box ignores both flags. Example: personal flag set, family flag 0, box
    ''' unchecked returns the family number with typ "Family Mobile". An unknown id returns empty;
    ''' on an exception the error is reported and empty is returned.
    ''' </summary>
    Public Function Find_Mobile_Nembers(ByVal id As Integer, ByRef typ As String) As String
        Try

            Dim id_mobile As String = ""

            Dim Row As Object = LRow("person_ID =" & id)
            If Row.length > 0 Then
                If Hidden_Mobile.Checked = False Then
                    If Srow(Row, "Mobile_Hidden") = 0 Then
                        id_mobile = Srow(Row, "Mobile_Phone")
                        typ = "Personal Mobile"
                    End If
                Else
                    id_mobile = Srow(Row, "Mobile_Phone")
                    typ = "Personal Mobile"
                End If
                If Len(id_mobile) = 0 Then
                    If Hidden_Mobile.Checked = False Then
                        If Srow(Row, "Family_mobile_Hidden") = 0 Then
                            id_mobile = Srow(Row, "Family_mobile")
                            typ = "Family Mobile"
                        End If
                    Else
                        id_mobile = Srow(Row, "Family_mobile")
                        typ = "Family Mobile"
                    End If
                End If
            End If
            ' typ can be set before an empty number is read, so it is cleared whenever no usable
            ' number was found.
            If Len(id_mobile) = 0 Then
                typ = ""
            End If
            Return id_mobile
        Catch ex As Exception
            Call err("Roster SMS Reminder - Find Mobile Number", ex)
            Return ""
        End Try

    End Function
    Private Sub No_Mobile_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles No_Mobile.CellContentClick

    End Sub
End Class
