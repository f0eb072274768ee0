''' <summary>
''' Transfers roll attendance counts for one date into a weekly statistics project. Load lays out up
''' to seven rows from the owning Roll form's attendance list and records each row's attendance
''' value in pos and find_match. It then fills the project list and restores the project and group
''' choices saved by the last transfer; choosing a project refills the seven group combos. Shown
''' rebuilds the master table through a progress dialog, counts people and visitors per attendance
''' value and fills the rows, then sets loaded so later edits recompute a row's total. The transfer
''' button writes each chosen row's total into tbl_weekly_amount for the chosen date under a network
''' lock, and saves the choices to Tbl_Roll_tansfer_values for the next Load.
''' </summary>
Public Class Roll_Transfer
    ''' <summary>
    ''' Attendance value of each displayed row, in row order. Shown uses pos(row) to index its
    ''' per-value people and visitor counts. It starts empty in Load and grows by one for each
    ''' accepted item.
    ''' </summary>
    Private pos() As Integer
    ''' <summary>
    ''' Index of the last displayed row, 0 to 6, or -1 when no attendance item was accepted. It
    ''' bounds the fill loop in Shown.
    ''' </summary>
    Private top_pos As Integer
    ''' <summary>
    ''' Stays 0 until Shown has filled every row, then becomes -1. The TextChanged handlers only
    ''' recompute totals once it is -1, so the initial fill does not trigger them.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Seven slots, 0 to 6, holding each row's attendance value. They name the attendanceN columns
    ''' of Tbl_Roll_tansfer_values, and a slot left at 0 is skipped when saving.
    ''' </summary>
    Private find_match(6) As Integer

    Private Sub Roll_Transfer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
    Private Sub Roll_Transfer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Help is keyed by the form's Tag, the same value btn_Help passes.
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()

        ' The scale calls bracket InitializeComponent: one runs before the controls exist and one
        ' after they are created.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roll_Transfer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim x As Integer
        Dim match As Integer
        Dim height1 As Integer = Nothing
        Dim count As Integer

        Try
            LoadHelp(Me)

            ' pos restarts empty on every load, because ReDim to upper bound -1 gives a
            ' zero-length array. count -1 means no row has been used yet.
            ReDim pos(-1)
            count = -1

            For x = 0 To CType(Me.Owner, Roll).attendance.Items.Count - 1
                match = ListItemD(CType(Me.Owner, Roll).attendance, x)

                ' Items with a value of 8 or more are skipped. Each kept item takes the next free
                ' row, so row N shows the Nth kept item, not the Nth list item. Example: item
                ' values 1, 9, 3 fill row 1 with value 1 and row 2 with value 3.
                If match < 8 Then
                    count = count + 1
                    ' An eighth or later kept item matches no case and gets no row, but it is
                    ' still appended to pos and raises count.
                    Select Case count
                        Case 0
                            Me.att_name_1.Text = CType(Me.Owner, Roll).attendance.Items(x).ToString
                            find_match(0) = match
                            Me.att_1.Visible = True
                            Me.att_name_1.Visible = True
                            Me.Vis_1.Visible = True
                            Me.tot_1.Visible = True
                            Me.wk_1.Visible = True
                        Case 1
                            Me.att_name_2.Text = CType(Me.Owner, Roll).attendance.Items(x).ToString
                            find_match(1) = match
                            Me.att_2.Visible = True
                            Me.att_name_2.Visible = True
                            Me.Vis_2.Visible = True
                            Me.tot_2.Visible = True
                            Me.wk_2.Visible = True
                        Case 2
                            Me.att_name_3.Text = CType(Me.Owner, Roll).attendance.Items(x).ToString
                            find_match(2) = match
                            Me.att_3.Visible = True
                            Me.att_name_3.Visible = True
                            Me.Vis_3.Visible = True
                            Me.tot_3.Visible = True
                            Me.wk_3.Visible = True
                        Case 3
                            Me.att_name_4.Text = CType(Me.Owner, Roll).attendance.Items(x).ToString
                            find_match(3) = match
                            Me.att_4.Visible = True
                            Me.att_name_4.Visible = True
                            Me.Vis_4.Visible = True
                            Me.tot_4.Visible = True
                            Me.wk_4.Visible = True
                        Case 4
                            Me.att_name_5.Text = CType(Me.Owner, Roll).attendance.Items(x).ToString
                            find_match(4) = match
                            Me.att_5.Visible = True
                            Me.att_name_5.Visible = True
                            Me.Vis_5.Visible = True
                            Me.tot_5.Visible = True
                            Me.wk_5.Visible = True
                        Case 5
                            Me.att_name_6.Text = CType(Me.Owner, Roll).attendance.Items(x).ToString
                            find_match(5) = match
                            Me.att_6.Visible = True
                            Me.att_name_6.Visible = True
                            Me.Vis_6.Visible = True
                            Me.tot_6.Visible = True
                            Me.wk_6.Visible = True
                        Case 6
                            Me.att_name_7.Text = CType(Me.Owner, Roll).attendance.Items(x).ToString
                            find_match(6) = match
                            Me.att_7.Visible = True
                            Me.att_name_7.Visible = True
                            Me.Vis_7.Visible = True
                            Me.tot_7.Visible = True
                            Me.wk_7.Visible = True
                    End Select
                    ' pos grows in step with count, so pos(count) holds the value of the row just
                    ' filled.
                    ReDim Preserve pos(UBound(pos) + 1)
                    pos(pos.GetUpperBound(0)) = ListItemD(CType(Me.Owner, Roll).attendance, x)

                End If

            Next x
            top_pos = count

            ' The button row sits 20 pixels below the last visible group combo, and the form ends
            ' 50 pixels below the buttons. With no kept item, count stays -1, no case matches and
            ' height1 keeps its initial 0, so the buttons move to the top of the form.
            Select Case count
                Case 0
                    height1 = Me.wk_1.Top + Me.wk_1.Height + 20
                Case 1
                    height1 = Me.wk_2.Top + Me.wk_2.Height + 20
                Case 2
                    height1 = Me.wk_3.Top + Me.wk_3.Height + 20
                Case 3
                    height1 = Me.wk_4.Top + Me.wk_4.Height + 20
                Case 4
                    height1 = Me.wk_5.Top + Me.wk_5.Height + 20
                Case 5
                    height1 = Me.wk_6.Top + Me.wk_6.Height + 20
                Case 6
                    height1 = Me.wk_7.Top + Me.wk_7.Height + 20
            End Select

            Me.btn_Help.Top = height1
            Me.btn_transfer.Top = height1
            Me.Btn_Close.Top = height1
            Me.Height = Me.btn_Help.Top + Me.btn_Help.Height + 50

            ' chooces the next date setting as this is the most likely reason why people would do this

            Me.add_date.Value = CDate(CType(Me.Owner, Roll).Old_Record.Items(CType(Me.Owner, Roll).Old_Record.SelectedIndex).ToString)
            ' load the project list

            OpenSV("Qry_weekly_load_project")
            ' The loop runs to MaxRowSV inclusive. Each project is added with its
            ' weekly_project_id as item data, which ListItemD reads back later.
            For x = 0 To MaxRowSV
                ListBuild(project, ViewSV("weekly_project", x), ViewSV("weekly_project_id", x))
            Next

            ' With no project the form closes from Load. Exit Sub stops the restore steps below
            ' from running.
            If project.Items.Count = 0 Then
                MsgBox("You are unable to access the Transfer function as no weekly statistics projects have been setup yet", MsgBoxStyle.Information, Pc)
                Me.Close()
                Exit Sub
            End If

            ' The first row of this table holds the choices saved by the last transfer: the
            ' project's list position and, for each attendance value, the combo index plus 2.
            OpenSV2("Tbl_Roll_tansfer_values")

            If MaxRowSV2 > -1 Then

                ' The saved project is a list position, not an id, and it is used only while still
                ' in range. Setting SelectedIndex runs project_SelectedIndexChanged, which fills
                ' the group combos before they are restored below.
                count = CInt(ViewSV2("weekly_project", 0))
                If project.Items.Count > count Then
                    project.SelectedIndex = count
                End If

                If Me.wk_1.Visible Then
                    match = find_match(0)
                    ' Str puts a leading space before a positive number, so Trim is needed to
                    ' build the column name; value 3 gives attendance3. Val of a missing or empty
                    ' value is 0.
                    count = CInt(Val(ViewSV2("attendance" & Trim(Str(match)), 0)))
                    ' Saved values are the combo index plus 2, so a saved 5 restores index 3 and a
                    ' saved 1 restores -1, meaning no selection. A saved 0 gives -2, which
                    ' SelectedIndex rejects, and the empty Catch leaves the combo unselected.
                    Try
                        If Me.wk_1.Items.Count > count - 1 Then
                            Me.wk_1.SelectedIndex = count - 2
                        End If
                    Catch ex As Exception

                    End Try
                End If

                ' Row 2 is restored the same way from its own attendance column, and rows 3 to 7
                ' below repeat the pattern.
                If Me.wk_2.Visible Then
                    match = find_match(1)
                    count = CInt(Val(ViewSV2("attendance" & Trim(Str(match)), 0)))
                    Try
                        If Me.wk_2.Items.Count > count - 1 Then
                            Me.wk_2.SelectedIndex = count - 2
                        End If
                    Catch ex As Exception

                    End Try
                End If

                If Me.wk_3.Visible Then
                    match = find_match(2)
                    count = CInt(Val(ViewSV2("attendance" & Trim(Str(match)), 0)))
                    Try
                        If Me.wk_3.Items.Count > count - 1 Then
                            Me.wk_3.SelectedIndex = count - 2
                        End If
                    Catch ex As Exception

                    End Try
                End If


                If Me.wk_4.Visible Then
                    match = find_match(3)
                    count = CInt(Val(ViewSV2("attendance" & Trim(Str(match)), 0)))
                    Try
                        If Me.wk_4.Items.Count > count - 1 Then
                            Me.wk_4.SelectedIndex = count - 2
                        End If
                    Catch ex As Exception

                    End Try
                End If

                If Me.wk_5.Visible Then
                    match = find_match(4)
                    count = CInt(Val(ViewSV2("attendance" & Trim(Str(match)), 0)))
                    Try
                        If Me.wk_5.Items.Count > count - 1 Then
                            Me.wk_5.SelectedIndex = count - 2
                        End If
                    Catch ex As Exception

                    End Try
                End If

                If Me.wk_6.Visible Then
                    match = find_match(5)
                    count = CInt(Val(ViewSV2("attendance" & Trim(Str(match)), 0)))
                    Try
                        If Me.wk_6.Items.Count > count - 1 Then
                            Me.wk_6.SelectedIndex = count - 2
                        End If
                    Catch ex As Exception

                    End Try
                End If

                ' The last row uses slot 6 of find_match. A row that Load left hidden is never
                ' restored.
                If Me.wk_7.Visible Then
                    match = find_match(6)
                    count = CInt(Val(ViewSV2("attendance" & Trim(Str(match)), 0)))
                    Try
                        If Me.wk_7.Items.Count > count - 1 Then
                            Me.wk_7.SelectedIndex = count - 2
                        End If
                    Catch ex As Exception

                    End Try
                End If



            Else
                ' When there are no saved choices, the first project is selected, which also fills
                ' the group combos.
                If project.Items.Count > 0 Then
                    project.SelectedIndex = 0
                End If

            End If

        Catch ex As Exception

            ' Any other failure in Load is reported under this label, and the form stays open with
            ' whatever was filled so far.
            err("Roll Transfer load", ex, "")
        End Try
    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub


    Private Sub Roll_Transfer_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim datec As Object
        Dim rowx As Integer
        Dim error_location As String
        Dim x As Integer
        Dim x1() As Integer
        Dim x2() As Integer
        Dim attend(7) As Integer

        Dim y As Integer

        Try
            ' The master table is rebuilt by the modal progress dialog using these shared
            ' settings. The sort override is -1 only while ShowDialog runs and is reset to 0
            ' afterwards.
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            ' An empty master table leaves nothing to count, so the form closes before any row is
            ' filled.
            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for doing an analysis on", MsgBoxStyle.Information, Pc)
                Me.Close()
                Exit Sub
            End If

            CursorBusy()

            ' x1 receives one person's decoded flags. x2 counts, for each attendance value 1 to
            ' 11, the people whose flag is -1. attend holds the visitor count for each service id
            ' from 0 to 7.
            ReDim x1(11)
            ReDim x2(11)
            ReDim attend(7)

            ' pass1 and pass2 are shared values, used here as the roll project id and roll date
            ' id. The set is opened once and then filtered for each person below.
            OpenSV("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=" & pass1 & " AND [roll_date_id]=" & pass2 & ";")

            For rowx = 0 To Master_Table.Rows.Count - 1

                If MaxRowSV > -1 Then
                    ' LRow filters the open set by the person id taken from column 3 of the master
                    ' row. datec is late bound, so length and the row indexing resolve at run
                    ' time. A person with no roll row adds nothing.
                    datec = LRow("person_id=" & Val(Master_Table.Rows(rowx).Item(3)))
                    If datec.length > 0 Then

                        x = Vrow(datec(0)("attendance"))
                        ' convert_roll_from_decimal unpacks the stored attendance number into x1,
                        ' and only slots 1 to 11 are read. Example: if slots 2 and 5 come back -1
                        ' for a person, x2(2) and x2(5) each rise by one.
                        convert_roll_from_decimal(x1, x)

                        For y = 1 To 11
                            If x1(y) = -1 Then x2(y) = x2(y) + 1
                        Next y

                    End If
                End If
            Next rowx

            ' Visitor rows for the date are keyed by service id. A later row with the same id
            ' overwrites the earlier one, and ids of 0 or below are skipped.
            OpenSV("SELECT * FROM [tbl_roll_visitors] WHERE [roll_date_id]=" & pass2 & ";")
            For x = 0 To MaxRowSV
                If ViewSV("service_id", x) > 0 Then
                    attend(ViewSV("service_id", x)) = ViewSV("visitors", x)
                End If

            Next x

            ' Row x shows the people count and visitor count for its attendance value pos(x), plus
            ' their sum. Example: pos(0)=3 with x2(3)=12 and attend(3)=4 shows 12, 4 and 16 in row
            ' 1.
            For x = 0 To top_pos

                Select Case x
                    Case 0
                        Me.att_1.Text = CStr(x2(pos(x)))
                        Me.Vis_1.Text = CStr(attend(pos(x)))
                        Me.tot_1.Text = CStr(x2(pos(x)) + attend(pos(x)))
                    Case 1
                        Me.att_2.Text = CStr(x2(pos(x)))
                        Me.Vis_2.Text = CStr(attend(pos(x)))
                        Me.tot_2.Text = CStr(x2(pos(x)) + attend(pos(x)))
                    Case 2
                        Me.att_3.Text = CStr(x2(pos(x)))
                        Me.Vis_3.Text = CStr(attend(pos(x)))
                        Me.tot_3.Text = CStr(x2(pos(x)) + attend(pos(x)))

                    Case 3
                        Me.att_4.Text = CStr(x2(pos(x)))
                        Me.Vis_4.Text = CStr(attend(pos(x)))
                        Me.tot_4.Text = CStr(x2(pos(x)) + attend(pos(x)))
                    Case 4
                        Me.att_5.Text = CStr(x2(pos(x)))
                        Me.Vis_5.Text = CStr(attend(pos(x)))
                        Me.tot_5.Text = CStr(x2(pos(x)) + attend(pos(x)))

                    Case 5
                        Me.att_6.Text = CStr(x2(pos(x)))
                        Me.Vis_6.Text = CStr(attend(pos(x)))
                        Me.tot_6.Text = CStr(x2(pos(x)) + attend(pos(x)))

                    Case 6
                        Me.att_7.Text = CStr(x2(pos(x)))
                        Me.Vis_7.Text = CStr(attend(pos(x)))
                        Me.tot_7.Text = CStr(x2(pos(x)) + attend(pos(x)))


                End Select


            Next x

            ' loaded is set only after every row is filled, so the direct writes above do not
            ' trigger a recompute.
            loaded = -1
            CursorFree()
        Catch ex As Exception
            error_location = ""
            ' Errors are reported with an empty location, and the cursor is not freed on this
            ' path.
            Call err("Roll Transfer Shown", ex, error_location)
        End Try
    End Sub

    Private Sub att_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles att_1.KeyPress
        ' All 21 att, Vis and tot boxes route their key presses through the shared Numbers_Only
        ' filter.
        Numbers_Only(e)
    End Sub

    Private Sub Vis_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vis_1.KeyPress
        Numbers_Only(e)
    End Sub
    Private Sub tot_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tot_1.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub att_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles att_2.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub Vis_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vis_2.KeyPress
        Numbers_Only(e)
    End Sub
    Private Sub tot_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tot_2.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub att_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles att_3.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub Vis_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vis_3.KeyPress
        Numbers_Only(e)

    End Sub
    Private Sub tot_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tot_3.KeyPress
        Numbers_Only(e)

    End Sub

    Private Sub att_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles att_4.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub Vis_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vis_4.KeyPress
        Numbers_Only(e)
    End Sub
    Private Sub tot_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tot_4.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub att_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles att_5.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub Vis_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vis_5.KeyPress
        Numbers_Only(e)
    End Sub
    Private Sub tot_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tot_5.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub att_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles att_6.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub Vis_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vis_6.KeyPress
        Numbers_Only(e)
    End Sub
    Private Sub tot_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tot_6.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub att_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles att_7.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub Vis_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Vis_7.KeyPress
        Numbers_Only(e)
    End Sub
    Private Sub tot_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tot_7.KeyPress
        Numbers_Only(e)
    End Sub

    Private Sub project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles project.SelectedIndexChanged
        Dim ComboBuildType As String
        Dim ComboBuildID As Integer
        Dim x As Integer

        Dim error_location As String

        Try

            ' Setting the project index to -1 also raises this event, and then there is no project
            ' to load groups for.
            If project.SelectedIndex = -1 Then Exit Sub

            ' Clearing drops any group choice, so switching project resets every row to no
            ' selection.
            Me.wk_1.Items.Clear()
            Me.wk_2.Items.Clear()
            Me.wk_3.Items.Clear()
            Me.wk_4.Items.Clear()
            Me.wk_5.Items.Clear()
            Me.wk_6.Items.Clear()
            Me.wk_7.Items.Clear()

            ' Index 0 of each combo is the 'Do not transfer' entry with id 0. The wk handlers turn
            ' a pick of it into no selection, and the saved index-plus-2 values count from this
            ' layout.
            If Me.wk_1.Visible Then ComboBuild(Me.wk_1, "Do not transfer", 0)
            If Me.wk_1.Visible Then ComboBuild(Me.wk_2, "Do not transfer", 0)
            If Me.wk_1.Visible Then ComboBuild(Me.wk_3, "Do not transfer", 0)
            If Me.wk_1.Visible Then ComboBuild(Me.wk_4, "Do not transfer", 0)
            If Me.wk_1.Visible Then ComboBuild(Me.wk_5, "Do not transfer", 0)
            If Me.wk_1.Visible Then ComboBuild(Me.wk_6, "Do not transfer", 0)
            If Me.wk_1.Visible Then ComboBuild(Me.wk_7, "Do not transfer", 0)

            ' Loads the groups of the chosen project, using its id from the list item data. Only
            ' group_type 2 rows are offered, and each one is added to every visible row's combo in
            ' the same order.
            OpenSV("SELECT * FROM [qry_weekly_load_groups] WHERE [weekly_project_id]=" & ListItemD(project, project.SelectedIndex) & ";")

            For x = 0 To MaxRowSV
                If ViewSV("group_type", x) = 2 Then
                    ComboBuildType = ViewSV("group1", x)
                    ComboBuildID = CInt(ViewSV("group_id", x))
                    If Me.wk_1.Visible Then ComboBuild(Me.wk_1, ComboBuildType, ComboBuildID)
                    If Me.wk_2.Visible Then ComboBuild(Me.wk_2, ComboBuildType, ComboBuildID)
                    If Me.wk_3.Visible Then ComboBuild(Me.wk_3, ComboBuildType, ComboBuildID)
                    If Me.wk_4.Visible Then ComboBuild(Me.wk_4, ComboBuildType, ComboBuildID)
                    If Me.wk_5.Visible Then ComboBuild(Me.wk_5, ComboBuildType, ComboBuildID)
                    If Me.wk_6.Visible Then ComboBuild(Me.wk_6, ComboBuildType, ComboBuildID)
                    If Me.wk_7.Visible Then ComboBuild(Me.wk_7, ComboBuildType, ComboBuildID)
                End If
            Next x
        Catch ex As Exception

            error_location = ""
            Call err("Roll Transfer project select index", ex, error_location)

        End Try
    End Sub

    Private Sub btn_transfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_transfer.Click
        Dim ff As String
        Dim ff1 As String
        Dim p2 As String
        Dim p3 As Integer
        Dim error_location As String
        Dim group_count As Integer
        Dim group(6) As Integer
        Dim attend(6) As Integer
        Dim x As Integer
        Dim y As Integer
        Dim p11 As Integer
        Dim z As Integer
        Try
            ' Without a project there is nowhere to write, so the user is told and nothing
            ' changes.
            If project.SelectedIndex = -1 Then
                x = MsgBox("Please select a Weekly Statistics project to transfer to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            group_count = 0
            ReDim group(6)
            ReDim attend(6)

            CursorBusy()

            ' Each visible row with a selection contributes its group id and its total box, parsed
            ' with Val. The slot index matches the row, so an unselected row leaves its group and
            ' attend slots at 0.
            If Me.wk_1.Visible Then
                If wk_1.SelectedIndex > -1 Then
                    group(0) = ComboItemD(wk_1, wk_1.SelectedIndex)
                    attend(0) = Val(tot_1.Text)
                    group_count = group_count + 1
                End If
            End If

            If Me.wk_2.Visible Then
                If wk_2.SelectedIndex > -1 Then
                    group(1) = ComboItemD(wk_2, wk_2.SelectedIndex)
                    attend(1) = Val(tot_2.Text)
                    group_count = group_count + 1
                End If
            End If

            If Me.wk_3.Visible Then
                If wk_3.SelectedIndex > -1 Then
                    group(2) = ComboItemD(wk_3, wk_3.SelectedIndex)
                    attend(2) = Val(tot_3.Text)
                    group_count = group_count + 1
                End If
            End If

            If Me.wk_4.Visible Then
                If wk_4.SelectedIndex > -1 Then
                    group(3) = ComboItemD(wk_4, wk_4.SelectedIndex)
                    attend(3) = Val(tot_4.Text)
                    group_count = group_count + 1
                End If
            End If


            If Me.wk_5.Visible Then
                If wk_5.SelectedIndex > -1 Then
                    group(4) = ComboItemD(wk_5, wk_5.SelectedIndex)
                    attend(4) = Val(tot_5.Text)
                    group_count = group_count + 1
                End If
            End If

            If Me.wk_6.Visible Then
                If wk_6.SelectedIndex > -1 Then
                    group(5) = ComboItemD(wk_6, wk_6.SelectedIndex)
                    attend(5) = Val(tot_6.Text)
                    group_count = group_count + 1
                End If
            End If

            If Me.wk_7.Visible Then
                If wk_7.SelectedIndex > -1 Then
                    group(6) = ComboItemD(wk_7, wk_7.SelectedIndex)
                    attend(6) = Val(tot_7.Text)
                    group_count = group_count + 1
                End If
            End If

            ' When nothing is chosen, the cursor is freed here because Exit Sub skips the normal
            ' release at the end.
            If group_count = 0 Then
                CursorFree()
                x = MsgBox("You need to choose at least one Weekly Statistics group to attach a roll group to.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' On a network install, a row naming the project id is added to tbl_weekly_locked. Any
            ' failure while adding it is taken to mean another user holds the project, and the
            ' transfer stops before writing anything.
            If Network = -1 Then
                Try

                    OpenSE("tbl_weekly_locked")
                    AddRowSE()
                    RowDataSE("weekly_locked", ListItemD(project, project.SelectedIndex))
                    UpdateRowSE()
                    SaveSE()

                Catch ex As Exception
                    CursorFree()
                    Dim Message As String = "Unable to transfer this information to this Weekly Project as another user is editing." & Carriage_R_D
                    p2 = "To protect the integrity of your data, " & Pc & " only allows one user at a time to edit the Weekly Project. If no user is on the system then you will need to enter the 'Network Locked Files' area to unlock this Weekly project found in the Setup area at the Main Menu."

                    MsgBox(Message & p2, MsgBoxStyle.Information, Pc)

                    Exit Sub
                End Try

            End If


            ' The date is formatted twice: ff1 is the value stored in a new date row, and ff is
            ' the form placed inside the # delimiters of the query.
            ff1 = Date_Short_Time(add_date.Value)
            ff = DB_Date_Format(ff1)

            OpenSE("SELECT * FROM [tbl_weekly_date] WHERE [weekly_date]=#" & ff & "# AND [weekly_project_id]=" & ListItemD(project, project.SelectedIndex) & ";")
            ' When the project has no row for this date, a new id from get_unique_id is saved with
            ' the date. If that call returns False, no date row is added.
            If MaxRowSE = -1 Then
                If get_unique_id(p11, 19) = True Then
                    AddRowSE()
                    RowDataSE("weekly_date_id", p11)
                    RowDataSE("weekly_date", ff1)
                    RowDataSE("weekly_project_id", ListItemD(project, project.SelectedIndex))
                    UpdateRowSE()
                    SaveSE()
                End If
            Else
                ' For an existing date, pass1 is cleared and the option dialog leaves its choice
                ' in pass1. A value of 2 releases the weekly lock and ends the transfer. Below, 0
                ' adds to the amounts already stored and any other value replaces them.
                p11 = ViewSE("weekly_date_id", 0)
                pass1 = 0
                Roll_Transfer_Option.ShowDialog()
                If pass1 = 2 Then
                    If Network = -1 Then
                        Try
                            OpenSE("SELECT * FROM [tbl_weekly_locked] WHERE [weekly_locked]=" & ListItemD(project, project.SelectedIndex) & ";")
                            DeleteAllRowsSE()
                            SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                    CursorFree()
                    Exit Sub

                End If
            End If

            ' at this point we have found or created our new date id so now lets sort out inputing values into the weekly amount table

            p3 = p11
            For x = 0 To 6
                If group(x) > 0 Then
                    ' There is one amount row per date id and group id. A missing row is created
                    ' with the total; an existing one is found by group_id and updated by the
                    ' pass1 rule. Each group is saved before the next, so if two rows pick the
                    ' same group, the second finds the first one's saved row.
                    OpenSE("SELECT * FROM [tbl_weekly_amount] WHERE [date_id]=" & p3 & " AND [Group_id] = " & group(x) & ";")
                    If MaxRowSE = -1 Then
                        AddRowSE()
                        RowDataSE("date_id", p11)
                        RowDataSE("group_id", group(x))
                        RowDataSE("amount", attend(x))
                        UpdateRowSE()
                    Else
                        For z = 0 To MaxRowSE
                            If ViewSE("group_id", z) = group(x) Then

                                ' Example: with 20 stored and a total of 15, pass1 0 writes 35 and
                                ' any other value writes 15.
                                If pass1 = 0 Then
                                    y = Val(ViewSE("amount", z))
                                    EditSE("amount", z, y + attend(x))
                                Else
                                    EditSE("amount", z, attend(x))
                                End If
                                Exit For
                            End If
                        Next z

                    End If
                    SaveSE()

                End If
            Next x

            ' Now lets update the roll file

            If Network = -1 Then
                Try
                    ' Lock rows are cleared only on network installs, and any error here is
                    ' ignored so the transfer can continue.
                    OpenSE("SELECT * FROM [tbl_roll_locked] WHERE [roll_locked]=" & ListItemD(project, project.SelectedIndex) & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                Catch ex As Exception
                End Try
            End If

            ' The saved-choices table keeps a single row: every transfer deletes all rows and
            ' rebuilds one.
            OpenSE("Tbl_Roll_tansfer_values")

            DeleteAllRowsSE()

            AddRowSE()

            ' Indexes are stored plus 2, so no selection (-1) is stored as 1, and Load subtracts 2
            ' again. Rows whose find_match slot is 0 are not written.
            If find_match(0) > 0 Then RowDataSE("attendance" & Trim(Str(find_match(0))), wk_1.SelectedIndex + 2)
            If find_match(1) > 0 Then RowDataSE("attendance" & Trim(Str(find_match(1))), wk_2.SelectedIndex + 2)
            If find_match(2) > 0 Then RowDataSE("attendance" & Trim(Str(find_match(2))), wk_3.SelectedIndex + 2)
            If find_match(3) > 0 Then RowDataSE("attendance" & Trim(Str(find_match(3))), wk_4.SelectedIndex + 2)
            If find_match(4) > 0 Then RowDataSE("attendance" & Trim(Str(find_match(4))), wk_5.SelectedIndex + 2)
            If find_match(5) > 0 Then RowDataSE("attendance" & Trim(Str(find_match(5))), wk_6.SelectedIndex + 2)
            If find_match(6) > 0 Then RowDataSE("attendance" & Trim(Str(find_match(6))), wk_7.SelectedIndex + 2)
            ' The project is stored as its list position, which Load restores only while the list
            ' has more items than that position.
            RowDataSE("weekly_project", project.SelectedIndex)
            UpdateRowSE()
            SaveSE()

            If Network = -1 Then
                Try


                    ' This releases the weekly lock taken at the start, and errors are ignored.
                    OpenSE("SELECT * FROM [tbl_weekly_locked] WHERE [weekly_locked]=" & ListItemD(project, project.SelectedIndex) & ";")
                    DeleteAllRowsSE()

                    SaveSE()

                Catch ex As Exception

                End Try

            End If

            CursorFree()


            ' The message appears only after every amount, the saved choices and the locks have
            ' been written.
            x = MsgBox("Transfer completed", MsgBoxStyle.Information, Pc)


        Catch ex As Exception

            error_location = ""
            Call err("Roll Transfer button", ex, error_location)

        End Try
    End Sub

    Private Sub wk_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wk_1.SelectedIndexChanged
        ' Picking 'Do not transfer' at index 0 is turned back into no selection, so the transfer
        ' skips the row. Setting -1 raises this handler again, which then does nothing.
        If wk_1.SelectedIndex = 0 Then
            wk_1.SelectedIndex = -1
        End If
    End Sub

    Private Sub wk_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wk_2.SelectedIndexChanged
        ' Row 2 follows the same rule: index 0 becomes no selection.
        If wk_2.SelectedIndex = 0 Then
            wk_2.SelectedIndex = -1
        End If
    End Sub

    Private Sub wk_3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wk_3.SelectedIndexChanged
        If wk_3.SelectedIndex = 0 Then
            wk_3.SelectedIndex = -1
        End If
    End Sub

    Private Sub wk_4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wk_4.SelectedIndexChanged
        If wk_4.SelectedIndex = 0 Then
            wk_4.SelectedIndex = -1
        End If
    End Sub

    Private Sub wk_5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wk_5.SelectedIndexChanged
        If wk_5.SelectedIndex = 0 Then
            wk_5.SelectedIndex = -1
        End If
    End Sub

    Private Sub wk_6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wk_6.SelectedIndexChanged
        If wk_6.SelectedIndex = 0 Then
            wk_6.SelectedIndex = -1
        End If
    End Sub

    Private Sub wk_7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wk_7.SelectedIndexChanged
        ' Row 7 follows the same rule: index 0 becomes no selection.
        If wk_7.SelectedIndex = 0 Then
            wk_7.SelectedIndex = -1
        End If
    End Sub

    Private Sub att_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles att_1.TextChanged
        ' After Shown, editing either source box of row 1 recomputes its total. Val reads an empty
        ' box as 0, so '12' and '' give 12 and '12' and '3' give 15. Transfer reads the total box,
        ' so a typed total is sent as it stands until either source box changes.
        If loaded = -1 Then
            tot_1.Text = CStr(Val(att_1.Text) + Val(Vis_1.Text))
        End If
    End Sub

    Private Sub Vis_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vis_1.TextChanged
        If loaded = -1 Then
            tot_1.Text = CStr(Val(att_1.Text) + Val(Vis_1.Text))
        End If

    End Sub

    Private Sub att_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles att_2.TextChanged
        If loaded = -1 Then
            tot_2.Text = CStr(Val(att_2.Text) + Val(Vis_2.Text))
        End If

    End Sub

    Private Sub Vis_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vis_2.TextChanged
        ' Row 2's visitor box uses the same recompute rule as its attendance box.
        If loaded = -1 Then
            tot_2.Text = CStr(Val(att_2.Text) + Val(Vis_2.Text))
        End If
    End Sub

    Private Sub att_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles att_3.TextChanged
        If loaded = -1 Then
            tot_3.Text = CStr(Val(att_3.Text) + Val(Vis_3.Text))
        End If
    End Sub

    Private Sub Vis_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vis_3.TextChanged
        If loaded = -1 Then
            tot_3.Text = CStr(Val(att_3.Text) + Val(Vis_3.Text))
        End If
    End Sub

    Private Sub att_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles att_4.TextChanged
        If loaded = -1 Then
            tot_4.Text = CStr(Val(att_4.Text) + Val(Vis_4.Text))
        End If
    End Sub

    Private Sub Vis_4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vis_4.TextChanged
        If loaded = -1 Then
            tot_4.Text = CStr(Val(att_4.Text) + Val(Vis_4.Text))
        End If
    End Sub

    Private Sub att_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles att_5.TextChanged
        If loaded = -1 Then
            tot_5.Text = CStr(Val(att_5.Text) + Val(Vis_5.Text))
        End If
    End Sub

    Private Sub Vis_5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vis_5.TextChanged
        If loaded = -1 Then
            tot_5.Text = CStr(Val(att_5.Text) + Val(Vis_5.Text))
        End If
    End Sub

    Private Sub att_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles att_6.TextChanged
        If loaded = -1 Then
            tot_6.Text = CStr(Val(att_6.Text) + Val(Vis_6.Text))
        End If
    End Sub

    Private Sub Vis_6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vis_6.TextChanged
        If loaded = -1 Then
            tot_6.Text = CStr(Val(att_6.Text) + Val(Vis_6.Text))
        End If
    End Sub

    Private Sub att_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles att_7.TextChanged
        If loaded = -1 Then
            tot_7.Text = CStr(Val(att_7.Text) + Val(Vis_7.Text))
        End If
    End Sub

    Private Sub Vis_7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vis_7.TextChanged
        ' Row 7's visitor box uses the same recompute rule, which applies only once loaded is -1.
        If loaded = -1 Then
            tot_7.Text = CStr(Val(att_7.Text) + Val(Vis_7.Text))
        End If
    End Sub

End Class
