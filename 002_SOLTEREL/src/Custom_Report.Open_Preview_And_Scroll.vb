' Runs the custom report designer form: the startup dialog on first show, the New, Open and
' Preview toolbar actions, the close prompt, and moving the page by scroll bars, mouse wheel and
' drag. The New, Open, Navigate and closing paths first check the shared Custom_Change flag (-1
' means unsaved edits). They go through Custom_Save_Record_Click and then read save_canceled to
' decide whether to carry on. Dialogs exchange results with this form through the shared pass and
' Pass variables, which are set before ShowDialog and read after it returns. Both startup and Open
' load through load_Custom_Report, which resets the page, reads the file, sizes the page and
' scroll bars, and rebuilds the stacking order of the placed objects. The wheel and drag code move
' the page only by changing scroll bar values and calling the two Scroll handlers, which place
' Work_page and the ruler.
Imports System.Windows.Forms
Imports Custom_Report
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Custom_Report
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Any exception here is passed to err, and the form still closes, because e.Cancel is only set
    ''' on the Cancel answer or a cancelled save.
    ''' </summary>
    Private Sub Custom_Report_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' A No answer (7) falls past both checks, so the form closes without saving.
            If Custom_Change = -1 Then
                Dim ans4 As Integer

                ' Or-ing AbortRetryIgnore (2) with OkCancel (1) gives button set 3, Yes/No/Cancel,
                ' so the reply is 6 for Yes, 7 for No or 2 for Cancel.
                ans4 = MsgBox("The current 'Custom Report' needs saving." & Carriage_R_D & "Do you wish to save before exiting this area?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Pc)
                If ans4 = MsgBoxResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' save_canceled is cleared before the save, so only the save routine setting it to
                ' -1 during this call stops the close, and the form then stays open with nothing
                ' disposed.
                If ans4 = 6 Then
                    save_canceled = 0
                    Custom_Save_Record_Click(sender, Dummy)
                    If save_canceled = -1 Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If

            'SAVE SCREEN BEING CLOSED VALUES
            Custom_Report_Help = 0
            ' Disposal and the window restore come only after both cancel exits, so a cancelled
            ' close leaves these dialogs and the form's layout untouched.
            custom_Preview.Dispose()

            Report_Page_Setup.Dispose()
            Report_Objects.Dispose()

            ' Puts the form's size, position and window state back to the values held in the
            ' memory fields before the form is handed to Return_To_Main_Menu.
            Me.Width = width_memory
            Me.Height = height_memory
            Me.Top = top_memory
            Me.Left = left_memory
            Me.WindowState = State_memory

            Return_To_Main_Menu(Me)
        Catch ex As Exception
            err("Custom Report Form Closing", ex, "", 0)
        End Try
    End Sub
    Private Sub Custom_Report_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Any resize of the form recomputes the scroll bar ranges against the ruler and page,
        ' since the visible area has changed.
        Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)
    End Sub

    Private Sub Custom_Report_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Refresh paints the form at once, so the designer is drawn behind the modal startup
            ' dialog.
            Me.Refresh()
            Report_Startup.ShowDialog() : Report_Startup.Dispose()
            ' The startup dialog leaves its result in the shared pass variables: a pass4 of -1
            ' asks to load the report named in PassB.
            If pass4 = -1 Then

                Dim load_file_name As String = PassB
                load_Custom_Report(load_file_name)

                ' Current_file is set to the loaded name after load_Custom_Report has already set
                ' it, and only a pass2 of 2 blanks it again.
                Current_file = load_file_name
                Report_Startup.Dispose()

                If pass2 = 2 Then
                    Current_file = ""
                End If

            Else
                ' With nothing to load, the object button is clicked for the user; any error from
                ' that click is dropped so the form still opens.
                Try
                    btn_object.PerformClick()
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            err("Custom Report Shown", ex, "", 0)
        End Try
    End Sub 'SHOWN

    ''' <summary>
    ''' Fills ObjectArray so that slot n holds control Objects(n+1), e.g. slot 0 is Objects1 and
    ''' slot 107 is Objects108; the loop below walks to UBound(ObjectArray), so every slot it
    ''' reaches must be filled here.
    ''' </summary>
    Sub SetControlArray()
        ObjectArray(0) = Objects1
        ObjectArray(1) = Objects2
        ObjectArray(2) = Objects3
        ObjectArray(3) = Objects4
        ObjectArray(4) = Objects5
        ObjectArray(5) = Objects6
        ObjectArray(6) = Objects7
        ObjectArray(7) = Objects8
        ObjectArray(8) = Objects9
        ObjectArray(9) = Objects10
        ObjectArray(10) = Objects11
        ObjectArray(11) = Objects12
        ObjectArray(12) = Objects13
        ObjectArray(13) = Objects14
        ObjectArray(14) = Objects15
        ObjectArray(15) = Objects16
        ObjectArray(16) = Objects17
        ObjectArray(17) = Objects18
        ObjectArray(18) = Objects19
        ObjectArray(19) = Objects20
        ObjectArray(20) = Objects21
        ObjectArray(21) = Objects22
        ObjectArray(22) = Objects23
        ObjectArray(23) = Objects24
        ObjectArray(24) = Objects25
        ObjectArray(25) = Objects26
        ObjectArray(26) = Objects27
        ObjectArray(27) = Objects28
        ObjectArray(28) = Objects29
        ObjectArray(29) = Objects30
        ObjectArray(30) = Objects31
        ObjectArray(31) = Objects32
        ObjectArray(32) = Objects33
        ObjectArray(33) = Objects34
        ObjectArray(34) = Objects35
        ObjectArray(35) = Objects36
        ObjectArray(36) = Objects37
        ObjectArray(37) = Objects38
        ObjectArray(38) = Objects39
        ObjectArray(39) = Objects40
        ObjectArray(40) = Objects41
        ObjectArray(41) = Objects42
        ObjectArray(42) = Objects43
        ObjectArray(43) = Objects44
        ObjectArray(44) = Objects45
        ObjectArray(45) = Objects46
        ObjectArray(46) = Objects47
        ObjectArray(47) = Objects48
        ObjectArray(48) = Objects49
        ObjectArray(49) = Objects50
        ObjectArray(50) = Objects51
        ObjectArray(51) = Objects52
        ObjectArray(52) = Objects53
        ObjectArray(53) = Objects54
        ObjectArray(54) = Objects55
        ObjectArray(55) = Objects56
        ObjectArray(56) = Objects57
        ObjectArray(57) = Objects58
        ObjectArray(58) = Objects59
        ObjectArray(59) = Objects60
        ObjectArray(60) = Objects61
        ObjectArray(61) = Objects62
        ObjectArray(62) = Objects63
        ObjectArray(63) = Objects64
        ObjectArray(64) = Objects65
        ObjectArray(65) = Objects66
        ObjectArray(66) = Objects67
        ObjectArray(67) = Objects68
        ObjectArray(68) = Objects69
        ObjectArray(69) = Objects70
        ObjectArray(70) = Objects71
        ObjectArray(71) = Objects72
        ObjectArray(72) = Objects73
        ObjectArray(73) = Objects74
        ObjectArray(74) = Objects75
        ObjectArray(75) = Objects76
        ObjectArray(76) = Objects77
        ObjectArray(77) = Objects78
        ObjectArray(78) = Objects79
        ObjectArray(79) = Objects80
        ObjectArray(80) = Objects81
        ObjectArray(81) = Objects82
        ObjectArray(82) = Objects83
        ObjectArray(83) = Objects84
        ObjectArray(84) = Objects85
        ObjectArray(85) = Objects86
        ObjectArray(86) = Objects87
        ObjectArray(87) = Objects88
        ObjectArray(88) = Objects89
        ObjectArray(89) = Objects90
        ObjectArray(90) = Objects91
        ObjectArray(91) = Objects92
        ObjectArray(92) = Objects93
        ObjectArray(93) = Objects94
        ObjectArray(94) = Objects95
        ObjectArray(95) = Objects96
        ObjectArray(96) = Objects97
        ObjectArray(97) = Objects98
        ObjectArray(98) = Objects99
        ObjectArray(99) = Objects100
        ObjectArray(100) = Objects101
        ObjectArray(101) = Objects102
        ObjectArray(102) = Objects103
        ObjectArray(103) = Objects104
        ObjectArray(104) = Objects105
        ObjectArray(105) = Objects106
        ObjectArray(106) = Objects107
        ObjectArray(107) = Objects108

        ' Each control gets a ResizeableControl built with the work area, the page and the toolbar
        ' buttons it drives. rc is reassigned on each pass, so afterwards it holds the last
        ' wrapper only. Object_start keeps each control's starting bounds at the same index.
        For i = 0 To UBound(ObjectArray)
            rc = New Work_Area_Class.ResizeableControl(ObjectArray(i), Work_Area, Work_page, Me, ObjectArray, Co_ordinate_label, btn_properties, btn_remove, tool_send_to_front, tool_send_to_back, tool_location, Tool_Alignment, ToolStripButton1_All_Font, btn_up, Btn_left, Btn_down, Btn_right, snap_live_V, snap_live_H, Refresh_button)
            Object_start(i).Height = ObjectArray(i).Height
            Object_start(i).Left = ObjectArray(i).Left
            Object_start(i).Top = ObjectArray(i).Top
            Object_start(i).width = ObjectArray(i).Width
        Next i
    End Sub
    Private Sub ToolStripButton_New_Click(sender As Object, e As EventArgs) Handles ToolStripButton_New.Click
        'NEW CUSTOM REPORT
        Try
            If Custom_Change = -1 Then
                'ask if want to save, then save
                Dim ans1 As Integer


                ' Same Yes/No/Cancel set as on closing (2 Or 1 = 3). Here 6 (Yes) saves, and a
                ' cancelled save stops the new report.
                ans1 = MsgBox("The current 'Custom Report' has not had its alterations saved." & Carriage_R_D & "Do you wish to save them before loading in a new 'Custom Report'?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Pc)
                If ans1 = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                If ans1 = 6 Then
                    save_canceled = 0
                    Custom_Save_Record_Click(sender, Dummy)
                    If save_canceled = -1 Then Exit Sub
                End If
            End If

            ' setup_new_Report(0) clears the designer for a fresh report; the object controls are
            ' switched off here, and load_Custom_Report is where they are turned back on.
            setup_new_Report(0)
            Turn_Object_Control_on_off(False)

            ToolStripButton_New.Enabled = False
        Catch ex As Exception
            err("Custom Report New", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_preview_Click(sender As Object, e As EventArgs) Handles ToolStripButton_preview.Click
        'PREVIEW DATA CUSTOM REPORT

        Try

            If Custom_Change = -1 Then
                'ask if want to save, then save
                Dim ans As Integer

                ' A report that already has a file name is saved without asking; preview_save is
                ' -1 only while that save call runs and is put back to 0 straight after.
                If Len(Current_file) > 0 Then
                    preview_save = -1
                    save_canceled = 0
                    Custom_Save_Record_Click(sender, Dummy)
                    preview_save = 0
                    If save_canceled = -1 Then Exit Sub
                Else

                    ' An unnamed report must be saved before preview: No abandons the preview, and
                    ' a cancelled save stops it too.
                    ans = MsgBox("The current 'Custom Report' has not had its alterations saved." & Carriage_R_D & "Before running the 'Preview' option the alterations must be saved first" & Carriage_R_D & "Save changes now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    If ans = vbNo Then Exit Sub
                    save_canceled = 0

                    Custom_Save_Record_Click(sender, Dummy)
                    If save_canceled = -1 Then Exit Sub

                End If


            End If

70:
            ' The preview dialog is given the report name in PassA and the mode in pass1, so both
            ' are set before ShowDialog; with no pending changes the preview opens at once with
            ' the current name.
            PassA = Current_file
            pass1 = 1

            custom_Preview.ShowDialog()

        Catch ex As Exception
            err("Custom Report Preview", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Pulls sub-objects lying past the right or bottom edge back inside: with Work_Area 800 wide,
    ''' a Left of 850 becomes 700. Only positions beyond the edge change; ones inside, negative ones
    ''' included, stay. Objects 104 and 103 must have status -1 for their sets to be checked.
    ''' </summary>
    Sub work_out_sub_objects_position()
        'MAIN PAGE SUB-OBJECTS
        Dim i As Integer
        Dim i1 As Integer
        If Objects(104).status = -1 Then
            For i = 0 To 25
                For i1 = 0 To 70

                    ' Sub_Objects is scanned as 26 rows of 71 entries, and only entries with
                    ' status -1 are moved.
                    If Sub_Objects(i, i1).status = -1 Then
                        If Sub_Objects(i, i1).Left > Work_Area.Width Then Sub_Objects(i, i1).Left = Work_Area.Width - 100

                        If Sub_Objects(i, i1).Top > Work_Area.Height Then Sub_Objects(i, i1).Top = Work_Area.Height - 20
                    End If
                Next i1
            Next i
        End If

        If Objects(103).status = -1 Then
            For i1 = 0 To 70

                If Sub_Section_Objects(i1).status = -1 Then
                    ' Section sub-objects are checked against the width of the Objects104 control
                    ' but the height of Work_Area.
                    If Sub_Section_Objects(i1).Left > Objects104.Width Then Sub_Section_Objects(i1).Left = Objects104.Width - 100

                    If Sub_Section_Objects(i1).Top > Work_Area.Height Then Sub_Section_Objects(i1).Top = Work_Area.Height - 20
                End If

            Next i1
        End If
    End Sub

    ''' <summary>
    ''' Header_Objects is split into three bands owned by objects 100 (entries 0 to 49), 101 (50 to
    ''' 99) and 102 (100 to 150); each band is checked only when its owner has status -1.
    ''' </summary>
    Sub work_out_Headers_object_positions()
        'HEADERS
        Dim i As Integer
        If Objects(100).status = -1 Then

            For i = 0 To 49
                If Header_Objects(i).status = -1 Then
                    If Header_Objects(i).Left > Header_Footer_Work_Area Then Header_Objects(i).Left = Header_Footer_Work_Area - 100
                    ' Top is clamped only when the owning band cannot grow (Can_Grow 0): with a
                    ' band Height of 60, a Top of 75 becomes 40, while a growing band keeps its
                    ' low objects.
                    If Objects(100).Can_Grow = 0 And Header_Objects(i).Top > Objects(100).Height Then Header_Objects(i).Top = Objects(100).Height - 20
                End If
            Next i
        End If

        If Objects(101).status = -1 Then
            For i = 50 To 99
                If Header_Objects(i).status = -1 Then
                    If Header_Objects(i).Left > Header_Footer_Work_Area Then Header_Objects(i).Left = Header_Footer_Work_Area - 100
                    If Objects(101).Can_Grow = 0 And Header_Objects(i).Top > Objects(101).Height Then Header_Objects(i).Top = Objects(101).Height - 20
                End If
            Next i
        End If
        If Objects(102).status = -1 Then
            ' This band runs to 150, so it covers 51 entries against 50 in each of the others.
            For i = 100 To 150
                If Header_Objects(i).status = -1 Then

                    If Header_Objects(i).Left > Header_Footer_Work_Area Then Header_Objects(i).Left = Header_Footer_Work_Area - 100
                    If Objects(102).Can_Grow = 0 And Header_Objects(i).Top > Objects(102).Height Then Header_Objects(i).Top = Objects(102).Height - 20
                End If
            Next i
        End If

    End Sub

    Private Sub ToolStripButton_open_Click(sender As Object, e As EventArgs) Handles ToolStripButton_open.Click
        'LOAD CUSTOM REPORT
        Try

            ' Same Yes/No/Cancel prompt as New; the save comes before the network check, so a save
            ' can go ahead even if the open then stops.
            If Custom_Change = -1 Then
                'ask if want to save, then save
                Dim ans1 As Integer


                ans1 = MsgBox("The current 'Custom Report' has not had its alterations saved." & Carriage_R_D & "Do you wish to save them before loading in a new 'Custom Report'?", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Pc)
                If ans1 = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                If ans1 = 6 Then
                    save_canceled = 0
                    Custom_Save_Record_Click(sender, Dummy)
                    If save_canceled = -1 Then Exit Sub
                End If
            End If


            If network_available() = 0 Then Exit Sub
            ' The load dialog is primed through shared variables. pass1 2 sets its mode, pass2 and
            ' pass3 start at 0, and PassB carries the current name. After it closes, pass3 -1
            ' starts a new report, pass1 -1 ends the open, and PassA holds the name to load.
            pass1 = 2
            pass2 = 0
            pass3 = 0
            PassB = Current_file
            Custom_load.ShowDialog()

            If pass3 = -1 Then
                ' The change flag is cleared first, so the New handler starts the report without
                ' asking to save again.
                Custom_Change = 0
                ToolStripButton_New_Click(sender, Dummy)
                Exit Sub
            End If

            If pass1 = -1 Then Exit Sub
            Dim load_file_name As String = PassA
            load_Custom_Report(load_file_name)

            ' A pass2 of 2 loads the file but leaves Current_file blank afterwards, as for a new
            ' report.
            If pass2 = 2 Then
                Current_file = ""
            End If

        Catch ex As Exception
            err("Custom Report Open", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the designer, then finds the file. A pass2 of 1 reads a saved report, trying .CsR
    ''' before .CFR under Custom_Report_Path, and leaves file_path empty when neither exists. Any
    ''' other pass2 reads a .CsR template and titles the form as a new report.
    ''' </summary>
    Sub load_Custom_Report(fl_name As String)
        setup_new_Report(-1)
        Dim file_path As String = ""
        If pass2 = 1 Then
            If System.IO.File.Exists(Custom_Report_Path & fl_name & ".CsR") Then
                file_path = Custom_Report_Path & fl_name & ".CsR"
            Else
                If System.IO.File.Exists(Custom_Report_Path & fl_name & ".CFR") Then
                    file_path = Custom_Report_Path & fl_name & ".CFR"
                End If
            End If
            Current_file = fl_name
            Text = Caption_title & " (" & Current_file & ")"
        Else
            file_path = Custom_Report_Template & fl_name & ".CsR"
            Current_file = ""
            Text = Caption_title & " (New Report)"
        End If

        Dim bringTop As Integer
        ' Load_in_Custom_Report fills Custom, Objects and ObjectArray, and the page size and
        ' scroll bars are then worked out from the loaded Custom settings, so this order must
        ' stay.
        Load_in_Custom_Report(Custom, Objects, ObjectArray, file_path)
        Custom_Report_Page_Size(Custom.Page_setting, Custom.Page_Width, Custom.Page_height, Custom.columns, Custom.columns_gap, Custom.left_margin, Custom.Right_margin, Custom.Top_margin, Custom.bottom_margin, Work_page, Work_Area, Ruler, Panel2, Custom.Portrait_Paper, Custom.Custom_width, Custom.Custom_Height)
        Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)

        Z_Order.Items.Clear()
        For i = 0 To UBound(ObjectArray)
            If Objects(i).status = -1 Then
                'BUILD Z-ORDER 
                If Objects(i).Zorder > -1 Then
                    ' Each active object goes into the Z_Order list with its index i and its
                    ' stored Zorder offset by 100000, e.g. a Zorder of 3 is listed as 100003.
                    bringTop = Objects(i).Zorder + 100000
                End If

                Call ListBuild(Z_Order, bringTop, i)
            End If
        Next i

        'Reverse place it to top list
        For i = Z_Order.Items.Count - 1 To 0 Step -1
            ' BringToFront puts a control above all its siblings, so walking the list from last
            ' entry to first leaves the first entry frontmost; ListItemD supplies the ObjectArray
            ' index stored with each entry.
            ObjectArray(ListItemD(Z_Order, i)).BringToFront()
        Next i

        Turn_Object_Control_on_off(True)
        ' The change flag is cleared last, so the report counts as unchanged just after loading.
        Custom_Change = 0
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
        'GROUP - SEE IF IT IS OPEN - IF NOT OPEN ON
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        'MANUAL - SEE IF IT IS OPEN - IF NOT OPEN ON
        Toolbox_Manual_specific_page(20)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        'NAVIGATION - SEE IF IT IS OPEN - IF NOT OPEN ON
        If Custom_Change = -1 Then
            Dim ans As MsgBoxResult

            ' Only Yes/No here, so navigation cannot be cancelled from this prompt. The change
            ' flag is cleared whichever answer is given, and set again if the save is cancelled.
            ans = (MsgBox("The current 'Custom Report' has not had its alterations saved." & Carriage_R_D & "Do you wish to save them before 'Navigating' to a new area?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Pc))
            Custom_Change = 0
            If ans = vbYes Then
                save_canceled = 0
                Custom_Save_Record_Click(sender, Dummy)
                If save_canceled = -1 Then
                    Custom_Change = -1
                    Exit Sub
                End If
            End If
        End If

        ' ToolBox_Navigate runs after a No answer as well, so unsaved edits are left behind unless
        ' the save went ahead.
        ToolBox_Navigate(Me, 22)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        'EXIT - SEE IF IT IS OPEN - IF NOT OPEN ON
        Toolbox_Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each help menu item passes the form's Tag with its own code, 1 to 5.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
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

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        'SCRIBBLE - SEE IF IT IS OPEN - IF NOT OPEN ON
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub V_Scroll_Scroll(sender As Object, e As ScrollEventArgs) Handles V_Scroll.Scroll
        'VERTICAL SCROLL BAR
        Try

            ' The page top sits just under the ruler and moves up as the scroll value grows: with
            ' Ruler.Top 30, Height 20 and Value 100, Work_page.Top is -50.
            Work_page.Top = (V_Scroll.Value * -1) + Ruler.Top + Ruler.Height

        Catch ex As Exception
            err("Custom Report Vertical move", ex, "", 0)
        End Try
    End Sub
    Private Sub H_Scroll_Scroll(sender As Object, e As ScrollEventArgs) Handles H_Scroll.Scroll
        'HORIZONTAL SCROLL BAR
        Try

            ' The page's left edge starts at the right edge of Panel2 and shifts left by the
            ' scroll value, with the ruler 2 pixels left of the page: Panel2 at 0 and 40 wide with
            ' Value 60 gives a page Left of -20 and ruler Left of -22.
            Dim H_point As Integer = (H_Scroll.Value * -1) + Panel2.Left + Panel2.Width
            Work_page.Left = H_point
            Ruler.Left = H_point - 2

        Catch ex As Exception
            err("Custom Report Horizontal Move", ex, "", 0)
        End Try
    End Sub

    Private Sub Custom_Report_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel

        ' Errors are ignored here, so a failed scroll step never surfaces.
        On Error Resume Next

        ' The wheel does nothing while Work_Area is disabled.
        If Work_Area.Enabled = False Then Exit Sub
        If e.Delta < 0 Then
            ' Wheel down moves 20 only if the result stays under Maximum; near the end no step is
            ' taken rather than stopping at the limit. Setting Value in code does not raise the
            ' Scroll event, so the handler is called directly with Dummy.
            If V_Scroll.Value + 20 < V_Scroll.Maximum Then
                V_Scroll.Value = V_Scroll.Value + 20
                V_Scroll_Scroll(sender, Dummy)
                Application.DoEvents()
            End If
        End If
        If e.Delta > 0 Then
            ' Wheel up moves 20 while the result stays above 0; otherwise it snaps to 0 and
            ' repaints the page so the top shows.
            If V_Scroll.Value - 20 > 0 Then
                V_Scroll.Value = V_Scroll.Value - 20
                V_Scroll_Scroll(sender, Dummy)
                Application.DoEvents()
            Else
                V_Scroll.Value = 0
                V_Scroll_Scroll(sender, Dummy)
                Work_page.Refresh()
                Application.DoEvents()
            End If
        End If
    End Sub


    Private Sub Work_Area_Click(sender As Object, e As EventArgs) Handles Work_Area.Click

    End Sub

    Private Sub Work_Area_DoubleClick(sender As Object, e As EventArgs) Handles Work_Area.DoubleClick
        ' Double-clicking the bare work area acts as a click on the page button.
        btn_Page.PerformClick()

    End Sub


    Private Sub Work_Area_MouseDown(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseDown
        ' Pressing on the work area starts a drag-pan, and the press point is kept so MouseMove
        ' can compare each new position with the last one.
        page_move_active = -1
        Xmouse_memory_position = e.X
        Ymouse_memory_position = e.Y
        Work_Area.Cursor = Cursors.NoMove2D
    End Sub
    Private Sub Work_Area_MouseMove(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseMove

        On Error Resume Next
        ' page_moving is -1 while a step runs; Application.DoEvents below can deliver more
        ' MouseMove events in that time, and this guard drops them instead of stepping again.
        If page_moving = -1 Then Exit Sub

        If page_move_active = -1 Then
            ' A move of more than 1 pixel down raises the vertical value by a fixed 10, however
            ' far the mouse went; the same 2-pixel threshold applies in each direction.
            If Ymouse_memory_position < e.Y - 1 Then
                If V_Scroll.Value + 10 < V_Scroll.Maximum Then
                    page_moving = -1

                    V_Scroll.Value = V_Scroll.Value + 10
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If

            If Ymouse_memory_position > e.Y + 1 Then
                If V_Scroll.Value - 10 > 0 Then
                    page_moving = -1
                    V_Scroll.Value = V_Scroll.Value - 10
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                Else
                    page_moving = -1
                    V_Scroll.Value = 0
                    V_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If

            ' Horizontal steps are 5: moving the mouse left raises H_Scroll, which moves the page
            ' left, and moving right lowers it, snapping to 0 at the start.
            If (Xmouse_memory_position > e.X + 1) Then
                If (H_Scroll.Value + 5 < H_Scroll.Maximum) Then
                    page_moving = -1
                    H_Scroll.Value = H_Scroll.Value + 5
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If

            If (Xmouse_memory_position < e.X - 1) Then
                If (H_Scroll.Value - 5 > 0) Then
                    page_moving = -1
                    H_Scroll.Value = H_Scroll.Value - 5
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                Else
                    page_moving = -1
                    H_Scroll.Value = 0
                    H_Scroll_Scroll(sender, Dummy)
                    Work_page.Refresh()
                    Application.DoEvents()
                    page_moving = 0
                End If
            End If
            ' The reference point moves to the current position after every handled move, so each
            ' step is judged against the previous event, not the press point.
            Xmouse_memory_position = e.X
            Ymouse_memory_position = e.Y
        End If

    End Sub

    Private Sub Work_Area_MouseUp(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseUp
        ' Releasing ends the pan and clears both flags, so the next press starts a fresh pan with
        ' the default cursor restored.
        page_move_active = 0
        page_moving = 0
        Work_Area.Cursor = Cursors.Default
    End Sub

End Class
