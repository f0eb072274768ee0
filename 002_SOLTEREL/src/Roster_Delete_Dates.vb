' Lets the user pick roster projects and a date range, then either deletes the matching roster
' dates or clears the duty rows attached to those dates. Checking projects in the list fills the
' start and finish lists with the distinct dates of the checked projects. The remove handler then
' marks each checked project as processable or not in lock_roster. It deletes through the SE and
' SE2 tables and appends cloud update lines to a stream file. Last, it unlocks the other projects
' and resets the form, using the reseting flag so the check handler does not reload dates while
' the boxes are cleared.
Imports System.IO

Public Class Roster_Delete_Dates
    Dim Stream_File As String
    ''' <summary>
    ''' Roster id taken from pass1 when the form loads; the network lock check skips this roster,
    ''' and it is neither locked nor unlocked here.
    ''' </summary>
    Dim current_active_roster As Integer
    ''' <summary>
    ''' Sized in the remove handler with one row per project list item: column 0 holds the roster id
    ''' and column 1 is -1 when the row may be processed or 0 when it is locked or unchecked.
    ''' </summary>
    Dim lock_roster(,) As Integer
    ''' <summary>
    ''' Set to -1 while the remove handler unchecks every project, so the ItemCheck handler exits
    ''' instead of rebuilding the date lists for each uncheck.
    ''' </summary>
    Dim reseting As Integer

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Tag) 'loads the help file
    End Sub
    Private Sub Roster_Delete_Dates_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()    'removes the form from the memory
    End Sub

    Private Sub Roster_Delete_Dates_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Tag) 'loads the help file if F1 is pressed
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Delete_Dates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call LoadHelp(Me)
            Call Change_To_Arial_10_Font(Project)
            ' Captured before anything changes pass1; the remove handler later sets pass1 to -1.
            current_active_roster = pass1
            Call OpenSV("Qry_roster_load_project") 'opens the database table

            For c = 0 To MaxRowSV 'process every row in the table
                ' Each project is added with its name as the shown text and its id as the data,
                ' which ListItemD reads back when SQL is built.
                Call ListBuild(Project, ViewSV("roster_project", c), ViewSV("roster_project_id", c))
            Next
        Catch ex As Exception
            Dim msg1 As String = ""
            Call err("Roster Delete Dates Load", ex, msg1, 0)
        End Try
    End Sub
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub


    Private Sub Project_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Project.ItemCheck
        Try
            ' Only the remove handler sets this flag, while it clears all the checks.
            If reseting = -1 Then Exit Sub
            start.Items.Clear()
            finish.Items.Clear()
            Dim R_id As String = ""
            Dim pointer As Integer = 0
            ' ItemCheck fires before the check state changes, so the item being toggled is judged
            ' by e.NewValue and every other item by its current checked state.
            For c = 0 To Project.Items.Count - 1
                If c = e.Index Then
                    If e.NewValue = CheckState.Checked Then
                        pointer = pointer + 1
                        R_id = R_id & "[roster_project_id]=" & ListItemD(Project, c) & " OR "
                    End If
                Else
                    If Project.GetItemChecked(c) = True Then
                        pointer = pointer + 1
                        R_id = R_id & "[roster_project_id]=" & ListItemD(Project, c) & " OR "
                    End If
                End If
            Next
            ' Strips the trailing " OR " (four characters) and wraps the terms, e.g. checked ids 3
            ' and 7 give " ([roster_project_id]=3 OR [roster_project_id]=7)"; the leading space is
            ' needed because the SQL text ends in "where" with no space.
            If Len(R_id) > 0 Then   'if have a roster theme highlighted then 
                R_id = Left1(R_id, Len(R_id) - 4)
                R_id = " (" & R_id & ")"
            End If
            If Len(R_id) > 0 Then
                ' GROUP BY yields each date once even when several checked projects share it, and
                ' the newest date comes first.
                Call OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & _
                R_id & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")
                Dim date_display As String
                For c = 0 To MaxRowSV
                    date_display = Date_Short_Time(ViewSV("date1", c))
                    ' Dates that come back empty from Date_Short_Time are left out, so both lists
                    ' hold the same entries in the same order.
                    If Len(date_display) > 0 Then
                        start.Items.Add(date_display)
                        finish.Items.Add(date_display)
                    End If
                Next
                If start.Items.Count > 0 Then
                    ' Both lists start on the newest date, so an immediate removal covers only
                    ' that single date.
                    start.SelectedIndex = 0
                    finish.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception
            Dim msg1 As String = ""
            Call err("Roster Delete Dates Project Chosen", ex, msg1, 0)
        End Try
    End Sub

    Private Sub Project_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Project.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Builds the same bracketed OR filter as the ItemCheck handler, but only from the current
    ''' checked states, and returns an empty string when nothing is checked.
    ''' </summary>
    Public Function find_r_id() As String
        Dim R_id As String = ""
        Dim pointer As Integer = 0
        For c = 0 To Project.Items.Count - 1
            If Project.GetItemChecked(c) = True Then
                pointer = pointer + 1
                R_id = R_id & "[roster_project_id]=" & ListItemD(Project, c) & " OR "
            End If
        Next
        If Len(R_id) > 0 Then   'if have a roster theme highlighted then 
            R_id = Left1(R_id, Len(R_id) - 4)
            R_id = " (" & R_id & ")"
        End If
        Return R_id
    End Function

    Private Sub Roster_Delete_Dates_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            ' Selects and checks the project whose index was passed in pass2, which fires
            ' ItemCheck and fills the date lists; any error here is ignored, and pass2 is reset to
            ' 0 for the next opening.
            Project.SelectedIndex = pass2
            Project.SetItemChecked(Project.SelectedIndex, True)
            pass2 = 0
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btn_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Remove.Click
        Dim networklock As Integer
        Dim Stream_File As String
        Try
            ' Set to -1 once any project is found checked; later it is reused to hold back the
            ' completion message when some projects were locked.
            Dim count As Integer = 0
            Dim q As Integer
            For i = 0 To Project.Items.Count - 1
                If Project.GetItemChecked(i) Then
                    count = -1
                    Exit For
                End If
            Next
            If count = 0 Then
                q = MsgBox("Please choose a roster event before continuing with removing roster dates", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If start.SelectedIndex = -1 Then
                q = MsgBox("You need to select a starting date to begin the deletion", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If finish.SelectedIndex = -1 Then
                q = MsgBox("You need to select a finishing date to begin the deletion", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Options1.Checked = True Then
                q = MsgBox("Are you sure that you wish to Remove these dates?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                ' A result of 7 is the No button of a Yes/No message box.
                If q = 7 Then   'no button pressed
                    Exit Sub
                End If
            End If
            If Options2.Checked = True Then
                q = MsgBox("Are you sure that you wish to Remove the people from their Duties with the selected dates?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                If q = 7 Then   'no button pressed
                    Exit Sub
                End If
            End If
            ' Disposed so that form must be built again and reload the roster data the next time
            ' it is opened.
            Call Roster_Auto_Build.Dispose()    'remove this from memory as data may have changed
            pass1 = -1  'reset this
            ' Cleared on each run, so rows for unchecked projects stay 0 and are skipped by the
            ' delete loops.
            ReDim lock_roster(Project.Items.Count - 1, 1)

            If Network = True Then
                For c = 0 To Project.Items.Count - 1
                    If Project.GetItemChecked(c) Then
                        Dim roster_id As Integer = ListItemD(Project, c)
                        If current_active_roster <> roster_id Then  'ignore current active roster
                            Call check_network_locked2(networklock, roster_id) 'check the record is open by another user
                            ' networklock is an Integer, so this compares it with -1, the numeric
                            ' value of True in VB.
                            If networklock = True Then  'if network is locked
                                lock_roster(c, 0) = roster_id
                                lock_roster(c, 1) = 0   'unable to delete this item as already in use
                            Else
                                lock_roster(c, 0) = roster_id
                                lock_roster(c, 1) = -1   'able to be processed further
                            End If
                        Else
                            lock_roster(c, 1) = -1   'current active roster can be processed
                        End If
                    End If
                Next
            Else
                For c = 0 To Project.Items.Count - 1
                    lock_roster(c, 1) = -1
                Next
            End If
            'network part

            Call CursorBusy()
            Dim start_date As String = ListDesc(start)
            Dim finish_date As String = ListDesc(finish)
            ' The selected texts are passed by reference, so the range below uses whatever values
            ' Fix_actual_Dates leaves in them.
            Call Fix_actual_Dates(start_date, finish_date)

            Dim current_roster_date_ID = current_active_roster

            ' Access-style #date# literals with inclusive bounds, appended to each per-project
            ' WHERE clause.
            Dim date_filter As String = " AND ([date1] >=#" & start_date & "# AND [date1] <= #" & finish_date & "#) "

            'clear the dates from this roster project
            If Options1.Checked = True Then
                For c = 0 To Project.Items.Count - 1
                    ' Only rows marked -1 pass this test, so projects found locked on the network
                    ' are left untouched.
                    If lock_roster(c, 1) = True Then
                        If Project.GetItemChecked(c) = True Then
                            Dim r_id As Integer = ListItemD(Project, c)
                            Call OpenSE("SELECT * FROM [tbl_roster_date] WHERE [roster_project_id]=" & r_id & date_filter & ";")
                            If Cloud_Active = True Then
                                'setup the date id
                                Stream_File = Cloud_File_Roster_Update()
                                ' Opened in append mode, and one tagged line with the date id is
                                ' written for each date before the rows are deleted.
                                Dim fs As New StreamWriter(Stream_File, True)
                                For i = 0 To MaxRowSE
                                    Dim date_id As Integer = ViewSE("Date_id", i)
                                    fs.WriteLine("24☺" & date_id)
                                Next
                                fs.Close()
                                fs.Dispose()
                                'setup the date id
                            End If
                            ' The date rows are deleted and saved for each project in turn, after
                            ' the cloud lines for it are written.
                            Call DeleteAllRowsSE()
                            Call SaveSE()
                        End If
                    End If
                Next
            End If
            'delete people from this roster project
            If Options2.Checked = True Then
                'setup the build id
                Stream_File = Cloud_File_Roster_Update()
                ' Opened whether or not cloud sync is active, so a file with no lines written is
                ' deleted further down.
                Dim fs As New StreamWriter(Stream_File, True)
                Try
                For c = 0 To Project.Items.Count - 1
                    If Project.GetItemChecked(c) = True Then
                        If lock_roster(c, 1) = True Then
                            Dim r_id As Integer = ListItemD(Project, c)
                            'chosen a project to work upon, find the fields with the same project id
                            Call OpenSE("SELECT * FROM [tbl_roster_date] WHERE [roster_project_id]=" & r_id & date_filter & ";")

                            For i = 0 To MaxRowSE
                                Dim date_id As Integer = ViewSE("date_id", i)
                                Call OpenSE2("SELECT * FROM [tbl_roster_build] WHERE [date_id]=" & date_id & ";")
                                If Cloud_Active = True Then
                                    For j = 0 To MaxRowSE2
                                        ' One line is written for each build row found, and every
                                        ' line carries the same date id.
                                        fs.WriteLine("25☺" & date_id)
                                    Next
                                End If
                                Call DeleteAllRowsSE2()
                                Call SaveSE2()
                            Next
                        End If
                    End If
                Next
                Finally
                    ' Closing in Finally keeps the append file from staying open when a delete
                    ' throws.
                    fs.Close()
                End Try
                Try
                    fs.Close()
                    fs.Dispose()
                    ' Checked after closing; an empty update file is removed, and any error in
                    ' this clean-up is ignored.
                    Dim info As FileInfo = My.Computer.FileSystem.GetFileInfo(Stream_File)
                    If info.Length = 0 Then
                        Dim DelFile As String = Stream_File
                        System.IO.File.Delete(DelFile)
                    End If
                Catch ex As Exception

                End Try
                'setup the build id
            End If
            'network part
            count = 0
            If Network = True Then
                Dim warning As String = ""
                For c = 0 To Project.Items.Count - 1
                    If Project.GetItemChecked(c) = True Then 'if the item is checked for processing
                        Dim roster_id As Integer = ListItemD(Project, c)
                        ' The current active roster is neither unlocked nor reported, because it
                        ' was never lock-checked.
                        If current_active_roster <> roster_id Then
                            If lock_roster(c, 1) = True Then
                                ' Only projects that passed the lock check are unlocked; locked
                                ' ones are named in the warning instead.
                                Call unlock_roster(lock_roster(c, 0))
                            Else
                                warning = warning & ListDesc(Project, c) & " "
                            End If
                        End If
                    End If
                Next
                If Len(warning) > 0 Then
                    warning = "(" & Trim(warning) & ")"
                    CursorFree()
                    If Options1.Checked = True Then
                        q = MsgBox("The following roster events where unable to have their dates removed because another user is on the system editing those roster events." & warning, MsgBoxStyle.Information, Pc)
                    Else
                        q = MsgBox("The following roster events where unable to have the people removed from their duties because another user is on the system editing those roster events." & warning, MsgBoxStyle.Information, Pc)
                    End If
                    ' Holds back the completion message, so the user sees only the warning about
                    ' skipped projects.
                    count = -1
                End If
            End If

            ' Unchecking fires ItemCheck once for each item, so the flag must stay set until the
            ' loop is done.
            reseting = -1   'dont allow the daisy chain to occur any more
            For c = 0 To Project.Items.Count - 1
                Project.SetItemChecked(c, False)
            Next
            start.Items.Clear()
            finish.Items.Clear()
            reseting = 0    'now allow it to be called again

            Call CursorFree()
            If count = 0 Then
                ' The message follows Options1 alone, so when Options1 is not checked the duty
                ' clearance message is shown.
                If Options1.Checked = True Then
                    MsgBox("Deletion of dates has been completed", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Clearance of Records attached to Dates has been completed", MsgBoxStyle.Information, Pc)
                End If
            End If
        Catch ex As Exception
            Dim msg2 As String = ""
            Call err("Roster Delete Dates Remove", ex, msg2, 0)
        End Try
    End Sub
    Private Sub start_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles start.SelectedIndexChanged
    End Sub
End Class
