' Loads the page-format window and writes its edits back on close. On load, the left-hand item
' list is built according to Format_Window_Mode. On a full load, each setup routine then copies
' shared format globals and stored data into the tab controls. On closing, the controls are read
' back: the title list replaces the rows of tbl_explore_titles, the portrait order and check
' states go back into the Portrait_* globals, and the vision text is saved when vision_change is
' set. Title_change and vision_change are set during use and cleared by Load and the save
' routines, so a close only writes data that is flagged.
Imports TXTextControl
Imports TXTextControl.DocumentServer
Partial Public Class Format_Page
    Inherits System.Windows.Forms.Form
    '20190412 - deleted unused code.
    Private Sub Format_Page_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Title_change is -1 from the constructor and is only cleared at the end of a full
            ' load. If Load returns early at either Form_Loaded check, the flag is still -1 here
            ' and the table is rewritten.
            If Title_change = -1 Then
                Dim title_data As String
                title_data = ""
                ' The table is emptied and then refilled one row per list item. Stored row order
                ' therefore follows the current list order, and an empty list leaves the table
                ' with no rows.
                DB_Family_Edit_Single.OpenSE("tbl_explore_titles")
                DB_Family_Edit_Single.DeleteAllRowsSE()
                For i = 0 To title_list.Items.Count - 1
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("titles", title_list.Items.Item(i).ToString)
                    DB_Family_Edit_Single.UpdateRowSE()
                    ' Builds one string with the ▒ separator only between titles. For example,
                    ' items "A", "B" and "C" give "A▒B▒C", and an empty list gives "".
                    If title_data = "" Then
                        title_data = title_list.Items.Item(i).ToString
                    Else
                        title_data = title_data + "▒" + title_list.Items.Item(i).ToString
                    End If
                Next
                ' SaveSE runs once after all rows are added, so the deletion and the new rows are
                ' committed together.
                DB_Family_Edit_Single.SaveSE()
                '20111006 Added Cloud
                If Cloud_Active = -1 Then
                    ' The joined titles are sent only when Cloud_Active is -1, with the fixed "7☺"
                    ' marker in front of them.
                    Call Cloud_Format_Sort_Filters.Create_Cloud_Format("7☺" & title_data)
                End If
                Title_change = 0
            End If
            ' Portrait order and check states are written back on every close, whether or not they
            ' were changed.
            Call update_portrait()
            If vision_change = -1 Then
                Call update_vision()
            End If
        Catch ex As Exception
            Dim ET As String
            ET = ""
            err("Format Load", ex, ET, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Reads the portrait list back into globals. Each row's ItemD value (1 to 3) identifies the
    ''' portrait, its row index becomes that portrait's position, and its check state becomes its
    ''' Active flag. For example, if "Family Portrait 3" was moved to the top, i = 0 with id 3 sets
    ''' Portrait_3_position to 0. Rows with any other id are ignored.
    ''' </summary>
    Sub update_portrait()
        '20111104 Added fix to duplicate entries.
        Dim a As Integer
        For i = 0 To Variable_objects.Items.Count - 1
            ' GetItemChecked returns a Boolean, and storing it in an Integer gives -1 for True and
            ' 0 for False. This matches the -1 test that setup_portrait uses.
            a = Variable_objects.GetItemChecked(i)
            Select Case CInt(ListItemD(Variable_objects, i))
                Case 1
                    Portrait_1_position = i
                    Portrait_1_Active = a
                Case 2
                    Portrait_2_position = i
                    Portrait_2_Active = a
                Case 3
                    Portrait_3_position = i
                    Portrait_3_Active = a
            End Select

        Next

    End Sub

    ''' <summary>
    ''' The flag is cleared first, and the trimmed text is then written to the "vision" field of row
    ''' 0 of Tbl_Startup.
    ''' </summary>
    Sub update_vision()
        vision_change = 0
        vision = Trim(Vision_text.Text)
        DB_Family_Edit_Single.OpenSE("Tbl_Startup")
        DB_Family_Edit_Single.EditSE("vision", 0, vision)
        DB_Family_Edit_Single.SaveSE()
    End Sub



    Private Sub Format_Page_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key press on the form is passed to the help handler along with the form's Tag.
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Title_change is set before the designer call, so an early return from Load leaves it -1. The
    ''' two scale-mode calls bracket InitializeComponent.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Title_change = -1
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.


    End Sub
    Private Sub Format_Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' This is a one-shot move: the first load places the form ten widths to the right,
            ' then clears the flag so later loads keep their position.
            If check_format_position = -1 Then
                check_format_position = 0
                Me.Left = Me.Width * 10
            End If
            Dim Suppress_Names() As String
            Dim Suppress_ItemD() As Integer

            ' A result of 0 from Secure_Test_Suppress(22) allows editing. Any other result
            ' replaces the text with a notice and disables the label and the box.
            If Secure_Test_Suppress(22) = 0 Then
                Vision_text.Text = vision
            Else
                Vision_text.Text = "Your security level does not allow you to alter the vision statement"
                Label17.Enabled = False
                Vision_text.Enabled = False
            End If

            ' The flag is cleared after the box is filled, so only edits made afterwards lead the
            ' close handler to call update_vision.
            vision_change = 0




            ' A window that is already loaded and has no reset requested stops here. It keeps its
            ' existing list and tabs, and only the vision text above is refreshed.
            If Form_Loaded = -1 And Reset_Format_Setup = 0 Then Exit Sub
            ' loading stays -1 while the controls are being filled and is set back to 0 near the
            ' end of the full setup.
            loading = -1
            Format_page_on = -1
            LoadHelp(Me)
            ' The item list is cleared before each mode adds its entries, so reloads do not
            ' duplicate them.
            Item_list.Items.Clear()
            If Format_Window_Mode = 0 Then
                ' Names and ItemD values are parallel arrays paired by index. For example, "Report
                ' Title" gets 9, "Vision" gets 0 and "Text WaterMark" gets 7.
                Dim Text_Names() As String = {"Report Title", "Vision", "Logo", "Field Formatting", "Hidden Fields", "Family/Personal Conditions", "Suppress Data", "Portrait", "Background Image", "Report Settings", "Text WaterMark"}
                Dim ItemD() As Integer = {9, 0, 1, 2, 8, 10, 3, 4, 5, 6, 7}
                Call Create_List(Text_Names, ItemD, Item_list)
            End If
            If Format_Window_Mode = 1 Then
                ' In modes 1 to 4, each entry is added with its own id, and the first entry is
                ' selected.
                ListBuild(Item_list, "Report Settings", 9)
                ListBuild(Item_list, "Report Title", 0)
                ListBuild(Item_list, "Vision", 1)
                ListBuild(Item_list, "Logo", 2)
                ListBuild(Item_list, "Background Image", 8)
                ListBuild(Item_list, "Text WaterMark", 10)
                Item_list.SelectedIndex = 0
            End If
            If Format_Window_Mode = 2 Then 'Formating for Email/business card only.
                ListBuild(Item_list, "Report Title", 0)
                ListBuild(Item_list, "Vision", 1)
                ListBuild(Item_list, "Logo", 2)
                ListBuild(Item_list, "Background Image", 8)
                ListBuild(Item_list, "Text WaterMark", 10)
                Item_list.SelectedIndex = 0
                ' This mode unchecks and hides the five include options. On a full load,
                ' setup_title_options later sets these boxes again from the title_*_mode values,
                ' so the unchecking here lasts only when Load stops at the reset check below.
                include_conditions.Checked = False
                Include_filters.Checked = False
                include_more.Checked = False
                Include_data.Checked = False
                Include_tag.Checked = False
                include_conditions.Visible = False
                Include_filters.Visible = False
                include_more.Visible = False
                Include_data.Visible = False
                Include_tag.Visible = False
            End If
            If Format_Window_Mode = 3 Then
                ListBuild(Item_list, "Report Settings", 9)
                ListBuild(Item_list, "Report Title", 0)
                ListBuild(Item_list, "Vision", 1)
                ListBuild(Item_list, "Logo", 2)
                ListBuild(Item_list, "Background Image", 8)
                ListBuild(Item_list, "Text WaterMark", 10)
                Item_list.SelectedIndex = 0
                include_conditions.Checked = False
                Include_filters.Checked = False
                include_more.Checked = False
                Include_data.Checked = False
                Include_tag.Checked = False
                include_conditions.Visible = False
                Include_filters.Visible = False
                include_more.Visible = False
                Include_data.Visible = False
                Include_tag.Visible = False
                ' This does the same as mode 2 but keeps Report Settings. It also hides
                ' Misc_background and moves Misc_Panel2 up to top 24 to fill the gap.
                Misc_background.Visible = False
                Misc_Panel2.Top = 24

            End If

            If Format_Window_Mode = 4 Then
                ListBuild(Item_list, "Report Settings", 9)
                ListBuild(Item_list, "Report Title", 0)
                ListBuild(Item_list, "Vision", 1)
                ListBuild(Item_list, "Logo", 2)
                ListBuild(Item_list, "Background Image", 8)
                ListBuild(Item_list, "Text WaterMark", 10)
                Item_list.SelectedIndex = 0
                ' Mode 4 unchecks the include options but leaves them visible, unlike modes 2 and
                ' 3.
                include_conditions.Checked = False
                Include_filters.Checked = False
                include_more.Checked = False
                Include_data.Checked = False
                Include_tag.Checked = False
                Misc_background.Visible = False
                Misc_Panel2.Top = 24

            End If

            ' On a reset of an already loaded window, only the item list is rebuilt and all tab
            ' setup is skipped.
            If Form_Loaded = -1 And Reset_Format_Setup = -1 Then Exit Sub
            Call Prepare_Tab(TabControl, -1)
            ' These twelve names pair by index with ids 0 to 11. The list boxes filled in
            ' setup_suppress cover the eleven names after "Personal".
            Suppress_Names = {"Personal", "Status", "Individual Groups", "Ministry", "Medical", "Relationship", "Individual Dates", "Flexi Fields", "SMS List", "Email List", "Family Groups", "Family Dates"}
            Suppress_ItemD = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11}
            Call Create_List(Suppress_Names, Suppress_ItemD, Suppress_list)
            Call Prepare_Tab(Suppresses_Tab, -1)
            ' Each setup routine copies stored values into its controls. The state resets below
            ' must come after these calls.
            Call setup_title()
            Call setup_report_title()
            Call setup_title_options()
            Call setup_logo_data()
            Call setup_vision()
            Call setup_watermark()
            Call setup_water_mark()
            Call setup_portrait()
            Call setup_settings()
            Call setup_suppress()
            ' Report_title is cleared only after setup_title_options has copied it into
            ' title_input. Clearing it earlier would show an empty title.
            Report_title = ""
            ' With Title_change at 0, the close handler rewrites the title table only if it is set
            ' to -1 again after this point.
            Title_change = 0
            loading = 0
            logo_change = 0
        Catch ex As Exception
            Dim ET As String
            ET = ""
            err("Format Load", ex, ET, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Sets the suppress list boxes to Arial 10, then fills them from eleven parallel arrays. Box k
    ''' is loaded from query k, shows field k and uses key k. The last two entries are SQL text
    ''' selecting list_type 2 for the SMS box and list_type 1 for the email box.
    ''' </summary>
    Sub setup_suppress()
        Call Change_To_Arial_10_Font(Status)
        Call Change_To_Arial_10_Font(in_group)
        Call Change_To_Arial_10_Font(Ministry)
        Call Change_To_Arial_10_Font(in_date)
        Call Change_To_Arial_10_Font(Flexi)
        Call Change_To_Arial_10_Font(fm_Group)
        Call Change_To_Arial_10_Font(fm_date)
        Call Change_To_Arial_10_Font(medical)
        Call Change_To_Arial_10_Font(Relationship)
        Call Change_To_Arial_10_Font(Sms_list)
        Call Change_To_Arial_10_Font(Email_List)

        Dim TableName() As String
        Dim FieldNames() As String
        Dim NoText() As String
        Dim KeyType() As String
        Dim NoResults() As Integer
        Dim ListBoxes() As CheckedListBox
        TableName = {"Qry_status_list", "Qry_group_list", "Qry_ministry_list", "Qry_individual_date_list", "Qry_flexi_list", "Qry_family_group_list", "Qry_family_date_list", "Qry_Medical_List", "Qry_Relationship_List", "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;", "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;"}
        FieldNames = {"status", "group1", "ministry", "date_description", "Flexi", "group1", "date_description", "Medical", "Relationship", "list_name", "list_name"}
        ' Only the group list gets the "not_active" text; every other entry passes an empty
        ' string.
        NoText = {"", "not_active", "", "", "", "", "", "", "", "", ""}
        KeyType = {"status_id", "group_id", "ministry_id", "in_date_id", "flexi_id", "family_group_id", "fam_date_id", "Medical_id", "Relationship_id", "list_id", "list_id"}
        ' ReDim with upper bound 10 gives eleven elements, one for each list box.
        ReDim NoResults(10)
        ListBoxes = {Status, in_group, Ministry, in_date, Flexi, fm_Group, fm_date, medical, Relationship, Sms_list, Email_List}
        ListBox_BuildMV(TableName, ListBoxes, FieldNames, NoText, KeyType, NoResults)


    End Sub
    ''' <summary>
    ''' Maps the settings globals onto the Report Settings controls. Most flags are on when -1, but
    ''' Include_page_break is checked when Report_Keep_together is 0, and Add_Space is checked when
    ''' Add_Space_String is a single space.
    ''' </summary>
    Sub setup_settings()
        '20070325

        If Add_Space_String = " " Then
            Add_Space.Checked = True
        Else
            Add_Space.Checked = False
        End If
        If Format_include_Title = -1 Then
            Include_Title.Checked = True
        Else
            Include_Title.Checked = False
        End If
        If Report_Keep_together = 0 Then
            Include_page_break.Checked = True
        Else
            Include_page_break.Checked = False
        End If
        If Format_Forced_page_break = -1 Then
            force_break_between_records.Checked = True
            ' When forced breaks are on, each break type is checked only if its own flag is -1.
            ' When they are off, After_record is still checked as the default choice.
            If Format_forced_page_break_record = -1 Then
                After_record.Checked = True
            End If
            If Format_forced_page_break_alpha = -1 Then
                after_alpha.Checked = True
            End If
        Else
            After_record.Checked = True
            force_break_between_records.Checked = False
        End If
        If format_suppress_page_numbering = -1 Then
            suppress_page_numbering.Checked = True
        Else
            suppress_page_numbering.Checked = False
        End If
        If format_hide_header = -1 Then
            hide_header.Checked = True
        Else
            hide_header.Checked = False
        End If
        If format_hide_footer = -1 Then
            Hide_footer.Checked = True
        Else
            Hide_footer.Checked = False
        End If
        If format_replace_header_title = -1 Then
            Replace_header_title.Checked = True
            new_title.Text = format_header_title
        Else
            ' With no replacement title, the label and text box are disabled and the stored header
            ' title is not shown.
            Label20.Enabled = False
            new_title.Enabled = False
            Replace_header_title.Checked = False
            new_title.Text = ""

        End If
        If Format_hide_title = -1 Then
            hide_title.Checked = True
        Else
            hide_title.Checked = False
        End If
        If format_add_alphabetical = -1 Then
            Add_Alphabetical.Checked = True
        Else
            Add_Alphabetical.Checked = False
        End If
        ' Position values 0, 1 and 2 select left, middle and right. Each is tested on its own, so
        ' any other value leaves all three unchecked.
        If format_add_alphabetical_position = 0 Then
            alpha_left.Checked = True
        Else
            alpha_left.Checked = False
        End If
        If format_add_alphabetical_position = 1 Then
            alpha_middle.Checked = True
        Else
            alpha_middle.Checked = False
        End If
        If format_add_alphabetical_position = 2 Then
            alpha_right.Checked = True
        Else
            alpha_right.Checked = False
        End If
        ' The font, colour and size combos are filled from the stored alphabetical-heading values
        ' rather than defaults.
        Call Setup_Fonts_Combo(Font_Display, format_add_alphabetical_font_name)

        Call Setup_Colour_Combo(Alpha_colour, alpha_format_colour, 0)
        Call Set_Font_Size_combo(alpha_font, format_add_alphabetical_font_size)
        If format_add_alphabetical_bold = -1 Then
            alpha_bold.Checked = True
        Else
            alpha_bold.Checked = False
        End If
        If format_add_alphabetical_italic = -1 Then
            Alpha_Italic.Checked = True
        Else
            Alpha_Italic.Checked = False
        End If
        If format_add_alphabetical_underline = -1 Then
            Alpha_underline.Checked = True
        Else
            Alpha_underline.Checked = False
        End If
        ' ignore_message is -1 only while Change_object_font is being set, and is restored to 0
        ' right after that assignment.
        ignore_message = -1
        If format_add_object_font = -1 Then
            Change_object_font.Checked = True

        Else
            Change_object_font.Checked = False
        End If
        ignore_message = 0
        Call Setup_Fonts_Combo(Object_font_name, format_add_object_font_name)
        Call Setup_Colour_Combo(Object_colour, object_format_colour, 0)
        Call Set_Font_Size_combo(object_font, format_add_object_font_size)
        If format_add_object_font_bold = -1 Then
            object_bold.Checked = True
        Else
            object_bold.Checked = False
        End If
        If format_add_object_font_italic = -1 Then
            Object_italic.Checked = True
        Else
            Object_italic.Checked = False
        End If
        If format_add_object_font_underline = -1 Then
            object_underline.Checked = True
        Else
            object_underline.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Fills the silhouette choices and the portrait list from the Portrait_* globals. Index 0 of
    ''' Blank_portrait is "No Silhouette", so Portrait_Silouette_to_use 0 selects it. A
    ''' Portrait_columns_mode of 0 selects down columns, and any other value selects across columns.
    ''' </summary>
    Sub setup_portrait()
        'make portrait list
        Dim Item
        Blank_portrait.Items.Clear()
        Blank_portrait.Items.Add("No Silhouette")
        Blank_portrait.Items.Add("Silhouette 1")
        Blank_portrait.Items.Add("Silhouette 2")
        Blank_portrait.Items.Add("Silhouette 3")
        Blank_portrait.Items.Add("Silhouette 4")
        Blank_portrait.Items.Add("Silhouette 5")
        Blank_portrait.Items.Add("Silhouette 6")
        Blank_portrait.Items.Add("Silhouette 7")
        Blank_portrait.Items.Add("Silhouette 8")
        Blank_portrait.Items.Add("Silhouette 9")
        Blank_portrait.SelectedIndex = Portrait_Silouette_to_use

        Variable_objects.Items.Clear()
        ' Portrait_do_not_add is assigned straight to Checked, so any non-zero value checks the
        ' box.
        Do_not_add.Checked = Portrait_do_not_add

        If Portrait_columns_mode = 0 Then
            Down_Columns.Checked = True
        Else
            Across_Columns.Checked = True
        End If
        'Setup the portrait Ditems
        For i = 0 To 2
            ' Each pass adds whichever portrait has stored position i, so list order follows the
            ' stored positions. For example, positions 1 = 2, 2 = 0 and 3 = 1 give the order
            ' Portrait 2, Portrait 3, Portrait 1. A portrait is checked only when its Active value
            ' is -1. A position outside 0 to 2 leaves that portrait out of the list.
            If Portrait_1_position = i Then
                If Portrait_1_Active = -1 Then
                    Item = True
                Else
                    Item = False
                End If
                Variable_objects.Items.Add(New ItemData("Family Portrait 1", 1), Item)
            End If
            If Portrait_2_position = i Then
                If Portrait_2_Active = -1 Then
                    Item = True
                Else
                    Item = False
                End If
                Variable_objects.Items.Add(New ItemData("Family Portrait 2", 2), Item)
            End If
            If Portrait_3_position = i Then
                If Portrait_3_Active = -1 Then
                    Item = True
                Else
                    Item = False
                End If
                Variable_objects.Items.Add(New ItemData("Family Portrait 3", 3), Item)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Sets the text watermark defaults: Arial, Gray and size 72. Angle index 1 selects "45".
    ''' </summary>
    Sub setup_water_mark()

        Call Setup_Fonts_Combo(water_font, "Arial")
        Call Setup_Colour_Combo(water_color, "Gray", 0)
        Call Set_Font_Size_combo(water_font_size, -1)
        Call Find_font_Size(water_font_size, 72)
        water_angle.Items.Add("0")
        water_angle.Items.Add("45")
        water_angle.Items.Add("90")
        water_angle.Items.Add("135")
        water_angle.Items.Add("180")
        water_angle.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Resets the object font controls to Arial, Black and size 10. The -1 passed to
    ''' Set_Font_Size_combo is followed by an explicit size lookup.
    ''' </summary>
    Sub setup_object_font_details()
        Dim a As String
        a = "Arial"
        Call Setup_Fonts_Combo(Object_font_name, a)
        Call Setup_Colour_Combo(Object_colour, "Black", 0)
        Call Set_Font_Size_combo(object_font, -1)
        Call Find_font_Size(object_font, 10)
    End Sub

    ''' <summary>
    ''' Resets the alphabetical heading controls the same way, using Arial, Black and size 14.
    ''' </summary>
    Sub setup_alpha_font_details()
        Dim a As String
        a = "Arial"
        Call Setup_Fonts_Combo(Font_Display, a)
        Call Setup_Colour_Combo(Alpha_colour, "Black", 0)
        Call Set_Font_Size_combo(alpha_font, -1)
        Call Find_font_Size(alpha_font, 14)
    End Sub

    ''' <summary>
    ''' Loads the vision font, colour, size, placement and line options from the stored vision
    ''' globals. An alignment of 0, 1 or 2 checks left, middle or right, and any other value checks
    ''' none of them.
    ''' </summary>
    Sub setup_vision()
        Dim a As String
        a = vision_font
        Call Setup_Fonts_Combo(Vision_font_display, a)
        Call Setup_Colour_Combo(Vision_format_colour, footer_vision_colour, 0)
        Call Set_Font_Size_combo(Font_size, -1)
        Call Find_font_Size(Font_size, vision_font_size)

        Vision_header.Checked = vision_reports
        Vision_footer.Checked = footer_vision_reports
        Vision_bold.Checked = footer_vision_bold
        Vision_italic.Checked = footer_vision_italic
        vision_underline.Checked = footer_vision_underline
        Select Case footer_vision_alignment
            Case 0
                alignment_left.Checked = True
            Case 1
                alignment_middle.Checked = True
            Case 2
                alignment_right.Checked = True
        End Select
        thin_line.Checked = footer_vision_line
        thick_line.Checked = footer_vision_thick_line

    End Sub


    Sub setup_watermark()
        watermark_print_on_pages.Text = Water_pageorder

        ' Watermark flags count as on when equal to 1, not -1.
        If water_mode = 1 Then
            Include_watermark.Checked = True
        Else
            Include_watermark.Checked = False
        End If

        If water_Transparent = 1 Then
            watermark_Transparent.Checked = True
        Else
            watermark_Transparent.Checked = False
        End If
        If water_all_pages = 1 Then
            page_display.Checked = True
        Else
            ' When the watermark is not on all pages, the page-range label, box and second label
            ' are enabled so pages can be entered.
            page_display.Checked = False
            Label28.Enabled = True
            watermark_print_on_pages.Enabled = True
            Label29.Enabled = True
        End If

        watermark_position.Items.Clear()
        watermark_position.Items.Add("Bottom Left")
        watermark_position.Items.Add("Bottom Right")
        watermark_position.Items.Add("Centre")
        watermark_position.Items.Add("Top Left")
        watermark_position.Items.Add("Top Right")
        ' The stored index must fall within the five positions added above. The same applies to
        ' the three size modes below.
        watermark_position.SelectedIndex = water_position

        watermark_sizemode.Items.Clear()
        watermark_sizemode.Items.Add("Normal")
        watermark_sizemode.Items.Add("Stretched")
        watermark_sizemode.Items.Add("Zoom")
        watermark_sizemode.SelectedIndex = Water_sizemode

        ' Lists the *.pwt files from Logo_Path. The selection is cleared and then set to the first
        ' entry whose text exactly equals Current_watermark_file. If there is no match, it stays
        ' at -1.
        Call Load_File_Names(Water_mark_image, Logo_Path, "*.pwt")
        Water_mark_image.SelectedIndex = -1
        For j = 0 To Water_mark_image.Items.Count - 1
            If Water_mark_image.Items.Item(j).ToString = Current_watermark_file Then
                Water_mark_image.SelectedIndex = j
                Exit For
            End If
        Next
    End Sub
    Sub setup_logo_data()
        ' Matches Current_logo_file against the *.plg files in the same way as the watermark
        ' image.
        Call Load_File_Names(Logo_listbox, Logo_Path, "*.plg")
        Logo_listbox.SelectedIndex = -1
        For j = 0 To Logo_listbox.Items.Count - 1
            If Logo_listbox.Items.Item(j).ToString = Current_logo_file Then
                Logo_listbox.SelectedIndex = j
                Exit For
            End If
        Next

        ' Logo_size values 0 to 3 choose auto, small, medium and large. Any other value leaves all
        ' four unchecked.
        Select Case Logo_size
            Case 0
                r_auto.Checked = True
            Case 1
                r_small.Checked = True
            Case 2
                r_medium.Checked = True
            Case 3
                r_Large.Checked = True
        End Select

    End Sub
    ''' <summary>
    ''' Title option flags count as on when equal to 1, unlike the -1 flags used in setup_settings.
    ''' Report_title is copied into the input box last, before Load clears it.
    ''' </summary>
    Sub setup_title_options()
        If title_logo_mode = 1 Then
            Include_logo.Checked = True
        Else
            Include_logo.Checked = False
        End If
        If title_church_mode = 1 Then
            Include_church_name.Checked = True
        Else
            Include_church_name.Checked = False
        End If
        If title_filter_mode = 1 Then
            Include_filters.Checked = True
        Else
            Include_filters.Checked = False
        End If
        If title_date_mode = 1 Then
            include_Date.Checked = True
        Else
            include_Date.Checked = False
        End If
        If title_Conditions_mode = 1 Then
            include_conditions.Checked = True
        Else
            include_conditions.Checked = False
        End If
        If title_more_mode = 1 Then
            include_more.Checked = True
        Else
            include_more.Checked = False
        End If
        If title_tag_mode = 1 Then
            Include_tag.Checked = True
        Else
            Include_tag.Checked = False
        End If
        If title_data_mode = 1 Then
            Include_data.Checked = True
        Else
            Include_data.Checked = False
        End If
        title_input.Text = Report_title
    End Sub

    ''' <summary>
    ''' Adds the "Titles" value of each row from 0 to MaxRowSV inclusive, in row order. This is the
    ''' order the close handler saves them back in.
    ''' </summary>
    Sub setup_report_title()
        DB_Family_View_Single.OpenSV("tbl_explore_titles")

        For I As Integer = 0 To MaxRowSV
            title_list.Items.Add(DB_Family_View_Single.ViewSV("Titles", I))
        Next
    End Sub
    ''' <summary>
    ''' Gives nine case-format combos the same four choices, each starting at "None".
    ''' </summary>
    Private Sub setup_title()
        Surname_Format.Items.Add("None")
        Surname_Format.Items.Add("First letter only upper case")
        Surname_Format.Items.Add("Upper Case")
        Surname_Format.Items.Add("Lower Case")
        Surname_Format.SelectedIndex = 0
        Given_Format.Items.Add("None")
        Given_Format.Items.Add("First letter only upper case")
        Given_Format.Items.Add("Upper Case")
        Given_Format.Items.Add("Lower Case")
        Given_Format.SelectedIndex = 0
        Title_format.Items.Add("None")
        Title_format.Items.Add("First letter only upper case")
        Title_format.Items.Add("Upper Case")
        Title_format.Items.Add("Lower Case")
        Title_format.SelectedIndex = 0
        Residential_format.Items.Add("None")
        Residential_format.Items.Add("First letter only upper case")
        Residential_format.Items.Add("Upper Case")
        Residential_format.Items.Add("Lower Case")
        Residential_format.SelectedIndex = 0
        Suburb_Format.Items.Add("None")
        Suburb_Format.Items.Add("First letter only upper case")
        Suburb_Format.Items.Add("Upper Case")
        Suburb_Format.Items.Add("Lower Case")
        Suburb_Format.SelectedIndex = 0
        Residential_State_Country.Items.Add("None")
        Residential_State_Country.Items.Add("First letter only upper case")
        Residential_State_Country.Items.Add("Upper Case")
        Residential_State_Country.Items.Add("Lower Case")
        Residential_State_Country.SelectedIndex = 0
        Postal_address.Items.Add("None")
        Postal_address.Items.Add("First letter only upper case")
        Postal_address.Items.Add("Upper Case")
        Postal_address.Items.Add("Lower Case")
        Postal_address.SelectedIndex = 0
        Postal_suburb.Items.Add("None")
        Postal_suburb.Items.Add("First letter only upper case")
        Postal_suburb.Items.Add("Upper Case")
        Postal_suburb.Items.Add("Lower Case")
        Postal_suburb.SelectedIndex = 0
        postal_country.Items.Add("None")
        postal_country.Items.Add("First letter only upper case")
        postal_country.Items.Add("Upper Case")
        postal_country.Items.Add("Lower Case")
        postal_country.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Sets Format_Load_Now to -1 and then runs the close button's handler, passing Dummy as its
    ''' event arguments.
    ''' </summary>
    Private Sub ToolStripButton1_load_now_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1_load_now.Click
        Format_Load_Now = -1

        Call ToolStripButton_Close_Click(sender, Dummy)

    End Sub

    ''' <summary>
    ''' Only sets Format_Page_Active to -1 when Report_Keep_together is 0. It never clears the flag.
    ''' </summary>
    Sub test_report_keep_together()
        '20140607
        If Report_Keep_together = 0 Then
            Format_Page_Active = -1
        End If
    End Sub

    ''' <summary>
    ''' Either condition box being checked sets Format_Page_Active to -1. If neither is checked, the
    ''' flag is left as it was.
    ''' </summary>
    Sub test_condition()
        If Add_Family_Condition.Checked Then Format_Page_Active = -1
        If Add_individual_Condition.Checked Then Format_Page_Active = -1
    End Sub
End Class
