' Runs the church directory designer window: it builds a new directory or loads a saved or
' template one, keeps the work page scrolled under its ruler, and asks about unsaved alterations
' before closing, New, Open, Preview and Navigate. State moves through shared flags rather than
' return values: Custom_Change = -1 marks unsaved work, and save_canceled = -1 after
' Custom_Save_Click means the save did not complete. The pass1 to pass4 and PassA to PassC values
' carry choices into and back out of the modal startup, load and preview dialogs. A layout is held
' in Custom and Objects, shown through the 108 on-form controls gathered in ObjectArray, and sized
' by Custom_Report_Page_Size. It is then moved by the two scroll bars, the mouse wheel or a drag
' on Work_Area.
Partial Public Class Custom_Directory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MsgBox returns 2 for Cancel and 6 for Yes. Cancel keeps the form open and Yes saves first.
    ''' No (7) matches neither case, so the form closes and the alterations are dropped.
    ''' </summary>
    Private Sub Custom_Directory_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Custom_Change = -1 Then
                Select Case MsgBox("The current 'Church Directory' needs saving." + Carriage_R_D + "Do you wish to save before exiting this area?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Pc)
                    Case 2
                        e.Cancel = True
                        Exit Sub
                    Case 6
                        save_canceled = 0
                        Custom_Save_Click(sender, Dummy)
                        ' save_canceled is reset to 0 before the save, so only an abandoned save
                        ' leaves -1. In that case closing is cancelled instead of losing the work.
                        If save_canceled = -1 Then
                            e.Cancel = True
                            Exit Sub
                        End If
                End Select
            End If

            ' Reached only once the save question is settled. The helper forms are disposed, and
            ' the window size, position and state kept in the *_memory fields are put back before
            ' control returns to the main menu.
            custom_Preview.Dispose()
            Directory_Page_Setup.Dispose()
            Directory_Objects.Dispose()
            Me.Width = width_memory
            Me.Height = height_memory
            Me.Top = top_memory
            Me.Left = left_memory
            WindowState = State_memory
            MainMenu_Launch_Return.Return_To_Main_Menu(Me)
        Catch ex As Exception
            ' An exception is handed to the shared err routine with the area name, and e.Cancel is
            ' left untouched.
            Dim MyError As String = ""
            err("Custom Report Directory Form Closing", ex, MyError)
        End Try

    End Sub

    Private Sub Custom_Directory_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        ' Scroll bar ranges depend on the window size, so they are worked out again on every
        ' resize.
        Call Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)

    End Sub

    Private Sub Custom_Directory_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Painting first makes the form visible behind the modal startup dialog.
            Me.Refresh()

            ' Directory_Startup reports back through shared flags. pass4 = -1 asks for an existing
            ' directory named in PassB, and pass3 = -1 means nothing is to be built. Otherwise its
            ' controls describe a new directory.
            Directory_Startup.ShowDialog()
            If pass4 = -1 Then
                Dim fl_name As String = PassB
                Call load_Custom_directory(fl_name)
                ' The loader sets Current_file itself, but it is set again to the loaded name
                ' here. pass2 = 2 then empties it, as the template branch of load_Custom_directory
                ' does.
                Current_file = fl_name
                Directory_Startup.Dispose()
                If pass2 = 2 Then
                    Current_file = ""
                End If
                Exit Sub
            End If

            If pass3 = -1 Then
                ' pass3 is reset so that a later dialog does not see this flag.
                pass3 = 0
                Directory_Startup.Dispose()
                Exit Sub
            End If

            ' Builds a fresh directory from the startup choices; pass1 = 1 selects portrait. True
            ' and false are kept as -1 and 0, which is what CInt gives for a Boolean, so each
            ' checkbox below is stored as -1 when checked and 0 when not.
            Custom.Page_setting = 1
            If pass1 = 1 Then
                Custom.Portrait_Paper = -1
            Else
                Custom.Portrait_Paper = 0
            End If
            ' PassA, pass2 and PassC carry the font name, size and colour picked in the startup
            ' dialog.
            Custom.Alpabetical_font = PassA
            Custom.Alpabetical_font_size = pass2
            Custom.Alpabetical_Colour = PassC
            Custom.Include_Title = CInt(Directory_Startup.Include_Title.Checked)
            Custom.Add_Alphabetical = CInt(Directory_Startup.Add_Alphabetical.Checked)
            Custom.Alpha_Bold = CInt(Directory_Startup.alpha_bold.Checked)
            Custom.Alpha_Italic = CInt(Directory_Startup.Alpha_Italic.Checked)
            Custom.Alpha_underline = CInt(Directory_Startup.Alpha_Underline.Checked)
            Custom.Alpha_Left = CInt(Directory_Startup.alpha_left.Checked)
            Custom.Alpha_Middle = CInt(Directory_Startup.alpha_middle.Checked)
            Custom.Alpha_Right = CInt(Directory_Startup.alpha_right.Checked)


            ' Each starting object gets its index, -1 or 0 from its checkbox, and a fixed pair of
            ' numbers. Objects 1 to 8 all have 33 as the first number, while the second grows from
            ' 24 to 310.
            If Directory_Startup.Surname.Checked = True Then
                Load_Object(1, -1, 33, 24)
            Else
                Load_Object(1, 0, 33, 24)
            End If

            If Directory_Startup.Adults_combined.Checked = True Then
                Load_Object(2, -1, 33, 50)
            Else
                Load_Object(2, 0, 33, 50)
            End If
            If Directory_Startup.Primary.Checked = True Then
                Load_Object(3, -1, 33, 76)
            Else
                Load_Object(3, 0, 33, 76)
            End If
            If Directory_Startup.Secondary.Checked = True Then
                Load_Object(4, -1, 33, 101)
            Else
                Load_Object(4, 0, 33, 101)
            End If
            If Directory_Startup.Children.Checked = True Then
                Load_Object(5, -1, 33, 128)
            Else
                Load_Object(5, 0, 33, 128)
            End If

            If Directory_Startup.Address.Checked = True Then
                Load_Object(6, -1, 33, 156)
            Else
                Load_Object(6, 0, 33, 156)
            End If
            If Directory_Startup.Family_details.Checked = True Then
                Load_Object(7, -1, 33, 236)
            Else
                Load_Object(7, 0, 33, 236)
            End If
            If Directory_Startup.Personal_Details.Checked = True Then
                Load_Object(8, -1, 33, 310)
            Else
                Load_Object(8, 0, 33, 310)
            End If

            ' Object 9 is the only one whose numbers also follow the checkbox: checked gives 305,
            ' 24 and unchecked gives 33, 24.
            If Directory_Startup.Portrait.Checked = True Then
                Load_Object(9, -1, 305, 24)
            Else
                Load_Object(9, 0, 33, 24)
            End If


            ' Page size, columns and margins held in Custom become the sizes of Work_page,
            ' Work_Area, Ruler and Panel2. It relies on Page_setting and Portrait_Paper having
            ' been set just above.
            Call Custom_Report_Page_Size(Custom.Page_setting, Custom.Page_Width,
                                          Custom.Page_height, Custom.columns,
                                          Custom.columns_gap, Custom.left_margin, Custom.Right_margin, Custom.Top_margin, Custom.bottom_margin,
                                         Work_page, Work_Area, Ruler, Panel2, Custom.Portrait_Paper, Custom.Custom_width, Custom.Custom_Height)


            Directory_Page_Setup.Include_Title.Checked = Directory_Startup.Include_Title.Checked

            Organise_SetZorder()

            ' Showing and at once closing the page setup form lets its open and close handlers run
            ' without leaving it on screen. The startup dialog is disposed only after all its
            ' checkboxes have been read.
            Directory_Page_Setup.Show()
            Directory_Page_Setup.Close()
            Directory_Startup.Dispose()


        Catch ex As Exception
            Dim MyError As String = ""
            err("Custom Report Directory Shown", ex, MyError)
        End Try

    End Sub
    ''' <summary>
    ''' Gathers the designer controls Objects1 to Objects108 into ObjectArray at indexes 0 to 107,
    ''' so other code can address them by number; for example, Objects10 is ObjectArray(9).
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


        ' Each control is wrapped in a ResizeableControl tied to the work area and the toolbar
        ' buttons it drives, and its starting bounds go into Object_start at the same index. rc
        ' keeps only the last wrapper made. Every slot up to UBound is read, so ObjectArray and
        ' Object_start need an entry at each of those indexes.
        For x As Integer = 0 To UBound(ObjectArray)
            rc = New Work_Area_Class.ResizeableControl(ObjectArray(x), Work_Area, Work_page, Me, ObjectArray,
                     Co_ordinate_label, btn_properties, btn_remove, tool_send_to_front, tool_send_to_back, tool_location, Tool_Alignment, ToolStripButton1_All_Font, btn_up, Btn_left, Btn_down, Btn_right, snap_live_V, snap_live_H, Refresh_button)
            Object_start(x).Height = ObjectArray(x).Height
            Object_start(x).Left = ObjectArray(x).Left
            Object_start(x).Top = ObjectArray(x).Top
            Object_start(x).width = ObjectArray(x).Width
        Next


    End Sub

    Private Sub ToolStripButton_New_Click(sender As Object, e As EventArgs) Handles ToolStripButton_New.Click
        Try
            ' Same save question as closing. Cancel keeps the current directory, and Yes saves
            ' first but stops if the save was abandoned. No discards the alterations.
            If Custom_Change = -1 Then
                Select Case MsgBox("The current 'Church Directory' has not had its alterations saved." + Carriage_R_D + "Do you wish to save them before loading in a new 'Church Directory?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Pc)
                    Case MsgBoxResult.Cancel
                        Exit Sub
                    Case MsgBoxResult.Yes
                        save_canceled = 0
                        Call Custom_Save_Click(sender, Dummy)
                        If save_canceled = -1 Then
                            Exit Sub
                        End If
                End Select
            End If
            ' The 0 arguments are the new-directory counterparts of the -1 calls made in
            ' load_Custom_directory.
            Call setup_new_Report(0)
            Call Turn_Object_Control_on_off(0)
            ToolStripButton_New.Enabled = False
        Catch ex As Exception
            Dim MyError As String = ""
            err("Custom Report Directory New", ex, MyError)
        End Try
    End Sub

    Private Sub ToolStripButton_preview_Click(sender As Object, e As EventArgs) Handles ToolStripButton_preview.Click
        Try
            ' Preview reads the saved file, so unsaved alterations are saved first.
            If Custom_Change = -1 Then
                If Len(Current_file) > 0 Then
                    ' With a file name already known, the save runs without asking. preview_save
                    ' is -1 only for the length of that call.
                    preview_save = -1
                    save_canceled = 0
                    Custom_Save_Click(sender, Dummy)
                    preview_save = 0
                    If save_canceled = -1 Then
                        Exit Sub
                    End If
                Else
                    ' With no file name the user must agree to save, and answering No leaves
                    ' without previewing.
                    If MsgBox("The current 'Church Directory' has not had its alterations saved." + Carriage_R_D + "Before running the 'Preview' option the alterations must be saved first" + Carriage_R_D + "Save changes now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        save_canceled = 0
                        Custom_Save_Click(sender, Dummy)
                        If save_canceled = -1 Then
                            Exit Sub
                        End If

                    End If
                End If
            End If
70:
            ' The preview form gets the file name in PassA and mode 2 in pass1. If nothing needed
            ' saving, Current_file is passed as it stands.
            PassA = Current_file
            pass1 = 2
            custom_Preview.ShowDialog()

        Catch ex As Exception
            Dim MyError As String = ""
            err("Custom Report Directory Preview", ex, MyError)
        End Try
    End Sub

    Private Sub ToolStripButton_open_Click(sender As Object, e As EventArgs) Handles ToolStripButton_open.Click
        Try
            If Custom_Change = -1 Then
                Select Case MsgBox("The current 'Church Directory' has not had its alterations saved." + Carriage_R_D + "Do you wish to save them before loading in a new 'Church Directory?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, Pc)
                    Case MsgBoxResult.Cancel
                        Exit Sub
                    Case MsgBoxResult.Yes
                        save_canceled = 0
                        Call Custom_Save_Click(sender, Dummy)
                        If save_canceled = -1 Then
                            Exit Sub
                        End If

                End Select
            End If


            ' When network_available returns 0 the open stops here, after any save, and the
            ' current directory stays loaded.
            If network_available() = 0 Then
                Exit Sub
            End If

            ' The flags are reset before Custom_load runs, so pass3 = -1 or pass1 = -1 afterwards
            ' can only come from that dialog. PassB hands it the current file name.
            pass1 = 1
            pass2 = 0
            pass3 = 0
            PassB = Current_file

            Custom_load.ShowDialog()
            ' pass3 = -1 turns the open into a New. Custom_Change is cleared first so the New
            ' handler does not ask about saving a second time.
            If pass3 = -1 Then
                Custom_Change = 0
                Call ToolStripButton_New_Click(sender, Dummy)
                Exit Sub
            End If


            ' pass1 = -1 means the dialog was left without choosing a directory; otherwise PassA
            ' holds the chosen name.
            If pass1 = -1 Then
                Exit Sub
            End If

            Dim fl_name As String = PassA
            Call load_Custom_directory(fl_name)
            ' pass2 = 2 leaves the loaded directory without a file name.
            If pass2 = 2 Then
                Current_file = ""
            End If

        Catch ex As Exception
            Dim MyError As String = ""
            err("Custom Report Directory Open", ex, MyError)
        End Try
    End Sub
    ''' <summary>
    ''' pass2 must be set by the caller. A value of 1 reads fl_name.CsD from Custom_Report_Path and
    ''' keeps the name as Current_file. Any other value reads it from Custom_Report_Template and
    ''' treats the result as a new, unnamed directory.
    ''' </summary>
    Public Sub load_Custom_directory(ByVal fl_name As String)

        Call setup_new_Report(-1)
        Dim Filename As String = ""
        If pass2 = 1 Then
            Filename = Custom_Report_Path & fl_name & ".CsD"
            Current_file = fl_name
            Me.Text = Caption_title & " (" & Current_file & ")"
        Else
            Current_file = ""
            Filename = Custom_Report_Template & fl_name & ".CsD"
            Me.Text = Caption_title & " (New Directory)"
        End If


        ' Custom, Objects and ObjectArray are filled from the file before the page size and scroll
        ' bars are worked out, since both use the loaded page settings.
        Call load_in_Custom_Directory(Custom, Objects, ObjectArray, Filename)
        Call Custom_Report_Page_Size(Custom.Page_setting, Custom.Page_Width,
                                       Custom.Page_height, Custom.columns,
                                       Custom.columns_gap, Custom.left_margin, Custom.Right_margin, Custom.Top_margin, Custom.bottom_margin,
                                         Work_page, Work_Area, Ruler, Panel2, Custom.Portrait_Paper, Custom.Custom_width, Custom.Custom_Height)
        Call Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)

        Dim ID As Integer
        ' The Z_Order list is rebuilt from the objects whose status is -1. Each entry carries the
        ' object index x and an ID of Zorder + 100000; for example, Zorder 3 gives 100003.
        Z_Order.Items.Clear()
        For x As Integer = 0 To UBound(ObjectArray)
            If Objects(x).status = -1 Then
                If Objects(x).Zorder > -1 Then
                    ID = Objects(x).Zorder + 100000
                End If
                Call ListBuild(Z_Order, ID, x)
            End If

        Next
        ' Objects are brought to the front from the last entry to the first, so the first entry
        ' ends on top. With entries A, B, C, C goes front, then B, then A, leaving A frontmost.
        For x As Integer = Z_Order.Items.Count - 1 To 0 Step -1
            ObjectArray(ListItemD(Z_Order, x)).BringToFront()
        Next
        Call Turn_Object_Control_on_off(-1)

        ' Cleared last, so the freshly loaded directory counts as unaltered.
        Custom_Change = 0

    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        ' The help shown is chosen by the form's Tag.
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        Call ToolBox_Family(Me)

    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Call Group_Activate()

    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Call Toolbox_Manual_specific_page(19)

    End Sub


    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ' Only Yes or No is offered here. Custom_Change is cleared either way, so the FormClosing
        ' prompt, which tests it, will not ask again if this form is closed afterwards. After an
        ' abandoned save it goes back to -1 and navigation is dropped.
        If Custom_Change = -1 Then
            Select Case MsgBox("The current 'Church Directory' has not had its alterations saved." + Carriage_R_D + "Do you wish to save them before 'Navigating' to a new area?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                Case MsgBoxResult.Yes
                    Custom_Change = 0
                    save_canceled = 0
                    Call Custom_Save_Click(sender, Dummy)
                    If save_canceled = -1 Then
                        Custom_Change = -1
                        Exit Sub
                    End If
                Case Else
                    Custom_Change = 0

            End Select
        End If
        Call ToolBox_Navigate(Me, 17)

    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        ' page_designer is never assigned, so Toolbox_Close receives 0.
        Dim page_designer As Integer
        Call Toolbox_Close(page_designer)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Close()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' ToolBox_Help gets the form's Tag and a number from 1 to 5 set by each help menu item.
        Call ToolBox_Help(Me.Tag, 1)

    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 2)

    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 3)


    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 4)

    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        Call ToolBox_Help(Me.Tag, 5)

    End Sub


    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()

    End Sub


    Private Sub V_Scroll_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles V_Scroll.Scroll

        Try
            ' At value 0 the page sits just below the ruler and rises by the value. With Ruler.Top
            ' 25, Ruler.Height 20 and a value of 100, Work_page.Top becomes -55.
            Work_page.Top = (V_Scroll.Value * -1) + Ruler.Top + Ruler.Height
        Catch ex As Exception
            Dim MyError As String = ""
            err("Custom Report Directory Vertical move", ex, MyError)
        End Try
    End Sub

    Private Sub H_Scroll_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles H_Scroll.Scroll
        Try
            ' The page starts at Panel2's right edge and shifts left by the value, and the ruler
            ' follows 2 pixels further left. With Panel2.Left 0, Panel2.Width 30 and a value of
            ' 50, Work_page.Left is -20 and Ruler.Left is -22.
            Dim plce As Integer = (H_Scroll.Value * -1) + Panel2.Left + Panel2.Width
            Work_page.Left = plce
            Ruler.Left = plce - 2
        Catch ex As Exception
            Dim MyError As String = ""
            err("Custom Report Directory Horizontal Move", ex, MyError)
        End Try
    End Sub


    Private Sub Custom_Directory_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        ' Errors are skipped, and nothing scrolls while Work_Area is disabled.
        On Error Resume Next
        If Work_Area.Enabled = False Then Exit Sub
        ' A negative Delta adds 20 only if the result stays below Maximum; at 95 with Maximum 100
        ' the wheel does nothing. V_Scroll_Scroll is called directly because setting Value in code
        ' does not raise the Scroll event. DoEvents lets the repaint show at once.
        If e.Delta < 0 Then
            If V_Scroll.Value + 20 < V_Scroll.Maximum Then V_Scroll.Value = V_Scroll.Value + 20 : V_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
        End If
        If e.Delta > 0 Then
            ' Scrolling up is clamped at 0. From 15, subtracting 20 would give -5, so the value is
            ' set to 0 instead.
            If V_Scroll.Value - 20 > 0 Then
                V_Scroll.Value = V_Scroll.Value - 20 : V_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
            Else
                V_Scroll.Value = 0 : V_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
            End If

        End If

    End Sub

    Private Sub Work_Area_DoubleClick(sender As Object, e As EventArgs) Handles Work_Area.DoubleClick
        btn_Page.PerformClick()
    End Sub

    Private Sub Work_Area_MouseDown(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseDown
        ' A press on the work area starts a page drag, and the press position becomes the
        ' reference that MouseMove compares against.
        page_move_active = -1
        Xmouse_memory_position = e.X
        Ymouse_memory_position = e.Y
        Work_Area.Cursor = Cursors.NoMove2D

    End Sub
    Private Sub Work_Area_MouseMove(sender As Object, e As MouseEventArgs) Handles Work_Area.MouseMove
        ' page_moving is -1 while a scroll step runs. A MouseMove delivered by
        ' Application.DoEvents during that step therefore returns at once instead of scrolling
        ' again.
        On Error Resume Next
        If page_moving = -1 Then Exit Sub
        If page_move_active = -1 Then
            ' Moves of one pixel or less are ignored. A downward move adds 10 to V_Scroll.Value,
            ' which raises Work_page, but only while the result stays below Maximum.
            If Ymouse_memory_position < e.Y - 1 Then
                If V_Scroll.Value + 10 < V_Scroll.Maximum Then
                    page_moving = -1
                    V_Scroll.Value = V_Scroll.Value + 10 : V_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
                    page_moving = 0
                End If
            End If

            ' An upward move subtracts 10, clamped at 0 as with the wheel.
            If Ymouse_memory_position > e.Y + 1 Then
                If V_Scroll.Value - 10 > 0 Then
                    page_moving = -1
                    V_Scroll.Value = V_Scroll.Value - 10 : V_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
                    page_moving = 0
                Else
                    page_moving = -1
                    V_Scroll.Value = 0 : V_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
                    page_moving = 0
                End If
            End If
50:
            ' A move left adds 5 to H_Scroll.Value, shifting Work_page left, and a move right
            ' subtracts 5, clamped at 0. Steps are fixed, so a long move still scrolls only one
            ' step per event.
            If Xmouse_memory_position > e.X + 1 Then
                If H_Scroll.Value + 5 < H_Scroll.Maximum Then
                    page_moving = -1
                    H_Scroll.Value = H_Scroll.Value + 5 : H_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
                    page_moving = 0
                End If
            End If
            If Xmouse_memory_position < e.X - 1 Then
                If H_Scroll.Value - 5 > 0 Then
                    page_moving = -1
                    H_Scroll.Value = H_Scroll.Value - 5 : H_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
                    page_moving = 0
                Else
                    page_moving = -1
                    H_Scroll.Value = 0 : H_Scroll_Scroll(sender, Dummy) : Work_page.Refresh() : Application.DoEvents()
                    page_moving = 0
                End If
            End If
            ' The reference is updated after each move, so the next event compares against the
            ' previous position rather than the original press.
            Xmouse_memory_position = e.X
            Ymouse_memory_position = e.Y

        End If


    End Sub

End Class
