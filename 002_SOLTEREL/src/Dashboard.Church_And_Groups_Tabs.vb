' Fills and drives two tabs of the dashboard form: a church tab of summary grids whose row labels
' are written once, and a group tab where one chosen category is broken down into counts.
' Setup_Church_tab styles five grids and writes fixed labels into column 0, leaving the value
' columns for code elsewhere to fill. Setup_Group_tab styles the two group grids and builds
' Group_Choice. Changing that choice or either ordering option calls Group_Analysis_Records, which
' turns the choice into query and column names for Dashboard_Group_Analysis, and form_active keeps
' this from running during startup. Double-clicking a row of either grid copies its details into
' shared pass variables and opens Dashboard_People as a dialog.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Startup gate for the group handlers. They compare it with True, which as an Integer is -1,
    ''' so they only run once code elsewhere sets it to -1.
    ''' </summary>
    Dim form_active As Integer

    ''' <summary>
    ''' The labels are written at fixed row indexes straight after each Rows.Add, so each grid must
    ''' start with no rows and this must run once. Columns 1 and 2, or column 1 for dates_unknown,
    ''' must already exist, or Columns.Item throws and the rest of the setup is skipped.
    ''' </summary>
    Sub Setup_Church_tab()
        Try
            ' Column 0 holds the labels written below, so only the two value columns are tinted,
            ' giving alternating yellow and cyan value columns.
            Church_Info.Columns.Item(1).DefaultCellStyle.BackColor = Color.LightYellow   'set rows and column backcolor
            Church_Info.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightCyan
            Church_Info.EnableHeadersVisualStyles = False                                'present headers in backcolor not windows style
            Church_Info.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            ' Church_Info gets 17 rows, indexes 0 to 16. Whatever fills the counts depends on this
            ' order, for example row 3 is always Adult Male.
            Church_Info.Rows.Add()
            Church_Info.Rows(0).Cells(0).Value = "Total People"
            Church_Info.Rows.Add()
            Church_Info.Rows(1).Cells(0).Value = "Adults"
            Church_Info.Rows.Add()
            Church_Info.Rows(2).Cells(0).Value = "Children"
            ' A thicker divider under row 2 closes the first block of rows 0 to 2: total, adults
            ' and children.
            Church_Info.Rows(2).DividerHeight = 2
            Church_Info.Rows.Add()
            Church_Info.Rows(3).Cells(0).Value = "Adult Male"
            Church_Info.Rows.Add()
            Church_Info.Rows(4).Cells(0).Value = "Adult Female"
            Church_Info.Rows.Add()
            Church_Info.Rows(5).Cells(0).Value = "Child Male"
            Church_Info.Rows.Add()
            Church_Info.Rows(6).Cells(0).Value = "Child Female"
            Church_Info.Rows.Add()
            Church_Info.Rows(7).Cells(0).Value = "Male Total"
            Church_Info.Rows.Add()
            Church_Info.Rows(8).Cells(0).Value = "Female Total"
            Church_Info.Rows.Add()
            Church_Info.Rows(9).Cells(0).Value = "Unknown"
            ' A second divider under row 9 separates the sex breakdown in rows 3 to 9 from the
            ' household kinds in rows 10 to 16.
            Church_Info.Rows(9).DividerHeight = 2
            Church_Info.Rows.Add()
            Church_Info.Rows(10).Cells(0).Value = "Single Adults"
            Church_Info.Rows.Add()
            Church_Info.Rows(11).Cells(0).Value = "Single Parents"
            Church_Info.Rows.Add()
            Church_Info.Rows(12).Cells(0).Value = "Couple, No Children"
            Church_Info.Rows.Add()
            Church_Info.Rows(13).Cells(0).Value = "Couple with Children"
            Church_Info.Rows.Add()
            Church_Info.Rows(14).Cells(0).Value = "Window(er), no Children"
            Church_Info.Rows.Add()
            Church_Info.Rows(15).Cells(0).Value = "Window(er), with Children"
            Church_Info.Rows.Add()
            Church_Info.Rows(16).Cells(0).Value = "Adults with Decease Child"
            '
            Age_info.Columns.Item(1).DefaultCellStyle.BackColor = Color.LightYellow   'set rows and column backcolor
            Age_info.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightCyan
            Age_info.EnableHeadersVisualStyles = False                                'present headers in backcolor not windows style
            Age_info.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            ' Seventeen age bands in five year steps, rows 0 to 16, with "80+" last. The leading
            ' spaces pad each label so the shorter ones line up on the right in the cell.
            Age_info.Rows.Add()
            Age_info.Rows(0).Cells(0).Value = "        0 - 5"
            Age_info.Rows.Add()
            Age_info.Rows(1).Cells(0).Value = "       5 - 10"
            Age_info.Rows.Add()
            Age_info.Rows(2).Cells(0).Value = "      10 - 15"
            Age_info.Rows.Add()
            Age_info.Rows(3).Cells(0).Value = "      15 - 20"
            Age_info.Rows.Add()
            Age_info.Rows(4).Cells(0).Value = "      20 - 25"
            Age_info.Rows.Add()
            Age_info.Rows(5).Cells(0).Value = "      25 - 30"
            Age_info.Rows.Add()
            Age_info.Rows(6).Cells(0).Value = "      30 - 35"
            Age_info.Rows.Add()
            Age_info.Rows(7).Cells(0).Value = "      35 - 40"
            Age_info.Rows.Add()
            Age_info.Rows(8).Cells(0).Value = "      40 - 45"
            Age_info.Rows.Add()
            Age_info.Rows(9).Cells(0).Value = "      45 - 50"
            Age_info.Rows.Add()
            Age_info.Rows(10).Cells(0).Value = "      50 - 55"
            Age_info.Rows.Add()
            Age_info.Rows(11).Cells(0).Value = "      55 - 60"
            Age_info.Rows.Add()
            Age_info.Rows(12).Cells(0).Value = "      60 - 65"
            Age_info.Rows.Add()
            Age_info.Rows(13).Cells(0).Value = "      65 - 70"
            Age_info.Rows.Add()
            Age_info.Rows(14).Cells(0).Value = "      70 - 75"
            Age_info.Rows.Add()
            Age_info.Rows(15).Cells(0).Value = "      75 - 80"
            Age_info.Rows.Add()
            Age_info.Rows(16).Cells(0).Value = "         80+"
            '
            In_Condition.Columns.Item(1).DefaultCellStyle.BackColor = Color.LightYellow   'set rows and column backcolor
            In_Condition.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightCyan
            In_Condition.EnableHeadersVisualStyles = False                                'present headers in backcolor not windows style
            In_Condition.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            ' Six individual status rows, 0 to 5. Family_Condition below repeats only the first
            ' four labels, in the same order.
            In_Condition.Rows.Add()
            In_Condition.Rows(0).Cells(0).Value = "Active"
            In_Condition.Rows.Add()
            In_Condition.Rows(1).Cells(0).Value = "Privacy Request"
            In_Condition.Rows.Add()
            In_Condition.Rows(2).Cells(0).Value = "Prospect"
            In_Condition.Rows.Add()
            In_Condition.Rows(3).Cells(0).Value = "Archive"
            In_Condition.Rows.Add()
            In_Condition.Rows(4).Cells(0).Value = "Contact"
            In_Condition.Rows.Add()
            In_Condition.Rows(5).Cells(0).Value = "Decease"
            '
            Family_Condition.Columns.Item(1).DefaultCellStyle.BackColor = Color.LightYellow   'set rows and column backcolor
            Family_Condition.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightCyan
            Family_Condition.EnableHeadersVisualStyles = False                                'present headers in backcolor not windows style
            Family_Condition.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            Family_Condition.Rows.Add()
            Family_Condition.Rows(0).Cells(0).Value = "Active"
            Family_Condition.Rows.Add()
            Family_Condition.Rows(1).Cells(0).Value = "Privacy Request"
            Family_Condition.Rows.Add()
            Family_Condition.Rows(2).Cells(0).Value = "Prospect"
            Family_Condition.Rows.Add()
            Family_Condition.Rows(3).Cells(0).Value = "Archive"
            '
            dates_unknown.Columns.Item(1).DefaultCellStyle.BackColor = Color.LightYellow   'set rows and column backcolor
            dates_unknown.EnableHeadersVisualStyles = False                                'present headers in backcolor not windows style
            dates_unknown.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            dates_unknown.Rows.Add()
            dates_unknown.Rows(0).Cells(0).Value = "Birth Date Year"
            dates_unknown.Rows.Add()
            dates_unknown.Rows(1).Cells(0).Value = "Birth Date "

            ' The font change comes after all rows are added, so it applies to the finished grids.
            Common_Scaling.Change_To_Arial_10_Font(Church_Info)
            Common_Scaling.Change_To_Arial_10_Font(Age_info)
            Common_Scaling.Change_To_Arial_10_Font(In_Condition)
            Common_Scaling.Change_To_Arial_10_Font(Family_Condition)
            Common_Scaling.Change_To_Arial_10_Font(dates_unknown)

            ' The deselect steps come last, once rows and fonts are in place. They clear only the
            ' Selected flag, so CurrentRow stays where it was and no row appears highlighted when
            ' the tab is shown.
            If Age_info.Rows.Count > 0 Then                                               'unhighlight first row if it has been highlighted by form load
                If Age_info.CurrentRow.Index > -1 Then
                    Age_info.Rows(Age_info.CurrentRow.Index).Selected = False
                End If
            End If

            If In_Condition.Rows.Count > 0 Then                                           'unhighlight first row if it has been highlighted by form load
                If In_Condition.CurrentRow.Index > -1 Then
                    In_Condition.Rows(In_Condition.CurrentRow.Index).Selected = False
                End If
            End If

            If Family_Condition.Rows.Count > 0 Then                                       'unhighlight first row if it has been highlighted by form load
                If Family_Condition.CurrentRow.Index > -1 Then
                    Family_Condition.Rows(Family_Condition.CurrentRow.Index).Selected = False
                End If
            End If

            If Church_Info.Rows.Count > 0 Then                                            'unhighlight first row if it has been highlighted by form load
                If Church_Info.CurrentRow.Index > -1 Then
                    Church_Info.Rows(Church_Info.CurrentRow.Index).Selected = False
                End If
            End If

            If dates_unknown.Rows.Count > 0 Then                                          'unhighlight first row if it has been highlighted by form load
                If dates_unknown.CurrentRow.Index > -1 Then
                    dates_unknown.Rows(dates_unknown.CurrentRow.Index).Selected = False
                End If
            End If
        Catch ex As Exception
            ' Any exception above ends the setup at that point and is handed to err with a label
            ' naming this routine.
            err("Setup Church Tab", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Gives both group grids the same colour scheme as the church tab and then fills Group_Choice.
    ''' Group_Analysis_Records branches on values 0 to 15 read from this list.
    ''' </summary>
    Sub Setup_Group_tab()
        Try
            Group_Grid.Columns.Item(1).DefaultCellStyle.BackColor = Color.LightYellow   'set rows and column backcolor
            Group_Grid.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightCyan
            Group_Grid.EnableHeadersVisualStyles = False                                'present headers in backcolor not windows style
            Group_Grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

            group_total_grid.Columns.Item(1).DefaultCellStyle.BackColor = Color.LightYellow   'set rows and column backcolor
            group_total_grid.Columns.Item(2).DefaultCellStyle.BackColor = Color.LightCyan
            group_total_grid.EnableHeadersVisualStyles = False                                'present headers in backcolor not windows style
            group_total_grid.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine

            ' The entries built here decide what ListItemD returns in Group_Analysis_Records and
            ' in the double-click handlers, so their values must match the Case numbers 0 to 15.
            Common_Setups.DashBoard_Build_Group_ListBox(Group_Choice)

        Catch ex As Exception
            err("Dashboard Setup Group Tab", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every change of Group_Choice, including the change made by its own reset below.
    ''' </summary>
    Private Sub Group_Choice_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Choice.SelectedIndexChanged
        Try
            ' A "Security Restriction" entry is never analysed. The message names
            ' security_group_restriction, and setting the index back to 0 raises this event again
            ' for entry 0 before Return.
            If Group_Choice.Items(Group_Choice.SelectedIndex).ToString = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access '" + security_group_restriction + " '", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, Pc)
                Group_Choice.SelectedIndex = 0
                Return
            End If
            ' Keeps the startup filling of Group_Choice from running a query for each entry it
            ' adds.
            If form_active = True Then                                                  'only process if not starting up.
                Group_Analysis_Records()
            End If
        Catch ex As Exception
            err("Dashboard Group Choice Select", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the current choice into one set of names and passes them on. list_base is a full
    ''' SELECT ordered by the category column, select_member and select_base name queries or tables,
    ''' field_id and list_member name the id column, and category_id names the text column. A label
    ''' is passed too. Both grids are passed, so Dashboard_Group_Analysis fills them, and this
    ''' routine then switches the grids and ordering controls on or off by whether any rows came
    ''' back.
    ''' </summary>
    Sub Group_Analysis_Records()
        'Created 17th Aug 2011
        '
        Dim order_member, index As Integer, list_base, list_member, select_base, select_member, category_id, field_id As String            'SQL Select Statements
        Dim type_id, index2, index3 As Integer

        Try
            ' Lets pending window messages, such as the repaint of a just-clicked option, be
            ' handled before the query work holds the UI thread.
            Application.DoEvents()
            ' With no selection nothing happens, the grids are not cleared and the cursor is not
            ' changed.
            If Group_Choice.SelectedIndex > -1 Then
                ' CursorBusy here and CursorFree at the end are both tested against
                ' suppress_cursor, so a caller that sets it handles the cursor itself. Its value
                ' must stay the same in between for the pair to match.
                If suppress_cursor = 0 Then
                    CursorBusy()                                                            'cursor while program is thinking
                End If
                ' By_enter checked passes 0. Otherwise, meaning the alphabetical order, -1 is
                ' passed.
                If By_enter.Checked = True Then                                             'order in which to produce list
                    order_member = False
                Else
                    order_member = True
                End If

                ' Select Case uses this value, not SelectedIndex. A value outside 0 to 15 matches
                ' no case and leaves Group_Grid empty, which takes the empty branch further down.
                index = ListItemD(Group_Choice, -1)                                         ' find the selection made

                ' Clearing first means the row count tested after the Select counts only rows
                ' added for this choice.
                Group_Grid.Rows.Clear()                                                     ' start grid off as empty
                Select Case index
                    Case 0                                                                  'status
                        index2 = 0
                        select_base = "qry_status_all"
                        select_member = "qry_status_list"
                        list_base = "SELECT * FROM qry_status_list ORDER BY status;"
                        list_member = "status_id"
                        field_id = "status_id"
                        type_id = 0
                        category_id = "Status"
                        index3 = 0
                        ' The three zeros and the label follow category_id in every case. Only the
                        ' names, type_id, index2, index3 and the label differ between cases.
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Status", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 1                                                                 'Group
                        index2 = 0
                        select_member = "qry_group_list"
                        list_base = "SELECT * FROM qry_group_list ORDER BY group1;"
                        select_base = "qry_group_all"
                        list_member = "group_id"
                        field_id = "group_id"
                        type_id = 0
                        category_id = "group1"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Group", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 2                                                                 'Active Ministry
                        index2 = 0
                        select_member = "qry_ministry_list"
                        list_base = "SELECT * FROM qry_ministry_list ORDER BY ministry;"
                        select_base = "qry_ministry_all"
                        list_member = "ministry_id"
                        field_id = "ministry_id"
                        type_id = 0
                        category_id = "ministry"
                        ' index3 is 1 here and 2 in the potential case below. It is the only
                        ' argument besides the label that separates the two ministry choices,
                        ' which otherwise pass the same queries.
                        index3 = 1
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Active Ministry", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 3                                                                 'Potential Ministry
                        index2 = 0
                        select_member = "qry_ministry_list"
                        list_base = "SELECT * FROM qry_ministry_list ORDER BY ministry;"
                        select_base = "qry_ministry_all"
                        list_member = "ministry_id"
                        field_id = "ministry_id"
                        type_id = 0
                        category_id = "ministry"
                        index3 = 2
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Potential Ministry", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 4                                                                 'Medical
                        index2 = 0
                        select_member = "qry_medical_list"
                        list_base = "SELECT * FROM qry_medical_list ORDER BY medical;"
                        select_base = "qry_medical_all"
                        list_member = "medical_id"
                        field_id = "medical_id"
                        type_id = 0
                        category_id = "medical"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Medical", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 5                                                                 'Relationship
                        index2 = 0
                        select_member = "qry_relationship_list"
                        list_base = "SELECT * FROM qry_relationship_list ORDER BY relationship;"
                        select_base = "qry_relationship_all"
                        list_member = "relationship_id"
                        field_id = "relationship_id"
                        type_id = 0
                        category_id = "relationship"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Relationship", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 6                                                                  'Occupation
                        index2 = 0
                        select_member = "qry_occupation_list"
                        list_base = "SELECT * FROM qry_occupation_list ORDER BY occupation;"
                        ' Occupation is the only case whose select_base is a table rather than a
                        ' qry_ name.
                        select_base = "tbl_occupation"
                        list_member = "occupation_id"
                        field_id = "occupation_id"
                        type_id = 0
                        category_id = "occupation"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Occupation", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 7                                                                  'Individual Dates
                        index2 = 0
                        select_member = "qry_individual_date_list"
                        list_base = "SELECT * FROM qry_individual_date_list ORDER BY Date_Description;"
                        select_base = "qry_in_date_all"
                        list_member = "in_date_id"
                        field_id = "in_date_id"
                        type_id = 0
                        category_id = "Date_Description"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Individual Date", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 8                                                                  'Individual Dates Tags
                        ' index2 picks out the tag variants: 1 here for individual date tags, 2
                        ' for flexi tags and 3 for family date tags. The matching non-tag cases
                        ' pass 0 with the same queries.
                        index2 = 1
                        select_member = "qry_individual_date_list"
                        list_base = "SELECT * FROM qry_individual_date_list ORDER BY Date_Description;"
                        select_base = "qry_in_date_all"
                        list_member = "in_date_id"
                        field_id = "in_date_id"
                        type_id = 0
                        category_id = "Date_Description"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Individual Date Tag", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 9                                                                 'flexi
                        index2 = 0
                        select_member = "qry_flexi_list"
                        list_base = "SELECT * FROM qry_flexi_list ORDER BY flexi;"
                        select_base = "qry_flexi_all"
                        list_member = "flexi_id"
                        field_id = "flexi_id"
                        type_id = 0
                        category_id = "flexi"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Flexi Field", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 10                                                                 'flexi Tags
                        index2 = 2
                        select_member = "qry_flexi_list"
                        list_base = "SELECT * FROM qry_flexi_list ORDER BY flexi;"
                        select_base = "qry_flexi_all"
                        list_member = "flexi_id"
                        field_id = "flexi_id"
                        type_id = 0
                        category_id = "flexi"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Flexi Field Tag", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 11                                                                 'SMS
                        index2 = 0
                        ' For the list cases select_member holds a whole SELECT rather than a
                        ' name. SMS lists are list_type 2 and the e-mail case below uses list_type
                        ' 1.
                        select_member = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;"
                        list_base = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2 ORDER BY list_name;"
                        select_base = "qry_sms_all"
                        list_member = "list_id"
                        field_id = "list_id"
                        type_id = 0
                        category_id = "list_name"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "SMS List", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 12                                                                 'E-Mail
                        index2 = 0
                        select_member = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;"
                        list_base = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1 ORDER BY list_name;"
                        ' E-mail shares select_base qry_sms_all with the SMS case. Only the
                        ' list_type filter and the label differ.
                        select_base = "qry_sms_all"
                        list_member = "list_id"
                        field_id = "list_id"
                        type_id = 0
                        category_id = "list_name"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Email List", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 13                                                                 'family groups
                        index2 = 0
                        select_member = "Qry_family_group_list"
                        list_base = "SELECT * FROM Qry_family_group_list ORDER BY group1;"
                        select_base = "qry_family_all"
                        list_member = "family_group_id"
                        field_id = "family_group_id"
                        ' Cases 13 to 15 are the family based choices, and they alone pass type_id
                        ' 1.
                        type_id = 1
                        category_id = "group1"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Family Group", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 14                                                                 'Family Dates
                        index2 = 0
                        select_member = "Qry_family_date_list"
                        list_base = "SELECT * FROM Qry_family_date_list ORDER BY date_description;"
                        select_base = "qry_family_date_all"
                        ' This is the only pair of cases where list_member and field_id differ:
                        ' fam_date_id against family_date_id.
                        list_member = "fam_date_id"
                        field_id = "family_date_id"
                        type_id = 1
                        category_id = "date_description"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Family Date", index3, index2, Group_Grid, group_total_grid)
                        '
                    Case 15                                                                 'Family Dates Tags
                        index2 = 3
                        select_member = "Qry_family_date_list"
                        list_base = "SELECT * FROM Qry_family_date_list ORDER BY date_description;"
                        select_base = "qry_family_date_all"
                        list_member = "fam_date_id"
                        field_id = "family_date_id"
                        type_id = 1
                        category_id = "date_description"
                        index3 = 0
                        Dashboard_Group_Analysis(order_member, select_base, select_member, list_base, list_member, field_id, type_id, category_id, 0, 0, 0, "Family Date Tag", index3, index2, Group_Grid, group_total_grid)
                        '
                End Select
                '
                If Group_Grid.Rows.Count = 0 Then       'if grid empty
                    ' An empty result also clears the summary grid, so it cannot keep totals from
                    ' the previous choice. Both grids get 0 and the ordering options and Button2
                    ' are disabled, since there is nothing to reorder.
                    Turn_Grid_On_Off(0, Group_Grid, dummy_grid)
                    group_total_grid.Rows.Clear()      'make summary grid empty.
                    Turn_Grid_On_Off(0, group_total_grid, dummy_grid)
                    By_enter.Enabled = False
                    Order_alpha.Enabled = False
                    Button2.Enabled = False
                Else
                    ' Any rows make both grids get -1 and turn the ordering options and Button2
                    ' back on.
                    Turn_Grid_On_Off(-1, Group_Grid, dummy_grid)
                    Turn_Grid_On_Off(-1, group_total_grid, dummy_grid)
                    By_enter.Enabled = True
                    Order_alpha.Enabled = True
                    Button2.Enabled = True
                End If
                '
                If suppress_cursor = 0 Then
                    CursorFree()                                         'cursor while program is thinking
                End If
            End If
        Catch ex As Exception
            err("Dashboard Group Analysis Records", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the analysis only when By_enter becomes checked, not when it is cleared. This gives
    ''' one run per change of order.
    ''' </summary>
    Private Sub By_enter_CheckedChanged(sender As Object, e As EventArgs) Handles By_enter.CheckedChanged
        If form_active = True Then
            If By_enter.Checked = True Then
                Group_Analysis_Records()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of By_enter_CheckedChanged for the alphabetical option. It is gated by form_active in
    ''' the same way.
    ''' </summary>
    Private Sub Order_alpha_CheckedChanged(sender As Object, e As EventArgs) Handles Order_alpha.CheckedChanged
        If form_active = True Then
            If Order_alpha.Checked = True Then
                Group_Analysis_Records()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each Group_Grid row holds label, count, percentage and category id in columns 0 to 3. This
    ''' handler copies that row into the pass variables that Dashboard_People reads.
    ''' </summary>
    Private Sub Group_Grid_DoubleClick(sender As Object, e As EventArgs) Handles Group_Grid.DoubleClick
        If Group_Grid.Rows.Count > 0 Then
            If Group_Grid.CurrentRow.Index > -1 Then
                If Group_Choice.SelectedIndex > -1 Then
                    ' Val returns a number and False compares as 0, so a count of 0, or text that
                    ' Val reads as 0, shows the message instead of opening the dialog.
                    If Val(Group_Grid.Rows(Group_Grid.CurrentRow.Index).Cells.Item(1).Value) = False Then     'test if zero entries - if given
                        MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Else
                        ' Offsets the row index by 300, against 200 in the summary grid handler,
                        ' to keep the two grids' values apart. For row 4, pass1 is 304, and pass1
                        ' - 300 gets 4 back for the reads below.
                        pass1 = Group_Grid.CurrentRow.Index + 300                                               'pass details to display
                        ' The title is the choice description followed by the row label in
                        ' brackets. The count and the percentage with "%" added fill PassE and
                        ' PassF.
                        PassA = ListDesc(Group_Choice, -1) + " (" & Group_Grid.Rows(pass1 - 300).Cells(0).Value & ")"
                        PassE = "Total = " & Group_Grid.Rows(pass1 - 300).Cells(1).Value
                        PassF = Group_Grid.Rows(pass1 - 300).Cells(2).Value & "%"
                        PassB = ""
                        ' pass5 is always 0 from this grid. The summary grid sets -1 for the
                        ' family choices.
                        pass5 = 0
                        pass6 = ListItemD(Group_Choice, -1)                                                     'Selection type at top
                        pass7 = Group_Grid.Rows(pass1 - 300).Cells(3).Value                                     'Selection ID in centre
                        ' Opens the dialog modally, so every pass value must be set before this
                        ' call.
                        Dashboard_People.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the highlight in the summary grid when Group_Grid gains focus, so only one of the two
    ''' grids shows a selected row.
    ''' </summary>
    Private Sub Group_Grid_GotFocus(sender As Object, e As EventArgs) Handles Group_Grid.GotFocus
        Try
            If group_total_grid.Rows.Count > 0 Then                                                             'deselect Grid
                If group_total_grid.CurrentRow.Index > -1 Then
                    group_total_grid.Rows(group_total_grid.CurrentRow.Index).Selected = False
                End If
            End If
        Catch ex As Exception
            'Dont do anything here, otherwise you get repeated errors if error message is displayed.
        End Try
    End Sub

    ''' <summary>
    ''' The summary grid has three meaningful rows, 0 to 2: all people found, people within a
    ''' category and people not within one. Each opens Dashboard_People for that subset.
    ''' </summary>
    Private Sub group_total_grid_DoubleClick(sender As Object, e As EventArgs) Handles group_total_grid.DoubleClick
        If group_total_grid.Rows.Count > 0 Then
            If group_total_grid.CurrentRow.Index > -1 Then
                If Group_Choice.SelectedIndex > -1 Then
                    If Val(group_total_grid.Rows(group_total_grid.CurrentRow.Index).Cells.Item(1).Value) = False Then     'test if zero entries - if given
                        MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Else
                        ' With the 200 offset, row 2 gives pass1 = 202, and pass1 - 200 selects
                        ' the title below.
                        pass1 = group_total_grid.CurrentRow.Index + 200                                         'pass details to display
                        If pass1 - 200 = 0 Then
                            ' The title is built from ListDesc. If it returns D, row 1 gives "D
                            ' (People Within a D)". A row above 2 sets no title, so PassA keeps
                            ' its previous value.
                            PassA = ListDesc(Group_Choice, -1) + " (Total People Found)"
                        End If
                        If pass1 - 200 = 1 Then
                            PassA = ListDesc(Group_Choice, -1) + " (People Within a " + ListDesc(Group_Choice, -1) + ")"
                        End If
                        If pass1 - 200 = 2 Then
                            PassA = ListDesc(Group_Choice, -1) + " (People Not Within a " + ListDesc(Group_Choice, -1) + ")"
                        End If
                        PassE = "Total = " & group_total_grid.Rows(pass1 - 200).Cells(1).Value
                        PassF = ""
                        PassB = ""
                        pass6 = ListItemD(Group_Choice, -1)                                                     'Selection type at top
                        ' A summary row stands for no single category, so no id is passed.
                        pass7 = 0
                        ' pass6 is the same ListItemD value Group_Analysis_Records branches on, so
                        ' above 12 means cases 13 to 15. Those family choices pass type_id 1 there
                        ' and set pass5 to -1 here.
                        If pass6 > 12 Then
                            pass5 = -1
                        Else
                            pass5 = 0
                        End If
                        Dashboard_People.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Group_Grid_GotFocus: clears the Group_Grid highlight when the summary grid gains
    ''' focus.
    ''' </summary>
    Private Sub group_total_grid_GotFocus(sender As Object, e As EventArgs) Handles group_total_grid.GotFocus
        Try
            If Group_Grid.Rows.Count > 0 Then                                                             'unselect row from Group_Grid
                If Group_Grid.CurrentRow.Index > -1 Then
                    Group_Grid.Rows(Group_Grid.CurrentRow.Index).Selected = False
                End If
            End If
        Catch ex As Exception
            'dont do anything here otherwise you get a repeating error messages until you sort out the cause.
        End Try
    End Sub

End Class
