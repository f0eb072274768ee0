''' <summary>
''' Lets the user pick roster projects, their duties and a date range, then shows
''' Roster_Auto_Build_Progress modally after storing the build parameters in shared variables. Load
''' fills the project list, and Shown checks the project whose index is in pass1. Checking a project
''' runs ItemCheck, which reloads the duty and date lists and enables the panels. Build validates
''' the choices, joins the checked projects and duties into OR filter strings, works out an extra
''' look-back date range, and sets PassA to PassD, reset_roster and pass1 before opening the
''' progress dialog. The shared pass1 also decides the Options button image after the options dialog
''' closes.
''' </summary>
Public Class Roster_Auto_Build
    ''' <summary>
    ''' Stays 0 until Shown sets it to -1; Load checks it so a later Load does not reload the lists.
    ''' </summary>
    Dim loaded As Integer

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub Roster_Auto_Build_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()

        ' Runs before InitializeComponent, while the designer's controls do not exist yet;
        ' Scale_Mode_Rescale_Set runs after them.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Auto_Build_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If loaded = -1 Then Exit Sub
            LoadHelp(Me)
            Change_To_Arial_10_Font(Project_output)
            Change_To_Arial_10_Font(Order)

            OpenSV("Qry_roster_load_project")
            ' MaxRowSV is an inclusive upper bound; each row adds a project name with its
            ' roster_project_id as the item's data.
            For i2 = 0 To MaxRowSV 'Loops for each project to be added to the roster module
                ListBuild(Project_output, DB_Family_View_Single.ViewSV("roster_project", i2), DB_Family_View_Single.ViewSV("roster_project_id", i2))
            Next
            ' The options form's Load and Shown handlers run here, without showing it, so view_back
            ' can be read at build time even if Options was never opened.
            Roster_Auto_Build_Options.Roster_Auto_Build_Options_Load(Me, Dummy)
            Roster_Auto_Build_Options.Roster_Auto_Build_Options_Shown(Me, Dummy)
        Catch ex As Exception
            err("Roster Auto Build Load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to the Build button, not a remove button.
    ''' </summary>
    Private Sub btn_Remove_Click(sender As Object, e As EventArgs) Handles btn_Build.Click

        Try

            Dim Build_start, Build_finish, Build_More_Start, Build_More_Stop As String
            Build_start = ""
            Build_finish = ""
            Build_More_Start = ""
            Build_More_Stop = ""

            ' Starts at 0 and becomes -1 at the first checked duty, so 0 after the loop means no
            ' duty is checked.
            Dim count2 As Integer
            For i = 0 To Order.Items.Count - 1
                If Order.GetItemChecked(i) = True Then
                    count2 = -1
                    Exit For
                End If
            Next i

            If count2 = 0 Then
                MsgBox("Please select a duty to build first", vbInformation, Pc)
                Exit Sub
            End If
            ' Start has no items when no dates were found for the checked projects.
            If start.Items.Count = 0 Then
                MsgBox("Unable to build a Roster as no dates exist for this Event yet.", vbInformation, Pc)
                Exit Sub
            End If

            If start.SelectedIndex = -1 Then
                MsgBox("Please select a start date to build the roster from", vbInformation, Pc)
                Exit Sub
            End If
            If finish.SelectedIndex = -1 Then
                MsgBox("Please select a finish date to build the roster from", vbInformation, Pc)
                Exit Sub
            End If
            If clean_spots_first.Checked = True Then

                If MsgBox("You have chosen to build a roster from scratch, only those duties you have selected in the auto build will be rebuilt, all other duties remain unchanged." & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
            End If

            'Ok, let's set up the parameters here and let the console do all of the work!
            Dim start1 As String = ListDesc(start, -1)
            Dim finish1 As String = ListDesc(finish, -1)
            Correct_Date_Order(start1, finish1)


            ' If ListItemD gives 3 and 7 for two checked projects, this becomes
            ' "[Roster_project_id]=3 OR [Roster_project_id]=7"; it stays empty when none are
            ' checked.
            roster_build_project = ""
            Dim countP As Integer
            countP = 0
            For i = 0 To Project_output.Items.Count - 1
                If Project_output.GetItemChecked(i) = True Then
                    If countP = 0 Then
                        countP = 1
                        roster_build_project = "[Roster_project_id]=" & ListItemD(Project_output, i)
                    Else
                        roster_build_project = roster_build_project & " OR [Roster_project_id]=" & ListItemD(Project_output, i)
                    End If
                End If
            Next i

            ' Built the same way for duties, following the current top-to-bottom order of the
            ' Order list, which the up and down buttons change.
            roster_build_duty = ""
            Dim countD As Integer
            countD = 0
            For i = 0 To Order.Items.Count - 1
                If Order.GetItemChecked(i) = True Then
                    If countD = 0 Then
                        countD = 1
                        roster_build_duty = "[Duty_id]=" & ListItemD(Order, i)
                    Else
                        roster_build_duty = roster_build_duty & " OR [Duty_id]=" & ListItemD(Order, i)
                    End If
                End If
            Next i

            ' Relies on Load having run the options form's handlers, so view_back is filled even
            ' if Options was never opened.
            roster_look_back = Roster_Auto_Build_Options.view_back.SelectedIndex

            Build_start = ListDesc(start, -1)
            Build_finish = ListDesc(finish, -1)
            Correct_Date_Order(Build_start, Build_finish)

            Dim DateSeltIndex2 As Integer
            ' The date lists come from a query sorted newest first, so a higher index is an
            ' earlier date, and the larger of the two selected indices is the earlier end of the
            ' range.
            If roster_look_back > 0 Then
                If start.SelectedIndex > finish.SelectedIndex Then
                    DateSeltIndex2 = start.SelectedIndex
                Else
                    DateSeltIndex2 = finish.SelectedIndex
                End If
                ' Shrinks the look-back until it fits the list. With dates at indices 0 to 9, an
                ' earliest index of 7 and a look-back of 4: 11 and 10 are too far, so at 2
                ' Build_More_Start is item 9 and Build_More_Stop is item 8, the date just before
                ' the range. If the look-back reaches 0, both stay empty.
                Do Until roster_look_back = 0

                    If DateSeltIndex2 + roster_look_back > start.Items.Count - 1 Then
                        ' This decrements the shared roster_look_back itself, so its final value
                        ' is the look-back actually used.
                        roster_look_back = roster_look_back - 1
                    Else
                        Build_More_Start = ListDesc(start, DateSeltIndex2 + roster_look_back)
                        Build_More_Stop = ListDesc(start, DateSeltIndex2 + 1)
                        Exit Do
                    End If
                Loop
            Else
                ' With no look-back, the extra range starts at the build start and has no stop
                ' date.
                Build_More_Start = Build_start
                Build_More_Stop = ""
            End If

            reset_roster = -1

            PassA = Build_start
            PassB = Build_finish
            PassC = Build_More_Start
            PassD = Build_More_Stop
            ' pass1 is shared with the Options button and Shown, so this value is read by whatever
            ' runs next.
            pass1 = -1

            Roster_Auto_Build_Progress.ShowDialog(Me)


        Catch ex As Exception
            Dim esMethodName As String = "Roster Auto Build - Build Button"
            err(esMethodName, ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the clicked item's new state comes from
    ''' e.NewValue and every other item's from GetItemChecked.
    ''' </summary>
    Private Sub Project_output_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Project_output.ItemCheck

        Try

            ' The lists and option controls are reset on every check change and refilled below
            ' from the projects that will be checked.
            start.Items.Clear()
            finish.Items.Clear()
            Order.Items.Clear()

            btn_up.Enabled = False
            btn_down.Enabled = False
            clean_spots_first.Enabled = False
            Option2.Enabled = False
            Dim count As Integer
            Dim output3 As String = ""
            count = 0
            For i = 0 To Project_output.Items.Count - 1

                If i = e.Index Then

                    If e.NewValue = CheckState.Checked Then
                        count = count + 1
                        output3 = output3 & "[roster_project_id]=" & ListItemD(Project_output, i) & " OR "
                    Else
                    End If
                ElseIf Project_output.GetItemChecked(i) Then
                    count = count + 1
                    output3 = output3 & "[roster_project_id]=" & ListItemD(Project_output, i) & " OR "
                Else

                End If
            Next i
            ' With more than one project checked, duty labels are prefixed with their project name
            ' so duties from different projects can be told apart.
            Dim name_m As Integer
            If count > 1 Then
                name_m = -1
            Else : name_m = 0
            End If

            ' Strips the trailing " OR " (4 characters), so "[roster_project_id]=5 OR " becomes "
            ' ([roster_project_id]=5)"; the leading space is needed because the date query has no
            ' space after "where".
            If Len(output3) > 0 Then
                output3 = Left1(output3, Len(output3) - 4)
                output3 = " (" & output3 & ")"
            End If

            ' When the last checked project is unchecked, the lists stay empty and only the
            ' controls disabled above change state.
            If Len(output3) > 0 Then

                OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE " & output3 & ";")
                ' Loads the project table for the LRow2 lookups that fetch each duty's project
                ' name.
                OpenSV2("tbl_roster_project")

                For i2 = 0 To MaxRowSV
                    If name_m = -1 Then
                        Dim num1 As Integer = DB_Family_View_Single.ViewSV("roster_project_id", i2)
                        Dim row As Object = DataRow_Retrieve_Data.LRow2("Roster_project_id =" & num1)
                        If row.length > 0 Then
                            Dim project As String = Vrow(row(0)("roster_project"))
                            ListBuild(Order, project & " / " & Duty_Fix(DB_Family_View_Single.ViewSV("duty", i2)), DB_Family_View_Single.ViewSV("duty_id", i2))

                        End If
                    Else
                        ListBuild(Order, Duty_Fix(DB_Family_View_Single.ViewSV("duty", i2)), DB_Family_View_Single.ViewSV("duty_id", i2))

                    End If

                Next
                ' GROUP BY gives each date once, and DESC puts the newest first, which the
                ' look-back index arithmetic depends on.
                OpenSV("SELECT tbl_roster_date.Date1 From tbl_roster_date where" & output3 & " GROUP BY tbl_roster_date.Date1 ORDER BY tbl_roster_date.Date1 DESC;")

                Dim output4 As String
                For i2 = 0 To MaxRowSV
                    output4 = Date_Short_Time(DB_Family_View_Single.ViewSV("Date1", i2))
                    ' Empty formatted dates are skipped in both lists, so start and finish keep
                    ' the same items at the same indices.
                    If Len(output4) > 0 Then
                        start.Items.Add(output4)
                        finish.Items.Add(output4)
                    End If
                Next

                ' Duty controls need at least one duty, and build controls also need at least one
                ' date; each lookup selects the newest date for both ends.
                If Order.Items.Count > 0 Then
                    Panel1.Enabled = True
                    Btn_Tag.Enabled = True
                    btn_untag.Enabled = True
                    If start.Items.Count > 0 Then
                        start.SelectedIndex = 0
                        finish.SelectedIndex = 0
                        Panel2.Enabled = True
                        btn_Build.Enabled = True
                        btn_Options.Enabled = True
                        clean_spots_first.Enabled = True
                        Option2.Enabled = True
                        Panel3.Enabled = True
                    Else
                        Panel2.Enabled = False
                        btn_Build.Enabled = False
                        btn_Options.Enabled = False
                        Panel3.Enabled = False
                    End If
                Else
                    Btn_Tag.Enabled = False
                    btn_untag.Enabled = False
                    Panel1.Enabled = False
                    Panel2.Enabled = False
                    Panel3.Enabled = False
                    btn_Build.Enabled = False
                    btn_Options.Enabled = False

                End If
            End If


        Catch ex As Exception
            Dim esMethodName As String = "Roster Auto Build - Load Dates In"
            err(esMethodName, ex, "", 0)
        End Try

    End Sub


    Private Sub Project_output_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project_output.SelectedIndexChanged

    End Sub

    Private Sub btn_Options_Click_1(sender As Object, e As EventArgs) Handles btn_Options.Click

        Roster_Auto_Build_Options.ShowDialog()
        ' The image is chosen from the pass1 value present when the options dialog closes.
        If pass1 = 0 Then
            btn_Options.Image = My.Resources.Resources.Roster_Build_None
        Else
            btn_Options.Image = My.Resources.Resources.Roster_Build_active
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Move_Up(Order) = True Then

        End If
    End Sub

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Move_Down(Order) = True Then

        End If
    End Sub

    Private Sub Order_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Order.SelectedIndexChanged
        ' The move buttons are enabled once, the first time a duty is selected.
        If Order.Items.Count > 0 And btn_up.Enabled = False Then
            btn_up.Enabled = True
            btn_down.Enabled = True
        End If
    End Sub

    Private Sub Roster_Auto_Build_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Set before the check below, so a Load that runs again returns early.
            loaded = -1
            Project_output.SelectedIndex = pass1
            ' Checking the item raises ItemCheck, which loads that project's duties and dates; an
            ' out-of-range pass1 raises an exception that the empty Catch swallows.
            Project_output.SetItemChecked(Project_output.SelectedIndex, True)
            ' Reset so that pass1 carries no project index into the Options and Build handlers.
            pass1 = 0
        Catch ex As Exception

        End Try
    End Sub



    Private Sub btn_Duty_tag_Click(sender As Object, e As EventArgs) Handles Btn_Tag.Click
        Dim n As Integer

        ' Checks every duty; the untag button below clears them all the same way.
        For n = 0 To Order.Items.Count - 1

            Order.SetItemChecked(n, True)

        Next
    End Sub

    Private Sub btn_duty_Untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        Dim n As Integer

        For n = 0 To Order.Items.Count - 1

            Order.SetItemChecked(n, False)

        Next
    End Sub


End Class
