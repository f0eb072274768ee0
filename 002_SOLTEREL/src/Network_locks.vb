''' <summary>
''' Shows the record and area locks held in the network lock tables and lets the user remove the
''' checked ones. Load fills the checked list through load_locks, which reads each lock query or
''' table into the shared SV view and tags every entry with a record id and a kind code.
''' btn_unlock_Click walks the checked entries and uses each kind code to choose which lock table to
''' open in the SE view. It then deletes either the matching row or every row, and calls load_locks
''' again so the list matches the tables. Shown only informs the user, either when Network is 0 or
''' when no lock exists.
''' </summary>
Public Class Network_locks

    Public Sub New()
        ' Select correct scaling mode to ensure all elements are scaled correctly regardless of screen resolution
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Disposal is done here, after closing has finished, because btn_close only closes the form.
    ''' </summary>
    Private Sub Network_locks_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Network_locks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub


    ''' <summary>
    ''' The font is changed before the list is filled, and the list is filled in Load rather than
    ''' Shown so that Shown can test the item count.
    ''' </summary>
    Private Sub Network_locks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Common_Scaling.Change_To_Arial_10_Font(Locks)
        load_locks()
        Call Help_Setup.LoadHelp(Me)
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close() ' closed, not disposed: Mono's modal loop waits forever on a dialog disposed from its own button
    End Sub

    ''' <summary>
    ''' Shown runs after Load, so Locks already holds every lock found when the form opened; with no
    ''' locks the unlock button is disabled because there is nothing to tick.
    ''' </summary>
    Private Sub Network_locks_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Network = 0 Then
            MsgBox("The network locks area is only needed when Pastoral Care is in network mode, currently Pastoral Care is not configured for network mode", vbOKOnly + vbInformation, Pc)
            Exit Sub
        End If
        If Locks.Items.Count = 0 Then
            btn_unlock.Enabled = False
            MsgBox("Currently no network locks are on", vbOKOnly + vbInformation, Pc)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the whole list from the lock tables. The last number on each entry is a kind code:
    ''' 1 to 9 and 18 (venues) are one entry per locked record, and 10 to 17 are one entry per area,
    ''' added when its table has any row at all. btn_unlock_Click branches on the same codes, so a
    ''' new lock type needs a matching branch there.
    ''' </summary>
    Sub load_locks()
        Dim list_item_v As String
        Dim value_v As Integer
        ' load family file locks
        Locks.Items.Clear()
        ' The list was just cleared, so each call is a full rebuild, and calling it again after an
        ' unlock drops removed entries instead of duplicating the ones left.
        OpenSV("qry_locked_family_files")
        ' MaxRowSV is the last row index of the view just opened, so an empty result (-1) makes
        ' the loop run zero times, and each locked family file adds one entry.
        For x = 0 To MaxRowSV
            ' The two separators give a double space before "Family File", e.g. "surname name
            ' Family File"; the id goes in Value1 and the kind code 1 in Value2. For surname_id
            ' 42, unlock later builds a WHERE on that 42.
            list_item_v = ViewSV("surname", x) & " " & ViewSV("primary_name", x) & " " & " Family File"
            value_v = ViewSV("surname_id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 1))
        Next
        OpenSV("qry_locked_careplus")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("compliance", x) & " Child Safe Compliance"
            value_v = ViewSV("compliance_id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 2))
        Next
        OpenSV("qry_locked_roll")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("roll_project", x) & " Roll Project"
            value_v = ViewSV("roll_project_id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 3))
        Next
        OpenSV("qry_locked_library")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("library_name", x) & " Library Project"
            value_v = ViewSV("library_id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 4))
        Next
        OpenSV("qry_locked_finance")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("finance_project", x) & " Finance Project"
            value_v = ViewSV("finance_project_id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 5))
        Next
        OpenSV("qry_locked_weekly")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("weekly_project", x) & " Weekly Project"
            value_v = ViewSV("weekly_project_id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 6))
        Next
        OpenSV("qry_locked_roster")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("roster_project", x) & " Roster Project"
            value_v = ViewSV("roster_project_id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 7))
        Next
        ' Custom letter and report locks carry no id (value 0); btn_unlock_Click finds their row
        ' by comparing the entry's text against the letter or report column instead.
        OpenSV("Tbl_custom_letter_lock")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("Letter", x)
            value_v = 0
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 8))
        Next
        OpenSV("Tbl_custom_report_lock")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("report", x)
            value_v = 0
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 9))
        Next
        ' Area locks add one entry whenever the table has at least one row, however many rows
        ' there are. Their Value1 (-1 here, 1 for the registry kinds) is never read by
        ' btn_unlock_Click, which clears the whole table for kinds 10 to 17.
        OpenSV("Tbl_locked_area")
        If MaxRowSV > -1 Then
            Locks.Items.Add(New ItemData5("General Setup Locks are active", -1, 10))
        End If
        OpenSV("Tbl_locked_Group_Edit")
        If MaxRowSV > -1 Then
            Locks.Items.Add(New ItemData5("Group Edit/Tagging Lock", -1, 11))
        End If
        OpenSV("Tbl_locked_Visitation_management")
        If MaxRowSV > -1 Then
            Locks.Items.Add(New ItemData5("Visitation Management", -1, 12))
        End If
        OpenSV("Tbl_locked_Visitation_request")
        If MaxRowSV > -1 Then
            Locks.Items.Add(New ItemData5("Visitation Request", -1, 13))
        End If
        OpenSV("Tbl_Registry_Commitment_Lock")
        If MaxRowSV > -1 Then
            list_item_v = "Registry Commitment"
            value_v = 1
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 14))
        End If
        OpenSV("Tbl_Registry_marriage_Lock")
        If MaxRowSV > -1 Then
            list_item_v = "Registry Weddings"
            value_v = 1
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 15))
        End If
        OpenSV("Tbl_Registry_funeral_Lock")
        If MaxRowSV > -1 Then
            list_item_v = "Registry Funerals"
            value_v = 1
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 16))
        End If
        ' Venues use kind 18 but are added before the asset lock (17), so list order follows the
        ' order of these blocks, not the kind codes.
        OpenSV("qry_locked_Venue")
        For x = 0 To MaxRowSV
            list_item_v = ViewSV("Venue_Project_Name", x) & " Venue"
            value_v = ViewSV("Venue_Project_Id", x)
            Locks.Items.Add(New ItemData5(list_item_v, value_v, 18))
        Next
        OpenSV("tbl_Asset_locked_area")
        If MaxRowSV > -1 Then
            list_item_v = "Asset Manager"
            Locks.Items.Add(New ItemData5(list_item_v, -1, 17))
        End If
    End Sub

    ''' <summary>
    ''' Each checked entry is handled on its own, so one click can remove several locks of different
    ''' kinds. Record kinds delete one row and area kinds delete a whole table, each followed by
    ''' SaveSE so every removal is written before the next entry is looked at.
    ''' </summary>
    Private Sub btn_unlock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_unlock.Click
        Dim locked_v As Integer
        Dim locked_s As String
        Dim x As Integer
        Dim n As Integer
        Dim selected_v As Integer
        ' Guards the empty list before the loop, so the later "choose a lock" message is reached
        ' only when entries exist but none is ticked.
        If Locks.Items.Count = 0 Then
            MsgBox("There are no locks 'ON' any areas within Pastoral Care that need unlocking", vbOKOnly + vbInformation, Pc)
            Exit Sub
        End If
        For n = 0 To Locks.Items.Count - 1
            If Locks.GetItemChecked(n) = True Then
                ' selected_v starts at 0 and is set to -1 when any entry is checked; the test
                ' after the loop relies on this to tell "nothing ticked" from "something removed".
                selected_v = -1
                ' Kinds 1 to 7 open a SELECT on that kind's lock table filtered by the stored id
                ' and remove only row 0. If the row is already gone (MaxRowSE is -1), nothing is
                ' deleted or saved.
                If CType(Locks.Items(n), ItemData5).Value2 = 1 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    ' Str turns the id into text with a leading space for positive numbers, e.g.
                    ' 42 becomes " 42", which still reads as a number inside the SQL.
                    OpenSE("SELECT * FROM [tbl_locked_family_files] WHERE [surname_id] = " + Str(Trim(locked_v)) + ";")
                    If MaxRowSE > -1 Then
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 2 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    ' The filter column here is careplus_locked, while load_locks took the id from
                    ' compliance_id of qry_locked_careplus, so the two must hold the same value
                    ' for the row to be found.
                    OpenSE("SELECT * FROM [tbl_careplus_locked] WHERE [careplus_locked] = " + Str(locked_v) + ";")
                    If MaxRowSE > -1 Then
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 3 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    OpenSE("SELECT * FROM [tbl_roll_locked] WHERE [roll_locked] = " + Str(locked_v) + ";")
                    If MaxRowSE > -1 Then
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 4 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    OpenSE("SELECT * FROM [tbl_library_locked] WHERE [library_locked] = " + Str(locked_v) + ";")
                    If MaxRowSE > -1 Then
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 5 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    OpenSE("SELECT * FROM [tbl_finance_locked] WHERE [finance_locked] = " + Str(locked_v) + ";")
                    If MaxRowSE > -1 Then
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 6 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    OpenSE("SELECT * FROM [tbl_weekly_locked] WHERE [weekly_locked] = " + Str(locked_v) + ";")
                    If MaxRowSE > -1 Then
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 7 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    OpenSE("SELECT * FROM [tbl_roster_locked] WHERE [roster_locked] = " + Str(locked_v) + ";")
                    If MaxRowSE > -1 Then
                        DeleteRowSE(0)
                        SaveSE()
                    End If
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 8 Then
                    ' The letter name is recovered from the entry's string form, so the match only
                    ' succeeds when that string equals the stored letter text that load_locks used
                    ' for display. Exit For stops after the first match, so duplicate names lose
                    ' one row per unlock.
                    locked_s = CStr(Locks.Items(n))
                    OpenSE("Tbl_custom_letter_lock")
                    For x = 0 To MaxRowSE
                        If locked_s = ViewSE("letter", x) Then
                            DeleteRowSE(x)
                            SaveSE()
                            Exit For
                        End If
                    Next
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 9 Then
                    locked_s = CStr(Locks.Items(n))
                    OpenSE("Tbl_custom_report_lock")
                    For x = 0 To MaxRowSE
                        If locked_s = ViewSE("report", x) Then
                            DeleteRowSE(x)
                            SaveSE()
                            Exit For
                        End If
                    Next
                End If
                ' Area kinds have one list entry per table, so unlocking any of them clears every
                ' row in that table in one step.
                If CType(Locks.Items(n), ItemData5).Value2 = 10 Then
                    OpenSE("Tbl_locked_area")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 11 Then
                    OpenSE("Tbl_locked_Group_Edit")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 12 Then
                    OpenSE("Tbl_locked_Visitation_management")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 13 Then
                    OpenSE("Tbl_locked_Visitation_request")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 14 Then
                    OpenSE("Tbl_Registry_Commitment_Lock")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 15 Then
                    OpenSE("Tbl_Registry_marriage_Lock")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 16 Then
                    OpenSE("Tbl_Registry_funeral_Lock")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                If CType(Locks.Items(n), ItemData5).Value2 = 17 Then
                    OpenSE("tbl_Asset_locked_area")
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                ' Venue rows are found by scanning the whole table for the id in Value1 rather
                ' than by a filtered query, and only the first row with that id is removed.
                If CType(Locks.Items(n), ItemData5).Value2 = 18 Then
                    locked_v = CType(Locks.Items(n), ItemData5).Value1
                    OpenSE("tbl_venue_locked")
                    For x = 0 To MaxRowSE
                        If locked_v = ViewSE("Venue_Project_Id", x) Then
                            DeleteRowSE(x)
                            SaveSE()
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        ' Locks is not reloaded until after this test, so the item count is still above zero here
        ' and the message depends only on selected_v. Exiting skips the reload because nothing was
        ' changed.
        If Locks.Items.Count > 0 And selected_v = 0 Then
            MsgBox("You need to choose which lock you would like to remove before activation the 'Unlock' button", vbOKOnly + vbInformation, Pc)
            Exit Sub
        End If
        ' Rebuilding from the tables removes the cleared entries and, as the items are new
        ' objects, also clears all check marks.
        load_locks()
        ' Reached whenever at least one entry was ticked, including when a lock row was already
        ' gone and its delete was skipped.
        MsgBox("Success - All chosen locks have been removed", vbOKOnly + vbInformation, Pc)
    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        ' Passes the form's Tag, so the help shown depends on whatever Tag holds when the button
        ' is pressed.
        Call Help_Setup.LoadHelpButton(Tag)
    End Sub

    Private Sub Locks_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Locks.SelectedIndexChanged

    End Sub
End Class
