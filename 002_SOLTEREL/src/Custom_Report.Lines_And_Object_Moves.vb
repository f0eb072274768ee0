Partial Public Class Custom_Report
    Inherits Form

    Private Sub btn_label_Click(sender As Object, e As EventArgs) Handles btn_label.Click



        Try

            ' The start position staggers new labels: 20, 40, ... 200, and the next step (220)
            ' wraps to 30, then 50, 70 and so on. It advances before a free slot is found, so a
            ' cancelled dialog or a full pool still moves it on.
            If label_start_pos = 0 Then
                label_start_pos = 20
            Else

                label_start_pos = label_start_pos + 20

                If label_start_pos > 200 Then
                    label_start_pos = 30
                End If
            End If

            ' Objects are a fixed pool of controls matched by Tag, with ObjectArray and Objects
            ' sharing each index. Status 0 is a free slot and -1 is in use, and the first free
            ' LABEL slot is claimed. Every control needs a Tag, because Tag.ToString fails on
            ' Nothing and lands in the Catch.
            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "LABEL" Then
                    If Objects(i).status = 0 Then

                        Custom_Label_Start.ShowDialog()

                        ' pass1 = -1 means the label dialog was cancelled. Leaving here, before
                        ' status is set, keeps the slot free.
                        If pass1 = -1 Then
                            Exit Sub
                        End If

                        Objects(i).ForColor = "Black"
                        Objects(i).FillColor = "Transparent"
                        Object_background_colour_memory(i) = "Transparent"
                        Objects(i).status = -1
                        ' A Zorder of -1 becomes opos -1 in Organise_SetZorder, against 100000 and
                        ' up for objects already placed, so the renumbering sees this label apart
                        ' from the existing order.
                        Objects(i).Zorder = -1
                        Objects(i).Font = "Arial"
                        Objects(i).Font_Size = 10
                        Objects(i).Font_Bold = 0
                        Objects(i).Font_Italic = 0
                        Objects(i).Font_Underline = 0
                        Objects(i).Font_Alignment = 0
                        Objects(i).Label_text = PassA

                        ObjectArray(i).Text = PassA
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Top = ObjectArray(i).Top
                        ObjectArray(i).Font = New Font("Arial", 10, FontStyle.Regular)
                        ObjectArray(i).Left = label_start_pos
                        ObjectArray(i).Top = label_start_pos
                        ObjectArray(i).Width = 145
                        ObjectArray(i).Height = 20
                        ObjectArray(i).BackColor = Color.White
                        ObjectArray(i).Visible = True
                        ObjectArray(i).BringToFront()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1

                        Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next

            MsgBox("No more Labels can be added to this custom report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()

        Catch ex As Exception
            Dim emsg As String
            emsg = ""
            err("Custom Report Label", ex, emsg, 0)
        End Try

    End Sub

    Private Sub btn_Vline_Click(sender As Object, e As EventArgs) Handles btn_Vline.Click

        '--start new object

        Try

            ' Vertical lines step 20, 30, ... 130 along the left and wrap to 25 once the next step
            ' passes 130. Top is always 50.
            If vline_start_pos = 0 Then
                vline_start_pos = 20
            Else

                vline_start_pos = vline_start_pos + 10

                If vline_start_pos > 130 Then
                    vline_start_pos = 25
                End If
            End If

            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "VLINE" Then
                    If Objects(i).status = 0 Then

                        Objects(i).status = -1
                        Objects(i).Line_weight = 0
                        Objects(i).ForColor = "Black"
                        Object_background_colour_memory(i) = "Black"
                        ' Lines and frames enter with Zorder 999999, the opposite end from labels
                        ' at -1, and SendToBack below matches this.
                        Objects(i).Zorder = 999999
                        ObjectArray(i).Top = 50
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Left = vline_start_pos
                        ObjectArray(i).BackColor = Color.Black
                        ObjectArray(i).Visible = True
                        ObjectArray(i).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1


                        Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more vertical lines can be added to this custom report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()

        Catch ex As Exception
            Dim emsg As String
            emsg = ""
            err("Custom Report V Line", ex, emsg, 0)
        End Try

    End Sub

    Private Sub btn_Hline_Click(sender As Object, e As EventArgs) Handles btn_Hline.Click
        '--start new object

        Try

            ' Horizontal lines step 20, 30, ... 150 down the page and wrap to 25. Left is always
            ' 20.
            If Hline_start_pos = 0 Then
                Hline_start_pos = 20
            Else

                Hline_start_pos = Hline_start_pos + 10

                If Hline_start_pos > 150 Then
                    Hline_start_pos = 25
                End If
            End If

            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "HLINE" Then
                    If Objects(i).status = 0 Then

                        Objects(i).status = -1
                        Objects(i).Line_weight = 0
                        Objects(i).ForColor = "Black"
                        Object_background_colour_memory(i) = "Black"
                        Objects(i).Zorder = 999999
                        ObjectArray(i).Top = Hline_start_pos
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Left = 20
                        ObjectArray(i).BackColor = Color.Black
                        ObjectArray(i).Visible = True
                        ObjectArray(i).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1


                        Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next
            MsgBox("No more horizontal lines can be added to this custom report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()

        Catch ex As Exception
            Dim emsg As String
            emsg = ""
            err("Custom Report H Line", ex, emsg, 0)
        End Try

    End Sub

    Private Sub Btn_Border_Click(sender As Object, e As EventArgs) Handles Btn_Border.Click


        '--start new object

        Try

            ' Frames step diagonally by 30: 20, 50, ... 200, and the next step (230) wraps to 25.
            If frame_start_pos = 0 Then
                frame_start_pos = 20
            Else

                frame_start_pos = frame_start_pos + 30

                If frame_start_pos > 200 Then
                    frame_start_pos = 25
                End If
            End If

            For i = 0 To UBound(ObjectArray)
                If ObjectArray(i).Tag.ToString = "FRAME" Then
                    If Objects(i).status = 0 Then

                        Objects(i).status = -1
                        Objects(i).Line_weight = 0
                        Objects(i).ForColor = "Black"
                        Objects(i).FillColor = "Transparent"
                        Object_background_colour_memory(i) = "Transparent"
                        Objects(i).Zorder = 999999
                        ObjectArray(i).Top = frame_start_pos
                        ObjectArray(i).Width = Object_start(i).width
                        ObjectArray(i).Height = Object_start(i).Height
                        ObjectArray(i).Left = frame_start_pos
                        ObjectArray(i).BackColor = Color.White
                        ObjectArray(i).Visible = True
                        ObjectArray(i).SendToBack()
                        Organise_SetZorder()
                        Return_Focus_To_object()
                        Custom_Change = -1

                        Work_out_Special_Objects_positions(2)
                        Exit Sub
                    End If
                End If
            Next

            MsgBox("No more frames can be added to this custom report", MsgBoxStyle.Information, Pc)
            Return_Focus_To_object()


        Catch ex As Exception
            Dim emsg As String
            emsg = ""
            err("Custom Report Frame", ex, emsg, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The snap guides are hidden before the properties dialog opens.
    ''' </summary>
    Private Sub btn_properties_Click(sender As Object, e As EventArgs) Handles btn_properties.Click
        snap_live_V.Visible = False
        snap_live_H.Visible = False
        Activate_Properties(Me, ObjectArray)
        ' Propertie_change = -1 from the dialog marks the report as changed, and -1 in
        ' Custom_Change means unsaved changes.
        If Propertie_change = -1 Then
            Custom_Change = -1
        End If
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click

        Dim i As Integer
        Dim answer As Integer
        Dim obj As Integer
        Dim fnd As Integer
        Dim emsg As String


        Try

            obj = Current_object()

            If obj = -1 Then             '-- Exits if no object is selected
                MsgBox("Please select which object that you would like to remove first", MsgBoxStyle.Information, Pc)
                Return_Focus_To_object()
                Exit Sub
            End If

            answer = MsgBox("Please confirm that you wish to remove this object", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)

            If answer = MsgBoxResult.No Then
                Exit Sub
            End If

            '---------------------------
            ' --- Check for a section header object
            '--------------------------
            If obj = 103 Then

                For i = 0 To UBound(Sub_Section_Objects)

                    Sub_Section_Objects(i).status = 0
                Next

                For i = 0 To UBound(Sub_Section_Header_Objects)

                    Sub_Section_Header_Objects(i).status = 0
                Next
            End If


            '---------------------------
            ' --- Check for a Sub Header Control
            '--------------------------
            If obj = 104 Then

                For s = 0 To UBound(Sub_Objects)
                    For x = 0 To UBound(Sub_Objects, 2)
                        Sub_Objects(s, x).status = 0
                    Next
                Next

                For s = 0 To UBound(Sub_Header_objects)
                    For x = 0 To 30
                        Sub_Header_objects(s, x).status = 0
                    Next
                Next
            End If

            Custom_Change = -1

            ' Setting BackColor to White also removes the Aqua selection marker, so Current_object
            ' no longer returns this object once it is removed.
            ObjectArray(obj).BackColor = Color.White
            ObjectArray(obj).Visible = 0
            Objects(obj).status = 0
            Co_ordinate_label.Text = ""
            Object_not_active()
            Work_out_Special_Objects_positions(2)

            '------------------------------------------
            ' --- Check if any other objects are active
            '------------------------------------------
            fnd = 0
            ' Exit Sub leaves as soon as another active object exists, so the controls below are
            ' only turned off when the last object has been removed.
            For i = 0 To UBound(ObjectArray)
                If Objects(i).status = -1 Then
                    fnd = -1
                    Exit Sub
                End If
            Next


            '------------------------------------
            ' ---- Turn on or off object controls
            '------------------------------------
            If fnd = 0 Then
                Turn_Object_Control_on_off(0)
            End If

        Catch ex As Exception
            emsg = ""
            err("Custom Report Remove", ex, emsg, 0)
        End Try
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click

        '----------------------
        ' ---- Move object up
        '-----------------------
        Dim obj As Integer
        Dim emsg As String

        Try

            obj = Current_object()

            ' 100, 101 and 102 are document sections and never move. 104 is only blocked for left
            ' and right moves, so it can still move up and down.
            If obj = 100 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If


            If obj = 101 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = -1 Then             '-- Exits if no object is selected
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Top = ObjectArray(obj).Top - 1
            ' Only the top edge is clamped when moving up, and a step is 1 px.
            If ObjectArray(obj).Top < 0 Then
                ObjectArray(obj).Top = 0
            End If

            Work_out_Special_Objects_positions(2)

            Get_coordiates(obj)

            Return_Focus_To_object()

        Catch ex As Exception
            emsg = ""
            err("Custom Report Up", ex, emsg, 0)
        End Try
    End Sub

    Private Sub Btn_right_Click(sender As Object, e As EventArgs) Handles Btn_right.Click
        '----------------------
        ' ---- Move object right
        '-----------------------
        Dim obj As Integer
        Dim emsg As String

        Try

            obj = Current_object()

            If obj = 100 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 101 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 104 Then            '--- Can't do Sub Header Objects as these appear slightly differently as they are visual selection
                Exit Sub
            End If


            If obj = -1 Then             '-- Exits if no object is selected
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Left = ObjectArray(obj).Left + 1

            ' The object's right edge is kept within Work_Area. Example: a width of 145 in a work
            ' area 800 wide stops Left at 655.
            If ObjectArray(obj).Left + ObjectArray(obj).Width > Work_Area.Width Then
                ObjectArray(obj).Left = Work_Area.Width - ObjectArray(obj).Width
            End If

            Work_out_Special_Objects_positions(2)

            Get_coordiates(obj)

            Return_Focus_To_object()

        Catch ex As Exception
            emsg = ""
            err("Custom Report Right", ex, emsg, 0)
        End Try

    End Sub

    Private Sub Btn_down_Click(sender As Object, e As EventArgs) Handles Btn_down.Click


        '----------------------
        ' ---- Move object down
        '-----------------------
        Dim obj As Integer
        Dim emsg As String

        Try

            obj = Current_object()

            If obj = 100 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 101 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = -1 Then             '-- Exits if no object is selected
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Top = ObjectArray(obj).Top + 1
            ' The object's bottom edge is kept within Work_Area.Height.
            If ObjectArray(obj).Top + ObjectArray(obj).Height > Work_Area.Height Then
                ObjectArray(obj).Top = Work_Area.Height - ObjectArray(obj).Height

            End If

            Work_out_Special_Objects_positions(2)

            Get_coordiates(obj)

            Return_Focus_To_object()

        Catch ex As Exception
            emsg = ""
            err("Custom Report Down", ex, emsg, 0)
        End Try
    End Sub

    Private Sub Btn_left_Click(sender As Object, e As EventArgs) Handles Btn_left.Click


        '----------------------
        ' ---- Move object left
        '-----------------------
        Dim obj As Integer
        Dim emsg As String

        Try

            obj = Current_object()

            If obj = 100 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 101 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 104 Then            '--- Can't do Sub Header Objects as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = -1 Then             '-- Exits if no object is selected
                MsgBox("Please Select an object first to be moved", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Left = ObjectArray(obj).Left - 1
            If ObjectArray(obj).Left < 0 Then
                ObjectArray(obj).Left = 0
            End If

            Work_out_Special_Objects_positions(2)

            Get_coordiates(obj)

            Return_Focus_To_object()

        Catch ex As Exception
            emsg = ""
            err("Custom Report Left", ex, emsg, 0)
        End Try
    End Sub

    Private Sub Custom_Report_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Dim obj As Integer

        ' Any error in the key handling is skipped rather than reported, and the method carries on
        ' to the next line.
        On Error Resume Next

        LoadHelpKey(e, Tag)


        obj = Current_object()

        ' Keys are ignored unless an object is selected.
        If obj <= -1 Then
            Exit Sub
        End If

        '----------------------
        ' ---- Delete Selected Obj
        '----------------------
        If e.KeyCode = Keys.Delete Then

            ' This goes through the Remove button, so Delete also asks for confirmation. Removal
            ' disables btn_remove, which stops the coordinates from being redrawn further down.
            btn_remove.PerformClick()

        End If

        '----------------------
        ' ---- Move object down
        '-----------------------
        If e.KeyCode = Keys.Down Then

            If obj = 100 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 101 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then            '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Top = ObjectArray(obj).Top + 1

        End If

        '----------------------
        ' ---- Move object up
        '-----------------------
        If e.KeyCode = Keys.Up Then

            If obj = 100 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 101 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Top = ObjectArray(obj).Top - 1

        End If

        '----------------------
        ' ---- Move object left
        '-----------------------
        If e.KeyCode = Keys.Left Then

            If obj = 100 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 101 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 104 Then               '--- Can't do Sub Header Objects as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Left = ObjectArray(obj).Left - 1

        End If

        '----------------------
        ' ---- Move object Right
        '-----------------------
        If e.KeyCode = Keys.Right Then

            If obj = 100 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 101 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 102 Then               '--- Can't do document sections as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            If obj = 104 Then               '--- Can't do Sub Header Objects as these appear slightly differently as they are visual selection
                Exit Sub
            End If

            Custom_Change = -1

            ObjectArray(obj).Left = ObjectArray(obj).Left + 1

        End If

        '-- check for out of range objects
        If ObjectArray(obj).Top < 0 Then
            ObjectArray(obj).Top = 0
        End If

        If ObjectArray(obj).Left < 0 Then
            ObjectArray(obj).Left = 0
        End If

        If ObjectArray(obj).Left + ObjectArray(obj).Width > Work_Area.Width Then
            ObjectArray(obj).Left = Work_Area.Width - ObjectArray(obj).Width
        End If

        If ObjectArray(obj).Top + ObjectArray(obj).Height > Work_Area.Height Then
            ObjectArray(obj).Top = Work_Area.Height - ObjectArray(obj).Height
        End If

        Work_out_Special_Objects_positions(2)
        ' btn_remove is enabled only while an object is active, because Object_not_active disables
        ' it, so this avoids writing coordinates for an object that was just deleted.
        If btn_remove.Enabled = True Then
            Get_coordiates(obj)
        End If

        Exit Sub

    End Sub
    ''' <summary>
    ''' This disables every per-object tool and clears the coordinates. The Remove button being
    ''' disabled is what the key handler checks.
    ''' </summary>
    Public Sub Object_not_active()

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
    ''' The selection and page controls are switched on when at least one object is in use and off
    ''' when none are.
    ''' </summary>
    Public Sub Check_if_any_objects_active()  ' Loop to check if there are any other objects active and if not then turn off the selection controls
        Dim active As Integer

        active = 0

        For i = 0 To UBound(ObjectArray)
            If Objects(i).status = -1 Then
                active = -1
                Exit For
            End If
        Next

        Turn_Object_Control_on_off(active)

    End Sub

    Public Sub Turn_Object_Control_on_off(ByVal fnt As Integer)

        ' New is only ever enabled here, never disabled.
        If fnt = -1 Then
            ToolStripButton_New.Enabled = True
        End If

        ' fnt is -1 or 0, and VB converts it to Boolean: -1 gives True and 0 gives False. Any
        ' other non-zero value also enables these controls.
        Save_dropdown_menu.Enabled = fnt
        ToolStripButton_preview.Enabled = fnt

        V_Scroll.Enabled = fnt
        H_Scroll.Enabled = fnt
        Work_Area.Enabled = fnt

        ' With no active objects the work area is disabled and shows the watermark on a WhiteSmoke
        ' background.
        If fnt = 0 Then
            Work_Area.BackColor = Color.WhiteSmoke
            Work_Area.BackgroundImage = My.Resources.watermark
            Work_Area.BackgroundImageLayout = ImageLayout.None
            Co_ordinate_label.Text = ""
        Else
            Work_Area.BackColor = Color.White
            Work_Area.BackgroundImage = Nothing
        End If

    End Sub


    Public Sub Organise_SetZorder()

        '-----------------------------------
        ' ---- Reorder Z Order of Objects
        '-----------------------------------

        Dim opos As Integer
        Dim lastz As Integer
        Dim active As Integer


        '--  Check if any other objects are active
        Z_Order.Items.Clear()
        active = 0
        For i = 0 To UBound(ObjectArray)
            If Objects(i).status = -1 Then  ' is active

                '-- Turn object Control on
                active = -1

                ' Existing orders 0, 1, 2 become opos 100000, 100001, 100002, a new label's -1
                ' stays -1, and a new line or frame's 999999 becomes 1099999. Zorder is then
                ' renumbered 0, 1, 2 ... in the item order of Z_Order.
                If Objects(i).Zorder > -1 Then
                    opos = Objects(i).Zorder + 100000
                Else
                    opos = -1
                End If

                ListBuild(Z_Order, opos, i)

            End If

        Next

        '--------- do New Z orders

        lastz = 0
        For i = 0 To Z_Order.Items.Count - 1
            Objects(ListItemD(Z_Order, i)).Zorder = lastz
            lastz = lastz + 1

        Next


        ' This runs after every add, so placing the first object re-enables the work area, scroll
        ' bars, save and preview.
        Turn_Object_Control_on_off(active)

    End Sub


    Public Sub setup_new_Report(Optional ByVal skp As Integer = 0)


        Dim i As Integer
        Dim emsg As String

        Dim hpos As Integer


        Try

            ' The page setup window is disposed so that the next use starts fresh.
            Report_Page_Setup.Dispose()

            Me.Text = Caption_title & " (New Report)"
            Object_not_active()

            Custom_Section_Sub_Memory = -1

            Current_file = ""


            ' The scroll bars are zeroed before the page and ruler are re-anchored next to Panel2.
            ' Otherwise the new positions would be offset by the old scroll.
            V_Scroll.Value = 0
            H_Scroll.Value = 0

            Work_page.Top = Ruler.Top + Ruler.Height
            hpos = Panel2.Left + Panel2.Width
            Work_page.Left = hpos
            ' The ruler sits 2 px left of the page.
            Ruler.Left = hpos - 2


            Co_ordinate_label.Text = ""

            '----------------------
            '   Clear All Objects
            '-----------------------

            For i = 0 To Current_Objects_Upperbound
                ObjectArray(i).Visible = False
                Objects(i).status = 0
            Next

            '----------------------
            '   Clear Header Objects
            '-----------------------
            For i = 0 To Current_Header_Objects_Upperbound
                Header_Objects(i).status = 0

            Next

            '-----------------------------
            '-- Reset All sub Headers
            '-----------------------------

            For i = 0 To UBound(Custom.Subs_Active)
                Custom.Subs_Active(i) = 0
                Custom.Subs_Position(i) = 0

            Next

            '---------------------
            '-- Clear all Subs
            '---------------------

            For s = 0 To 25
                For i = 0 To 70
                    Sub_Objects(s, i).status = 0
                Next
                Custom.Subs_Activate_only_if_data(s) = -1
                Custom.Subs_Ignore_Family_record(s) = 0
            Next

            '----------------------
            '   Clear all Sub Headers
            '-----------------------

            For s = 0 To 25
                For i = 0 To 30
                    Sub_Header_objects(s, i).status = 0
                Next
            Next

            '-----------------------------
            '-- Reset All section sub Headers
            '-----------------------------

            For i = 0 To 30
                Sub_Section_Header_Objects(i).status = 0
            Next
            Custom.Subs_Section_Activate_only_if_data = -1
            Custom.Subs_Section_Ignore_Family_record = 0


            '---------------------
            '-- Clear all Section Subs
            '---------------------

            For i = 0 To 70
                Sub_Section_Objects(i).status = 0
            Next


            last_custom_sub_active = 0

            ' When skp is non-zero, the page setup dialog, sizing and scroll bars are skipped,
            ' leaving those to the caller.
            If skp = 0 Then
                Custom_Page_Startup.New_Custom_Page(2, Custom)
                Custom_Report_Page_Size(Custom.Page_setting, Custom.Page_Width, Custom.Page_height, Custom.columns, Custom.columns_gap, Custom.left_margin, Custom.Right_margin, Custom.Top_margin, Custom.bottom_margin, Work_page, Work_Area, Ruler, Panel2, Custom.Portrait_Paper, Custom.Custom_width, Custom.Custom_Height)
                Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)
            End If

            ' This is cleared last so that the resets above do not leave a new report marked as
            ' changed.
            Custom_Change = 0

        Catch ex As Exception
            emsg = ""
            err("Custom Report Setup New Report", ex, emsg, 0)
        End Try

    End Sub


    Public Sub Get_coordiates(ByVal pos As Integer)

        '----------------------------------------------------------------------------------------------------------
        ' --- plot coordinates on label (x=1,y=1 is at the top left of the page margins(left and top not boarder)
        '----------------------------------------------------------------------------------------------------------

        Dim y As Single
        Dim x As Single

        ' 0.264583333 is 25.4 / 96, the millimetres per pixel at 96 DPI, and dividing by 10 gives
        ' centimetres. The margin is then added so the reading is measured from the page edge.
        ' Example: Left 378 px gives 100 mm, which is 10 cm, and with a left margin of 1.5 that
        ' shows X:11.5.
        y = ((ObjectArray(pos).Top * 0.264583333) / 10) + Custom.Top_margin
        x = ((ObjectArray(pos).Left * 0.264583333) / 10) + Custom.left_margin

        y = Math.Round(y, 2)
        x = Math.Round(x, 2)

        Co_ordinate_label.Text = "X:" & x & " Y:" & y


    End Sub

    ''' <summary>
    ''' The selected object is found only by its BackColor being Color.Aqua, so any code that paints
    ''' a control Aqua makes it the selection. The first Aqua control wins, and -1 means nothing is
    ''' selected.
    ''' </summary>
    Public Function Current_object() As Integer
        For i = 0 To UBound(ObjectArray)
            If ObjectArray(i).BackColor = Color.Aqua Then
                Current_object = i
                Exit Function
            End If
        Next
        Current_object = -1
    End Function

    ''' <summary>
    ''' This returns the index of the first object in use (status -1), or -1 when there is none. It
    ''' does not check the controls' Visible property.
    ''' </summary>
    Public Function Any_objects_Visible() As Integer
        For i = 0 To UBound(ObjectArray)
            If Objects(i).status = -1 Then
                Any_objects_Visible = i
                Exit Function
            End If
        Next
        Any_objects_Visible = -1
    End Function

    ''' <summary>
    ''' Focus goes to the Aqua-marked object so that arrow and Delete keys act on it. Nothing
    ''' happens when no object is selected.
    ''' </summary>
    Public Sub Return_Focus_To_object()

        For i = 0 To UBound(ObjectArray)
            If ObjectArray(i).BackColor = Color.Aqua Then
                ObjectArray(i).Focus()
                Exit Sub
            End If
        Next

    End Sub

    Private Sub Work_Area_Paint(sender As Object, e As PaintEventArgs) Handles Work_Area.Paint

        ' A failing draw call is skipped, so painting continues.
        On Error Resume Next

        Dim x As Integer
        Dim y As Integer

        Dim Grid_Factor As Single

        '--------------------------------------
        ' ---- Determince scaling factor
        '--------------------------------------

        Select Case Grid_Spacing_amount

            Case 0
                Grid_Factor = 0.25

            Case 1
                Grid_Factor = 0.5

            Case 2
                Grid_Factor = 1

            Case 3
                Grid_Factor = 2

            Case 4
                Grid_Factor = 3

            Case 5
                Grid_Factor = 4

        End Select

        '-- workout how far to paint

        Dim paint_width As Integer
        ' Work areas wider than 1850 px draw 200 grid steps instead of 100. Example: with a factor
        ' of 1, lines run every 38 px out to 7600 px instead of 3800 px.
        If Work_Area.Width > 1850 Then
            paint_width = 200
        Else
            paint_width = 100
        End If

        Select Case Grid_type

            ' Despite the "Dots" label, this draws full light blue lines, paint_width + 1 in each
            ' direction.
            Case 0 '-----------  Dots
                Dim p As Pen
                p = New Pen(Color.LightBlue)
                For x = 0 To paint_width
                    e.Graphics.DrawLine(p, x * (38 * Grid_Factor), 0, x * (38 * Grid_Factor), (38 * Grid_Factor) * paint_width)
                Next
                For y = 0 To paint_width
                    e.Graphics.DrawLine(p, 0, y * (38 * Grid_Factor), (38 * Grid_Factor) * paint_width, y * (38 * Grid_Factor))
                Next
                p.Dispose()


            Case 1 ' ----------  Lines
                ' The Single size is converted to Integer, so a factor of 0.25 gives 9.5, which
                ' rounds to 10 px.
                ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, New Size(38 * Grid_Factor, 38 * Grid_Factor), Color.Blue)

            ' No grid is drawn.
            Case 2 ' ----------  None


        End Select


    End Sub


End Class
