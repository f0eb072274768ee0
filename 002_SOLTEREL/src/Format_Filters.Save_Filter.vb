' Saves the current filter setup under a name as database rows and, when Cloud_Active is YES,
' sends matching cloud messages built by Create_Cloud_Format. The Save button either checks a new
' name against Tbl_fusion_group and adds a group row, or reuses the loaded filter's id and clears
' its old detail rows. It then writes one Tbl_fusion_More_Filters row from the controls on this
' form and on Format_Filters_More. After that it writes list entries through add_Filter_Records
' and checked data items from Format_Filters_Data. Every step opens a table with OpenSE, builds
' rows with AddRowSE, RowDataSE and UpdateRowSE, and commits with SaveSE before the next OpenSE.
Partial Public Class Format_Filters
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Save.Click
        Try
            Dim CID As Integer
            Dim Associated_Screens_and_or_data As String
            Dim id_found As Integer
            Dim x As Integer
            Dim Screens As Integer

            Dim complex_filter_active As Integer
            Dim gender_filter_active As Integer
            Dim adult_child_filter_active As Integer
            Dim family_position_filter_active As Integer
            Dim Mapping_active As Integer
            Dim Mapping_type As Integer
            Dim Mapping_Data As String = ""

            ' Test_filters_in_play returning -1 stops the save before any prompt or database work.
            If Test_filters_in_play() = -1 Then Exit Sub

            ' At least one of the three filter flags must be YES; otherwise there is nothing to
            ' store and the user is told so.
            If Format_Filter_Active = NO And Format_Filter_More_Active = NO And Format_Filter_data_Active = NO Then
                MsgBox("You are yet to choose any filters for saving", vbInformation + vbOKOnly, Pc) : Exit Sub
            End If

            ' This only warns; the save goes on either way, and tagged people are not written by
            ' any step below.
            If Format_Filter_Tagging_Active = YES Then MsgBox("Please Note: Currently you have people people 'Tagged' in the filters area, this saving option only saves the filters setup, it doesn't save the people tagged", vbInformation + vbOKOnly, Pc)


            ' Stays NO unless the user chooses to resave over the loaded filter; it picks between
            ' the new-name path and the overwrite path further down.
            Dim onload_filters_load_on_top As Integer = NO
            ' A non-empty Current_loaded_filter_name means a filter was loaded or saved earlier,
            ' so the user may overwrite it under the same name and id.
            If Len(Current_loaded_filter_name) > 0 Then
                x = MsgBox("Currently you have a filter loaded with the title " & Current_loaded_filter_name & Carriage_R_D & "Do you wish to resave settings under the same title name?", vbQuestion + vbYesNo, Pc)
                If x = vbNo Then
                    ' pass1 is set before the dialog opens; if it still equals YES after the
                    ' dialog closes, the save stops. The name used from here on is read from
                    ' PassA.
                    pass1 = 1
                    Format_Save.ShowDialog()
                    If pass1 = YES Then Exit Sub
                Else
                    ' Resaving keeps the loaded name and id, so no new group row is created and no
                    ' duplicate-name check runs.
                    PassA = Current_loaded_filter_name
                    id_found = Current_loaded_filter_ID
                    onload_filters_load_on_top = YES
                End If
            Else

                ' With no filter loaded, a name must always come from the save dialog, using the
                ' same pass1 and PassA handling as the No answer above.
                pass1 = 1
                Format_Save.ShowDialog()
                If pass1 = YES Then Exit Sub

            End If

            ' New-name path: the name is compared case-insensitively with every Fusion_Group row,
            ' so "Members" and "MEMBERS" count as the same name and the save stops.
            If onload_filters_load_on_top = 0 Then
                OpenSE("Tbl_fusion_group")
                For x = 0 To MaxRowSE
                    If UCase(CStr(ViewSE("Fusion_Group", x))) = UCase(PassA) Then
                        MsgBox("Unable to save filters under the name just entered as you already have a filter saved with this name", vbInformation + vbOKOnly, Pc)
                        Exit Sub
                    End If
                Next

                ' A return of 0 from get_unique_id stops the save before any row is added;
                ' otherwise id_found is the id for the new group row and for every detail row
                ' below.
                If get_unique_id(id_found, 21) = 0 Then Exit Sub
                AddRowSE()
                RowDataSE("Fusion_id", id_found)
                RowDataSE("Fusion_Group", PassA)
                UpdateRowSE()
                SaveSE()
                ' The cloud message is the code 10, the id and the name, separated by ☺.
                If Cloud_Active = YES Then Create_Cloud_Format("10☺" & id_found & "☺" & PassA)
            Else
                ' Overwrite path: detail rows for this id are deleted from all three detail
                ' tables, so the rows written below replace the old setup instead of adding to it.
                ' The Tbl_fusion_group row is kept.
                OpenSE("SELECT * FROM [Tbl_fusion_More_Filters] WHERE [Record_id] =" & id_found & ";")
                DeleteAllRowsSE()
                SaveSE()
                OpenSE("SELECT * FROM [Tbl_fusion_records] WHERE [Record_id] =" & id_found & ";")
                DeleteAllRowsSE()
                SaveSE()
                OpenSE("SELECT * FROM [Tbl_fusion_data] WHERE [Record_id] =" & id_found & ";")
                DeleteAllRowsSE()
                SaveSE()
                If Cloud_Active = YES Then Create_Cloud_Format("11☺" & id_found)
            End If
            ' The loaded name and id are updated before the detail rows are written, so a later
            ' exception still leaves this filter marked as loaded.
            Current_loaded_filter_name = PassA
            Current_loaded_filter_ID = id_found
            Me.Text = "Filters (Loaded Filter =" & PassA & ")"
            OpenSE("Tbl_fusion_More_Filters")
            AddRowSE()
            RowDataSE("Record_ID", id_found)
            ' Checkbox states are stored directly as Boolean column values, one column per
            ' checkbox.
            RowDataSE("In_Active", In_Active.Checked)
            RowDataSE("In_Privacy", In_Privacy.Checked)
            RowDataSE("In_Prospect", In_Prospect.Checked)
            RowDataSE("In_Archived", In_Archive.Checked)
            RowDataSE("In_Contacts", In_Contacts.Checked)
            RowDataSE("in_Deceased", In_Deceased.Checked)
            RowDataSE("Fm_Active", Fam_Active.Checked)
            RowDataSE("FM_Privacy", Fam_Privacy.Checked)
            RowDataSE("FM_Prospect", Fam_Prospect.Checked)
            RowDataSE("FM_Archived", Fam_Archive.Checked)

            ' complex_filtering is 0 for the standard option and -1 for any other; the same value
            ' is kept for the cloud message.
            If Format_Filters_More.Opt_standard.Checked Then
                RowDataSE("complex_filtering", 0)
                complex_filter_active = 0
            Else
                RowDataSE("complex_filtering", -1)
                complex_filter_active = -1
            End If

            ' -1 means the gender filter is off. When it is on, the checks run in order and a
            ' later checked box overwrites an earlier one, so Female (3) wins over Male (2) and
            ' Unknown (1). If none is checked, the column is not written and the local value stays
            ' 0.
            If Not Format_Filters_More.Gender_option.Checked Then
                RowDataSE("More_Gender", -1)
                gender_filter_active = -1
            Else
                If Format_Filters_More.Gender_UnKnown.Checked Then
                    RowDataSE("More_Gender", 1)
                    gender_filter_active = 1
                End If
                If Format_Filters_More.Gender_Male.Checked Then
                    RowDataSE("More_Gender", 2)
                    gender_filter_active = 2
                End If
                If Format_Filters_More.Gender_Female.Checked Then
                    RowDataSE("More_Gender", 3)
                    gender_filter_active = 3
                End If
            End If

            ' Same scheme: -1 when off, 1 for adult, 2 for child, with child winning if both are
            ' checked and 0 if neither is.
            If Not Format_Filters_More.Adult_child_option.Checked Then
                RowDataSE("More_adult_child", -1)
                adult_child_filter_active = -1
            Else
                If Format_Filters_More.Adult_Find.Checked Then
                    RowDataSE("More_adult_child", 1)
                    adult_child_filter_active = 1
                End If
                If Format_Filters_More.child_Find.Checked Then
                    RowDataSE("More_adult_child", 2)
                    adult_child_filter_active = 2
                End If
            End If
            ' The adult age is written whatever state the adult/child option is in.
            RowDataSE("More_Age", Format_Filters_More.Adult_Age_Begins_at.Value)

            ' -1 when off; otherwise values 1, 3, 4, 5, 6 and 7 are written by the checks below,
            ' and the last checked box in this order wins. No branch writes 2.
            If Not Format_Filters_More.Family_position_load.Checked Then
                RowDataSE("More_family_position", -1)
                family_position_filter_active = -1
            Else
                If Format_Filters_More.Load_adults.Checked Then
                    RowDataSE("More_family_position", 1)
                    family_position_filter_active = 1
                End If

                If Format_Filters_More.Load_Only_Adults.Checked Then
                    RowDataSE("More_family_position", 3)
                    family_position_filter_active = 3
                End If
                If Format_Filters_More.Load_only_children.Checked Then
                    RowDataSE("More_family_position", 4)
                    family_position_filter_active = 4
                End If
                If Format_Filters_More.Both_Adults.Checked Then
                    RowDataSE("More_family_position", 5)
                    family_position_filter_active = 5
                End If
                If Format_Filters_More.Load_Adult_child_Passes_Through.Checked Then
                    RowDataSE("More_family_position", 6)
                    family_position_filter_active = 6
                End If
                If Format_Filters_More.Load_Child_Adult_Passes_Through.Checked Then
                    RowDataSE("More_family_position", 7)
                    family_position_filter_active = 7
                End If
            End If


            ' School year and alpha bounds are stored as the raw text of their boxes, with no
            ' conversion or range check here.
            RowDataSE("More_school_enabled", Format_Filters_More.school_year_option.Checked)
            RowDataSE("More_school_lower", Format_Filters_More.school_from.Text)
            RowDataSE("More_school_upper", Format_Filters_More.school_to.Text)
            RowDataSE("More_alpha_lower", Format_Filters_More.Alpha_lower.Text)
            RowDataSE("More_alpha_upper", Format_Filters_More.Alpha_upper.Text)
            RowDataSE("More_Mapping", Format_Filters_More.enable_mapping.Checked)
            ' Mapping_active becomes 1 only when mapping is enabled. Mapping_type becomes 1 only
            ' for find-on-map and otherwise stays 0, which is also its value on the distance path.
            If Format_Filters_More.enable_mapping.Checked Then
                Mapping_active = 1
                Mapping_Data = ""
                ' Find-on-map fields go to their own columns. For the cloud message the same four
                ' values are joined with "#", for example "True#name#lat#lng" when the box is
                ' checked.
                If Format_Filters_More.Find_on_map.Checked Then
                    Mapping_type = 1
                    RowDataSE("More_Find_on_map", Format_Filters_More.Find_on_map.Checked)
                    RowDataSE("More_find_map", Format_Filters_More.find_map.Text)
                    RowDataSE("More_find_map_co1", Format_Filters_More.find_map_co1.Text)
                    RowDataSE("More_Find_map_co2", Format_Filters_More.Find_map_co2.Text)
                    If Cloud_Active = YES Then Mapping_Data = Format_Filters_More.Find_on_map.Checked & "#" & Format_Filters_More.find_map.Text & "#" &
                                            Format_Filters_More.find_map_co1.Text & "#" & Format_Filters_More.Find_map_co2.Text
                Else
                    ' Distance path: six values are stored, and for the cloud message they are
                    ' joined with "#" in the same order as the columns.
                    RowDataSE("More_find_on_distance", Format_Filters_More.Find_on_distance.Checked)
                    RowDataSE("More_Find_distance_Map", Format_Filters_More.Find_distance_Map.Text)
                    RowDataSE("More_Find_distance_Ref", Format_Filters_More.Find_distance_Ref.Text)
                    RowDataSE("More_find_distance_km_from", Format_Filters_More.find_distance_km_from.Text)
                    RowDataSE("More_Find_distance_km_to", Format_Filters_More.Find_distance_km_to.Text)
                    RowDataSE("More_Add_distance", Format_Filters_More.Add_distance.Checked)
                    If Cloud_Active = YES Then
                        Mapping_Data = Format_Filters_More.Find_on_distance.Checked & "#" & Format_Filters_More.Find_distance_Map.Text & "#" &
                                            Format_Filters_More.Find_distance_Ref.Text & "#" & Format_Filters_More.find_distance_km_from.Text & "#" &
                                            Format_Filters_More.Find_distance_km_to.Text & "#" & Format_Filters_More.Add_distance.Checked
                    End If

                End If
            End If

            RowDataSE("Matital_Filter", Format_Filters_More.Marital_status.Checked)
            RowDataSE("Marital_Adult_Age", Format_Filters_More.Single_age.Value)
            ' SelectedIndex is stored as is, so -1 is written when no marital option is selected.
            RowDataSE("Marital_Option", Format_Filters_More.Marital_option.SelectedIndex)

            ' The single filter-settings row is committed here, before any list or data rows are
            ' written.
            UpdateRowSE()
            SaveSE()
            ' Field order follows the row just saved. Booleans concatenate as "True" or "False",
            ' and the gender, adult/child and family values are the local copies, so an unset
            ' choice is sent as 0.
            If Cloud_Active = YES Then Create_Cloud_Format("12" & "☺" &
                                                           id_found & "☺" &
                                                           In_Active.Checked & "☺" &
                                                           In_Privacy.Checked & "☺" &
                                                           In_Prospect.Checked & "☺" &
                                                           In_Archive.Checked & "☺" &
                                                           In_Contacts.Checked & "☺" &
                                                           In_Deceased.Checked & "☺" &
                                                           Fam_Active.Checked & "☺" &
                                                           Fam_Privacy.Checked & "☺" &
                                                           Fam_Prospect.Checked & "☺" &
                                                           Fam_Archive.Checked & "☺" &
                                                           complex_filter_active & "☺" &
                                                           gender_filter_active & "☺" &
                                                           adult_child_filter_active & "☺" &
                                                           Format_Filters_More.Adult_Age_Begins_at.Value & "☺" &
                                                           family_position_filter_active & "☺" &
                                                           Format_Filters_More.school_year_option.Checked & "☺" &
                                                           Format_Filters_More.school_from.Text & "☺" &
                                                           Format_Filters_More.school_to.Text & "☺" &
                                                           Format_Filters_More.Alpha_lower.Text & "☺" &
                                                           Format_Filters_More.Alpha_upper.Text & "☺" &
                                                           Format_Filters_More.enable_mapping.Checked & "☺" &
                                                           Mapping_active & "☺" &
                                                           Mapping_type & "☺" &
                                                           Mapping_Data & "☺" &
                                                           Format_Filters_More.Marital_status.Checked & "☺" &
                                                           Format_Filters_More.Single_age.Value & "☺" &
                                                           Format_Filters_More.Marital_option.SelectedIndex)


            ' Tbl_fusion_records is opened only when at least one of the four lists has items.
            ' Each list is written with its own box number from 1 to 4, and one SaveSE commits all
            ' four.
            If List_Or_Plus.Items.Count > 0 Or List_Or_Minus.Items.Count > 0 Or
               List_And_Plus.Items.Count > 0 Or List_And_Minus.Items.Count > 0 Then
                OpenSE("Tbl_fusion_records")
                add_Filter_Records(List_Or_Plus, id_found, 1)
                add_Filter_Records(List_Or_Minus, id_found, 2)
                add_Filter_Records(List_And_Plus, id_found, 3)
                add_Filter_Records(List_And_Minus, id_found, 4)
                SaveSE()
            End If
            ' Data rows are written only when the data filter flag is set. All rows for both
            ' checked lists go into one open Tbl_fusion_Data table and are committed by one
            ' SaveSE.
            If Format_Filter_data_Active = YES Then

                OpenSE("Tbl_fusion_Data")
                Associated_Screens_and_or_data = ""

                For Each itemChecked In Format_Filters_Data.withdata.CheckedItems
                    ' IndexOf returns the first matching item, so two items that compare equal
                    ' both resolve to the first one's position.
                    Screens = Format_Filters_Data.withdata.Items.IndexOf(itemChecked)
                    CID = ListItemD(Format_Filters_Data.withdata, Screens)
                    AddRowSE()
                    RowDataSE("Record_ID", id_found)
                    ' Typ 1 marks items from withdata; the withoutdata loop below writes Typ 2.
                    RowDataSE("Typ", 1)
                    RowDataSE("d_item", CID)

                    UpdateRowSE()
                    If Cloud_Active = YES Then
                        ' Entries are "id▒type▒item" joined by "◄". With id 7 and items 3 and 9
                        ' checked, the string is "7▒1▒3◄7▒1▒9".
                        If Len(Associated_Screens_and_or_data) = 0 Then
                            Associated_Screens_and_or_data = id_found & "▒1▒" & CID
                        Else
                            Associated_Screens_and_or_data = Associated_Screens_and_or_data & "◄" & id_found & "▒1▒" & CID

                        End If
                    End If

                Next

                For Each itemChecked In Format_Filters_Data.withoutdata.CheckedItems
                    Screens = Format_Filters_Data.withoutdata.Items.IndexOf(itemChecked)
                    CID = ListItemD(Format_Filters_Data.withoutdata, Screens)
                    AddRowSE()
                    RowDataSE("Record_ID", id_found)
                    RowDataSE("Typ", 2)
                    RowDataSE("d_item", CID)

                    UpdateRowSE()
                    If Cloud_Active = YES Then
                        ' Entries from this list are added to the same string as withdata, so one
                        ' cloud message carries both types.
                        If Len(Associated_Screens_and_or_data) = 0 Then
                            Associated_Screens_and_or_data = id_found & "▒2▒" & CID
                        Else
                            Associated_Screens_and_or_data = Associated_Screens_and_or_data & "◄" & id_found & "▒2▒" & CID

                        End If
                    End If

                Next

                SaveSE()
                ' The code 14 cloud message is sent only if at least one item was checked in
                ' either list.
                If Cloud_Active = YES Then If Len(Associated_Screens_and_or_data) > 0 Then Create_Cloud_Format("14☺" & Associated_Screens_and_or_data)
            End If
            ' This is reached only when no step above exited early or threw.
            MsgBox("The filter has been saved as '" & PassA & "'", vbInformation + vbOKOnly, Pc)

        Catch ex As Exception
            ' Any exception goes to Error_Control.err under "Filters Save". Rows already committed
            ' by earlier SaveSE calls are not removed.
            Dim Trouble As String = ""
            Error_Control.err("Filters Save", ex, Trouble, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row to the table already open in the caller, for each item in Lst. The caller must
    ''' call OpenSE on Tbl_fusion_records first and SaveSE afterwards, because this method only
    ''' calls AddRowSE and UpdateRowSE.
    ''' </summary>
    Sub add_Filter_Records(ByVal Lst As ListBox, id_found As Integer, bx As Integer)
        Dim Write_data As String = ""
        For i As Integer = 0 To Lst.Items.Count - 1
            AddRowSE()
            RowDataSE("Record_ID", id_found)
            RowDataSE("Filter_box", bx)
            ' ListItemD5 is read with columns 1 to 4 for each item, giving position, id, tag
            ' option and description, in the same order used for the cloud entry.
            Dim fil_list_pos As Integer = ListItemD5(Lst, 1, i)
            RowDataSE("Filter_pos", fil_list_pos)
            Dim fil_list_id As Integer = ListItemD5(Lst, 2, i)
            RowDataSE("Filter_id", fil_list_id)
            Dim fil_list_typ As Integer = ListItemD5(Lst, 3, i)
            RowDataSE("Tag_option", fil_list_typ)
            Dim fil_list_desc As String = ListItemD5(Lst, 4, i)
            RowDataSE("Tag_description", fil_list_desc)
            UpdateRowSE()
            ' Entries are "pos▒id▒option▒desc" joined by "◄". Two items give "1▒5▒0▒a◄2▒8▒1▒b".
            If Cloud_Active = YES Then
                If Len(Write_data) = 0 Then
                    Write_data = fil_list_pos & "▒" & fil_list_id & "▒" & fil_list_typ & "▒" & fil_list_desc
                Else
                    Write_data = Write_data & "◄" & fil_list_pos & "▒" & fil_list_id & "▒" & fil_list_typ & "▒" & fil_list_desc
                End If
            End If
        Next
        ' An empty list adds no rows and sends no code 13 message, so a box number with no items
        ' has no cloud entry.
        If Cloud_Active = YES Then If Len(Write_data) > 0 Then Create_Cloud_Format("13☺" & id_found & "☺" & bx & "☺" & Write_data)

    End Sub

End Class
