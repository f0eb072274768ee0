' Handles editing, selection and saving for a custom directory layout built from a fixed pool of
' controls in ObjectArray, each paired by index with a record in Objects. A slot is in use when
' Objects(t).status is -1 and free when it is 0. The selected control is the one whose BackColor
' is Aqua, which both Current_object and Return_Focus_To_object search for. Toolbar buttons and
' arrow keys move the selection one pixel at a time inside Work_Area, and every edit sets
' Custom_Change. Saving copies each control's live position and size back into Objects before
' Save_Custom_Directory writes the file, and a cloud upload may follow.
Imports System.Drawing.Imaging
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Runtime.InteropServices
Imports System.IO
Imports Custom_Report

Partial Public Class Custom_Directory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activates the first free slot tagged "FRAME" and places it diagonally offset from the
    ''' previous frame, so that stacked frames stay visible; a message is shown only when every
    ''' FRAME slot is already in use.
    ''' </summary>
    Private Sub Btn_Border_Click(sender As Object, e As EventArgs) Handles Btn_Border.Click
        Dim fnt As Integer

        Try
            ' The start position cycles as 20, 50, 80, ... 200, and the next step (230) is over
            ' 200, so it resets to 25, then 55, 85, and so on; the same value is used for both Top
            ' and Left.
            If frame_start_pos = 0 Then
                frame_start_pos = 20
            Else
                frame_start_pos = frame_start_pos + 30
                If frame_start_pos > 200 Then frame_start_pos = 25
            End If
            For t = 0 To UBound(ObjectArray, 1)
                If ObjectArray(t).Tag.ToString = "FRAME" Then
                    ' Status 0 marks an unused slot, so only a frame not already on the page is
                    ' reused.
                    If Objects(t).status = 0 Then
                        Objects(t).status = -1
                        Objects(t).Line_weight = 0
                        Objects(t).ForColor = "Black"
                        Objects(t).FillColor = "Transparent"
                        Object_background_colour_memory(t) = "Transparent"
                        ' A very large Zorder places the new frame last before Organise_SetZorder
                        ' renumbers every active object to consecutive values.
                        Objects(t).Zorder = 999999
                        ObjectArray(t).Top = frame_start_pos
                        ' Size is restored from Object_start, so a reused frame starts at its
                        ' initial dimensions rather than any size left from an earlier removal.
                        ObjectArray(t).Width = Object_start(t).width
                        ObjectArray(t).Height = Object_start(t).Height

                        ObjectArray(t).Left = frame_start_pos
                        ObjectArray(t).BackColor = Color.White
                        ObjectArray(t).Visible = True
                        ObjectArray(t).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = True
                        ' Stops after the first free frame, so each click adds exactly one frame.
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more frames can be added to this custom report", vbInformation, Pc)
            Return_Focus_To_object()
        Catch ex As Exception
            err("Custom Report Directory Frame", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_properties.Click
        ' Hides the live snap guides so they are not left on screen while the properties dialog is
        ' open.
        snap_live_V.Visible = False
        snap_live_H.Visible = False
        Activate_Properties(Me, ObjectArray)
        ' Activate_Properties reports whether anything changed through Propertie_change; only then
        ' is the report marked as modified.
        If Propertie_change = True Then
            Custom_Change = True
        End If
    End Sub

    Private Sub btn_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click
        Dim fnt As Integer, res As Integer
        Dim fnt2 As Integer
        Dim fnt1 As String

        Try
            ' Current_object returns -1 when no control has the Aqua selection colour.
            fnt = Current_object()
            If fnt = -1 Then
                MsgBox("Please select which object that you would like to remove first", vbInformation, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If
            res = MsgBox("Please confirm that you wish to remove this object", vbYesNo + vbQuestion, Pc)
            If res = vbNo Then Exit Sub
            Custom_Change = True
            ' Setting BackColor to White removes the Aqua selection marker, so Current_object no
            ' longer returns this slot.
            ObjectArray(fnt).BackColor = Color.White
            ObjectArray(fnt).Visible = False
            ' Status 0 returns the slot to the free pool, where Btn_Border and other add actions
            ' can reuse it.
            Objects(fnt).status = 0
            Co_ordinate_label.Text = ""
            Object_not_active()
            fnt2 = 0
            ' If any slot is still active the sub exits here; only when none remain does it reach
            ' the call that disables the work area.
            For res = 0 To UBound(ObjectArray, 1)
                If Objects(res).status = -1 Then
                    fnt2 = True : Exit Sub
                End If
            Next
            If fnt2 = 0 Then
                Turn_Object_Control_on_off(0)
            End If


        Catch ex As Exception
            err("Custom Report Directory Remove", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        Dim fnt As Integer, fnt1 As String
        Try

            fnt = Current_object()
            If fnt = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ' Each move is one pixel, and Top is clamped at 0 so the control cannot leave the top
            ' of the work area.
            ObjectArray(fnt).Top = ObjectArray(fnt).Top - 1
            If ObjectArray(fnt).Top < 0 Then ObjectArray(fnt).Top = 0
            Get_coordiates(fnt)
            Return_Focus_To_object()
        Catch ex As Exception
            err("Custom Report Directory Up", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_right.Click
        Dim fnt As Integer, fnt1 As String
        Try
            fnt = Current_object()
            If fnt = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(fnt).Left = ObjectArray(fnt).Left + 1
            ' Clamps the right edge to Work_Area.Width. For example, a control 100 wide in a 600
            ' wide area cannot have Left above 500.
            If ObjectArray(fnt).Left + ObjectArray(fnt).Width > Work_Area.Width Then
                ObjectArray(fnt).Left = Work_Area.Width - ObjectArray(fnt).Width
            End If
            Get_coordiates(fnt)
            Return_Focus_To_object()
        Catch ex As Exception
            err("Custom Report Directory Right", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_down.Click
        Dim fnt As Integer, fnt1 As String
        Try
            fnt = Current_object()
            If fnt = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(fnt).Top = ObjectArray(fnt).Top + 1
            ' Clamps the bottom edge to Work_Area.Height, in the same way as the right-edge check
            ' in Btn_right_Click.
            If ObjectArray(fnt).Top + ObjectArray(fnt).Height > Work_Area.Height Then
                ObjectArray(fnt).Top = Work_Area.Height - ObjectArray(fnt).Height
            End If
            Get_coordiates(fnt)
            Return_Focus_To_object()
        Catch ex As Exception
            err("Custom Report Directory Down", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_left_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_left.Click
        Dim fnt As Integer, fnt1 As String
        Try
            fnt = Current_object()
            If fnt = -1 Then
                MsgBox("Please Select an object first to be moved", vbInformation, Pc)
                Exit Sub
            End If
            Custom_Change = True
            ObjectArray(fnt).Left = ObjectArray(fnt).Left - 1
            If ObjectArray(fnt).Left < 0 Then ObjectArray(fnt).Left = 0
            Get_coordiates(fnt)
            Return_Focus_To_object()
        Catch ex As Exception
            err("Custom Report Directory Left", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Arrow keys nudge the selected control one pixel, and Delete goes through btn_remove so the
    ''' same confirmation runs. On Error Resume Next lets a failed step, such as a help lookup, fall
    ''' through to the next statement.
    ''' </summary>
    Private Sub Custom_Directory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim t As Integer

        On Error Resume Next
        LoadHelpKey(e, Me.Tag)
        t = Current_object()
        If t > -1 Then
            If e.KeyCode = Keys.Delete Then btn_remove.PerformClick()
            If e.KeyCode = Keys.Down Then
                Custom_Change = True
                ObjectArray(t).Top = ObjectArray(t).Top + 1
            End If
            If e.KeyCode = Keys.Up Then
                Custom_Change = True
                ObjectArray(t).Top = ObjectArray(t).Top - 1
            End If
            If e.KeyCode = Keys.Left Then
                Custom_Change = True
                ObjectArray(t).Left = ObjectArray(t).Left - 1
            End If
            If e.KeyCode = Keys.Right Then
                Custom_Change = True
                ObjectArray(t).Left = ObjectArray(t).Left + 1
            End If
            ' All four edge clamps run after any key, not only after arrows, so the selected
            ' control is always pulled back inside Work_Area.
            If ObjectArray(t).Top < 0 Then ObjectArray(t).Top = 0
            If ObjectArray(t).Left < 0 Then ObjectArray(t).Left = 0
            If ObjectArray(t).Left + ObjectArray(t).Width > Work_Area.Width Then
                ObjectArray(t).Left = Work_Area.Width - ObjectArray(t).Width
            End If
            If ObjectArray(t).Top + ObjectArray(t).Height > Work_Area.Height Then
                ObjectArray(t).Top = Work_Area.Height - ObjectArray(t).Height
            End If
            ' btn_remove is disabled by Object_not_active, so the coordinate label is refreshed
            ' only while a selection is active; this keeps the label blank after Delete has
            ' cleared it.
            If btn_remove.Enabled = True Then
                Get_coordiates(t)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Disables every tool that needs a selected object and clears the coordinate readout; it is
    ''' called after removal and when a new report is set up.
    ''' </summary>
    Sub Object_not_active()
        btn_properties.Enabled = False
        btn_remove.Enabled = False
        tool_send_to_front.Enabled = False
        tool_send_to_back.Enabled = False
        tool_location.Enabled = False
        Tool_Alignment.Enabled = False
        ToolStripButton1_All_Font.Enabled = False
        btn_up.Enabled = False
        Btn_left.Enabled = False
        Btn_down.Enabled = False
        Btn_right.Enabled = False
        Co_ordinate_label.Text = ""
    End Sub
    ''' <summary>
    ''' Uses the integer form of True (-1) so the result can be passed straight to
    ''' Turn_Object_Control_on_off.
    ''' </summary>
    Sub Check_if_any_objects_active()
        Dim fnt As Integer

        fnt = False
        For x = 0 To UBound(ObjectArray, 1)
            If Objects(x).status = -1 Then
                fnt = True
                Exit For
            End If
        Next
        Turn_Object_Control_on_off(fnt)
    End Sub
    ''' <summary>
    ''' fnt is -1 to enable and 0 to disable, and nonzero values convert to True for the Enabled
    ''' properties. The New button is only ever switched on here and is never disabled.
    ''' </summary>
    Sub Turn_Object_Control_on_off(ByVal fnt As Integer)
        If fnt = True Then ToolStripButton_New.Enabled = True
        Save_dropdown_menu.Enabled = fnt
        ToolStripButton_preview.Enabled = fnt
        V_Scroll.Enabled = fnt
        H_Scroll.Enabled = fnt
        Work_Area.Enabled = fnt
        If fnt = False Then
            Work_Area.BackColor = Color.WhiteSmoke
            ' With no active objects the work area is disabled and shows the watermark in place of
            ' a page.
            Work_Area.BackgroundImage = My.Resources.watermark
            Work_Area.BackgroundImageLayout = ImageLayout.None
            Co_ordinate_label.Text = ""
        Else
            Work_Area.BackColor = Color.White
            Work_Area.BackgroundImage = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the Z_Order list from the active slots, then rewrites each slot's Zorder as 0, 1, 2
    ''' ... in the order the list holds them. The index read back by ListItemD identifies each slot.
    ''' The final call also switches the work area on or off depending on whether any slot is
    ''' active.
    ''' </summary>
    Sub Organise_SetZorder()
        Dim fnt As Integer
        Dim ff As Integer
        Dim fntA As Integer
        Dim ffA As Integer

        Z_Order.Items.Clear()
        fntA = 0
        For x = 0 To UBound(ObjectArray, 1)
            If Objects(x).status = -1 Then
                fntA = True
                ' Non-negative Zorders are offset by 100000 before going into the list, while
                ' negative ones all collapse to the key -1.
                If Objects(x).Zorder > -1 Then
                    fnt = Objects(x).Zorder + 100000
                Else
                    fnt = -1
                End If
                ListBuild(Z_Order, fnt, x)
            End If
        Next
        ff = 0
        For x = 0 To (Z_Order.Items.Count - 1)
            Objects(ListItemD(Z_Order, x)).Zorder = ff
            ff += 1
        Next
        Turn_Object_Control_on_off(fntA)
    End Sub
    ''' <summary>
    ''' Resets the report settings to defaults, hides every control and frees every slot. When skp
    ''' is nonzero the new page is not created or sized, so the caller can load its own layout into
    ''' the cleared slots.
    ''' </summary>
    Sub setup_new_Report(Optional ByVal skp As Integer = 0)
        Dim fnt As Integer
        Dim ff As String
        Try
            ' Disposing the page setup form means the next use of its default instance starts
            ' fresh instead of keeping the last report's values.
            Directory_Page_Setup.Dispose()
            Me.Text = Caption_title & " (New Directory)"
            Object_not_active()
            Custom.suppress_page_numbering = -1
            Custom.Alpabetical_font = "Arial"
            Custom.Alpabetical_font_size = 16
            Custom.Alpabetical_Colour = "Black"
            Custom.Add_Alphabetical = 0
            Custom.Alpha_Bold = 0
            Custom.Alpha_Italic = 0
            Custom.Alpha_underline = 0
            Custom.Alpha_Left = -1
            Custom.Alpha_Middle = 0
            Custom.Alpha_Right = 0
            Current_file = ""
            V_Scroll.Value = 0
            H_Scroll.Value = 0
            Work_page.Top = Ruler.Top + Ruler.Height
            ' The page and ruler are aligned just right of Panel2; the ruler sits two pixels
            ' further left than the page.
            fnt = Panel2.Left + Panel2.Width
            Work_page.Left = fnt
            Ruler.Left = fnt - 2
            Co_ordinate_label.Text = ""
            For t = 0 To UBound(ObjectArray, 1)
                ObjectArray(t).Visible = False
                Objects(t).status = 0
            Next
            If skp = 0 Then
                New_Custom_Page(1, Custom)
                Custom_Report_Page_Size(Custom.Page_setting, Custom.Page_Width, Custom.Page_height, Custom.columns, Custom.columns_gap, Custom.left_margin, Custom.Right_margin, Custom.Top_margin, Custom.bottom_margin, Work_page, Work_Area, Ruler, Panel2, Custom.Portrait_Paper, Custom.Custom_width, Custom.Custom_Height)
                Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)
            End If
            ' Cleared last, so the reset itself does not count as an unsaved edit.
            Custom_Change = False
        Catch ex As Exception
            err("Custom Report Directory Setup New Report", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Converts the control's pixel position to page units and adds the margin. For example, Top
    ''' 378 gives 378 × 0.264583333 / 10 ≈ 10.0, and with Top_margin 1.5 the label shows Y:11.5.
    ''' </summary>
    Sub Get_coordiates(ByVal pos As Integer)
        Dim cx As Single
        Dim cy As Single

        cy = ObjectArray(pos).Top * 0.264583333 / 10 + Custom.Top_margin
        cx = ObjectArray(pos).Left * 0.264583333 / 10 + Custom.left_margin
        cy = Math.Round(cy, 2)
        cx = Math.Round(cx, 2)
        Co_ordinate_label.Text = "X:" & cx & " Y:" & cy

    End Sub
    Function Current_object() As Integer
        For i = 0 To UBound(ObjectArray, 1)
            If ObjectArray(i).BackColor = System.Drawing.Color.Aqua Then
                Current_object = i : Exit Function
            End If
        Next
        Current_object = -1
    End Function
    ''' <summary>
    ''' Despite the name, this returns the index of the first slot with status -1, or -1 when none
    ''' is active; visibility is not checked.
    ''' </summary>
    Function Any_objects_Visible() As Integer
        Dim result As Integer
        For i = 0 To UBound(ObjectArray, 1)
            If Objects(i).status = -1 Then
                Any_objects_Visible = i : Exit Function
            End If
        Next
        Any_objects_Visible = -1
    End Function
    Public Sub Return_Focus_To_object()
        For i = 0 To UBound(ObjectArray, 1)
            If ObjectArray(i).BackColor = System.Drawing.Color.Aqua Then
                ObjectArray(i).Focus()
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' The grid cell is 38 pixels times the factor chosen by Grid_Spacing_amount, so setting 2
    ''' gives 38-pixel cells and setting 5 gives 152. Grid_type 0 draws ruled lines, 1 draws a dot
    ''' grid and 2 draws nothing.
    ''' </summary>
    Private Sub Work_Area_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Work_Area.Paint
        On Error Resume Next
        Dim fnt As Single
        Select Case Grid_Spacing_amount
            Case 0 : fnt = 0.25
            Case 1 : fnt = 0.5
            Case 2 : fnt = 1
            Case 3 : fnt = 2
            Case 4 : fnt = 3
            Case 5 : fnt = 4
        End Select
        Select Case Grid_type
            Case 0
                Using myPen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.LightBlue)
                ' Draws 101 vertical and 101 horizontal lines covering 100 cells in each
                ' direction, whatever the size of Work_Area.
                For ff As Integer = 0 To 100
                    e.Graphics.DrawLine(myPen, ff * (38 * fnt), 0, ff * (38 * fnt), 38 * fnt * 100)
                Next
                For ff As Integer = 0 To 100
                    e.Graphics.DrawLine(myPen, 0, ff * (38 * fnt), 38 * fnt * 100, ff * (38 * fnt))
                Next
                End Using
            Case 1
                ' DrawGrid takes a Size of whole pixels, so the 9.5-pixel quarter spacing becomes
                ' 10 here.
                ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, New Size(38 * fnt, 38 * fnt), Color.Blue)
            Case 2
        End Select
    End Sub

    Private Sub Objects9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Objects9.Click
    End Sub
    Private Sub Refresh_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Refresh_button.Click
    End Sub

    Private Sub ToolStripButton1_All_Font_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1_All_Font.Click
        Dim ff As String, t As Integer

        ' A pass2 of -1 after the dialog closes is treated as a cancel, and nothing is changed.
        Custom_Directory_All_Properties.ShowDialog()
        If pass2 = -1 Then Return
        For x = 0 To UBound(ObjectArray, 1)
            ' Line objects are skipped because they carry no text properties.
            If ObjectArray(x).Tag.ToString <> "VLINE" And ObjectArray(x).Tag.ToString <> "HLINE" Then
                If ObjectArray(x).Visible = True Then
                    Reset_Text_Properties(x, Objects, ObjectArray)
                    Object_background_colour_memory(x) = Objects(x).FillColor
                    ' Transparent fills are shown as White on screen, while the stored FillColor
                    ' stays Transparent.
                    If UCase(Object_background_colour_memory(x)) = "TRANSPARENT" Then
                        ff = "White"
                    Else
                        ff = Object_background_colour_memory(x)
                    End If
                    If Len(ff) > 0 Then
                        Dim c As Color = Color.FromName(ff)
                        ObjectArray(x).BackColor = c
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim strFilePath As String, strFilePath1 As String, delete_failed As Boolean

        ' The confirmation comes before the file-name check, so an unsaved report still asks and
        ' then does nothing.
        If MsgBox("Please confirm deletion of this 'Custom Directory'", vbYesNo + vbQuestion, Pc) = vbNo Then Exit Sub
        If Len(Current_file) = 0 Then Exit Sub
        strFilePath = Preview_Path_User & Current_file & ".Crp"

        strFilePath1 = Custom_Report_Path & Current_file & ".CsD"
        Try
            ' Both files are attempted even if the first delete fails, and each failure is
            ' reported separately.
            File.Delete(strFilePath1)
        Catch ex As Exception
            delete_failed = True
            MsgBox("Unable to delete the file" & Carriage_R_D & strFilePath1 & Carriage_R_D & ex.Message, vbInformation, Pc)
        End Try
        Try
            File.Delete(strFilePath)
        Catch ex As Exception
            delete_failed = True
            MsgBox("Unable to delete the file" & Carriage_R_D & strFilePath & Carriage_R_D & ex.Message, vbInformation, Pc)
        End Try
        ' Any failure leaves the report open; only when both deletes succeed is the change flag
        ' cleared and a blank report started, so the New handler does not prompt to save a deleted
        ' report.
        If delete_failed Then Exit Sub
        Custom_Change = 0
        ToolStripButton_New_Click(sender, dummy)
    End Sub

    Private Sub FileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FileToolStripMenuItem.Click

        ' Delete is offered only for a report that has a saved name.
        If Len(Current_file) > 0 Then
            DeleteToolStripMenuItem.Enabled = True
        Else
            DeleteToolStripMenuItem.Enabled = False
        End If

    End Sub

    Private Sub Getting_Started_Menu_Click(sender As System.Object, e As System.EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    Private Sub Custom_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Custom_Save_Record.Click
        Dim fnt As String
        Dim cnt As Integer

        Try

            ' save_canceled is set on each early exit so callers can tell that no file was
            ' written.
            cnt = Any_objects_Visible()
            If cnt = -1 Then
                MsgBox("Currently no objects exists on this 'Custom Directory' to save", vbInformation, Pc)
                save_canceled = -1
                Exit Sub
            End If
            ' A report that already has a name is saved under it without asking; otherwise the
            ' save dialog runs with pass1 set to 1, and a pass1 of 0 after the dialog closes means
            ' the user cancelled.
            If Len(Current_file) > 0 Then
                PassA = Current_file
            Else
                pass1 = 1
                Custom_save.ShowDialog() : Custom_save.Dispose()
                If pass1 = 0 Then
                    save_canceled = True
                    Exit Sub
                End If
            End If
60:         Common_Save_Report()


        Catch ex As Exception
            err("Custom Report Directory Save A", ex, "", 0)
        End Try
    End Sub
    Private Sub Custom_Save_As_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Custom_Save_As.Click
        Dim cnt As Integer

        Try
            cnt = Any_objects_Visible()
            If cnt = -1 Then
                MsgBox("Currently no objects exists on this 'Custom Directory' to save", vbInformation, Pc)
                save_canceled = -1
                Exit Sub
            End If
            pass1 = 1
            ' Save As always shows the dialog, even for a report that already has a name.
            Custom_save.ShowDialog() : Custom_save.Dispose()
            If pass1 = 0 Then
                save_canceled = True
                Exit Sub
            End If
            Common_Save_Report()
        Catch ex As Exception
            err("Custom Report Directory Save B", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the file name from PassA, which the save handlers set or obtain from the dialog. It
    ''' writes the local .CsD file first and only then offers the cloud copy.
    ''' </summary>
    Private Sub Common_Save_Report()
        Dim ix As Integer
        Dim strFilePath As String

        Try
            ' Nothing is written, and Current_file is left unchanged, when network_available
            ' returns 0.
            If network_available() = 0 Then Exit Sub
            strFilePath = Custom_Report_Path & PassA & ".CsD"
            Current_file = PassA
            Me.Text = Caption_title & " (" & Current_file & ")"
            ' Copies the on-screen geometry of every slot, including inactive ones, into Objects
            ' so that the saved records match what is shown.
            For ix = 0 To UBound(ObjectArray, 1)
                Objects(ix).Top = ObjectArray(ix).Top
                Objects(ix).Left = ObjectArray(ix).Left
                Objects(ix).Height = ObjectArray(ix).Height
                Objects(ix).width = ObjectArray(ix).Width
            Next
            Save_Custom_Directory(Custom, Objects, ObjectArray, strFilePath)
            Cloud_Custom_Reports_Change_Update()
            ' The change flag is cleared once the local save is done, so a cloud refusal or upload
            ' failure below still leaves the report counted as saved.
            Custom_Change = 0
            If Cloud_Active = True Then
                If Cloud_Reports_Active = False Then
                    MsgBox("Unable to add this Custom Directory to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Custom Directory enabled within its setup area." & Carriage_R_D & "To enable Custom Directory over the Cloud network request the church office to enable this option in the Cloud Host program." & Carriage_R_D & "This Report will now be saved locally on this workstation.", vbInformation, Pc)
                    Exit Sub
                End If
                If MsgBox("Currently you are in Cloud mode and this Custom Directory has been saved locally" & Carriage_R_D & "Would you like this Custom Directory also updated at the church office?", vbYesNo + vbQuestion, Pc) = vbNo Then
                    Exit Sub
                End If
                Try
                    ' Any earlier copy in the guest edit folder is deleted before the new file is
                    ' zipped for upload.
                    If File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & ".CsD") Then File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & ".CsD")
                    Zip_Up_file_Custom(strFilePath, PassA & ".CsD")
                Catch ex As Exception
                    MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", vbInformation, Pc)
                End Try
            End If
60:
        Catch ex As Exception
            err("Custom Report Directory Save2", ex, "", 0)
        End Try
    End Sub

    Private Sub Save_dropdown_menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save_dropdown_menu.Click
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Tutor_Location(0) = 16 : Tutor_Location(1) = 1
        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
