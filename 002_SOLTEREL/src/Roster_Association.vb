''' <summary>
''' Manages the two-way association lists for roster people: which others each person should be
''' paired with where possible and which they must never be paired with. Show selects an event in
''' Project, which loads its duties into a_duty, which loads that duty's people into people_a, which
''' fills the do_a and dont_a checked lists for the selected person. Checking or unchecking an entry
''' writes a matching pair of rows, one in each direction, to tbl_roster_to_connected or
''' tbl_roster_not_connected. When Cloud_Active is -1, each change is also appended as a line to a
''' stream file that is opened in Load and closed in FormClosing. The flags loading_selected,
''' last_done and loaded keep list rebuilds from writing to the database or repeating work.
''' </summary>
Public Class Roster_Association
    Dim loading_program As Integer
    ''' <summary>
    ''' Set to -1 while the people handler checks entries itself, so the ItemCheck handlers skip
    ''' their database writes; it is reset to 0 once loading ends.
    ''' </summary>
    Dim loading_selected As Integer
    ''' <summary>
    ''' Id of the person whose lists were last built; the option handlers set it to -1 to force a
    ''' rebuild for the same person.
    ''' </summary>
    Dim last_done As Integer
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1, so option CheckedChanged events raised while the form is
    ''' built do not rebuild the lists.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Append writer for the cloud stream file; it is opened in Load only when Cloud_Active is -1.
    ''' </summary>
    Dim Build_Cloud_Writer As IO.StreamWriter
    Dim Stream_File As String
    Private Sub Roster_Association_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Allows Cloud Connection
        If Cloud_Active = -1 Then
            Try
                ' If Load never created the writer, Close throws on Nothing and the empty Catch
                ' absorbs it, so the form still closes.
                Build_Cloud_Writer.Close()
                Build_Cloud_Writer.Dispose()
                ' A stream file that received no lines is removed, so a session with no
                ' association changes leaves no file behind.
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    System.IO.File.Delete(Stream_File)
                End If
            Catch ex As Exception
            End Try
        End If
        Dispose()
    End Sub
    Private Sub Roster_Association_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Passes the form's Tag to the help key handler to pick the help topic.
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' The scaling calls bracket InitializeComponent, one before the designer controls are
        ' created and one after.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Writes one change record as a single line; ItemCheck handlers call it only when Cloud_Active
    ''' is -1.
    ''' </summary>
    Public Sub Create_Cloud_Association_Records(ByVal Data_To_Save As String)
        Try
            Build_Cloud_Writer.WriteLine(Data_To_Save)
        Catch ex As Exception
            ' Any write failure, including a writer that was never opened, is reported through
            ' Cloud_Error_Message rather than raised.
            Cloud_Error_Message()
        End Try
    End Sub

    Private Sub Roster_Association_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Allows Cloud Connection
            If Cloud_Active = -1 Then
                Stream_File = Cloud_File_Roster_Update()
                ' The True argument opens the file in append mode, so lines already in the file
                ' are kept.
                Build_Cloud_Writer = New IO.StreamWriter(Stream_File, True)
            End If
            Change_To_Arial_10_Font(dont_a)
            Change_To_Arial_10_Font(do_a)
            Text = "Roster Associations"
            LoadHelp(Me)
            OpenSV("Qry_roster_load_project")
            ' Loops over rows 0 to MaxRowSV; with no rows MaxRowSV is taken as -1, so the loop
            ' does not run and Shown later reports the empty event list.
            For ctr As Integer = 0 To MaxRowSV
                ' Each event's name is shown and its roster_project_id is stored with it for the
                ' duty query.
                Tool_ComboBuild(Project, ViewSV("roster_project", ctr), ViewSV("roster_project_id", ctr))
            Next ctr
        Catch ex As Exception
            err("Roster Association Load", ex, "", 0)
        End Try
    End Sub
    Private Sub a_duty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles a_duty.SelectedIndexChanged
        Try
            If a_duty.SelectedIndex > -1 Then
                ' Rebuilds the people list from scratch each time the duty changes, filtering on
                ' the id stored with the selected duty.
                loading_program = -1
                people_a.Items.Clear()
                OpenSV("SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & ComboItemD(a_duty, -1) & ";")
                For ctr As Integer = 0 To MaxRowSV
                    Dim a_person As String = Roster_Surname(ctr) & " " & Given_Name("QRY_1", ctr, Dtset_S_V)
                    ' Entries read "Surname Given", with " + Family" added when add_family is 1,
                    ' and carry roster_people_id as their item value.
                    If ViewSV("add_family", ctr) = 1 Then
                        a_person = a_person & " + Family"
                    End If
                    ListBuild(people_a, a_person, ViewSV("roster_people_id", ctr))
                Next ctr
                If people_a.Items.Count > 0 Then
                    ' Selecting the first person raises people_a_SelectedIndexChanged, which
                    ' builds the association lists; with no people the editing panel is disabled
                    ' instead.
                    people_a.SelectedIndex = 0
                    Panel1.Enabled = True
                Else
                    Panel1.Enabled = False
                End If
            End If
        Catch ex As Exception
            err("Roster Association Duty", ex, "", 0)
        End Try
    End Sub
    Private Sub people_a_SelectedIndexChanged(sender As Object, e As EventArgs) Handles people_a.SelectedIndexChanged
        Try
            ' Get the person
            If people_a.SelectedIndex > -1 Then
                Dim Person1 As Integer = CInt(ListItemD(people_a, -1))
                Dim Person2 As Integer
                Dim a_family As String
                Dim a_duty As String
                Dim a_event As String
                ' Skips the rebuild when the same person is selected again and the lists are
                ' already filled; the option handlers clear last_done to force it.
                If do_a.Items.Count > 0 AndAlso last_done = Person1 Then
                    Exit Sub
                End If
                CursorBusy()
                ' Both lists are cleared and refilled, and each checked option appends its own
                ' entries, so with several options checked the lists hold the union of their rows.
                dont_a.Items.Clear()
                do_a.Items.Clear()
                last_done = Person1
                'If they want the current duty
                If Current_duty.Checked Then
                    ' Copies every other person on this duty into both lists, using the same text
                    ' and id as in people_a.
                    For ctr As Integer = 0 To people_a.Items.Count - 1
                        If ctr <> people_a.SelectedIndex Then
                            ListBuild(do_a, ListDesc(people_a, ctr), ListItemD(people_a, ctr))
                            ListBuild(dont_a, ListDesc(people_a, ctr), ListItemD(people_a, ctr))
                        End If
                    Next ctr
                End If
                'If they want the current event
                If Current_event.Checked Then
                    ' Lists everyone in the roster project given by Roster_id except the selected
                    ' person, shown as "duty \ name".
                    OpenSV("SELECT * FROM [qry_roster_load_people_association] WHERE [roster_project_id] = " & Roster_id & ";")
                    For ctr As Integer = 0 To MaxRowSV
                        Person2 = CInt(ViewSV("roster_people_id", ctr))
                        If Person1 <> Person2 Then
                            a_family = Roster_Surname(ctr) & " " & Given_Name("QRY_1", ctr, Dtset_S_V)
                            If ViewSV("add_family", ctr) = 1 Then
                                a_family = a_family & " + Family"
                            End If
                            a_duty = Duty_Fix(ViewSV("duty", ctr))
                            ListBuild(do_a, a_duty & " \ " & a_family, Person2)
                            ListBuild(dont_a, a_duty & " \ " & a_family, Person2)
                        End If
                    Next ctr
                End If
                'If they want all events
                If All_event.Checked Then
                    ' Same as the current event option but across every project, with the event
                    ' name prefixed: "event \ duty \ name".
                    OpenSV("qry_roster_load_people_association")
                    For ctr As Integer = 0 To MaxRowSV
                        Person2 = CInt(ViewSV("roster_people_id", ctr))
                        If Person1 <> Person2 Then
                            a_family = Roster_Surname(ctr) & " " & Given_Name("QRY_1", ctr, Dtset_S_V)
                            If ViewSV("add_family", ctr) = 1 Then
                                a_family = a_family & " + Family"
                            End If
                            a_duty = Duty_Fix(ViewSV("duty", ctr))
                            a_event = ViewSV("roster_project", ctr)
                            ListBuild(do_a, a_event & " \ " & a_duty & " \ " & a_family, Person2)
                            ListBuild(dont_a, a_event & " \ " & a_duty & " \ " & a_family, Person2)
                        End If
                    Next ctr
                End If
                'If they want the associations only
                If Asssociation_only.Checked Then
                    ' Lists only people already linked to Person1, each one pre-checked;
                    ' loading_selected is -1 here so SetItemChecked does not write the rows again.
                    loading_selected = -1
                    OpenSV("SELECT * FROM [qry_roster_load_associate_people] WHERE [roster_people_id]=" & Person1)
                    For ctr As Integer = 0 To MaxRowSV
                        Person2 = CInt(ViewSV("to_be_connected", ctr))
                        If Person1 <> Person2 Then
                            a_family = Roster_Surname(ctr) & " " & Given_Name("QRY_1", ctr, Dtset_S_V)
                            If ViewSV("add_family", ctr) = 1 Then
                                a_family = a_family & " + Family"
                            End If
                            a_duty = Duty_Fix(ViewSV("duty", ctr))
                            a_event = ViewSV("roster_project", ctr)
                            ListBuild(do_a, a_event & " \ " & a_duty & " \ " & a_family, Person2)
                            ' The entry just added is the last one, so Count - 1 is its index for
                            ' checking.
                            do_a.SetItemChecked(do_a.Items.Count - 1, True)
                        End If
                    Next ctr
                    ' Rows from the not-to-be-connected side go only to dont_a, pre-checked the
                    ' same way.
                    OpenSV("SELECT * FROM [qry_roster_load_not_associate_people] WHERE [roster_people_id]=" & Person1)
                    For ctr As Integer = 0 To MaxRowSV
                        Person2 = ViewSV("not_to_be_connected", ctr)
                        If Person1 <> Person2 Then
                            a_family = Roster_Surname(ctr) & " " & Given_Name("QRY_1", ctr, Dtset_S_V)
                            If ViewSV("add_family", ctr) = 1 Then
                                a_family = a_family & " + Family"
                            End If
                            a_duty = Duty_Fix(ViewSV("duty", ctr))
                            a_event = ViewSV("roster_project", ctr)
                            ListBuild(dont_a, a_event & " \ " & a_duty & " \ " & a_family, Person2)
                            dont_a.SetItemChecked(dont_a.Items.Count - 1, True)
                        End If
                    Next ctr
                    loading_selected = 0
                End If
                'If not an Association Only.
                If Not Asssociation_only.Checked Then
                    ' For the browsing options, stored links are shown by checking every entry
                    ' whose id matches a saved row; an id listed more than once, as with all
                    ' events, is checked on each of its entries.
                    loading_selected = -1
                    OpenSV("SELECT * FROM [tbl_roster_not_connected] WHERE [roster_people_id] = " & Person1 & ";")
43:
                    For ctr As Integer = 0 To MaxRowSV
                        Person2 = ViewSV("not_to_be_connected", ctr)
                        For ictr As Integer = 0 To dont_a.Items.Count - 1
                            If ListItemD(dont_a, ictr) = Person2 Then
                                dont_a.SetItemChecked(ictr, True)
                            End If
                        Next ictr
                    Next ctr
                    OpenSV("SELECT * FROM [tbl_roster_to_connected] WHERE [roster_people_id] = " & Person1 & ";")
45:
                    For ctr As Integer = 0 To MaxRowSV
                        Person2 = ViewSV("to_be_connected", ctr)
                        For ictr As Integer = 0 To do_a.Items.Count - 1
                            If ListItemD(do_a, ictr) = Person2 Then
                                do_a.SetItemChecked(ictr, True)
                            End If
                        Next ictr
                    Next ctr
                    loading_selected = 0
                End If
                If Asssociation_only.Checked Then
                    ' With association only checked and both lists empty, the person has no saved
                    ' links; the cursor is freed first so it is not busy while the message box is
                    ' open.
                    If dont_a.Items.Count = 0 And do_a.Items.Count = 0 Then
                        CursorFree()
                        MsgBox("No Associations have been created", MsgBoxStyle.Information, Pc)
                    End If
                End If
                CursorFree()
            End If
        Catch ex As Exception
            err("Roster Association People", ex, "", 0)
        End Try
    End Sub
    Private Sub do_a_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles do_a.ItemCheck
        Try
            ' Ignores checks made by the code while lists are being loaded.
            If loading_selected = -1 Then
                Exit Sub
            End If
            Dim New_Value As Integer = e.NewValue
            Dim Item As Integer = e.Index
            If do_a.SelectedIndex > -1 Then
                ' Person1 is the id of the entry selected in do_a and Person2 is the person
                ' selected in people_a.
                Dim Person1 As Integer = CInt(ListItemD(do_a, -1))
                Dim Person2 As Integer = CInt(ListItemD(people_a, -1))
                ' Keeps the two lists exclusive: if the same id is already checked on the never
                ' list, the new check is reversed by setting NewValue to Unchecked and nothing is
                ' written.
                For ctr As Integer = 0 To dont_a.Items.Count - 1
                    If dont_a.GetItemChecked(ctr) Then
                        If ListItemD(dont_a, ctr) = Person1 Then
                            MsgBox("Unable to select " & ListDesc(do_a, -1) & " on the " & Chr(39) & "Associate Where Possible" & Chr(39) & " list because they have already been selected on the " & Chr(39) & "Never Associate With" & Chr(39) & " list",
                            MsgBoxStyle.Information, Pc)
                            e.NewValue = CheckState.Unchecked
                            Exit Sub
                        End If
                    End If
                Next ctr
                'This is for the association part to the table to be connected
                OpenSE("SELECT * FROM [tbl_roster_to_connected] WHERE [roster_people_id] = " & Person2 & " AND [to_be_connected] = " & Person1 & ";")
                Dim Save_Data As Integer = 0
                If e.NewValue = CheckState.Checked Then
                    If MaxRowSE = -1 Then
                        Save_Data = -1
                        AddRowSE()
                        RowDataSE("roster_people_id", Person2)
                        RowDataSE("to_be_connected", Person1)
                        UpdateRowSE()
                    End If
                ElseIf MaxRowSE > -1 Then
                    Save_Data = -1
                    DeleteAllRowsSE()
                End If
                ' Saves only when a row was added or deleted, leaving the table untouched
                ' otherwise.
                If Save_Data = -1 Then
                    SaveSE()
                End If
                'This is for the association part to the table to be Person2
                OpenSE("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & Person2 & " AND [roster_people_id] = " & Person1 & ";")
                Save_Data = 0
                If e.NewValue = CheckState.Checked Then
                    If MaxRowSE = -1 Then
                        Save_Data = -1
                        AddRowSE()
                        RowDataSE("roster_people_id", Person1)
                        RowDataSE("to_be_connected", Person2)
                        UpdateRowSE()
                    End If
                ElseIf MaxRowSE > -1 Then
                    Save_Data = -1
                    DeleteAllRowsSE()
                End If
                If Save_Data = -1 Then
                    SaveSE()
                End If

                'Allows Cloud Connection
                If Cloud_Active = -1 Then
                    ' Record layout is the code "41", Person2, Person1 and the new check state,
                    ' joined by the ☺ character; for example checking person 12 for person 7 gives
                    ' "41☺7☺12☺1", since Checked is 1.
                    Create_Cloud_Association_Records("41" & "☺" & Person2 & "☺" & Person1 & "☺" & e.NewValue)
                End If

            End If
        Catch ex As Exception
            err("Roster Association Do Item Check", ex, "", 0)
        End Try
    End Sub
    Private Sub do_a_SelectedIndexChanged(sender As Object, e As EventArgs) Handles do_a.SelectedIndexChanged

    End Sub

    Private Sub dont_a_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles dont_a.ItemCheck
        Try
            ' Ignores checks made by the code while lists are being loaded.
            If loading_selected = -1 Then
                Exit Sub
            End If
            Dim New_Value As Integer = e.NewValue
            Dim Item As Integer = e.Index
            If dont_a.SelectedIndex > -1 Then
                ' Person1 is the id of the entry selected in dont_a and Person2 is the person
                ' selected in people_a.
                Dim Person1 As Integer = CInt(ListItemD(dont_a, -1))
                Dim Person2 As Integer = CInt(ListItemD(people_a, -1))
                ' Mirror of the do_a rule: an id already checked on the associate list cannot also
                ' be checked here, so the check is reversed and nothing is saved.
                For ctr As Integer = 0 To do_a.Items.Count - 1
                    If do_a.GetItemChecked(ctr) Then
                        If ListItemD(do_a, ctr) = Person1 Then
                            MsgBox("Unable to select " & ListDesc(dont_a, -1) & " on the " & Chr(39) & "Never Associate With" & Chr(39) & " list because they have already been selected on the " & Chr(39) & "Associate Where Possible" & Chr(39) & " list",
                            MsgBoxStyle.Information, Pc)
                            e.NewValue = CheckState.Unchecked
                            Exit Sub
                        End If
                    End If
                Next ctr
                'This is for the not be connected part to the table Person2 not to be connected to Person1 being the roster_people_id table
                OpenSE("SELECT * FROM [tbl_roster_not_connected] WHERE [roster_people_id] = " & Person2 & " AND [not_to_be_connected] = " & Person1 & ";")
                Dim Save_Data As Integer = 0
                If e.NewValue = CheckState.Checked Then
                    If MaxRowSE = -1 Then
                        Save_Data = -1
                        AddRowSE()
                        RowDataSE("roster_people_id", Person2)
                        RowDataSE("not_to_be_connected", Person1)
                        UpdateRowSE()
                    End If
                ElseIf MaxRowSE > -1 Then
                    Save_Data = -1
                    DeleteAllRowsSE()
                End If
                If Save_Data = -1 Then
                    SaveSE()
                End If
                'This is for the not be connected part of the table Person1 not to be connected to Person2 being the roster_people_id table
                OpenSE("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & Person2 & " AND [roster_people_id] = " & Person1 & ";")
                Save_Data = 0
                If e.NewValue = CheckState.Checked Then
                    If MaxRowSE = -1 Then
                        Save_Data = -1
                        AddRowSE()
                        RowDataSE("roster_people_id", Person1)
                        RowDataSE("not_to_be_connected", Person2)
                        UpdateRowSE()
                    End If
                ElseIf MaxRowSE > -1 Then
                    Save_Data = -1
                    DeleteAllRowsSE()
                End If
                If Save_Data = -1 Then
                    SaveSE()
                End If

                'Allows Cloud Connection
                If Cloud_Active = -1 Then
                    ' Same record layout as the associate list, with code "42" in place of "41".
                    Create_Cloud_Association_Records("42" & "☺" & Person2 & "☺" & Person1 & "☺" & e.NewValue)
                End If

            End If
        Catch ex As Exception
            err("Roster Association Don't Item Check", ex, "", 0)
        End Try
    End Sub
    Private Sub dont_a_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dont_a.SelectedIndexChanged

    End Sub
    Private Sub Current_event_CheckedChanged(sender As Object, e As EventArgs) Handles Current_event.CheckedChanged
        ' Each option handler forces a full rebuild for the current person once the form has been
        ' shown.
        If loaded <> 0 Then
            last_done = -1
            Call people_a_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub
    Private Sub Current_duty_CheckedChanged(sender As Object, e As EventArgs) Handles Current_duty.CheckedChanged
        If loaded <> 0 Then
            last_done = -1
            Call people_a_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub
    Private Sub All_event_CheckedChanged(sender As Object, e As EventArgs) Handles All_event.CheckedChanged
        If loaded <> 0 Then
            last_done = -1
            Call people_a_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub
    Private Sub Asssociation_only_CheckedChanged(sender As Object, e As EventArgs) Handles Asssociation_only.CheckedChanged
        If loaded <> 0 Then
            last_done = -1
            Call people_a_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub
    Private Sub Roster_Association_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Marks the form as shown, so option changes from now on rebuild the lists.
        loaded = -1
        If Project.Items.Count > 0 Then
            ' Selecting an event by pass1 starts the chain that fills duties, people and both
            ' association lists.
            Project.SelectedIndex = pass1
        Else
            MsgBox("Unable to Add people as no Events have been added to the Roster Setup area." &
                    "The Roster Setup area can be accessed from the Main Menu then Choose Setup and select Rosters.",
                    MsgBoxStyle.Information, Pc)
            ' With no events there is nothing to associate, so the form closes right after the
            ' message.
            Me.Close()
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        ' Opens the help topic named by the form's Tag.
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Project_Click(sender As Object, e As EventArgs) Handles Project.Click

    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Try
            ' Clearing duties first means an event with no duties leaves the duty list empty and
            ' does not raise a people reload.
            a_duty.Items.Clear()
            If Project.SelectedIndex > -1 Then
                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & Tool_ComboItemD(Project, -1) & ";")
                For ctr As Integer = 0 To MaxRowSV
                    ComboBuild(a_duty, Duty_Fix(ViewSV("duty", ctr)), ViewSV("duty_id", ctr))
                Next ctr
                If a_duty.Items.Count > 0 Then
                    ' pass2 picks the starting duty only once; it is reset to -1, so later event
                    ' changes start at the first duty.
                    If pass2 > -1 Then
                        a_duty.SelectedIndex = pass2
                        pass2 = -1
                    Else
                        a_duty.SelectedIndex = 0
                    End If
                End If
            End If
        Catch ex As Exception
            err("Roster Association Load Duties", ex, "", 0)
        End Try
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub
End Class
