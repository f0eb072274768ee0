' Saves and reloads named roster configurations in two kinds: a full roster, whose event, duty,
' flat, team and screen setup rows share one Roster_id, and a short setup with event, duty and
' flat rows only. Each save gets a name from the shared save dialog through pass1 and PassA,
' rejects a name already saved regardless of case, then obtains a new id or reuses the loaded one.
' When resaving it first clears the old child rows. It then writes each table and, when
' Cloud_Active is -1, a ☺-separated cloud record. Each load takes the chosen id from pass2 and
' pushes the stored values back into the passed lists, forms and globals.
Option Compare Binary
Option Explicit On

Module Save_Load_Rosters
    ''' <summary>
    ''' Writes the full roster for the ticked events in Project and every item of Duty, with the
    ''' settings held in shared globals and on the Pre_Flight_Roster_Team_Setup,
    ''' Pre_Flight_Roster_Contact_Setup and Pre_Flight_Roster_Setup forms. Under On Error Resume
    ''' Next a statement that raises an error is passed over and the steps after it still run. It
    ''' returns before writing anything when no event is ticked, the dialog is cancelled, the name
    ''' already exists or no id is issued.
    ''' </summary>
    Public Sub Save_Rosters(Project As CheckedListBox, Duty As CheckedListBox)
        ' -----------------------------------------------------------------------------------------
        ' Sub to Save Roster Settings
        ' -----------------------------------------------------------------------------------------
        On Error Resume Next
        Dim col_font_combined, col_font_size As String
        Dim grid_font_combined, grid_font_size As String
        ' resave stays 0 unless the user keeps the loaded title; xfind holds each team id as its
        ' row is written.
        Dim xfind, resave As Integer
        Dim current_roster_title As String
        Dim u As Integer
        ' OrderA and OrderF are built once from the contact order list and used for both the flat
        ' row and its cloud record.
        Dim OrderF, OrderA As String
        ' xchanged is reused as a flag: first for "an event is ticked", then for "a row was added"
        ' before each SaveSE.
        Dim xchanged As Integer
        Dim response As Integer
        ' ActionA carries the Roster_id written into every row, either the loaded id or the one
        ' obtained from Get_unique_id.
        Dim ActionA As Integer


        ' Make sure something is checked
        ' -----------------------------------------------------------------------------------------
        xchanged = 0
        For q = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(q) = True Then
                xchanged = -1
                Exit For
            End If
        Next q
        If xchanged = 0 Then
            MsgBox("Please select a Roster Event before attempting to save this Roster", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If Len(Current_loaded_Roster_name) > 0 Then

            ' MsgBox returns 7 for No. Yes keeps the loaded title and id and marks this as a
            ' resave; No, like having nothing loaded, sends the user to the save dialog for a
            ' fresh name.
            response = MsgBox("Currently you have a Roster loaded with the title " & Current_loaded_Roster_name & Carriage_R_D & "Do you wish to resave settings under the same title name?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            If response = 7 Then
                ' pass1 = 1 tells the shared save dialog this is a full roster save; the name used
                ' afterwards is read from PassA, and pass1 at -1 after the dialog closes abandons
                ' the save.
                pass1 = 1
                Pre_Flight_Roster_Setup_Save.ShowDialog()
                If pass1 = -1 Then Exit Sub
            Else
                PassA = Current_loaded_Roster_name
                ActionA = Current_loaded_Roster_ID
                resave = -1
            End If
        Else
            pass1 = 1
            Pre_Flight_Roster_Setup_Save.ShowDialog()
            If pass1 = -1 Then Exit Sub
        End If


        ' Save Roster settings and assign a task
        ' -----------------------------------------------------------------------------------------
        Call CursorBusy()
        ' A new name must not match any Roster_Group already in Tbl_Roster_group; UCase on both
        ' sides makes "Sunday" and "SUNDAY" clash despite binary comparison. ActionA is still 0 on
        ' this path, as only the resave branch sets it beforehand.
        If resave = 0 Then

            Call OpenSE("Tbl_Roster_group")
            For i = 0 To MaxRowSE
                current_roster_title = CStr(ViewSE("Roster_Group", i))
                If UCase(current_roster_title) = UCase(PassA) Then
                    MsgBox("Unable to save Rosters under the name just entered as you already have a Roster saved with this name", MsgBoxStyle.Information, Pc)
                    Call CursorFree()
                    Exit Sub
                End If
            Next i


            ' Get_unique_id is called with 65 for full rosters (the short form uses 66); a 0
            ' result stops the save before any row is added, and the group row then takes whatever
            ' ActionA holds after the call.
            If Get_unique_id(ActionA, 65) = 0 Then
                Call CursorFree()
                Exit Sub
            End If
            Call AddRowSE()
            Call RowDataSE("Roster_id", ActionA)
            Call RowDataSE("Roster_Group", PassA)
            Call UpdateRowSE()
            Call SaveSE()
        Else
            ' A resave keeps the existing group row and its name but deletes every row for this
            ' Roster_id in all five child tables, so the writes below replace the old settings
            ' instead of adding a second copy.
            Call OpenSE("SELECT * FROM [Tbl_Roster_Group_Project] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()
            Call OpenSE("SELECT * FROM [Tbl_Roster_Group_Duty] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()
            Call OpenSE("SELECT * FROM [Tbl_Roster_Group_Flat] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()
            Call OpenSE("SELECT * FROM [Tbl_Roster_Group_Team] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()

            Call OpenSE("SELECT * FROM [Tbl_Roster_Group_Setup] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()

        End If
        ' Cloud records are built only when Cloud_Active is -1; each starts with a numeric tag and
        ' joins its fields with ☺. The name record is sent on both new saves and resaves.
        If Cloud_Active = -1 Then
            Call Create_Cloud_Roster_Record_Update("53☺" & PassA)
        End If
        ' The loaded title and id are updated before the child rows are written, so a later save
        ' in this session offers to resave under this name.
        Current_loaded_Roster_name = PassA
        Current_loaded_Roster_ID = ActionA

        ' - Project Updates
        Call OpenSE("Tbl_Roster_Group_Project") ' Project
        ' One row per ticked event, holding its item data id; projectlinker collects the same ids
        ' joined by "#", so ids 4 and 9 give "4#9". SaveSE runs only if at least one row was
        ' added.
        xchanged = 0
        Dim projectlinker$ = ""
        For i = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(i) = True Then
                Call AddRowSE()
                Call RowDataSE("Roster_Id", CInt(ActionA))
                Call RowDataSE("Project_Id", ListItemD(Project, i))
                Call UpdateRowSE()
                If Len(projectlinker$) = 0 Then
                    projectlinker$ = CStr(ListItemD(Project, i))
                Else
                    projectlinker$ = projectlinker$ & "#" & ListItemD(Project, i)
                End If
                xchanged = -1
            End If
        Next i
        If xchanged = -1 Then Call SaveSE()
        If Cloud_Active = -1 Then
            If Len(projectlinker$) > 0 Then
                Call Create_Cloud_Roster_Record_Update("54☺" & ActionA & "☺" & projectlinker$)
            End If
        End If

        Dim ducka$ = ""
        Dim ducka_check$ = ""

        ' Every duty is written, ticked or not, in the list's current order, keyed by its
        ' upper-cased description with Active holding the tick; Load_Rosters reorders the list to
        ' match these rows. ducka and ducka_check are parallel "#" lists, so USHER unticked and
        ' READER ticked give "USHER#READER" and "False#True".
        Call OpenSE("Tbl_Roster_Group_Duty") ' Order of duties
        xchanged = 0
        For i = 0 To Duty.Items.Count - 1
            Call AddRowSE()
            Call RowDataSE("Roster_Id", CInt(ActionA))
            Call RowDataSE("Duty", UCase(ListDesc(Duty, i)))
            If Duty.GetItemChecked(i) = True Then
                Call RowDataSE("Active", True)
            Else
                Call RowDataSE("Active", False)
            End If
            Call UpdateRowSE()
            If Len(ducka$) = 0 Then
                ducka$ = UCase(ListDesc(Duty, i))
                ducka_check$ = CStr(Duty.GetItemChecked(i))
            Else
                ducka$ = ducka$ & "#" & UCase(ListDesc(Duty, i))
                ducka_check$ = ducka_check$ & "#" & CStr(Duty.GetItemChecked(i))
            End If
            xchanged = -1
        Next i
        ' The duty save and its cloud record happen only when Duty has at least one item.
        If xchanged = -1 Then
            Call SaveSE()
            If Cloud_Active = -1 Then
                If Len(ducka_check$) > 0 Then
                    Call Create_Cloud_Roster_Record_Update("55☺" & ActionA & "☺" & ducka$ & "☺" & ducka_check$)
                End If
            End If
        End If


        ' Tbl_Roster_Group_Flat gets a single row per roster with the dates and display options
        ' from shared globals and the team and contact form controls.
        Call OpenSE("Tbl_Roster_Group_Flat") ' Saves setup
        Call AddRowSE()
        Call RowDataSE("Roster_Id", CInt(ActionA))
        Call RowDataSE("Start_Date", Roster_Start_Date)
        Call RowDataSE("Finish_Date", Roster_Finish_Date)
        Call RowDataSE("Format", Roster_Personal_Individual_Format)
        Call RowDataSE("Event_display", Roster_Personal_Show_All_Events)
        Call RowDataSE("Duty_display", Roster_Personal_Show_All_Duties)
        Call RowDataSE("People_Include", Roster_Filter_active)
        Call RowDataSE("Hidden_Emails", Roster_Hidden_Email)
        Call RowDataSE("Include_church_Email_Roster", Roster_Email_Add_church_roster)
        Call RowDataSE("Team_Replace", Pre_Flight_Roster_Team_Setup.teams.Checked)
        Call RowDataSE("Team_Display", Pre_Flight_Roster_Team_Setup.Display_team_members.Checked)
        Call RowDataSE("Team_Event_Name", Pre_Flight_Roster_Team_Setup.team_event.Checked)
        Call RowDataSE("Grid_layout", Roster_Design_Duty_Top)
        ' Team_Text_Position is written from three option controls as cell_text_1 = 0, cell_text_0
        ' = 1 and cell_text_2 = 2; Load_Rosters maps the numbers back with the same pairing, so
        ' both sides must change together. If none is checked the field is not set.
        If Pre_Flight_Roster_Team_Setup.cell_text_1.Checked = True Then
            Call RowDataSE("Team_Text_Position", 0)
        End If
        If Pre_Flight_Roster_Team_Setup.cell_text_0.Checked = True Then
            Call RowDataSE("Team_Text_Position", 1)
        End If
        If Pre_Flight_Roster_Team_Setup.cell_text_2.Checked = True Then
            Call RowDataSE("Team_Text_Position", 2)
        End If


        Call RowDataSE("Contact_Active", Pre_Flight_Roster_Contact_Setup.Enabled_Contact.Checked)
        ' OrderA lists the contact order items' data ids and OrderF their ticks, each entry
        ' followed by a comma; ids 2,0,1,3 with the first two ticked give "2,0,1,3," and
        ' "1,1,0,0,". An empty list falls back to all four ids in order, all active.
        OrderA = ""
        OrderF = ""
        For u = 0 To Pre_Flight_Roster_Contact_Setup.Order.Items.Count - 1
            OrderA = OrderA & ListItemD(Pre_Flight_Roster_Contact_Setup.Order, u) & ","
            If Pre_Flight_Roster_Contact_Setup.Order.GetItemChecked(u) = True Then
                OrderF = OrderF & "1,"
            Else
                OrderF = OrderF & "0,"
            End If
        Next
        If Len(OrderA) = 0 Then
            OrderA = "0,1,2,3,"
            OrderF = "1,1,1,1,"
        End If
        Call RowDataSE("Contact_Order", OrderA)
        Call RowDataSE("Contact_Order_Active", OrderF)
        Call RowDataSE("Contact_Hidden", Pre_Flight_Roster_Contact_Setup.Hidden_Contact.Checked)
        Call RowDataSE("Contact_Position", Pre_Flight_Roster_Contact_Setup.Position_Beside.Checked)
        Call RowDataSE("Contact_NoPhone", Pre_Flight_Roster_Contact_Setup.no_Contact.Checked)

        Call RowDataSE("Disable_Event", Roster_Disable_Project)
        Call RowDataSE("Duty_Split_lines", Roster_Split_Duty)

        Call UpdateRowSE()
        Call SaveSE()
        If Cloud_Active = -1 Then
            ' The cloud copy of the flat row carries the same values in a fixed order; OrderA and
            ' OrderF are embedded whole, their commas not clashing with the ☺ separator.
            Dim cloud_data001$ = Roster_Start_Date & "☺" & Roster_Finish_Date & "☺" & Roster_Personal_Individual_Format & "☺" & Roster_Personal_Show_All_Events & "☺" & Roster_Personal_Show_All_Duties & "☺" & Roster_Filter_active & "☺" & Roster_Hidden_Email & "☺" & Roster_Email_Add_church_roster & "☺" & Val(Pre_Flight_Roster_Team_Setup.teams.Checked) & "☺" & Val(Pre_Flight_Roster_Team_Setup.Display_team_members.Checked) & "☺" & Val(Pre_Flight_Roster_Team_Setup.team_event.Checked) & "☺" & Roster_Design_Duty_Top & "☺" & Val(Pre_Flight_Roster_Team_Setup.cell_text_1.Checked) & "☺" & Val(Pre_Flight_Roster_Team_Setup.cell_text_0.Checked) & "☺" & Val(Pre_Flight_Roster_Team_Setup.cell_text_2.Checked) & "☺" & Val(Pre_Flight_Roster_Contact_Setup.Enabled_Contact.Checked) & "☺" & OrderA & "☺" & OrderF & "☺" & Val(Pre_Flight_Roster_Contact_Setup.Hidden_Contact.Checked) & "☺" & Val(Pre_Flight_Roster_Contact_Setup.Position_Beside.Checked) & "☺" & Val(Pre_Flight_Roster_Contact_Setup.no_Contact.Checked) & "☺" & Roster_Disable_Project & "☺" & Roster_Split_Duty
            Call Create_Cloud_Roster_Record_Update("56☺" & ActionA & "☺" & cloud_data001$)
        End If


        ' Save Team Order
        Call OpenSE("Tbl_Roster_Group_Team") ' Saves setup
        ' One team row per entry of team_output, in list order, with team_id from the item data
        ' and Active from the tick; unlike the other tables, a cloud record is sent for each team
        ' rather than one for the whole list.
        xchanged = 0
        For i = 0 To Pre_Flight_Roster_Team_Setup.team_output.Items.Count - 1
            Call AddRowSE()
            Call RowDataSE("Roster_Id", CInt(ActionA))
            xfind = CInt(ListItemD(Pre_Flight_Roster_Team_Setup.team_output, i))
            Call RowDataSE("team_id", xfind)
            If Pre_Flight_Roster_Team_Setup.team_output.GetItemChecked(i) = True Then
                Call RowDataSE("Active", True)
            Else
                Call RowDataSE("Active", False)
            End If
            Call UpdateRowSE()
            If Cloud_Active = -1 Then
                Call Create_Cloud_Roster_Record_Update("57☺" & ActionA & "☺" & xfind & "☺" & Val(Pre_Flight_Roster_Team_Setup.team_output.GetItemChecked(i)))
            End If
            xchanged = -1
        Next i
        If xchanged = -1 Then Call SaveSE()

        Dim message$ = ""
        Dim FontLineA$ = ""
        Dim FontLineB$ = ""

        ' Save screen setup 
        Call OpenSE("Tbl_Roster_Group_Setup") ' Saves setup
        ' Tbl_Roster_Group_Setup gets one row with the title (column) and grid text styling, the
        ' layout indexes, shading colours and the optional message.
        Call AddRowSE()
        Call RowDataSE("Roster_Id", CInt(ActionA))

        ' Fonts are stored as name and size joined by "_", such as "Arial_12", which Load_Rosters
        ' splits at the first underscore; the size is the text of the selected size item.
        col_font_combined = Get_Font_Name(Pre_Flight_Roster_Setup.Title_font)

        col_font_size = Pre_Flight_Roster_Setup.Title_Font_size.Items(Pre_Flight_Roster_Setup.Title_Font_size.SelectedIndex).ToString
        FontLineA$ = col_font_combined & "_" & col_font_size

        Call RowDataSE("Column_Font", FontLineA$)

        ' Colours are stored by the name Get_Color_Name returns and restored through
        ' Find_Color_Name on load.
        Call RowDataSE("Column_Colour", Get_Color_Name(Pre_Flight_Roster_Setup.Title_colour))
        Call RowDataSE("Column_Italic", Pre_Flight_Roster_Setup.Title_Italic.Checked)
        Call RowDataSE("Column_Bold", Pre_Flight_Roster_Setup.title_Bold.Checked)
        Call RowDataSE("Column_Underline", Pre_Flight_Roster_Setup.Title_Underline.Checked)
        ' Column_Position follows the option order Left 0, Centre 1, Right 2; Grid_Position and
        ' message_position below use the same numbering, and Load_Rosters reads all three back
        ' with it.
        If Pre_Flight_Roster_Setup.Title_Left.Checked = True Then
            Call RowDataSE("Column_Position", 0)
        End If
        If Pre_Flight_Roster_Setup.Title_Centre.Checked = True Then
            Call RowDataSE("Column_Position", 1)
        End If
        If Pre_Flight_Roster_Setup.Title_Right.Checked = True Then
            Call RowDataSE("Column_Position", 2)
        End If

        grid_font_combined = Get_Font_Name(Pre_Flight_Roster_Setup.Grid_Font)

        grid_font_size = Pre_Flight_Roster_Setup.Grid_Font_Size.Items(Pre_Flight_Roster_Setup.Grid_Font_Size.SelectedIndex).ToString

        FontLineB$ = grid_font_combined & "_" & grid_font_size

        Call RowDataSE("Grid_Font", FontLineB$)

        Call RowDataSE("Grid_Colour", Get_Color_Name(Pre_Flight_Roster_Setup.Grid_color))
        Call RowDataSE("Grid_Italic", Pre_Flight_Roster_Setup.Grid_Italic.Checked)
        Call RowDataSE("Grid_Bold", Pre_Flight_Roster_Setup.Grid_Bold.Checked)
        Call RowDataSE("Grid_Underline", Pre_Flight_Roster_Setup.Grid_underline.Checked)
        If Pre_Flight_Roster_Setup.Grid_left.Checked = True Then
            Call RowDataSE("Grid_Position", 0)
        End If
        If Pre_Flight_Roster_Setup.Grid_centre.Checked = True Then
            Call RowDataSE("Grid_Position", 1)
        End If
        If Pre_Flight_Roster_Setup.Grid_right.Checked = True Then
            Call RowDataSE("Grid_Position", 2)
        End If

        Call Val(Pre_Flight_Roster_Setup.roster_page_margin.Text)

        ' Combo boxes are stored by SelectedIndex, so reordering their items changes what saved
        ' rosters mean; Load_Rosters assigns the numbers straight back.
        Call RowDataSE("Date_Format", Pre_Flight_Roster_Setup.Date_Format.SelectedIndex)
        Call RowDataSE("Name_Format", Pre_Flight_Roster_Setup.Name_Format.SelectedIndex)
        Call RowDataSE("Cell_Sizing", Pre_Flight_Roster_Setup.Cell_sizing.SelectedIndex)
        Call RowDataSE("Vertical_Centering", Pre_Flight_Roster_Setup.v_centre.Checked)
        Call RowDataSE("Substitute", Pre_Flight_Roster_Setup.substitute.Checked)
        Call RowDataSE("Darken", Pre_Flight_Roster_Setup.broad.Checked)
        Call RowDataSE("lines_per_cell", Pre_Flight_Roster_Setup.cell_amount.SelectedIndex)
        Call RowDataSE("Enable_Highlighting", Pre_Flight_Roster_Setup.Enable_Highlight_Colour.Checked)
        Call RowDataSE("Highlight_colour", Get_Color_Name(Pre_Flight_Roster_Setup.Personal_Highlight))
        Call RowDataSE("Page_Layout", Pre_Flight_Roster_Setup.Page_Layout.SelectedIndex)
        ' Val turns the margin text into a number; text that does not start with a number gives 0.
        Call RowDataSE("Left_Margin", Val(Pre_Flight_Roster_Setup.roster_page_margin.Text))
        Call RowDataSE("Enable_Alternate", Pre_Flight_Roster_Setup.Alternate_Date.Checked)
        Call RowDataSE("Alternate_Back_colour", Get_Color_Name(Pre_Flight_Roster_Setup.Alternate_Shading_Colour))
        Call RowDataSE("Enable_Grid", Pre_Flight_Roster_Setup.Grid_fill.Checked)
        Call RowDataSE("Grid_Back_colour", Get_Color_Name(Pre_Flight_Roster_Setup.Grid_Shading_Colour))
        Call RowDataSE("Enable_Duty", Pre_Flight_Roster_Setup.Duty_Fill.Checked)
        Call RowDataSE("Duty_Back_Colour", Get_Color_Name(Pre_Flight_Roster_Setup.Duty_Shading_Colour))
        Call RowDataSE("Enable_Event", Pre_Flight_Roster_Setup.side_fill.Checked)
        Call RowDataSE("Event_Back_colour", Get_Color_Name(Pre_Flight_Roster_Setup.Event_Shading_Colour))
        Call RowDataSE("Include_Message", Pre_Flight_Roster_Setup.Include_comment.Checked)
        Call RowDataSE("message", Pre_Flight_Roster_Setup.message.Text)
        If Pre_Flight_Roster_Setup.O_left.Checked = True Then
            Call RowDataSE("message_position", 0)
        End If
        If Pre_Flight_Roster_Setup.O_middle.Checked = True Then
            Call RowDataSE("message_position", 1)
        End If
        If Pre_Flight_Roster_Setup.O_Right.Checked = True Then
            Call RowDataSE("message_position", 2)
        End If

        Call UpdateRowSE()
        Call SaveSE()
        If Cloud_Active = -1 Then
            ' Line breaks in the message become "!%#" in the cloud record only, keeping that
            ' record free of CRLF pairs; the database row keeps the text as typed.
            Dim m As String = Pre_Flight_Roster_Setup.message.Text
            Dim uxy As String = m.Replace(vbCrLf, "!%#")

            ' This record follows the database row's styling fields, but each alignment is sent as
            ' three separate ticks instead of one position number.
            message$ = FontLineA$ & "☺" & Get_Color_Name(Pre_Flight_Roster_Setup.Title_colour) & "☺" & Val(Pre_Flight_Roster_Setup.title_Bold.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Title_Italic.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Title_Underline.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Title_Left.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Title_Centre.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Title_Right.Checked) & "☺" & FontLineB$ & "☺" & Get_Color_Name(Pre_Flight_Roster_Setup.Grid_color) & "☺" & Val(Pre_Flight_Roster_Setup.Grid_Bold.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Grid_Italic.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Grid_underline.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Grid_left.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Grid_centre.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.Grid_right.Checked) & "☺" & Pre_Flight_Roster_Setup.Date_Format.SelectedIndex & "☺" & Pre_Flight_Roster_Setup.Name_Format.SelectedIndex & "☺" & Pre_Flight_Roster_Setup.Cell_sizing.SelectedIndex & "☺" & Val(Pre_Flight_Roster_Setup.v_centre.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.substitute.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.broad.Checked) & "☺" & Pre_Flight_Roster_Setup.cell_amount.SelectedIndex & "☺" & Val(Pre_Flight_Roster_Setup.Enable_Highlight_Colour.Checked) & "☺" & Get_Color_Name(Pre_Flight_Roster_Setup.Personal_Highlight) & "☺" & Pre_Flight_Roster_Setup.Page_Layout.SelectedIndex & "☺" & Val(Pre_Flight_Roster_Setup.roster_page_margin.Text) & "☺" & Val(Pre_Flight_Roster_Setup.Alternate_Date.Checked) & "☺" & Get_Color_Name(Pre_Flight_Roster_Setup.Alternate_Shading_Colour) & "☺" & Val(Pre_Flight_Roster_Setup.Grid_fill.Checked) & "☺" & Get_Color_Name(Pre_Flight_Roster_Setup.Grid_Shading_Colour) & "☺" & Val(Pre_Flight_Roster_Setup.Duty_Fill.Checked) & "☺" & Get_Color_Name(Pre_Flight_Roster_Setup.Duty_Shading_Colour) & "☺" & Val(Pre_Flight_Roster_Setup.side_fill.Checked) & "☺" & Get_Color_Name(Pre_Flight_Roster_Setup.Event_Shading_Colour) & "☺" & Val(Pre_Flight_Roster_Setup.Include_comment.Checked) & "☺" & uxy & "☺" & Val(Pre_Flight_Roster_Setup.O_left.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.O_middle.Checked) & "☺" & Val(Pre_Flight_Roster_Setup.O_Right.Checked)


            Call Create_Cloud_Roster_Record_Update("58☺" & ActionA & "☺" & message$)


        End If


        Call CursorFree()
        ' The confirmation names PassA, which holds either the kept title or the newly entered
        ' one.
        MsgBox("The Roster has been saved as '" & PassA & "'", MsgBoxStyle.Information, Pc)
    End Sub
    ''' <summary>
    ''' Runs the load dialog, then clears and re-ticks Project from the stored event rows, reorders
    ''' and ticks Duty, and copies the flat, contact, team and screen setup values back into globals
    ''' and form controls. pass2 supplies the chosen Roster_id and PassA its name. Returns -1 when
    ''' the dialog is cancelled or the roster has no event rows, and 0 after a load.
    ''' </summary>
    Public Function Load_Rosters(Project As CheckedListBox, Duty As CheckedListBox) As Integer
        ' --------------------------------------------------------------------------------------------------------
        ' Sub to load Rosters
        ' --------------------------------------------------------------------------------------------------------
        On Error Resume Next
        Dim rosta, rostz As Integer
        Dim xhit As Integer
        ' pass1 = 1 selects full rosters in the shared load dialog; -1 afterwards ends the load
        ' with a result of -1.
        pass1 = 1
        Pre_Flight_Roster_Setup_Load.ShowDialog()
        Dim Tag1 As String
        If pass1 = -1 Then Return -1
        Current_loaded_Roster_name = PassA
        Current_loaded_Roster_ID = pass2
        ' A roster with no event rows is reported as deleted; Save_Rosters refuses to save without
        ' a ticked event, so every saved roster has at least one such row.
        Call OpenSV4("SELECT * FROM [Tbl_Roster_Group_Project] WHERE [Roster_id] =" & CStr(pass2) & ";")
        If MaxRowSV4 = -1 Then
            MsgBox("Unable to load this Roster as it has been deleted", MsgBoxStyle.Information, Pc)
            Return -1

        End If

        Call CursorBusy()
        ' Loading_New_Roster_data is -1 only while every item is being cleared and is back to 0
        ' before the stored items are ticked; Duty is cleared the same way below.
        Loading_New_Roster_data = -1

        For i = 0 To Project.Items.Count - 1
            Project.SetItemChecked(i, False)
        Next i
        Loading_New_Roster_data = 0
        ' Read in Projects 
        For i = 0 To MaxRowSV4
            rosta = CInt(ViewSV4("Project_id", i))
            For q = 0 To Project.Items.Count - 1
                If ListItemD(Project, q) = rosta Then
                    Project.SetItemChecked(q, True)
                End If
            Next q
        Next i
        Loading_New_Roster_data = -1

        For i = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(i, False)
        Next i
        Loading_New_Roster_data = 0

        ' Read in Duties
        Call OpenSV4("SELECT * FROM [Tbl_Roster_Group_Duty] WHERE [Roster_id] =" & CStr(pass2) & ";")
        Dim db_type1$
        ' Rebuilds the duty order: xhit counts matched rows, and each matched item moves to
        ' position xhit by inserting it there and removing the original, which sits at q+1 once
        ' the insert has shifted it. With items A,B,C and rows C then A: C is inserted at 0 giving
        ' C,A,B,C and index 3 is removed; A is then already at 1. Duties with no stored row end up
        ' after the matched ones in their previous order.
        xhit = -1
        For i = 0 To MaxRowSV4
            ' Stored names go through Duty_Fix before being compared with the upper-cased list
            ' descriptions that Save_Rosters wrote.
            db_type1$ = CStr(Duty_Fix(CStr(ViewSV4("Duty", i))))
            rosta = CInt(ViewSV4("Active", i))
            For q = 0 To Duty.Items.Count - 1
                If db_type1$ = UCase(ListDesc(Duty, q)) Then
                    xhit = xhit + 1
                    If xhit <> q Then
                        ' Selecting index q is how the item to move is fetched through
                        ' SelectedItem; the selection is cleared once the loop ends.
                        Duty.SelectedIndex = q
                        Duty.Items.Insert(xhit, Duty.SelectedItem)
                        Duty.Items.RemoveAt(If(xhit < q, q + 1, q))
                    End If
                    ' The tick comes from CBool of the stored Active value, so reordering and
                    ' ticking happen in the same pass.
                    Duty.SetItemChecked(xhit, CBool(rosta))
                    Exit For
                End If
            Next q
        Next i
        Duty.SelectedIndex = -1
        ' Roster_Team_Active is cleared here and set to -1 below if any of the three team options
        ' ends up checked, whether from the stored row or as already set on the form.
        Roster_Team_Active = 0
        Call OpenSV("SELECT * FROM [Tbl_Roster_Group_Flat] WHERE [Roster_id] =" & CStr(pass2) & ";")
        ' Only row 0 is read; with no flat row the globals and team controls keep their current
        ' values.
        If MaxRowSV > -1 Then

            Roster_Start_Date = CStr(ViewSV("Start_Date", 0))
            Roster_Finish_Date = CStr(ViewSV("Finish_Date", 0))
            Roster_Personal_Individual_Format = CInt(ViewSV("Format", 0))
            Roster_Personal_Show_All_Events = CInt(ViewSV("Event_display", 0))
            Roster_Personal_Show_All_Duties = CInt(ViewSV("Duty_display", 0))
            Roster_Filter_active = CInt(ViewSV("People_Include", 0))
            Roster_Hidden_Email = CInt(ViewSV("Hidden_Emails", 0))
            Roster_Email_Add_church_roster = CInt(ViewSV("Include_church_Email_Roster", 0))
            Pre_Flight_Roster_Team_Setup.teams.Checked = CBool(ViewSV("Team_Replace", 0))
            Pre_Flight_Roster_Team_Setup.Display_team_members.Checked = CBool(ViewSV("Team_Display", 0))
            Pre_Flight_Roster_Team_Setup.team_event.Checked = CBool(ViewSV("Team_Event_Name", 0))


            Roster_Disable_Project = CInt(ViewSV("Disable_Event", 0))
            Roster_Split_Duty = CInt(ViewSV("Duty_Split_lines", 0))
            Roster_Design_Duty_Top = CInt(ViewSV("Grid_Layout", 0))
            ' Numbers map back with the pairing Save_Rosters uses: 0 to cell_text_1, 1 to
            ' cell_text_0, 2 to cell_text_2. Any other value leaves the options as they were.
            Select Case ViewSV("Team_Text_Position", 0)
                Case 0
                    Pre_Flight_Roster_Team_Setup.cell_text_1.Checked = True
                Case 1
                    Pre_Flight_Roster_Team_Setup.cell_text_0.Checked = True
                Case 2
                    Pre_Flight_Roster_Team_Setup.cell_text_2.Checked = True
            End Select


            Tag1 = CStr(ViewSV("Contact_Order", 0))

            ' Contact settings are restored only when Contact_Order is non-empty; otherwise the
            ' contact form is left as it stands.
            If Len(Tag1) > 0 Then
                ' The form's Load and Shown handlers run here, without showing it, before its
                ' Order list is cleared and rebuilt below. Roster_Contact_Dont_Setup stays -1
                ' for the whole rebuild.
                Roster_Contact_Dont_Setup = -1
                Pre_Flight_Roster_Contact_Setup.Pre_Flight_Roster_Contact_Setup_Load(Nothing, Dummy)
                Pre_Flight_Roster_Contact_Setup.Pre_Flight_Roster_Contact_Setup_Shown(Nothing, Dummy)
                Pre_Flight_Roster_Contact_Setup.Order.Items.Clear()
                ' Roster_Contact_Active mirrors Enabled_Contact as -1 for ticked and 0 for not.
                Pre_Flight_Roster_Contact_Setup.Enabled_Contact.Checked = CBool(ViewSV("Contact_Active", 0))
                If Pre_Flight_Roster_Contact_Setup.Enabled_Contact.Checked = True Then
                    Roster_Contact_Active = -1
                Else
                    Roster_Contact_Active = 0
                End If
                Tag1 = CStr(ViewSV("Contact_Order", 0))
                ' The saved list ends with a comma, so Split yields an empty last element that the
                ' loop skips by stopping at UBound - 1; "0,1,2,3," gives five elements and r runs
                ' 0 to 3. Each id rebuilds its item with its fixed label, and tokens other than 0
                ' to 3 add nothing.
                Dim words() As String = Tag1.Split(New Char() {","c})
                For r = 0 To UBound(words) - 1
                    Select Case words(r)
                        Case "0"
                            ListBuild(Pre_Flight_Roster_Contact_Setup.Order, "Personal Mobile", 0)
                        Case "1"
                            ListBuild(Pre_Flight_Roster_Contact_Setup.Order, "Family Mobile", 1)
                        Case "2"
                            ListBuild(Pre_Flight_Roster_Contact_Setup.Order, "Family Phone", 2)
                        Case "3"
                            ListBuild(Pre_Flight_Roster_Contact_Setup.Order, "Business Phone", 3)
                    End Select
                Next
                ' Ticks are applied by position, pairing the r-th flag of Contact_Order_Active
                ' with the r-th item just built; only "1" ticks, and the cleared list leaves the
                ' rest unticked.
                Tag1 = CStr(ViewSV("Contact_Order_Active", 0))
                Dim words1() As String = Tag1.Split(New Char() {","c})
                For r = 0 To UBound(words1) - 1
                    If words1(r) = "1" Then
                        Pre_Flight_Roster_Contact_Setup.Order.SetItemChecked(r, True)
                    End If
                Next
                Pre_Flight_Roster_Contact_Setup.Order.SelectedIndex = 0

                Pre_Flight_Roster_Contact_Setup.Hidden_Contact.Checked = CBool(ViewSV("Contact_Hidden", 0))
                ' Contact_Position was saved from a Boolean; CInt of True is -1 in Visual Basic,
                ' so -1 selects Position_Beside and any other value Position_Under.
                xhit = CInt(ViewSV("Contact_Position", 0))
                If xhit = -1 Then
                    Pre_Flight_Roster_Contact_Setup.Position_Beside.Checked = True
                Else
                    Pre_Flight_Roster_Contact_Setup.Position_Under.Checked = True
                End If
                Pre_Flight_Roster_Contact_Setup.no_Contact.Checked = CBool(ViewSV("Contact_NoPhone", 0))

                Roster_Contact_Dont_Setup = 0
            End If


        End If

        If Pre_Flight_Roster_Team_Setup.teams.Checked = True Then
            Roster_Team_Active = -1
        End If
        If Pre_Flight_Roster_Team_Setup.Display_team_members.Checked = True Then
            Roster_Team_Active = -1
        End If
        If Pre_Flight_Roster_Team_Setup.team_event.Checked = True Then
            Roster_Team_Active = -1
        End If

        ' Read in team order

        For q = 0 To Pre_Flight_Roster_Team_Setup.team_output.Items.Count - 1
            Pre_Flight_Roster_Team_Setup.team_output.SetItemChecked(q, False)
        Next q


        ' Every team tick was cleared just above; team_output is then reordered and re-ticked from
        ' the stored rows with the same move-to-xhit scheme as the duties, matching Team_Id
        ' against item data ids.
        Call OpenSV("SELECT * FROM [Tbl_Roster_Group_team] WHERE [Roster_id] =" & CStr(pass2) & ";")
        xhit = -1
        For i = 0 To MaxRowSV
            rostz = CInt(ViewSV("Team_Id", i))
            rosta = CInt(ViewSV("Active", i))
            For q = 0 To Pre_Flight_Roster_Team_Setup.team_output.Items.Count - 1
                If rostz = ListItemD(Pre_Flight_Roster_Team_Setup.team_output, q) Then
                    xhit = xhit + 1
                    If xhit <> q Then
                        Pre_Flight_Roster_Team_Setup.team_output.SelectedIndex = q
                        Pre_Flight_Roster_Team_Setup.team_output.Items.Insert(xhit, Pre_Flight_Roster_Team_Setup.team_output.SelectedItem)
                        Pre_Flight_Roster_Team_Setup.team_output.Items.RemoveAt(If(xhit < q, q + 1, q))
                    End If
                    Pre_Flight_Roster_Team_Setup.team_output.SetItemChecked(xhit, CBool(rosta))
                    Exit For
                End If
            Next q
        Next i
        Pre_Flight_Roster_Team_Setup.team_output.SelectedIndex = -1
        ' Screen setup comes from row 0 of Tbl_Roster_Group_Setup; with no row,
        ' Pre_Flight_Roster_Setup keeps its current settings.
        Call OpenSV("SELECT * FROM [Tbl_Roster_Group_Setup] WHERE [Roster_id] =" & CStr(pass2) & ";")
        If MaxRowSV > -1 Then

            Dim work As String

            ' Column Font & Column Font colour

            work = CStr(ViewSV("Column_Font", 0))

            ' For "Arial_12" InStr returns 6, so the name is taken from the first 5 characters and
            ' the size from position 7 for 2 characters; the size is matched against the size
            ' list's item text, and no match leaves the current selection.
            xhit = InStr(work, "_")

            If xhit > 0 Then

                Dim forfont As String = Left1(work, xhit - 1)
                Dim forsize As String = Mid1(work, xhit + 1, Len(work) - xhit)
                Call Find_Font_Name(Pre_Flight_Roster_Setup.Title_font, forfont)

                For q = 0 To Pre_Flight_Roster_Setup.Title_Font_size.Items.Count - 1
                    If Pre_Flight_Roster_Setup.Title_Font_size.Items(q).ToString = forsize Then
                        Pre_Flight_Roster_Setup.Title_Font_size.SelectedIndex = q
                        Exit For
                    End If
                Next q
            Else
                ' A value without "_" is treated as a bare font name and the size falls back to
                ' the first list entry.
                Call Find_Font_Name(Pre_Flight_Roster_Setup.Title_font, work)
                Pre_Flight_Roster_Setup.Title_Font_size.SelectedIndex = 0
            End If

            Call Find_Color_Name(Pre_Flight_Roster_Setup.Title_colour, CStr(ViewSV("Column_Colour", 0)))
            Pre_Flight_Roster_Setup.title_Bold.Checked = CBool(ViewSV("Column_bold", 0))
            Pre_Flight_Roster_Setup.Title_Italic.Checked = CBool(ViewSV("Column_Italic", 0))
            Pre_Flight_Roster_Setup.Title_Underline.Checked = CBool(ViewSV("Column_Underline", 0))


            ' Position numbers 0, 1 and 2 select left, centre and right; any other value leaves
            ' the options unchanged, here and for the grid and message positions below.
            Select Case ViewSV("Column_Position", 0)
                Case 0
                    Pre_Flight_Roster_Setup.Title_Left.Checked = True
                Case 1
                    Pre_Flight_Roster_Setup.Title_Centre.Checked = True
                Case 2
                    Pre_Flight_Roster_Setup.Title_Right.Checked = True
            End Select

            Call Find_Font_Name(Pre_Flight_Roster_Setup.Grid_Font, CStr(ViewSV("grid_Font", 0)))

            ' The grid font is split into name and size exactly as the column font is above.
            work = CStr(ViewSV("grid_Font", 0))

            xhit = InStr(work, "_")

            If xhit > 0 Then

                Dim forfont As String = Left1(work, xhit - 1)
                Dim forsize As String = Mid1(work, xhit + 1, Len(work) - xhit)
                Call Find_Font_Name(Pre_Flight_Roster_Setup.Grid_Font, forfont)

                For q = 0 To Pre_Flight_Roster_Setup.Grid_Font_Size.Items.Count - 1
                    If Pre_Flight_Roster_Setup.Grid_Font_Size.Items(q).ToString = forsize Then
                        Pre_Flight_Roster_Setup.Grid_Font_Size.SelectedIndex = q
                        Exit For
                    End If
                Next q
            Else
                Call Find_Font_Name(Pre_Flight_Roster_Setup.Grid_Font, work)
                Pre_Flight_Roster_Setup.Grid_Font_Size.SelectedIndex = 0
            End If


            Call Find_Color_Name(Pre_Flight_Roster_Setup.Grid_color, CStr(ViewSV("Grid_Colour", 0)))
            Pre_Flight_Roster_Setup.Grid_Bold.Checked = CBool(ViewSV("Grid_bold", 0))
            Pre_Flight_Roster_Setup.Grid_Italic.Checked = CBool(ViewSV("Grid_Italic", 0))
            Pre_Flight_Roster_Setup.Grid_underline.Checked = CBool(ViewSV("Grid_Underline", 0))

            Select Case ViewSV("Grid_Position", 0)
                Case 0
                    Pre_Flight_Roster_Setup.Grid_left.Checked = True
                Case 1
                    Pre_Flight_Roster_Setup.Grid_centre.Checked = True
                Case 2
                    Pre_Flight_Roster_Setup.Grid_right.Checked = True
            End Select
            ' Combo indexes go straight back into SelectedIndex, pairing with the SelectedIndex
            ' values Save_Rosters wrote.
            Pre_Flight_Roster_Setup.Date_Format.SelectedIndex = CInt(ViewSV("Date_Format", 0))
            Pre_Flight_Roster_Setup.Name_Format.SelectedIndex = CInt(ViewSV("Name_Format", 0))
            Pre_Flight_Roster_Setup.Cell_sizing.SelectedIndex = CInt(ViewSV("Cell_Sizing", 0))
            Pre_Flight_Roster_Setup.v_centre.Checked = CBool(ViewSV("Vertical_Centering", 0))
            Pre_Flight_Roster_Setup.substitute.Checked = CBool(ViewSV("Substitute", 0))
            ' Roster_Template_Ignore_Message is -1 only while broad.Checked is being assigned and
            ' returns to 0 straight after.
            Roster_Template_Ignore_Message = -1
            Pre_Flight_Roster_Setup.broad.Checked = CBool(ViewSV("Darken", 0))
            Roster_Template_Ignore_Message = 0
            Pre_Flight_Roster_Setup.cell_amount.SelectedIndex = CInt(ViewSV("lines_per_cell", 0))
            Pre_Flight_Roster_Setup.Enable_Highlight_Colour.Checked = CBool(ViewSV("Enable_Highlighting", 0))
            Call Find_Color_Name(Pre_Flight_Roster_Setup.Personal_Highlight, CStr(ViewSV("Highlight_colour", 0)))
            Pre_Flight_Roster_Setup.Page_Layout.SelectedIndex = CInt(ViewSV("Page_Layout", 0))
            ' The margin number is put back as text, the form Save_Rosters reads it from through
            ' Val.
            Pre_Flight_Roster_Setup.roster_page_margin.Text = CStr(ViewSV("Left_Margin", 0))
            Pre_Flight_Roster_Setup.Alternate_Date.Checked = CBool(ViewSV("Enable_Alternate", 0))
            Call Find_Color_Name(Pre_Flight_Roster_Setup.Alternate_Shading_Colour, CStr(ViewSV("Alternate_Back_colour", 0)))
            Pre_Flight_Roster_Setup.Grid_fill.Checked = CBool(ViewSV("Enable_Grid", 0))
            Call Find_Color_Name(Pre_Flight_Roster_Setup.Grid_Shading_Colour, CStr(ViewSV("Grid_Back_colour", 0)))
            Pre_Flight_Roster_Setup.Duty_Fill.Checked = CBool(ViewSV("Enable_Duty", 0))
            Call Find_Color_Name(Pre_Flight_Roster_Setup.Duty_Shading_Colour, CStr(ViewSV("Duty_Back_Colour", 0)))
            Pre_Flight_Roster_Setup.side_fill.Checked = CBool(ViewSV("Enable_Event", 0))
            Call Find_Color_Name(Pre_Flight_Roster_Setup.Event_Shading_Colour, CStr(ViewSV("Event_Back_colour", 0)))
            Pre_Flight_Roster_Setup.Include_comment.Checked = CBool(ViewSV("Include_Message", 0))
            ' The message comes back with its line breaks, since only the cloud copy had them
            ' replaced.
            Pre_Flight_Roster_Setup.message.Text = CStr(ViewSV("message", 0))
            Select Case ViewSV("message_position", 0)
                Case 0
                    Pre_Flight_Roster_Setup.O_left.Checked = True
                Case 1
                    Pre_Flight_Roster_Setup.O_middle.Checked = True
                Case 2
                    Pre_Flight_Roster_Setup.O_Right.Checked = True
            End Select

        End If

        ' Roster_Setup_Active becomes -1 when the controls now on Pre_Flight_Roster_Setup differ
        ' from the baseline checked by Test_Roster_Layout_Change, else 0.
        If Test_Roster_Layout_Change() = -1 Then
            Roster_Setup_Active = -1
        Else
            Roster_Setup_Active = 0
        End If
        Call CursorFree()
        Return 0
    End Function
    ''' <summary>
    ''' Returns -1 as soon as any control on Pre_Flight_Roster_Setup departs from one baseline, and
    ''' 0 only when all match: Split_Duty and Disable_Event unticked, every listed combo at index 0,
    ''' title and grid left aligned, no bold, italic or underline, substitute ticked, broad,
    ''' alternate, fill and comment options unticked, margin not above 0, both fonts Arial, both
    ''' colours Black and highlighting enabled. Since any single mismatch returns at once, the order
    ''' of the checks does not change the result.
    ''' </summary>
    Public Function Test_Roster_Layout_Change() As Integer
        ' ------------------------------------------------------------------------------------------------------------
        ' If disabling project, split lines change page layout to landscape and margins reduces, dont auto load set up
        ' ------------------------------------------------------------------------------------------------------------
        If Pre_Flight_Roster_Setup.Split_Duty.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Disable_Event.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Page_Layout.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Cell_sizing.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Name_Format.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Date_Format.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.cell_amount.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Grid_Font_Size.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Title_Font_size.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Title_Left.Checked = False Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Grid_left.Checked = False Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.title_Bold.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Title_Italic.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Title_Underline.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Grid_Bold.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Grid_Italic.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Grid_underline.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.v_centre.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.substitute.Checked = False Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.broad.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Alternate_Date.Checked = True Then
            Return -1
        End If

        If Pre_Flight_Roster_Setup.Grid_fill.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Duty_Fill.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.side_fill.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Include_comment.Checked = True Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.cell_amount.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Title_Font_size.SelectedIndex > 0 Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Grid_Font_Size.SelectedIndex > 0 Then
            Return -1
        End If
        ' Val of blank or non-numeric text is 0, so an empty margin box counts as the baseline.
        If Val(Pre_Flight_Roster_Setup.roster_page_margin.Text) > 0 Then
            Return -1
        End If
        ' Font and colour names are compared after UCase, so "arial" and "Black" both pass.
        If UCase(Get_Font_Name(Pre_Flight_Roster_Setup.Grid_Font)) <> "ARIAL" Then
            Return -1
        End If
        If UCase(Get_Font_Name(Pre_Flight_Roster_Setup.Title_font)) <> "ARIAL" Then
            Return -1
        End If
        If UCase(Get_Color_Name(Pre_Flight_Roster_Setup.Grid_color)) <> "BLACK" Then
            Return -1
        End If
        If UCase(Get_Color_Name(Pre_Flight_Roster_Setup.Title_colour)) <> "BLACK" Then
            Return -1
        End If
        If Pre_Flight_Roster_Setup.Enable_Highlight_Colour.Checked = False Then
            Return -1
        End If

        Return 0

    End Function

    ''' <summary>
    ''' Saves the short setup: ticked events, every duty with its tick, and a flat row with the
    ''' dates and the two hidden flags passed in, under a name and id kept in
    ''' Current_loaded_Short_Roster_name/ID. It follows the steps of Save_Rosters but uses pass1 =
    ''' 2, id kind 66 and the Tbl_Roster_PreFlight tables. Returns -1 after a save; every early exit
    ''' leaves the Integer default of 0.
    ''' </summary>
    Public Function Save_Rosters_ShotForm(Project As CheckedListBox, Duty As CheckedListBox, hidden_email As Integer, hidden_phone As Integer) As Integer
        ' --------------------------------------------------------------------------------------------------------
        ' Sub to save Roster Setups
        ' --------------------------------------------------------------------------------------------------------
        On Error Resume Next
        Dim pref As Integer

        Dim response As Integer
        Dim rosta As String
        Dim xchanged As Integer
        Dim ActionA As Integer


        xchanged = 0
        For q = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(q) = True Then
                xchanged = -1
                Exit For
            End If
        Next q
        If xchanged = 0 Then
            MsgBox("Please select a Roster Event before attempting to save these Setups", MsgBoxStyle.Information, Pc)
            Exit Function
        End If


        ' As in Save_Rosters, a reply of 7 (No) asks for a new name through the save dialog, while
        ' Yes keeps the loaded short title and id and sets pref to -1 so the old rows are
        ' replaced.
        If Len(Current_loaded_Short_Roster_name) > 0 Then
            response = MsgBox("Currently you have a Setup loaded with the title " & Current_loaded_Short_Roster_name & Carriage_R_D & "Do you wish to resave settings under the same title name?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
            If response = 7 Then
                pass1 = 2
                Pre_Flight_Roster_Setup_Save.ShowDialog()
                If pass1 = -1 Then Exit Function
            Else
                PassA = Current_loaded_Short_Roster_name
                ActionA = Current_loaded_Short_Roster_ID
                pref = -1
            End If
        Else
            pass1 = 2
            Pre_Flight_Roster_Setup_Save.ShowDialog()
            If pass1 = -1 Then Exit Function
        End If

        Call CursorBusy()
        ' pref is 0 for a new name, which is checked against Tbl_Roster_PreFlight regardless of
        ' case before an id is obtained.
        If pref = 0 Then
            Call OpenSE("Tbl_Roster_PreFlight")
            For i = 0 To MaxRowSE
                rosta = CStr(ViewSE("Roster_Group", i))
                If UCase(rosta) = UCase(PassA) Then
                    MsgBox("Unable to save this Setup under the name just entered as you already have a Setup saved with this name", MsgBoxStyle.Information, Pc)
                    Call CursorFree()
                    Exit Function
                End If
            Next i
            If Get_unique_id(ActionA, 66) = 0 Then
                Call CursorFree()
                Exit Function
            End If
            Call AddRowSE()
            Call RowDataSE("Roster_id", ActionA)
            Call RowDataSE("Roster_Group", PassA)
            Call UpdateRowSE()
            Call SaveSE()
        Else
            ' A resave deletes the event, duty and flat rows for this id; the name row in
            ' Tbl_Roster_PreFlight is kept.
            Call OpenSE("SELECT * FROM [Tbl_Roster_PreFlight_Event] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()
            Call OpenSE("SELECT * FROM [Tbl_Roster_PreFlight_Duty] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()
            Call OpenSE("SELECT * FROM [Tbl_Roster_PreFlight_Flat] WHERE [Roster_id] =" & CStr(ActionA) & ";")
            Call DeleteAllRowsSE()
            Call SaveSE()
        End If
        If Cloud_Active = -1 Then
            Call Create_Cloud_Roster_Record_Update("60☺" & PassA)
        End If
        ' The short-form title and id are tracked apart from the full roster's, so each kind of
        ' save offers to resave its own last load.
        Current_loaded_Short_Roster_name = PassA
        Current_loaded_Short_Roster_ID = ActionA

        Dim projectlink As String = ""


        Call OpenSE("Tbl_Roster_PreFlight_Event")
        xchanged = 0
        For i = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(i) = True Then
                Call AddRowSE()
                Call RowDataSE("Roster_Id", CInt(ActionA))
                Call RowDataSE("Project_Id", ListItemD(Project, i))
                Call UpdateRowSE()
                If Len(projectlink) = 0 Then
                    projectlink = CStr(ListItemD(Project, i))
                Else
                    projectlink = projectlink & "#" & ListItemD(Project, i)
                End If
                xchanged = -1
            End If
        Next i
        If xchanged = -1 Then Call SaveSE()

        If Cloud_Active = -1 Then
            If Len(projectlink) > 0 Then
                Call Create_Cloud_Roster_Record_Update("61☺" & ActionA & "☺" & projectlink)
            End If
        End If


        Dim ducka As String = ""
        Dim ducka_check As String = ""

        ' Unlike the full roster, duties are stored by item data id in Duty_id rather than by
        ' description, and Load_Rosters_Shortform uses that id only to tick items, not to reorder
        ' them. ducka and ducka_check are "#" lists of ids and "True"/"False" ticks.
        Call OpenSE("Tbl_Roster_PreFlight_Duty")
        xchanged = 0
        For i = 0 To Duty.Items.Count - 1
            Call AddRowSE()
            Call RowDataSE("Roster_Id", CInt(ActionA))
            Call RowDataSE("Duty_id", ListItemD(Duty, i))
            If Duty.GetItemChecked(i) = True Then
                Call RowDataSE("Active", True)
            Else
                Call RowDataSE("Active", False)
            End If
            Call UpdateRowSE()
            xchanged = -1
            If Len(ducka) = 0 Then
                ducka = CStr(ListItemD(Duty, i))
                ducka_check = CStr(Duty.GetItemChecked(i))
            Else
                ducka = ducka & "#" & ListItemD(Duty, i)
                ducka_check = ducka_check & "#" & CStr(Duty.GetItemChecked(i))
            End If
        Next i
        If xchanged = -1 Then
            Call SaveSE()
            If Cloud_Active = -1 Then
                If Len(ducka_check) > 0 Then
                    Call Create_Cloud_Roster_Record_Update("62☺" & ActionA & "☺" & ducka & "☺" & ducka_check)
                End If
            End If
        End If

        ' One flat row holds the date globals and the hidden_email and hidden_phone arguments.
        Call OpenSE("Tbl_Roster_PreFlight_Flat")
        Call AddRowSE()
        Call RowDataSE("Roster_Id", CInt(ActionA))
        Call RowDataSE("Start_Date", Roster_Start_Date)
        Call RowDataSE("Finish_Date", Roster_Finish_Date)
        Call RowDataSE("Hidden_Email", hidden_email)
        Call RowDataSE("Hidden_Phone", hidden_phone)
        Call UpdateRowSE()
        Call SaveSE()

        ' The flat cloud record is tied to ducka_check, so it is sent only when the Duty list had
        ' at least one item.
        If Cloud_Active = -1 Then
            If Len(ducka_check) > 0 Then
                Call Create_Cloud_Roster_Record_Update("63☺" & ActionA & "☺" & Roster_Start_Date & "☺" & Roster_Finish_Date & "☺" & hidden_email & "☺" & hidden_phone)
            End If
        End If


        Call CursorFree()

        MsgBox("This Setup has been saved as '" & PassA & "'", MsgBoxStyle.Information, Pc)
        ' -1 tells the caller the setup was saved.
        Return -1
    End Function
    ''' <summary>
    ''' Runs the load dialog with pass1 = 2, then ticks the stored events and active duties in the
    ''' passed lists. It returns the stored dates through the Roster date globals and the two hidden
    ''' flags through the ByRef parameters. Returns -1 on cancel or when the setup has no event
    ''' rows, 0 after a load.
    ''' </summary>
    Public Function Load_Rosters_Shortform(Project As CheckedListBox, Duty As CheckedListBox, ByRef hidden_email As Integer, ByRef hidden_phone As Integer) As Integer
        ' --------------------------------------------------------------------------------------------------------
        ' Sub to load Roster Setups
        ' --------------------------------------------------------------------------------------------------------
        On Error Resume Next
        Dim rosta, rostz As Integer

        pass1 = 2
        Pre_Flight_Roster_Setup_Load.ShowDialog()
        If pass1 = -1 Then Return -1
        Current_loaded_Short_Roster_name = PassA
        Current_loaded_Short_Roster_ID = pass2
        Call OpenSV4("SELECT * FROM [Tbl_Roster_Preflight_Event] WHERE [Roster_id] =" & CStr(pass2) & ";")
        If MaxRowSV4 = -1 Then
            MsgBox("Unable to load this Setup as it has been deleted", MsgBoxStyle.Information, Pc)
            Return -1

        End If

        Call CursorBusy()
        Loading_New_Roster_data = -1
        For i = 0 To Project.Items.Count - 1
            Project.SetItemChecked(i, False)
        Next i
        Loading_New_Roster_data = 0
        ' Read in Projects 
        For i = 0 To MaxRowSV4
            ' Events are re-ticked by matching each stored Project_id against the item data ids.
            rosta = CInt(ViewSV4("Project_id", i))
            For q = 0 To Project.Items.Count - 1
                If ListItemD(Project, q) = rosta Then
                    Project.SetItemChecked(q, True)
                End If
            Next q
        Next i
        Loading_New_Roster_data = -1
        For i = 0 To Duty.Items.Count - 1
            Duty.SetItemChecked(i, False)
        Next i
        Loading_New_Roster_data = 0


        ' Read in Duties
        Call OpenSV4("SELECT * FROM [Tbl_Roster_PreFlight_Duty] WHERE [Roster_id] =" & CStr(pass2) & ";")

        ' Only rows with a non-zero Active tick an item; the duty order is left as it is, and
        ' duties without such a row stay unticked from the clearing above.
        For i = 0 To MaxRowSV4
            rostz = CInt(ViewSV4("Active", i))
            If rostz <> 0 Then
                rosta = CInt(ViewSV4("Duty_id", i))
                For q = 0 To Duty.Items.Count - 1
                    If ListItemD(Duty, q) = rosta Then
                        Duty.SetItemChecked(q, True)
                    End If
                Next q
            End If
        Next i

        Call OpenSV("SELECT * FROM [Tbl_Roster_PreFlight_Flat] WHERE [Roster_id] =" & CStr(pass2) & ";")
        ' hidden_email and hidden_phone are assigned only when a flat row exists; otherwise the
        ' caller's values stay as passed in.
        If MaxRowSV > -1 Then

            Roster_Start_Date = CStr(ViewSV("Start_Date", 0))
            Roster_Finish_Date = CStr(ViewSV("Finish_Date", 0))
            hidden_email = CInt(ViewSV("Hidden_Email", 0))
            hidden_phone = CInt(ViewSV("Hidden_Phone", 0))
        End If

        Call CursorFree()

        Return 0
    End Function
End Module
