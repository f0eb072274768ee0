''' <summary>
''' Applies report and filter settings from an unpacked update file to the local database, one line
''' at a time. Check_Format_Manage splits each line into the shared New_Data array, and the number
''' in the line's first field picks a handler. Each handler reads its fields from New_Data and
''' writes through DB_Family_Edit_Single, which it opens, fills and saves before returning. Handlers
''' 10 and 8 can create new local ids and record how they pair with the incoming ids. Handlers 11 to
''' 14 pass the incoming id from field 1 to Get_Filters_id to find their target.
''' </summary>
Module Cloud_Format
    ''' <summary>
    ''' Holds the sub-fields of one list entry while Add_Filters_2, Add_Filters_3 and Update_Form_4
    ''' walk their lists. It is shared at module level and overwritten for each entry.
    ''' </summary>
    Dim New_Data3(-1) As String
    ''' <summary>
    ''' Processes the file line by line until Peek reports end of stream. When the file has been
    ''' read, it adds a line with the user's name to Process_Records.
    ''' </summary>
    Public Sub Check_Format_Manage(User_Name As String, File_Name As String)
        Try
            Dim A_File = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Try
                ' Fields on each line are separated by ChrW(9786), and field 0 is the command
                ' number. Val gives 0 for a non-numeric command, so such lines fall through the
                ' Select without effect, as do numbers outside 1 to 14.
                Do While A_File.Peek <> -1

                    New_Data = A_File.ReadLine.Split(ChrW(9786))
                    Select Case Val(New_Data(0))
                        Case 1
                            Update_Form_1()
                        Case 2
                            Update_Form_2()
                        Case 3
                            Update_Form_3()
                        Case 4
                            Update_Form_4()
                        Case 5
                            Update_Form_5()
                        Case 6
                            Update_Form_6()
                        Case 7
                            Update_Form_7()
                        Case 8
                            Update_Sort()
                        Case 9
                            Delete_Sort()
                        Case 10
                            Create_Filters_Header()
                        Case 11
                            Clear_Existing_Filters()
                        Case 12
                            Add_Filters_1()
                        Case 13
                            Add_Filters_2()
                        Case 14
                            Add_Filters_3()
                    End Select
                Loop
            Catch ex As Exception
                Error_Record(183, ex)
            End Try
            ' The reader is closed after the inner Try, so it is released even when a line fails.
            ' It is not released if the constructor itself threw, because control then jumps
            ' straight to the outer handler.
            A_File.Close()
            A_File.Dispose()


            ' Runs only if the file could be opened. A line that failed part-way still produces
            ' the "updated" entry.
            Process_Records(Process_postion) = "Report Settings Updated - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(184, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 14 adds data rows to Tbl_fusion_Data. Field 1 is a list of entries separated by
    ''' ChrW(9668). Each entry holds three parts separated by ChrW(9618): a filter id, a type, and
    ''' an item text.
    ''' </summary>
    Public Sub Add_Filters_3()
        Try
            DB_Family_Edit_Single.OpenSE("Tbl_fusion_Data")

            New_Data2 = New_Data(1).Split(ChrW(9668))
            For C_Y = 0 To UBound(New_Data2)
                New_Data3 = New_Data2(C_Y).Split(ChrW(9618))
                DB_Family_Edit_Single.AddRowSE()
                ' Each row is tied to its own filter. The entry's first part, not field 1, is what
                ' gets mapped through Get_Filters_id.
                DB_Family_Edit_Single.RowDataSE("Record_ID", B_Control_Centre_New_Id.Get_Filters_id(Val(New_Data3(0))))
                DB_Family_Edit_Single.RowDataSE("Typ", Val(New_Data3(1)))
                DB_Family_Edit_Single.RowDataSE("d_item", New_Data3(2))
                DB_Family_Edit_Single.UpdateRowSE()
                ' Each row is saved separately, so a failed save is logged as 185 and the loop
                ' moves on to the next entry. Rows saved earlier stay in place.
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(185, ex)
                End Try
            Next

        Catch ex As Exception
            Error_Record(186, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 13 adds rows to Tbl_fusion_records for one filter and one filter box. Field 1 gives
    ''' the filter id and field 2 the box, both shared by every row. Field 3 is a ChrW(9668) list.
    ''' Each entry in it has four ChrW(9618) parts: position, filter id, tag option and tag
    ''' description.
    ''' </summary>
    Public Sub Add_Filters_2()
        Try
            ' The list is split before the table is opened. If field 3 is missing, the error is
            ' logged as 188 before anything is opened.
            New_Data2 = New_Data(3).Split(ChrW(9668))

            DB_Family_Edit_Single.OpenSE("Tbl_fusion_records")
            For C_Y = 0 To UBound(New_Data2)
                New_Data3 = New_Data2(C_Y).Split(ChrW(9618))
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Record_ID", B_Control_Centre_New_Id.Get_Filters_id(Val(New_Data(1))))
                DB_Family_Edit_Single.RowDataSE("Filter_box", Val(New_Data(2)))
                DB_Family_Edit_Single.RowDataSE("Filter_pos", Val(New_Data3(0)))
                DB_Family_Edit_Single.RowDataSE("Filter_id", Val(New_Data3(1)))
                DB_Family_Edit_Single.RowDataSE("Tag_option", Val(New_Data3(2)))
                DB_Family_Edit_Single.RowDataSE("Tag_description", New_Data3(3))
                DB_Family_Edit_Single.UpdateRowSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(187, ex)
                End Try
            Next

        Catch ex As Exception
            Error_Record(188, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 12 writes exactly one Tbl_fusion_More_Filters row from fields 1 to 28. Flags go
    ''' through True_False or True_False2, numbers through Val, and the remaining fields are stored
    ''' as raw text.
    ''' </summary>
    Public Sub Add_Filters_1()

        Try

            DB_Family_Edit_Single.OpenSE("Tbl_fusion_More_Filters")
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("Record_ID", B_Control_Centre_New_Id.Get_Filters_id(Val(New_Data(1))))
            DB_Family_Edit_Single.RowDataSE("In_Active", True_False(New_Data(2)))
            DB_Family_Edit_Single.RowDataSE("In_Privacy", True_False(New_Data(3)))
            DB_Family_Edit_Single.RowDataSE("In_Prospect", True_False(New_Data(4)))
            DB_Family_Edit_Single.RowDataSE("In_Archived", True_False(New_Data(5)))
            DB_Family_Edit_Single.RowDataSE("In_Contacts", True_False(New_Data(6)))
            DB_Family_Edit_Single.RowDataSE("in_Deceased", True_False(New_Data(7)))
            DB_Family_Edit_Single.RowDataSE("Fm_Active", True_False(New_Data(8)))
            DB_Family_Edit_Single.RowDataSE("FM_Privacy", True_False(New_Data(9)))
            DB_Family_Edit_Single.RowDataSE("FM_Prospect", True_False(New_Data(10)))
            DB_Family_Edit_Single.RowDataSE("FM_Archived", True_False(New_Data(11)))
            DB_Family_Edit_Single.RowDataSE("complex_filtering", Val(New_Data(12)))
            DB_Family_Edit_Single.RowDataSE("More_Gender", Val(New_Data(13)))
            DB_Family_Edit_Single.RowDataSE("More_adult_child", Val(New_Data(14)))
            DB_Family_Edit_Single.RowDataSE("More_Age", New_Data(15))
            DB_Family_Edit_Single.RowDataSE("More_family_position", Val(New_Data(16)))
            DB_Family_Edit_Single.RowDataSE("More_school_enabled", True_False(New_Data(17)))
            DB_Family_Edit_Single.RowDataSE("More_school_lower", New_Data(18))
            DB_Family_Edit_Single.RowDataSE("More_school_upper", New_Data(19))
            DB_Family_Edit_Single.RowDataSE("More_alpha_lower", New_Data(20))
            DB_Family_Edit_Single.RowDataSE("More_alpha_upper", New_Data(21))
            DB_Family_Edit_Single.RowDataSE("More_Mapping", True_False2(New_Data(22)))
            ' Field 23 decides whether field 25 is used at all, and field 24 picks how it is read.
            ' Field 25 is split on '#'. With 24 equal to 1, it yields four map columns (a flag, a
            ' map and two coordinates). Otherwise it yields six distance columns, for example
            ' "1#map#ref#0#5#0" gives a flag, map, reference, 0 to 5 km, and an add-distance flag.
            If Val(New_Data(23)) = 1 Then
                If Val(New_Data(24)) = 1 Then
                    New_Data2 = New_Data(25).Split(Chr(35))
                    DB_Family_Edit_Single.RowDataSE("More_Find_on_map", True_False2(New_Data2(0)))
                    DB_Family_Edit_Single.RowDataSE("More_find_map", New_Data2(1))
                    DB_Family_Edit_Single.RowDataSE("More_find_map_co1", New_Data2(2))
                    DB_Family_Edit_Single.RowDataSE("More_Find_map_co2", New_Data2(3))
                Else
                    New_Data2 = New_Data(25).Split(Chr(35))
                    DB_Family_Edit_Single.RowDataSE("More_find_on_distance", True_False2(New_Data2(0)))
                    DB_Family_Edit_Single.RowDataSE("More_Find_distance_Map", New_Data2(1))
                    DB_Family_Edit_Single.RowDataSE("More_Find_distance_Ref", New_Data2(2))
                    DB_Family_Edit_Single.RowDataSE("More_find_distance_km_from", New_Data2(3))
                    DB_Family_Edit_Single.RowDataSE("More_Find_distance_km_to", New_Data2(4))
                    DB_Family_Edit_Single.RowDataSE("More_Add_distance", True_False(New_Data2(5)))
                End If
            End If
            ' The marital fields are written whether or not location data was present, so a line
            ' must always carry at least 29 fields. Otherwise the IndexOutOfRange is logged as 189
            ' and no row is saved.
            DB_Family_Edit_Single.RowDataSE("Matital_Filter", True_False(New_Data(26)))
            DB_Family_Edit_Single.RowDataSE("Marital_Adult_Age", Val(New_Data(27)))
            DB_Family_Edit_Single.RowDataSE("Marital_Option", Val(New_Data(28)))
            DB_Family_Edit_Single.UpdateRowSE()

            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(189, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 11 removes every row for one filter from the three filter tables before new rows are
    ''' added by commands 12 to 14. Field 1 is the incoming id, mapped to the local id.
    ''' </summary>
    Public Sub Clear_Existing_Filters()
        Dim A_ID As Integer

        Try
            A_ID = B_Control_Centre_New_Id.Get_Filters_id(Val(New_Data(1)))

            ' Each table is opened, cleared and saved before the next one is opened. A failure
            ' part-way leaves the earlier tables already cleared.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_fusion_More_Filters] WHERE [Record_id] =" & A_ID & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_fusion_records] WHERE [Record_id] =" & A_ID & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_fusion_data] WHERE [Record_id] =" & A_ID & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(190, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Command 10 creates a Tbl_fusion_group row under a new local id. Field 2 supplies the group
    ''' name.
    ''' </summary>
    Public Sub Create_Filters_Header()
        Dim A_ID As Integer
        Try
            DB_Family_Edit_Single.OpenSE("Tbl_fusion_group")
            ' get_unique_id fills A_ID. A result of 0 ends the sub here, before any row is added
            ' and before the pairing below is stored.
            If get_unique_id(A_ID, 21) = 0 Then Exit Sub
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("Fusion_id", A_ID)
            DB_Family_Edit_Single.RowDataSE("Fusion_Group", New_Data(2))
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(191, ex)
        End Try

        ' Sits outside the Try, so it runs even if the row save failed. It pairs the new local id
        ' with the incoming id in field 1. If this call throws, the exception reaches the caller's
        ' loop.
        B_Control_Centre_New_Id.Update_Filters_two_id(A_ID, Val(New_Data(1)))
    End Sub
    ''' <summary>
    ''' Command 9 deletes the sort group whose local id is mapped from the incoming id in field 1.
    ''' </summary>
    Public Sub Delete_Sort()
        Dim A_ID As Integer
        Try
            A_ID = B_Control_Centre_New_Id.Get_Filters_Sort_id(Val(New_Data(1)))
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_fusion_sort_group] WHERE [sort_id] =" & A_ID & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(192, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 8 fills in a sort group, reusing an existing one or creating a new one. There is no
    ''' Try here, so any failure stops the rest of the update file.
    ''' </summary>
    Public Sub Update_Sort()
        Dim A_ID As Integer
        ' CBool accepts "True"/"False" and numeric text, so "1" selects the existing-group path.
        ' Any other text throws InvalidCastException.
        If CBool(New_Data(1)) = True Then
            A_ID = B_Control_Centre_New_Id.Get_Filters_Sort_id(Val(New_Data(2)))
        Else
            DB_Family_Edit_Single.OpenSE("Tbl_fusion_Sort_Group")
            ' A new group gets a fresh id, and the name comes from field 3. The pairing between
            ' the new id and the incoming id in field 2 is stored only after the row is saved. A
            ' return of 0 skips the settings below entirely.
            If get_unique_id(A_ID, 63) = 0 Then Exit Sub
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("Sort_id", A_ID)
            DB_Family_Edit_Single.RowDataSE("Sort_Name", New_Data(3))
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
            B_Control_Centre_New_Id.Update_Filters_Sort_two_id(A_ID, Val(New_Data(2)))
        End If
        ' Both paths reopen the group by its local id and edit the first returned row, row 0.
        ' Fields 4 to 18 map in order onto the sort, date and age settings.
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_fusion_Sort_Group] WHERE [sort_id] =" & A_ID & ";")
        DB_Family_Edit_Single.EditSE("Family_Format", 0, True_False(New_Data(4)))
        DB_Family_Edit_Single.EditSE("Family_Add_in_Surname", 0, True_False(New_Data(5)))
        DB_Family_Edit_Single.EditSE("Family_show_Hidden", 0, True_False(New_Data(6)))
        DB_Family_Edit_Single.EditSE("In_Use_Family_surname", 0, True_False(New_Data(7)))
        DB_Family_Edit_Single.EditSE("In_Use_In_surname_hidden", 0, True_False(New_Data(8)))
        DB_Family_Edit_Single.EditSE("Sort_list", 0, Val(New_Data(9)))
        DB_Family_Edit_Single.EditSE("Enable_sort", 0, Val(New_Data(10)))
        DB_Family_Edit_Single.EditSE("Search_Criteria", 0, Val(New_Data(11)))
        DB_Family_Edit_Single.EditSE("Order_date", 0, Val(New_Data(12)))
        DB_Family_Edit_Single.EditSE("Date_Search", 0, Val(New_Data(13)))
        DB_Family_Edit_Single.EditSE("Month_list", 0, Val(New_Data(14)))
        DB_Family_Edit_Single.EditSE("Date_Age_From", 0, New_Data(15))
        DB_Family_Edit_Single.EditSE("Date_Age_to", 0, New_Data(16))
        DB_Family_Edit_Single.EditSE("Date_Date_From", 0, New_Data(17))
        DB_Family_Edit_Single.EditSE("Date_Date_To", 0, New_Data(18))
        DB_Family_Edit_Single.SaveSE()
    End Sub
    ''' <summary>
    ''' Command 7 replaces the whole tbl_explore_titles table. It deletes every row, then adds one
    ''' row per ChrW(9618)-separated title in field 1.
    ''' </summary>
    Public Sub Update_Form_7()
        Try
            New_Data2 = New_Data(1).Split(ChrW(9618))
            DB_Family_Edit_Single.OpenSE("tbl_explore_titles")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            For C_Y = 0 To UBound(New_Data2)
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("titles", New_Data2(C_Y))
                DB_Family_Edit_Single.UpdateRowSE()
            Next
            ' A single save covers both the delete and the inserts. If anything fails before this
            ' point, error 193 is logged and this save is skipped.
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(193, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Commands 1 to 6 each edit columns of row 0 of tbl_format_default and save once. The table is
    ''' expected to hold a single row of defaults. This one copies fields 1 to 26 for the page
    ''' layout, the alphabetical headings and the object fonts.
    ''' </summary>
    Public Sub Update_Form_6()
        Try
            DB_Family_Edit_Single.OpenSE("tbl_format_default")
            DB_Family_Edit_Single.EditSE("Format_Title", 0, Val(New_Data(1)))
            DB_Family_Edit_Single.EditSE("Format_page_Break", 0, Val(New_Data(2)))
            DB_Family_Edit_Single.EditSE("Format_force_break", 0, Val(New_Data(3)))
            DB_Family_Edit_Single.EditSE("Format_After_record", 0, Val(New_Data(4)))
            DB_Family_Edit_Single.EditSE("Format_After_Alphabetical", 0, Val(New_Data(5)))
            DB_Family_Edit_Single.EditSE("Format_Hide_Header", 0, Val(New_Data(6)))
            DB_Family_Edit_Single.EditSE("Format_page_Footer", 0, Val(New_Data(7)))
            DB_Family_Edit_Single.EditSE("Format_suppress_page_numbers", 0, Val(New_Data(8)))
            DB_Family_Edit_Single.EditSE("Format_Hide_report_name", 0, Val(New_Data(9)))
            DB_Family_Edit_Single.EditSE("Format_Replace_Name_With", 0, Val(New_Data(10)))
            DB_Family_Edit_Single.EditSE("Format_New_Name", 0, New_Data(11))
            DB_Family_Edit_Single.EditSE("Format_Alph", 0, Val(New_Data(12)))
            DB_Family_Edit_Single.EditSE("Format_Alph_Font", 0, New_Data(13))
            DB_Family_Edit_Single.EditSE("Format_Alpha_font_size", 0, Val(New_Data(14)))
            DB_Family_Edit_Single.EditSE("format_alpha_position", 0, Val(New_Data(15)))
            DB_Family_Edit_Single.EditSE("Format_Alpha_Bold", 0, Val(New_Data(16)))
            DB_Family_Edit_Single.EditSE("Format_Alpha_Italic", 0, Val(New_Data(17)))
            DB_Family_Edit_Single.EditSE("Format_Alpha_Underline", 0, Val(New_Data(18)))
            DB_Family_Edit_Single.EditSE("Format_alpha_Colour", 0, New_Data(19))
            DB_Family_Edit_Single.EditSE("Format_Object_Size", 0, Val(New_Data(20)))
            DB_Family_Edit_Single.EditSE("Format_Object_font", 0, New_Data(21))
            DB_Family_Edit_Single.EditSE("Format_Object_font_size", 0, Val(New_Data(22)))
            DB_Family_Edit_Single.EditSE("Format_Object_bold", 0, Val(New_Data(23)))
            DB_Family_Edit_Single.EditSE("Format_object_Italic", 0, Val(New_Data(24)))
            DB_Family_Edit_Single.EditSE("Format_Object_undeline", 0, Val(New_Data(25)))
            DB_Family_Edit_Single.EditSE("Format_Object_Colour", 0, New_Data(26))
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(194, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 5 stores the watermark settings. Fields 6 and 7 are kept as text; the rest go
    ''' through Val.
    ''' </summary>
    Public Sub Update_Form_5()
        Try
            DB_Family_Edit_Single.OpenSE("tbl_format_default")
            DB_Family_Edit_Single.EditSE("Watermark_mode", 0, Val(New_Data(1)))
            DB_Family_Edit_Single.EditSE("Watermark_make_transparent", 0, Val(New_Data(2)))
            DB_Family_Edit_Single.EditSE("Watermark_All_pages", 0, Val(New_Data(3)))
            DB_Family_Edit_Single.EditSE("Watermark_Position", 0, Val(New_Data(4)))
            DB_Family_Edit_Single.EditSE("Watermark_sizemode", 0, Val(New_Data(5)))
            DB_Family_Edit_Single.EditSE("Watermark_pageorder", 0, New_Data(6))
            DB_Family_Edit_Single.EditSE("Watermark_current_file", 0, New_Data(7))
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(195, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 4 sets the missing-portrait options from fields 1 and 2, then the order and state of
    ''' up to three portraits.
    ''' </summary>
    Public Sub Update_Form_4()
        Try
            DB_Family_Edit_Single.OpenSE("tbl_format_default")

            DB_Family_Edit_Single.EditSE("If_Portrait_Dont_exist", 0, Val(New_Data(1)))
            DB_Family_Edit_Single.EditSE("Silouetter", 0, Val(New_Data(2)))
            ' Field 3 lists the portraits separated by '%', and each entry is "portrait#active".
            ' An entry's index in the list becomes that portrait's position. For example,
            ' "2#1%1#0%3#1" gives portrait 2 position 0 active 1, portrait 1 position 1 active 0,
            ' and portrait 3 position 2 active 1. Entries with other portrait numbers are skipped,
            ' but they still take up an index.
            New_Data2 = New_Data(3).Split(Chr(37))

            For C_Y = 0 To UBound(New_Data2)
                New_Data3 = New_Data2(C_Y).Split(Chr(35))
                Select Case Val(New_Data3(0))
                    Case 1
                        DB_Family_Edit_Single.EditSE("Portrait_1_position", 0, CInt(C_Y))
                        DB_Family_Edit_Single.EditSE("Portrait_1_active", 0, Val(New_Data3(1)))
                    Case 2
                        DB_Family_Edit_Single.EditSE("Portrait_2_position", 0, CInt(C_Y))
                        DB_Family_Edit_Single.EditSE("Portrait_2_active", 0, Val(New_Data3(1)))

                    Case 3
                        DB_Family_Edit_Single.EditSE("Portrait_3_position", 0, CInt(C_Y))
                        DB_Family_Edit_Single.EditSE("Portrait_3_active", 0, Val(New_Data3(1)))
                End Select
            Next
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(196, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Command 3 stores the title logo flag, its size and its file text.
    ''' </summary>
    Public Sub Update_Form_3()
        Try
            DB_Family_Edit_Single.OpenSE("tbl_format_default")
            DB_Family_Edit_Single.EditSE("title_logo", 0, Val(New_Data(1)))
            DB_Family_Edit_Single.EditSE("title_logo_size", 0, Val(New_Data(2)))
            DB_Family_Edit_Single.EditSE("Title_Logo_file", 0, New_Data(3))
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(197, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 2 stores the vision text and its formatting. Fields 1, 2 and 9 are kept as text, and
    ''' fields 3 to 8 and 10 to 12 go through Val.
    ''' </summary>
    Public Sub Update_Form_2()
        Try
            DB_Family_Edit_Single.OpenSE("tbl_format_default")

            DB_Family_Edit_Single.EditSE("vision", 0, New_Data(1))
            DB_Family_Edit_Single.EditSE("vision_font", 0, New_Data(2))
            DB_Family_Edit_Single.EditSE("vision_font_size", 0, Val(New_Data(3)))
            DB_Family_Edit_Single.EditSE("Include_vision_reports", 0, Val(New_Data(4)))
            DB_Family_Edit_Single.EditSE("include_vision_footer", 0, Val(New_Data(5)))
            DB_Family_Edit_Single.EditSE("vision_bold", 0, Val(New_Data(6)))
            DB_Family_Edit_Single.EditSE("vision_italic", 0, Val(New_Data(7)))
            DB_Family_Edit_Single.EditSE("vision_underline", 0, Val(New_Data(8)))
            DB_Family_Edit_Single.EditSE("vision_colour", 0, New_Data(9))
            DB_Family_Edit_Single.EditSE("vision_alignment", 0, Val(New_Data(10)))
            DB_Family_Edit_Single.EditSE("vision_line", 0, Val(New_Data(11)))
            DB_Family_Edit_Single.EditSE("vision_thick_line", 0, Val(New_Data(12)))

            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(198, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Command 1 stores which items appear in the report title, using fields 1 to 7. Field 8 holds
    ''' the title text itself.
    ''' </summary>
    Public Sub Update_Form_1()

        Try
            DB_Family_Edit_Single.OpenSE("tbl_format_default")
            DB_Family_Edit_Single.EditSE("title_date", 0, Val(New_Data(1)))
            DB_Family_Edit_Single.EditSE("title_church", 0, Val(New_Data(2)))
            DB_Family_Edit_Single.EditSE("title_conditions", 0, Val(New_Data(3)))
            DB_Family_Edit_Single.EditSE("title_filters", 0, Val(New_Data(4)))
            DB_Family_Edit_Single.EditSE("title_more", 0, Val(New_Data(5)))
            DB_Family_Edit_Single.EditSE("title_data", 0, Val(New_Data(6)))
            DB_Family_Edit_Single.EditSE("title_tag", 0, Val(New_Data(7)))
            DB_Family_Edit_Single.EditSE("title_title", 0, New_Data(8))
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(199, ex)
        End Try

    End Sub

End Module
