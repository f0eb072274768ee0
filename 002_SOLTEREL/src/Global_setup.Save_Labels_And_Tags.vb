' Moves the settings of label and name-tag layouts between the form's controls, the shared
' Tag_integer/Tag_string and Label_integer/Label_string arrays, and two pairs of database tables.
' Place_tag_values copies the tag arrays into the editor controls. The up, down, delete and logo
' handlers change the NameTag list or the tag arrays, and raise Need_to_update_tag_to_DB or
' Tag_change. Save_Label and Save_Name_tag then reconcile each master table with its list box: a
' row whose id matches an item gets that item's name, its one-based position and a rewritten data
' row, a row with no match is deleted, and each item whose id is 0 gets a fresh id plus new master
' and data rows. The save helpers reload the shared arrays from the item being saved, so after a
' save those arrays hold the values of the last item saved.
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the tag editor from Tag_integer and Tag_string, whose indexes match the columns
    ''' written by Save_Exisiting_Tag_Record: 0 is Label_amount, 1-8 are sizes and margins, 9-19 are
    ''' layout and name font flags, 20-31 are logo settings, 32 is the spare1 column, and strings
    ''' 0-3 are the given and surname fonts and colours.
    ''' </summary>
    Public Sub Place_tag_values()

        ' Tag_integer(0) picks the across radio button; only 1, 2 and 3 match a case, so any other
        ' value leaves all three buttons as they were.
        Select Case Tag_integer(0)
            Case 1
                t_across1.Checked = True
            Case 2
                T_across2.Checked = True
            Case 3
                t_across3.Checked = True
        End Select


        ' Each index here is written back by the save routines under a matching column, e.g.
        ' Tag_integer(5) is stored as Gap_down and Tag_integer(7) as Page_Top.
        t_height.Text = Get_Decimal_Value(Tag_integer(1))
        t_width.Text = Get_Decimal_Value(Tag_integer(2))
        t_label_left_margin.Text = Get_Decimal_Value(Tag_integer(3))
        T_Label_Top_Margin.Text = Get_Decimal_Value(Tag_integer(4))
        t_Gap_Down.Text = Get_Decimal_Value(Tag_integer(5))
        t_Gap_across.Text = Get_Decimal_Value(Tag_integer(6))
        t_Top_Margin.Text = Get_Decimal_Value(Tag_integer(7))
        t_left_Margin.Text = Get_Decimal_Value(Tag_integer(8))
        ' These Checked assignments convert the stored number to Boolean, so 0 clears the box and
        ' any non-zero value ticks it.
        t_Check_left_to_right.Checked = Tag_integer(9)
        t_check_top_to_bottom.Checked = Tag_integer(10)
        t_check_border.Checked = Tag_integer(11)
        Find_font_Size(t_given_font_size, Tag_integer(12))
        t_given_bold.Checked = Tag_integer(13)
        t_given_italic.Checked = Tag_integer(14)
        t_given_underline.Checked = Tag_integer(15)
        Find_font_Size(t_surname_font_size, Tag_integer(16))
        T_surname_bold.Checked = Tag_integer(17)
        t_surname_italic.Checked = Tag_integer(18)
        t_surname_underline.Checked = Tag_integer(19)
        Find_Font_Name(t_given_font, Tag_string(0))
        Find_Color_Name(t_given_colour, Tag_string(1))
        Find_Font_Name(t_surname_font, Tag_string(2))
        Find_Color_Name(t_surname_colour, Tag_string(3))
        ' Tag_integer(32) is the value saved in the spare1 column, so the logo top-to-bottom
        ' option is kept in that field.
        t_check_top_to_bottom_logo.Checked = Tag_integer(32)
        ' The logo ordering box can be enabled only while top-to-bottom is ticked and
        ' Tag_integer(20), the include_logo_image value, compares equal to True; otherwise it is
        ' disabled but keeps its checked state.
        If t_check_top_to_bottom.Checked = True Then
            If Tag_integer(20) = True Then
                t_check_top_to_bottom_logo.Enabled = True
            Else
                t_check_top_to_bottom_logo.Enabled = False
            End If
        Else
            t_check_top_to_bottom_logo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected tag up one place. Pending edits (Tag_change) to the tag at
    ''' Current_Tag_pos are first written back through update_tag, and the selection index saved
    ''' beforehand is put back, so the move applies to the item the user had selected.
    ''' </summary>
    Private Sub t_up_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_up.Click

        Dim current_pos As Integer
        If Current_Tag_pos > -1 Then
            If Tag_change = True Then
                current_pos = NameTag.SelectedIndex
                update_in_process = True
                update_tag(Current_Tag_pos, NameTag.SelectedItem.ToString)
                NameTag.SelectedIndex = current_pos
                update_in_process = False
                Tag_change = False
            End If
        End If
        ' Need_to_update_tag_to_DB is raised only when Move_Up returns True; Current_Tag_pos is
        ' then set to the selection index after the move.
        update_in_process = True
        If Move_Up(NameTag) = True Then
            Need_to_update_tag_to_DB = True
        End If
        update_in_process = False
        Current_Tag_pos = NameTag.SelectedIndex
    End Sub

    ''' <summary>
    ''' Same sequence as t_up_Click_1 but moving down; pending edits are written first, so they go
    ''' to the tag at the position it held before the move.
    ''' </summary>
    Private Sub t_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_down.Click

        Dim current_pos As Integer
        If Current_Tag_pos > -1 Then
            If Tag_change = True Then
                current_pos = NameTag.SelectedIndex
                update_in_process = True
                update_tag(Current_Tag_pos, NameTag.SelectedItem.ToString)
                NameTag.SelectedIndex = current_pos
                update_in_process = False
                Tag_change = False
            End If
        End If
        update_in_process = True
        If Move_Down(NameTag) = True Then
            Need_to_update_tag_to_DB = True
        End If
        update_in_process = False
        Current_Tag_pos = NameTag.SelectedIndex
    End Sub

    ''' <summary>
    ''' Removing a tag changes only the list box; its master row is deleted at the next
    ''' Save_Name_tag, because no item id matches it any more. On success the editor is disabled and
    ''' both the selection and Current_Tag_pos go to -1, so no later edit targets a removed index.
    ''' </summary>
    Private Sub t_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_delete.Click

        update_in_process = True
        If Remove_Item(NameTag, t_text_in, "") = True Then
            Need_to_update_tag_to_DB = True
            turn_enable_Tag_off()
            NameTag.SelectedIndex = -1
            Current_Tag_pos = -1
            t_text_in.Text = ""
        End If
        update_in_process = False
    End Sub

    ''' <summary>
    ''' Hands the logo settings to the Name_Tag_Logo dialog through shared variables: Tag_integer
    ''' 20-31 go to pass1-pass12 and Tag_string 4-7 go to PassA-PassD.
    ''' </summary>
    Private Sub btn_Logo_Click(sender As Object, e As EventArgs) Handles btn_Logo.Click

        pass1 = Tag_integer(20)
        pass2 = Tag_integer(21)
        pass3 = Tag_integer(22)
        pass4 = Tag_integer(23)
        pass5 = Tag_integer(24)
        pass6 = Tag_integer(25)
        pass7 = Tag_integer(26)
        pass8 = Tag_integer(27)
        pass9 = Tag_integer(28)
        pass10 = Tag_integer(29)
        pass11 = Tag_integer(30)
        pass12 = Tag_integer(31)
        PassA = Tag_string(4)
        PassB = Tag_string(5)
        PassC = Tag_string(6)
        PassD = Tag_string(7)
        ' pass_1 is cleared before the dialog opens, and the values are copied back only if it is
        ' -1 afterwards, so any other outcome discards the dialog's changes.
        pass_1 = 0
        Name_Tag_Logo.ShowDialog()
        If pass_1 = -1 Then
            ' Setting Tag_change makes the next up or down click write these edits through
            ' update_tag before moving.
            Tag_change = True
            Tag_integer(20) = pass1
            Tag_integer(21) = pass2
            Tag_integer(22) = pass3
            Tag_integer(23) = pass4
            Tag_integer(24) = pass5
            Tag_integer(25) = pass6
            Tag_integer(26) = pass7
            Tag_integer(27) = pass8
            Tag_integer(28) = pass9
            Tag_integer(29) = pass10
            Tag_integer(30) = pass11
            Tag_integer(31) = pass12
            Tag_string(4) = PassA
            Tag_string(5) = PassB
            Tag_string(6) = PassC
            Tag_string(7) = PassD
        End If


        ' Re-evaluates the logo ordering box: a zero include_logo_image value disables it, and a
        ' non-zero value enables it only while top-to-bottom is ticked; otherwise its Enabled
        ' state is left alone.
        If Tag_integer(20) = 0 Then
            t_check_top_to_bottom_logo.Enabled = False
        Else
            If t_check_top_to_bottom.Checked Then
                t_check_top_to_bottom_logo.Enabled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Syncs Tbl_Label_Master_list with the Labels list in two passes. The first walks every stored
    ''' row looking for the item with the same id: a match updates the name and position and
    ''' rewrites its Tbl_Label_data row, and no match deletes the master row. The second pass adds
    ''' each item whose id is 0 as a new record.
    ''' </summary>
    Public Sub Save_Label()


        Dim RecordID As Integer
        Dim Found As Integer
        Dim UniqueID As Integer
        Dim MaxRows As Integer
        Dim i As Integer
        Dim J As Integer
        Dim y As Integer
        OpenGSE("Tbl_Label_Master_list")
        MaxRows = Startup_Shutdown.MaxrowsGSE
        ' MaxRows is the inclusive upper bound of the loop, so -1 skips the first pass.
        For i = 0 To MaxRows
            RecordID = ViewGSV("id", i)
            Found = 0
            For J = 0 To Labels.Items.Count - 1
                Label_load_Item_id(Labels, label_item_id, J)
                If label_item_id = RecordID Then
                    EditGSE("Label_name", i, Labels.Items(J).ToString)
                    ' Positions are one-based: the third item (J = 2) is stored as 3.
                    EditGSE("position1", i, J + 1)
                    Save_Exisiting_Label_Record(RecordID, J)
                    ' Found is an Integer, so True is stored as -1; the test below only checks
                    ' that it is no longer 0.
                    Found = True
                End If
            Next
            If Found = 0 Then
                DeleteRowGSE(i)
            End If
        Next
        SaveGSE()

        ' Now get new ones

        OpenGSE("Tbl_Label_Master_list")

        For y = 0 To Labels.Items.Count - 1
            Label_load_Item_id(Labels, label_item_id, y)
            ' An item id of 0 marks a label without a database record. It is written only if
            ' Get_Global_unique_id (kind 1 here, 2 for tags) returns True; otherwise the item is
            ' skipped.
            If label_item_id = 0 Then
                If Get_Global_unique_id(UniqueID, 1) = True Then         ' Then this is a new one
                    AddRowGSE()
                    RowDataGSE("ID", UniqueID)
                    RowDataGSE("Label_Name", Labels.Items(y).ToString)
                    RowDataGSE("Position1", y + 1)
                    UpdateRowGSE()
                    ' Each new master row is saved before its data row is added, one item at a
                    ' time.
                    SaveGSE()
                    Save_New_Label_Record(UniqueID, y)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Rewrites the Tbl_Label_data row whose ID matches. The label's values are first loaded from
    ''' list item y into the shared Label_string and Label_integer arrays. If the query returns no
    ''' row, nothing is written and no row is created.
    ''' </summary>
    Public Sub Save_Exisiting_Label_Record(ByVal id As Integer, ByVal y As Integer)
        OpenGSE2("SELECT * FROM [Tbl_Label_data] Where [ID] =" & id & ";")
        Label_load_string_array(Labels, Label_string, y)
        Label_load_integer_array(Labels, Label_integer, y)
        If MaxrowsGSE2 > -1 Then
            EditGSE2("Label_amount", 0, Label_integer(0))
            EditGSE2("Height", 0, Label_integer(1))
            EditGSE2("width", 0, Label_integer(2))
            EditGSE2("Left_Margin", 0, Label_integer(3))
            EditGSE2("Top_Margin", 0, Label_integer(4))
            EditGSE2("Gap_down", 0, Label_integer(5))
            EditGSE2("Gap_Across", 0, Label_integer(6))
            EditGSE2("Page_Top", 0, Label_integer(7))
            EditGSE2("Page_Left", 0, Label_integer(8))
            EditGSE2("font_size", 0, Label_integer(9))
            EditGSE2("bold", 0, Label_integer(10))
            EditGSE2("Italic", 0, Label_integer(11))
            EditGSE2("Underline", 0, Label_integer(12))
            EditGSE2("first_person_name", 0, Label_integer(13))
            EditGSE2("And_Family", 0, Label_integer(14))
            EditGSE2("Initial_only", 0, Label_integer(15))
            EditGSE2("Include_Address", 0, Label_integer(16))
            EditGSE2("Include_title", 0, Label_integer(17))
            EditGSE2("N_font_size", 0, Label_integer(18))
            EditGSE2("N_bold", 0, Label_integer(19))
            EditGSE2("N_Italic", 0, Label_integer(20))
            EditGSE2("N_Underline", 0, Label_integer(21))
            EditGSE2("spare1", 0, Label_integer(22))
            EditGSE2("Font_Name", 0, Label_string(0))
            EditGSE2("Colour_Name", 0, Label_string(1))
            EditGSE2("N_Font_Name", 0, Label_string(2))
            EditGSE2("N_Colour_Name", 0, Label_string(3))
            SaveGSE2()
        End If
    End Sub
    ''' <summary>
    ''' Appends a Tbl_Label_data row for a label that has just been given a master id. It fills the
    ''' same columns as Save_Exisiting_Label_Record, plus ID, from item y's values.
    ''' </summary>
    Public Sub Save_New_Label_Record(ByVal id As Integer, ByVal y As Integer)
        OpenGSE2("Tbl_Label_Data")
        AddRowGSE2()
        Label_load_string_array(Labels, Label_string, y)
        Label_load_integer_array(Labels, Label_integer, y)
        RowDataGSE2("ID", id)
        RowDataGSE2("Label_amount", Label_integer(0))
        RowDataGSE2("Height", Label_integer(1))
        RowDataGSE2("width", Label_integer(2))
        RowDataGSE2("Left_Margin", Label_integer(3))
        RowDataGSE2("Top_Margin", Label_integer(4))
        RowDataGSE2("Gap_down", Label_integer(5))
        RowDataGSE2("Gap_Across", Label_integer(6))
        RowDataGSE2("Page_Top", Label_integer(7))
        RowDataGSE2("Page_Left", Label_integer(8))
        RowDataGSE2("font_size", Label_integer(9))
        RowDataGSE2("bold", Label_integer(10))
        RowDataGSE2("Italic", Label_integer(11))
        RowDataGSE2("Underline", Label_integer(12))
        RowDataGSE2("first_person_name", Label_integer(13))
        RowDataGSE2("And_Family", Label_integer(14))
        RowDataGSE2("Initial_only", Label_integer(15))
        RowDataGSE2("Include_Address", Label_integer(16))
        RowDataGSE2("Include_Title", Label_integer(17))
        RowDataGSE2("N_font_size", Label_integer(18))
        RowDataGSE2("N_bold", Label_integer(19))
        RowDataGSE2("N_Italic", Label_integer(20))
        RowDataGSE2("N_Underline", Label_integer(21))
        RowDataGSE2("spare1", Label_integer(22))
        RowDataGSE2("Font_Name", Label_string(0))
        RowDataGSE2("Colour_Name", Label_string(1))
        RowDataGSE2("N_Font_Name", Label_string(2))
        RowDataGSE2("N_Colour_Name", Label_string(3))
        UpdateRowGSE2()
        SaveGSE2()
    End Sub



    ''' <summary>
    ''' Same two-pass reconciliation as Save_Label, applied to NameTag, Tbl_Tag_Master_list and
    ''' Tbl_Tag_data, with new ids from Get_Global_unique_id kind 2.
    ''' </summary>
    Public Sub Save_Name_tag()

        Dim RecordID As Integer
        Dim Found As Integer
        Dim UniqueID As Integer
        Dim MaxRows As Integer
        Dim i As Integer
        Dim J As Integer
        Dim y As Integer
        OpenGSE("Tbl_Tag_Master_list")    ' This needs to match the table name
        MaxRows = Startup_Shutdown.MaxrowsGSE
        For i = 0 To MaxRows
            RecordID = ViewGSV("id", i)
            Found = 0
            For J = 0 To NameTag.Items.Count - 1
                Label_load_Item_id(NameTag, Tag_item_id, J)
                If Tag_item_id = RecordID Then
                    ' The name column here is "tag_name", not the "Label_name" used for labels.
                    EditGSE("tag_name", i, NameTag.Items(J).ToString)
                    EditGSE("position1", i, J + 1)
                    Save_Exisiting_Tag_Record(RecordID, J)
                    Found = True
                End If
            Next
            If Found = 0 Then
                DeleteRowGSE(i)
            End If
        Next
        SaveGSE()

        ' Now get new ones

        OpenGSE("Tbl_Tag_Master_list")

        For y = 0 To NameTag.Items.Count - 1
            Label_load_Item_id(NameTag, Tag_item_id, y)
            If Tag_item_id = 0 Then
                If Get_Global_unique_id(UniqueID, 2) = True Then         ' Then this is a new one
                    AddRowGSE()
                    RowDataGSE("ID", UniqueID)
                    RowDataGSE("tag_Name", NameTag.Items(y).ToString)
                    RowDataGSE("Position1", y + 1)
                    UpdateRowGSE()
                    SaveGSE()
                    Save_new_tag_Record(UniqueID, y)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Rewrites the Tbl_Tag_data row for this id. It reloads Tag_string and Tag_integer from item
    ''' y; Place_tag_values and btn_Logo_Click read the same arrays, so saving changes what the
    ''' editor's arrays hold. Nothing is written when no row matches.
    ''' </summary>
    Public Sub Save_Exisiting_Tag_Record(ByVal id As Integer, ByVal y As Integer)
        OpenGSE2("SELECT * FROM [Tbl_Tag_data] Where [ID] =" & id & ";")  ' this needs to match the datatable name
        Label_load_string_array(NameTag, Tag_string, y)
        Label_load_integer_array(NameTag, Tag_integer, y)
        If MaxrowsGSE2 > -1 Then
            EditGSE2("Label_amount", 0, Tag_integer(0))
            EditGSE2("Height", 0, Tag_integer(1))
            EditGSE2("width", 0, Tag_integer(2))
            EditGSE2("Left_Margin", 0, Tag_integer(3))
            EditGSE2("Top_Margin", 0, Tag_integer(4))
            EditGSE2("Gap_down", 0, Tag_integer(5))
            EditGSE2("Gap_Across", 0, Tag_integer(6))
            EditGSE2("Page_Top", 0, Tag_integer(7))
            EditGSE2("Page_Left", 0, Tag_integer(8))
            EditGSE2("Left_to_right", 0, Tag_integer(9))
            EditGSE2("top_to_bottom", 0, Tag_integer(10))
            EditGSE2("check_border", 0, Tag_integer(11))
            EditGSE2("given_font_size", 0, Tag_integer(12))
            EditGSE2("given_bold", 0, Tag_integer(13))
            EditGSE2("given_italic", 0, Tag_integer(14))
            EditGSE2("given_underline", 0, Tag_integer(15))
            EditGSE2("surname_font_size", 0, Tag_integer(16))
            EditGSE2("surname_bold", 0, Tag_integer(17))
            EditGSE2("surname_italic", 0, Tag_integer(18))
            EditGSE2("surname_underline", 0, Tag_integer(19))
            EditGSE2("include_logo_image", 0, Tag_integer(20))
            EditGSE2("include_logo_text", 0, Tag_integer(21))
            EditGSE2("logo_height", 0, Tag_integer(22))
            EditGSE2("logo_width", 0, Tag_integer(23))
            EditGSE2("logo_top", 0, Tag_integer(24))
            EditGSE2("logo_left", 0, Tag_integer(25))
            EditGSE2("text_logo_top", 0, Tag_integer(26))
            EditGSE2("text_logo_left", 0, Tag_integer(27))
            ' These bold, italic and underline columns take Tag_integer 28-30, which belong to the
            ' logo block set through the logo dialog; the name fonts use the given_ and surname_
            ' columns.
            EditGSE2("bold", 0, Tag_integer(28))
            EditGSE2("italic", 0, Tag_integer(29))
            EditGSE2("underline", 0, Tag_integer(30))
            EditGSE2("text_logo_font_size", 0, Tag_integer(31))
            EditGSE2("given_font", 0, Tag_string(0))
            EditGSE2("given_colour", 0, Tag_string(1))
            EditGSE2("surname_font", 0, Tag_string(2))
            EditGSE2("surname_colour", 0, Tag_string(3))
            EditGSE2("logo_font", 0, Tag_string(4))
            EditGSE2("logo_colour", 0, Tag_string(5))
            EditGSE2("logo_text", 0, Tag_string(6))
            EditGSE2("Logo_File_Name", 0, Tag_string(7))
            ' spare1 stores Tag_integer(32), the top-to-bottom logo option that Place_tag_values
            ' loads into its check box.
            EditGSE2("spare1", 0, Tag_integer(32))
            SaveGSE2()
        End If
    End Sub


    ''' <summary>
    ''' Appends a Tbl_Tag_data row holding the new id and every field that Save_Exisiting_Tag_Record
    ''' writes. Item y's values are first loaded into the shared tag arrays.
    ''' </summary>
    Public Sub Save_new_tag_Record(ByVal id As Integer, ByVal y As Integer)
        OpenGSE2("Tbl_Tag_Data")   ' This should be the data to match the datatable name 
        AddRowGSE2()
        Label_load_string_array(NameTag, Tag_string, y)
        Label_load_integer_array(NameTag, Tag_integer, y)
        RowDataGSE2("ID", id)
        RowDataGSE2("Label_amount", Tag_integer(0))
        RowDataGSE2("Height", Tag_integer(1))
        RowDataGSE2("width", Tag_integer(2))
        RowDataGSE2("Left_Margin", Tag_integer(3))
        RowDataGSE2("Top_Margin", Tag_integer(4))
        RowDataGSE2("Gap_down", Tag_integer(5))
        RowDataGSE2("Gap_Across", Tag_integer(6))
        RowDataGSE2("Page_Top", Tag_integer(7))
        RowDataGSE2("Page_Left", Tag_integer(8))
        RowDataGSE2("Left_to_right", Tag_integer(9))
        RowDataGSE2("top_to_bottom", Tag_integer(10))
        RowDataGSE2("check_border", Tag_integer(11))
        RowDataGSE2("given_font_size", Tag_integer(12))
        RowDataGSE2("given_bold", Tag_integer(13))
        RowDataGSE2("given_italic", Tag_integer(14))
        RowDataGSE2("given_underline", Tag_integer(15))
        RowDataGSE2("surname_font_size", Tag_integer(16))
        RowDataGSE2("surname_bold", Tag_integer(17))
        RowDataGSE2("surname_italic", Tag_integer(18))
        RowDataGSE2("surname_underline", Tag_integer(19))
        RowDataGSE2("include_logo_image", Tag_integer(20))
        RowDataGSE2("include_logo_text", Tag_integer(21))
        RowDataGSE2("logo_height", Tag_integer(22))
        RowDataGSE2("logo_width", Tag_integer(23))
        RowDataGSE2("logo_top", Tag_integer(24))
        RowDataGSE2("logo_left", Tag_integer(25))
        RowDataGSE2("text_logo_top", Tag_integer(26))
        RowDataGSE2("text_logo_left", Tag_integer(27))
        RowDataGSE2("bold", Tag_integer(28))
        RowDataGSE2("italic", Tag_integer(29))
        RowDataGSE2("underline", Tag_integer(30))
        RowDataGSE2("text_logo_font_size", Tag_integer(31))
        RowDataGSE2("given_font", Tag_string(0))
        RowDataGSE2("given_colour", Tag_string(1))
        RowDataGSE2("surname_font", Tag_string(2))
        RowDataGSE2("surname_colour", Tag_string(3))
        RowDataGSE2("logo_font", Tag_string(4))
        RowDataGSE2("logo_colour", Tag_string(5))
        RowDataGSE2("logo_text", Tag_string(6))
        RowDataGSE2("Logo_File_Name", Tag_string(7))
        RowDataGSE2("spare1", Tag_integer(32))
        UpdateRowGSE2()
        SaveGSE2()

    End Sub
End Class
