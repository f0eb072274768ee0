''' <summary>
''' Lets the user choose which dates to watch (birth dates, individual dates and family dates), how
''' many days ahead to alert, and which individual and family conditions apply, then writes the
''' result to three alert tables when the form closes. Load fills Available_Groups from the two
''' date-list queries and fills Active_Alerts from the three alert tables. Add and remove change
''' only the Active_Alerts grid, setting a flag for the row's type plus the overall change flag. On
''' closing, each table whose flag is set is emptied and rebuilt from the grid rows of that type,
''' and when Cloud_Active is -1 one delimited line per row goes to the matching cloud alert file.
''' The two Manage_ routines keep only one grid selected at a time and switch the condition panels
''' between editable (adding) and display-only (viewing an active alert).
''' </summary>
Public Class Date_Alerts_Configure
    ''' <summary>
    ''' Set to -1 by any add or remove and cleared at the end of load; closing writes nothing unless
    ''' it is -1.
    ''' </summary>
    Private change As Integer
    ''' <summary>
    ''' Limits the first-show setup in the Shown handler; it starts at 0 and is set to -1 there.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Per-type dirty flags (-1 = changed) for the birthday, individual date and family date
    ''' tables; closing clears and rewrites only the tables whose flag is -1.
    ''' </summary>
    Private Change_Birth As Integer
    Private Change_In As Integer
    Private Change_Family As Integer

    ''' <summary>
    ''' The scaling helpers run on both sides of InitializeComponent: the auto mode is set before
    ''' the designer builds the controls, and the rescale is applied after they exist.
    ''' </summary>
    Public Sub New()
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Saves by emptying each changed table and reinserting every grid row of that type, so the
    ''' table ends up matching the grid exactly. Types that did not change are left alone because
    ''' their rows are skipped in the loop. Any exception goes to err, and the form is then not
    ''' disposed.
    ''' </summary>
    Private Sub Alerts_Configure_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' These local flags record which tables were opened and cleared here, so Save is
            ' called only on a table that was actually opened.
            Dim birth_alert As Integer
            Dim in_alert As Integer
            Dim fam_alert As Integer
            ' Accumulates the ten ☺-prefixed condition values of the current row for its cloud
            ' line.
            Dim deletefile As String
            Dim tracking_id As Integer
            Dim days As Integer
            'remove all events then add all rows from grid
            If change = -1 Then
                ' Each editor is opened and emptied before the loop, so the loop only appends; a
                ' table whose flag is 0 is never opened, and its grid rows are ignored.
                If Change_Birth = -1 Then
                    Call DB_Family_Edit_Single.OpenSE("Tbl_Alerts_Birthday")
                    Call DB_Family_Edit_Single.DeleteAllRowsSE()
                    birth_alert = -1
                End If
                If Change_In = -1 Then
                    Call DB_Family_Edit_Single2.OpenSE2("Tbl_Alerts_in_Date")
                    Call DB_Family_Edit_Single2.DeleteAllRowsSE2()
                    in_alert = -1
                End If
                If Change_Family = -1 Then
                    Call DB_Family_Edit_Single3.OpenSE3("Tbl_Alerts_family_Date")
                    Call DB_Family_Edit_Single3.DeleteAllRowsSE3()
                    fam_alert = -1
                End If

                ' These arrays start with zero length (upper bound -1) and grow by one per row
                ' through ReDim Preserve. They stay empty when cloud use is off or no row of that
                ' type exists.
                Dim b_act_file(-1) As String
                Dim i_act_file(-1) As String
                Dim f_act_file(-1) As String

                deletefile = ""
                ' Grid columns are 2 days, 3 type (1 birthday, 2 individual date, 3 family date),
                ' 4 date id, 5 to 10 individual conditions and 11 to 14 family conditions; load
                ' and add use the same layout.
                For cnt1 = 0 To Active_Alerts.Rows.Count - 1
                    tracking_id = CInt(Active_Alerts.Rows.Item(cnt1).Cells(4).Value)
                    days = CInt(Active_Alerts.Rows.Item(cnt1).Cells(2).Value)
                    ' Rows are routed by the type in column 3 to the editor for their table; a
                    ' type outside 1 to 3 matches no case and is not saved.
                    Select Case Active_Alerts.Rows.Item(cnt1).Cells(3).Value
                        Case 1
                            If Change_Birth = -1 Then
                                ' Resetting per row keeps each cloud line to this row's own ten
                                ' condition values.
                                deletefile = ""

                                ' No id column is written for birthdays because the single Birth
                                ' Date group always carries id 0 in the grid.
                                Call DB_Family_Edit_Single.AddRowSE()
                                ' Active is always written as True for birthday rows; the
                                ' individual and family tables get no Active field here.
                                Call DB_Family_Edit_Single.RowDataSE("Active", True)
                                Call DB_Family_Edit_Single.RowDataSE("days", days)
                                Call DB_Family_Edit_Single.RowDataSE("In_Active", Active_Alerts.Rows.Item(cnt1).Cells(5).Value)
                                Call DB_Family_Edit_Single.RowDataSE("In_Privacy", Active_Alerts.Rows.Item(cnt1).Cells(6).Value)
                                Call DB_Family_Edit_Single.RowDataSE("In_Prospect", Active_Alerts.Rows.Item(cnt1).Cells(7).Value)
                                Call DB_Family_Edit_Single.RowDataSE("In_Archive", Active_Alerts.Rows.Item(cnt1).Cells(8).Value)
                                Call DB_Family_Edit_Single.RowDataSE("In_Contacts", Active_Alerts.Rows.Item(cnt1).Cells(9).Value)
                                Call DB_Family_Edit_Single.RowDataSE("In_Deceased", Active_Alerts.Rows.Item(cnt1).Cells(10).Value)
                                Call DB_Family_Edit_Single.RowDataSE("Fam_Active", Active_Alerts.Rows.Item(cnt1).Cells(11).Value)
                                Call DB_Family_Edit_Single.RowDataSE("Fam_Privacy", Active_Alerts.Rows.Item(cnt1).Cells(12).Value)
                                Call DB_Family_Edit_Single.RowDataSE("Fam_Prospect", Active_Alerts.Rows.Item(cnt1).Cells(13).Value)
                                Call DB_Family_Edit_Single.RowDataSE("Fam_Archive", Active_Alerts.Rows.Item(cnt1).Cells(14).Value)
                                Call DB_Family_Edit_Single.UpdateRowSE()

                                ' For a birthday row with 7 days and only the two default boxes
                                ' ticked on each side, the line becomes
                                ' 0☺7☺True☺True☺False☺False☺False☺False☺True☺True☺False☺False,
                                ' assuming the cells hold Booleans.
                                If Cloud_Active = -1 Then
                                    ReDim Preserve b_act_file(UBound(b_act_file) + 1)
                                    For cnt2 = 5 To 14
                                        deletefile = deletefile & "☺" & Active_Alerts.Rows.Item(cnt1).Cells(cnt2).Value
                                    Next
                                    ' Birthday lines begin with a literal 0 where the other two
                                    ' types put tracking_id, so all three files share the
                                    ' id☺days☺conditions layout.
                                    b_act_file(UBound(b_act_file)) = "0☺" & days & deletefile
                                End If
                            End If
                        Case 2
                            If Change_In = -1 Then
                                deletefile = ""
                                Call DB_Family_Edit_Single2.AddRowSE2()
                                ' The date id is kept so that load can match the row back to an
                                ' Available_Groups row of type 2.
                                Call DB_Family_Edit_Single2.RowDataSE2("in_date_id", tracking_id)
                                Call DB_Family_Edit_Single2.RowDataSE2("days", days)
                                Call DB_Family_Edit_Single2.RowDataSE2("In_Active", Active_Alerts.Rows.Item(cnt1).Cells(5).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("In_Privacy", Active_Alerts.Rows.Item(cnt1).Cells(6).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("In_Prospect", Active_Alerts.Rows.Item(cnt1).Cells(7).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("In_Archive", Active_Alerts.Rows.Item(cnt1).Cells(8).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("In_Contacts", Active_Alerts.Rows.Item(cnt1).Cells(9).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("In_Deceased", Active_Alerts.Rows.Item(cnt1).Cells(10).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("Fam_Active", Active_Alerts.Rows.Item(cnt1).Cells(11).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("Fam_Privacy", Active_Alerts.Rows.Item(cnt1).Cells(12).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("Fam_Prospect", Active_Alerts.Rows.Item(cnt1).Cells(13).Value)
                                Call DB_Family_Edit_Single2.RowDataSE2("Fam_Archive", Active_Alerts.Rows.Item(cnt1).Cells(14).Value)
                                Call DB_Family_Edit_Single2.UpdateRowSE2()

                                If Cloud_Active = -1 Then
                                    ReDim Preserve i_act_file(UBound(i_act_file) + 1)
                                    For cnt2 = 5 To 14
                                        deletefile = deletefile & "☺" & Active_Alerts.Rows.Item(cnt1).Cells(cnt2).Value
                                    Next
                                    ' The line has the same layout as a birthday line, with the
                                    ' real date id first; for example, date id 12 with a 30-day
                                    ' period starts 12☺30☺.
                                    i_act_file(UBound(i_act_file)) = tracking_id & "☺" & days & deletefile
                                End If
                            End If
                        Case 3
                            If Change_Family = -1 Then
                                deletefile = ""
                                Call DB_Family_Edit_Single3.AddRowSE3()
                                ' The id goes into family_date_id, which load reads back as
                                ' Family_date_id to match type 3 groups.
                                Call DB_Family_Edit_Single3.RowDataSE3("family_date_id", tracking_id)
                                Call DB_Family_Edit_Single3.RowDataSE3("days", days)
                                Call DB_Family_Edit_Single3.RowDataSE3("In_Active", Active_Alerts.Rows.Item(cnt1).Cells(5).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("In_Privacy", Active_Alerts.Rows.Item(cnt1).Cells(6).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("In_Prospect", Active_Alerts.Rows.Item(cnt1).Cells(7).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("In_Archive", Active_Alerts.Rows.Item(cnt1).Cells(8).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("In_Contacts", Active_Alerts.Rows.Item(cnt1).Cells(9).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("In_Deceased", Active_Alerts.Rows.Item(cnt1).Cells(10).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("Fam_Active", Active_Alerts.Rows.Item(cnt1).Cells(11).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("Fam_Privacy", Active_Alerts.Rows.Item(cnt1).Cells(12).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("Fam_Prospect", Active_Alerts.Rows.Item(cnt1).Cells(13).Value)
                                Call DB_Family_Edit_Single3.RowDataSE3("Fam_Archive", Active_Alerts.Rows.Item(cnt1).Cells(14).Value)
                                Call DB_Family_Edit_Single3.UpdateRowSE3()
                                If Cloud_Active = -1 Then
                                    ReDim Preserve f_act_file(UBound(f_act_file) + 1)
                                    For cnt2 = 5 To 14
                                        deletefile = deletefile & "☺" & Active_Alerts.Rows.Item(cnt1).Cells(cnt2).Value
                                    Next
                                    f_act_file(UBound(f_act_file)) = tracking_id & "☺" & days & deletefile
                                End If
                            End If
                    End Select
                Next
                ' Save runs once per table after all rows have been appended, and only for the
                ' tables cleared above.
                If birth_alert = -1 Then
                    Call DB_Family_Edit_Single.SaveSE()
                End If
                If in_alert = -1 Then
                    Call DB_Family_Edit_Single2.SaveSE2()
                End If
                If fam_alert = -1 Then
                    Call DB_Family_Edit_Single3.SaveSE3()
                End If
                ' A timestamp routine is called for each changed type even when cloud use is off;
                ' its result is passed only to the cloud file writes below.
                Dim cloud_B_rec_add As String = False
                Dim cloud_I_rec_add As String = False
                Dim cloud_F_rec_add As String = False
                If Change_Birth = -1 Then
                    cloud_B_rec_add = Cloud_Date_Alert.Cloud_Alert_Date_Birthdate_TimeStamp()
                End If
                If Change_In = -1 Then
                    cloud_I_rec_add = Cloud_Date_Alert.Cloud_Alert_Individual_Date_TimeStamp()
                End If
                If Change_Family = -1 Then
                    cloud_F_rec_add = Cloud_Date_Alert.Cloud_Alert_Family_Date_TimeStamp()
                End If

                ' This notification runs on every save that had changes, whatever Cloud_Active
                ' holds. The cloud files are then written only for changed types, each with its
                ' own timestamp value and collected lines.
                Call Inform_Cloud_Aware_Has_changed()
                If Cloud_Active = -1 Then
                    If Change_Birth = -1 Then
                        Call Cloud_Date_Alert.Create_Cloud_Birthdate_Alert_File(cloud_B_rec_add, b_act_file)
                    End If
                    If Change_In = -1 Then
                        Call Cloud_Date_Alert.Create_Cloud_Individual_Alert_File(cloud_I_rec_add, i_act_file)
                    End If
                    If Change_Family = -1 Then
                        Call Cloud_Date_Alert.Create_Cloud_Family_Alert_File(cloud_F_rec_add, f_act_file)
                    End If
                End If
            End If

            ' Disposal happens only after a successful save, because an exception jumps past it to
            ' the Catch.
            MyBase.Dispose()
        Catch ex As Exception
            Dim strMessage = ""

            Call err("Alert Save", ex, strMessage, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Passes each key press, with the form's Tag, to the help setup.
    ''' </summary>
    Private Sub Alerts_Configure_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' The choice list is built first because in-date and family-date alerts are shown under the
    ''' description found there. Load ends by clearing every change flag, so opening and closing the
    ''' form without edits never rewrites a table.
    ''' </summary>
    Private Sub Alerts_Configure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim track_date As Integer
        Dim name As String
        Dim strMessage As String
        Try

            Call Common_Scaling.Change_To_Arial_10_Font(Available_Groups)
            Call Common_Scaling.Change_To_Arial_10_Font(Active_Alerts)


            ' Available_Groups columns are 0 description, 1 owner kind, 2 type id and 3 date id;
            ' the single birthday group is fixed as type 1 with id 0.
            Available_Groups.Rows.Add("Birth Date", "Individual", 1, 0)
            Call DB_Family_View_Single.OpenSV("Qry_individual_date_list")
            ' MaxRowSV is the last row index of the view just opened, so when the view is empty
            ' (-1) the loop body never runs.
            For cnt_avail = 0 To MaxRowSV
                Available_Groups.Rows.Add(DB_Family_View_Single.ViewSV("date_description", cnt_avail), "Individual", 2, DB_Family_View_Single.ViewSV("in_date_id", cnt_avail))
            Next
            Call DB_Family_View_Single.OpenSV("Qry_family_date_list")
            For cnt_avail = 0 To MaxRowSV
                Available_Groups.Rows.Add(DB_Family_View_Single.ViewSV("date_description", cnt_avail), "Family", 3, DB_Family_View_Single.ViewSV("fam_date_id", cnt_avail))
            Next


            Call DB_Family_View_Single.OpenSV("Tbl_Alerts_Birthday")
            ' Only the first birthday row is read, so at most one birthday alert appears.
            If MaxRowSV > -1 Then
                Active_Alerts.Rows.Add("Birth Date", "Individual", DB_Family_View_Single.ViewSV("days", 0), 1, 0, DB_Family_View_Single.ViewSV("In_Active", 0), DB_Family_View_Single.ViewSV("In_Privacy", 0), DB_Family_View_Single.ViewSV("In_Prospect", 0), DB_Family_View_Single.ViewSV("In_Archive", 0), DB_Family_View_Single.ViewSV("In_Contacts", 0), DB_Family_View_Single.ViewSV("In_Deceased", 0), DB_Family_View_Single.ViewSV("Fam_Active", 0), DB_Family_View_Single.ViewSV("Fam_Privacy", 0), DB_Family_View_Single.ViewSV("Fam_Prospect", 0), DB_Family_View_Single.ViewSV("Fam_Archive", 0))
            End If

            'cycle through in dates 
            Call DB_Family_View_Single.OpenSV("Tbl_Alerts_In_Date")
            ' Each saved individual alert is matched by date id against every type 2 group. An
            ' alert with no matching group gets no grid row, and because closing rebuilds the
            ' table from the grid, it is dropped if individual alerts are then changed.
            For cnt1 = 0 To MaxRowSV
                For cnt2 = 0 To Available_Groups.Rows.Count - 1
                    If Available_Groups.Rows(cnt2).Cells(2).Value = 2 Then
                        track_date = CInt(DB_Family_View_Single.ViewSV("in_date_id", cnt1))
                        If Available_Groups.Rows(cnt2).Cells(3).Value = track_date Then
                            name = Available_Groups.Rows(cnt2).Cells(0).Value
                            Active_Alerts.Rows.Add(name, "Individual", DB_Family_View_Single.ViewSV("days", cnt1), 2, track_date, DB_Family_View_Single.ViewSV("In_Active", cnt1), DB_Family_View_Single.ViewSV("In_Privacy", cnt1), DB_Family_View_Single.ViewSV("In_Prospect", cnt1), DB_Family_View_Single.ViewSV("In_Archive", cnt1), DB_Family_View_Single.ViewSV("In_Contacts", cnt1), DB_Family_View_Single.ViewSV("In_Deceased", cnt1), DB_Family_View_Single.ViewSV("Fam_Active", cnt1), DB_Family_View_Single.ViewSV("Fam_Privacy", cnt1), DB_Family_View_Single.ViewSV("Fam_Prospect", cnt1), DB_Family_View_Single.ViewSV("Fam_Archive", cnt1))
                        End If
                    End If
                Next
            Next
            'cycle through family dates 
            Call DB_Family_View_Single.OpenSV("Tbl_Alerts_Family_Date")
            ' Family alerts are matched the same way against type 3 groups, reading the id from
            ' Family_date_id.
            For cnt1 = 0 To MaxRowSV
                For cnt2 = 0 To Available_Groups.Rows.Count - 1
                    If Available_Groups.Rows(cnt2).Cells(2).Value = 3 Then
                        track_date = CInt(DB_Family_View_Single.ViewSV("Family_date_id", cnt1))
                        If Available_Groups.Rows(cnt2).Cells(3).Value = track_date Then
                            name = Available_Groups.Rows(cnt2).Cells(0).Value
                            Active_Alerts.Rows.Add(name, "Family", DB_Family_View_Single.ViewSV("days", cnt1), 3, track_date, DB_Family_View_Single.ViewSV("In_Active", cnt1), DB_Family_View_Single.ViewSV("In_Privacy", cnt1), DB_Family_View_Single.ViewSV("In_Prospect", cnt1), DB_Family_View_Single.ViewSV("In_Archive", cnt1), DB_Family_View_Single.ViewSV("In_Contacts", cnt1), DB_Family_View_Single.ViewSV("In_Deceased", cnt1), DB_Family_View_Single.ViewSV("Fam_Active", cnt1), DB_Family_View_Single.ViewSV("Fam_Privacy", cnt1), DB_Family_View_Single.ViewSV("Fam_Prospect", cnt1), DB_Family_View_Single.ViewSV("Fam_Archive", cnt1))
                        End If
                    End If
                Next
            Next
            ' The rows added above leave these flags untouched; resetting them here marks the
            ' freshly loaded grid as unchanged.
            Change_Birth = 0
            Change_In = 0
            Change_Family = 0
            change = 0
        Catch ex As Exception
            strMessage = ""

            Call err("Alert load", ex, strMessage, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Closing goes through the FormClosing handler, where any pending changes are saved.
    ''' </summary>
    Private Sub btn_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_close.Click

        Me.Close()

    End Sub

    Private Sub btn_Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Help.Click

        Call Help_Setup.LoadHelpButton(Me.Tag)

    End Sub
    ''' <summary>
    ''' Clicking or focusing the available list switches the form into add mode.
    ''' </summary>
    Private Sub Available_Groups_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Available_Groups.CellClick
        Call Manage_Available_Alerts()
    End Sub
    Private Sub Available_Groups_GotFocus(sender As Object, e As System.EventArgs) Handles Available_Groups.GotFocus
        Call Manage_Available_Alerts()
    End Sub
    ''' <summary>
    ''' Switches to view mode first, which disables the panels, then shows the clicked alert's
    ''' stored conditions; a header click (row -1) only switches the mode.
    ''' </summary>
    Private Sub Active_Alerts_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Active_Alerts.CellClick
        Call Manage_Active_Alerts()

        If e.RowIndex < 0 Then Exit Sub

        In_Active.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(5).Value
        In_Privacy.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(6).Value
        In_Prospect.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(7).Value
        In_Archive.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(8).Value
        In_Contacts.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(9).Value
        In_Deceased.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(10).Value
        Fam_Active.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(11).Value
        Fam_Privacy.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(12).Value
        Fam_Prospect.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(13).Value
        Fam_Archive.Checked = Active_Alerts.Rows.Item(e.RowIndex).Cells(14).Value
    End Sub

    Private Sub Active_Alerts_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Active_Alerts.CellContentClick
    End Sub
    ''' <summary>
    ''' Double-clicking an active alert runs the same confirm-and-remove path as the Remove button.
    ''' </summary>
    Private Sub Active_Alerts_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Active_Alerts.DoubleClick
        btn_remove.PerformClick()
    End Sub
    Private Sub Active_Alerts_GotFocus(sender As System.Object, e As System.EventArgs) Handles Active_Alerts.GotFocus
        Call Manage_Active_Alerts()
    End Sub
    ''' <summary>
    ''' Prepares the panels for a new alert: it clears the other grid's selection, resets the boxes
    ''' to Active and Privacy on both sides, and makes Family_Panel editable only for family dates
    ''' (type 3). For birthday and individual types the family panel is disabled but keeps its
    ''' defaults, which is what lets the add routine's family-condition check pass.
    ''' </summary>
    Public Sub Manage_Available_Alerts()
        If Active_Alerts.Rows.Count > 0 Then
            If Active_Alerts.CurrentRow.Index > -1 Then
                Active_Alerts.Rows(Active_Alerts.CurrentRow.Index).Selected = False
            End If
        End If
        If Available_Groups.Rows.Count > 0 Then
            If Available_Groups.CurrentRow.Index > -1 Then
                Panel1.Enabled = True
                Individual_panel.Enabled = True
                In_Active.Checked = True
                In_Privacy.Checked = True
                In_Prospect.Checked = False
                In_Archive.Checked = False
                In_Contacts.Checked = False
                In_Deceased.Checked = False

                Fam_Active.Checked = True
                Fam_Privacy.Checked = True
                Fam_Prospect.Checked = False
                Fam_Archive.Checked = False

                If Available_Groups.Rows(Available_Groups.CurrentRow.Index).Cells(2).Value < 3 Then
                    Family_Panel.Enabled = False
                Else
                    Family_Panel.Enabled = True
                End If
            Else
                Panel1.Enabled = False
                Individual_panel.Enabled = False
                Family_Panel.Enabled = False
            End If
        Else
            Active_Alerts.Enabled = False
            Panel1.Enabled = False
            Individual_panel.Enabled = False
            Family_Panel.Enabled = False
        End If
        ' Remove is disabled in add mode; only Manage_Active_Alerts turns it back on.
        btn_remove.Enabled = False

    End Sub

    ''' <summary>
    ''' Does the reverse of Manage_Available_Alerts: it clears the available selection, enables
    ''' Remove only when an active row is current, and locks all condition panels so the checkboxes
    ''' only display stored values.
    ''' </summary>
    Public Sub Manage_Active_Alerts()
        If Available_Groups.Rows.Count > 0 Then
            If Available_Groups.CurrentRow.Index > -1 Then
                Available_Groups.Rows(Available_Groups.CurrentRow.Index).Selected = False
            End If
        End If
        If Active_Alerts.Rows.Count > 0 Then
            If Active_Alerts.CurrentRow.Index > -1 Then
                btn_remove.Enabled = True
            Else
                btn_remove.Enabled = False
            End If
        Else
            btn_remove.Enabled = False
        End If
        Panel1.Enabled = False
        Individual_panel.Enabled = False
        Family_Panel.Enabled = False
    End Sub
    ''' <summary>
    ''' Adds to the grid only; nothing reaches the database until the form closes. The checks run in
    ''' order: a selected group, a days period of at least 1, one individual condition, one family
    ''' condition, and no existing alert with the same type and id.
    ''' </summary>
    Private Sub btn_add_Click(sender As System.Object, e As System.EventArgs) Handles btn_add.Click
        Dim track_date As Integer
        Dim alert_days As Integer
        Dim name As String
        Dim track_type As String
        Dim strMessage As String
        Dim tracking_id As Integer
        Dim grp_Type_ID As Integer

        Try
            'check days
            If Available_Groups.Rows.Count > 0 Then
                If Available_Groups.CurrentRow.Index > -1 Then
                    ' Val reads the leading number, so " 30 " gives 30, while empty or non-numeric
                    ' text gives 0 and is rejected.
                    If Val(Trim(days_Alert.Text)) < 1 Then
                        track_date = MsgBox("Please enter an Alert period to watch for first", MsgBoxStyle.Information, Pc)
                        days_Alert.Focus()
                        Exit Sub
                    End If
                    If In_Active.Checked = False And In_Privacy.Checked = False And In_Prospect.Checked = False And In_Archive.Checked = False And In_Contacts.Checked = False And In_Deceased.Checked = False Then
                        MsgBox("You need to choose at least one Individual condition before saving creating this alert", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                    If Fam_Active.Checked = False And Fam_Privacy.Checked = False And Fam_Prospect.Checked = False And Fam_Archive.Checked = False Then
                        MsgBox("You need to choose at least one Family condition before saving creating this alert", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    name = Available_Groups.Rows(Available_Groups.CurrentRow.Index).Cells(0).Value
                    track_type = Available_Groups.Rows(Available_Groups.CurrentRow.Index).Cells(1).Value
                    grp_Type_ID = Available_Groups.Rows(Available_Groups.CurrentRow.Index).Cells(2).Value
                    tracking_id = Available_Groups.Rows(Available_Groups.CurrentRow.Index).Cells(3).Value
                    alert_days = Val(Trim(days_Alert.Text))
                    For cnt1 = 0 To Active_Alerts.Rows.Count - 1
                        ' Duplicates are keyed on the type and id pair, so the same id under a
                        ' different type is allowed; changing the days of an existing alert needs
                        ' a remove followed by an add.
                        If Active_Alerts.Rows.Item(cnt1).Cells(3).Value = grp_Type_ID AndAlso Active_Alerts.Rows.Item(cnt1).Cells(4).Value = tracking_id Then
                            MsgBox("An Alert already exists for this group." _
                            & Carriage_R_D & "If you wish to change the Days of the Alert first delete the existing Alert then create a new Alert.", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If
                    Next

                    ' Setting the type's flag makes closing rebuild that type's table from the
                    ' grid.
                    Select Case Val(grp_Type_ID)
                        Case 1
                            Change_Birth = -1
                        Case 2
                            Change_In = -1
                        Case 3
                            Change_Family = -1
                    End Select

                    ' The column order matches the layout used on load and save, and the checkbox
                    ' states are copied in as Booleans.
                    Active_Alerts.Rows.Add(name, track_type, alert_days, grp_Type_ID, tracking_id, In_Active.Checked, In_Privacy.Checked, In_Prospect.Checked, In_Archive.Checked, In_Contacts.Checked, In_Deceased.Checked, Fam_Active.Checked, Fam_Privacy.Checked, Fam_Prospect.Checked, Fam_Archive.Checked)
                    ' Clears the selection on the new row; the empty Catch ignores the case where
                    ' the grid has no current row.
                    Try
                        Active_Alerts.Rows(Active_Alerts.CurrentRow.Index).Selected = False
                    Catch

                    End Try
                    change = -1
                Else
                    MsgBox("Please select an available Alert first", MsgBoxStyle.Information, Pc)
                End If
            End If
        Catch ex As Exception
            'EXCEPTION FOUND
            strMessage = ""

            Call err("Alert Add", ex, strMessage, 0)
        End Try
    End Sub

    Private Sub days_Alert_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles days_Alert.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub days_Alert_TextChanged(sender As System.Object, e As System.EventArgs) Handles days_Alert.TextChanged

    End Sub

    ''' <summary>
    ''' Removal only edits the grid and marks the row's type as changed; the table row disappears
    ''' when closing rewrites that table.
    ''' </summary>
    Private Sub btn_remove_Click(sender As System.Object, e As System.EventArgs) Handles btn_remove.Click
        Dim strMessage As String
        Dim grp_type_id As Integer
        Try
            If Active_Alerts.Rows.Count > 0 Then
                If Active_Alerts.CurrentRow.Index > -1 Then
                    ' Answering No leaves both the grid and the flags unchanged.
                    If MsgBox("Please Confirm that you whish to remove this Active Alert", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = vbNo Then Exit Sub

                    grp_type_id = CInt(Active_Alerts.Rows.Item(Active_Alerts.CurrentRow.Index).Cells(3).Value)

                    Select Case Val(grp_type_id)
                        Case 1
                            Change_Birth = -1
                        Case 2
                            Change_In = -1
                        Case 3
                            Change_Family = -1
                    End Select

                    Active_Alerts.Rows.RemoveAt(Active_Alerts.CurrentRow.Index)

                    ' Once the last row is gone there is nothing left to remove, so the button is
                    ' disabled.
                    If Active_Alerts.Rows.Count = 0 Then
                        btn_remove.Enabled = False
                    End If
                    change = -1
                Else
                    MsgBox("Please select an Active Alert to remove first", MsgBoxStyle.Information, Pc)
                End If
            End If

        Catch ex As Exception
            'EXCEPTION FOUND
            strMessage = ""

            Call err("Alert Remove", ex, strMessage, 0)
        End Try
    End Sub
    ''' <summary>
    ''' The loaded flag lets the available grid and panel be enabled or disabled only on the first
    ''' show; the active grid's default selection is cleared on every show.
    ''' </summary>
    Private Sub Alerts_Configure_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        If loaded = 0 Then
            loaded = -1
            If Available_Groups.Rows.Count = 0 Then
                Available_Groups.Enabled = False
                Panel1.Enabled = False
            Else
                Panel1.Enabled = True
            End If
        End If
        If Active_Alerts.Rows.Count > 0 Then
            If Active_Alerts.CurrentRow.Index > -1 Then
                Active_Alerts.Rows(Active_Alerts.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    Private Sub Available_Groups_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Available_Groups.CellContentClick

    End Sub

    ''' <summary>
    ''' Double-clicking a group runs the same validation and add as the Add button.
    ''' </summary>
    Private Sub Available_Groups_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Available_Groups.DoubleClick
        btn_add.PerformClick()
    End Sub
End Class
