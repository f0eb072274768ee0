' Lets the user choose which students one adult may pick up, and saves those choices as link rows.
' When the form is shown it fills three checked lists: Link_files through
' Load_Link_Create_Students_Link3, Student_DB from Master_Table, and Student_Visitor from an
' offline visitor query. The adult's ids arrive in pass1 to pass3. Btn_Create_Link_Click deletes
' the adult's rows in the four tbl_Sign_Link_pickup tables, then writes one row per ticked
' student. Selection handlers share Changing_Select_Index and the Current_loaded_* indices, so
' highlighting one list clears the others without the handlers re-entering each other.
Imports System.IO
Imports TXTextControl

Public Class Link_D_Student
#Region "DIM ALL VARIABLES USED IN THIS FORM"
    ''' <summary>
    ''' Set to -1 whenever an entry in Link_files or Student_DB is ticked or unticked. Set back to 0
    ''' after Sign_Add_Shown fills the lists and after a link is saved. Btn_Close_Click reads it to
    ''' offer saving before closing.
    ''' </summary>
    Dim Change As Integer
    Dim First_time_Tab As Integer
    ''' <summary>
    ''' While this is -1, each SelectedIndexChanged handler still records the new index but returns
    ''' before calling its *_Change routine, so clearing another list's selection from inside one
    ''' routine does not cascade back.
    ''' </summary>
    Dim Changing_Select_Index As Integer  'when records are being added / merged selected index change is not fired
    ''' <summary>
    ''' Index last seen for Link_files. A SelectedIndexChanged reporting this same index returns at
    ''' once, and the other lists' *_Change routines reset it to -1.
    ''' </summary>
    Dim Current_loaded_Student1_index As Integer = -1 'holds current select index
    ''' <summary>
    ''' Same role for Student_DB.
    ''' </summary>
    Dim Current_loaded_Student2_index As Integer = -1 'holds current select index
    ''' <summary>
    ''' Same role for Student_Visitor.
    ''' </summary>
    Dim Current_loaded_Student3_index As Integer = -1 'holds current select index
    Dim Current_loaded_Class1_index As Integer = -1 'holds current select index
    Dim Current_loaded_Class2_index As Integer = -1 'holds current select index
    Dim Current_loaded_Pickup1_index As Integer = -1 'holds current select index
    Dim Current_loaded_Pickup2_index As Integer = -1 'holds current select index
    Dim Current_loaded_Pickup3_index As Integer = -1 'holds current select index
    ''' <summary>
    ''' Filter settings passed unchanged to every Load_Link_Create_Students_Link3 call. Option 4 is
    ''' the All Students view set on load; Btn_All_link_filter_Click replaces all three values from
    ''' the filter dialog.
    ''' </summary>
    Dim Student_load_Option As Integer
    Dim Student_load_Class_Filter As Integer
    Dim Student_load_No_pickups As Integer
    ''' <summary>
    ''' Copied from pass1, pass2 and pass3 in Sign_Add_Shown. Adult_mode_in of 1 sends new links to
    ''' tbl_Sign_Link_pickup1 or 3, and any other value sends them to pickup2 or 4.
    ''' Load_Pickup_Links uses the same value to pick its pair of queries.
    ''' </summary>
    Dim Adult_id_in As Integer
    Dim person_id_in As Integer
    Dim Adult_mode_in As Integer
    ''' <summary>
    ''' Taken from PassA on load, so the closing message still names the adult after the properties
    ''' dialogs here overwrite PassA.
    ''' </summary>
    Dim Pickup_Name As String

#End Region

    ''' <summary>
    ''' Tears down the helper forms this screen uses and sets the three filter-active flags to 0, so
    ''' the next filter use starts inactive. On Error Resume Next lets each later Dispose run even
    ''' if an earlier one fails. Each Format_* form is disposed only when its matching *_on flag is
    ''' -1.
    ''' </summary>
    Private Sub Sign_Add_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Link_G_Student_Class_Pickup_Filters.Dispose()
        Format_Filter_Active = 0
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0

        If Format_data_on = -1 Then Format_Filters_Data.Dispose()
        If Format_more_on = -1 Then Format_Filters_More.Dispose()
        If Format_filters_on = -1 Then Format_Filters.Dispose()
        If Format_tagging_on = -1 Then Format_Filters_Tagging.Dispose()


        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The two Common_Scaling calls bracket InitializeComponent, one before the controls exist and
    ''' one after, so their places around it must be kept when editing the constructor.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub


    ''' <summary>
    ''' Applies Arial 10 to the three lists and takes the adult's name from PassA for the header and
    ''' the closing message. It also resets the list filter to option 4 with no class or no-pickup
    ''' filter. pass17 starts at 0 here and becomes -1 only after a successful save.
    ''' </summary>
    Private Sub Sign_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            Common_Scaling.Change_To_Arial_10_Font(Link_files)
            Common_Scaling.Change_To_Arial_10_Font(Student_DB)
            Common_Scaling.Change_To_Arial_10_Font(Student_Visitor)

            LoadHelp(Me)
            Pickup_label.Text = "Student Pickups for " & PassA
            Pickup_Name = PassA

            Student_load_Option = 4
            Student_load_Class_Filter = 0
            Student_load_No_pickups = 0
            pass17 = 0


        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Load", ex, "", 0)

        End Try
    End Sub

    Private Sub Sign_Add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' Only unsaved ticks prompt. Answering Yes runs the full save path, including its refusal
        ' when nothing is ticked.
        If Change = -1 Then
            If MsgBox("Do you wish to attach the Students selected before exiting?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                Btn_Create_Link.PerformClick()
            End If
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills all three lists and then reads the adult being linked. Link_files must be loaded
    ''' before Pickup_Link_find_Students3 receives it with the other two lists. pass1 to pass3 are
    ''' read only after the master-table dialog and the list loads, so those globals must still hold
    ''' what the opener set. Change is reset last, so ticks made while filling do not count as user
    ''' edits.
    ''' </summary>
    Private Sub Sign_Add_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim Set_it As Integer
        Try
            If Set_it = -1 Then
                Exit Sub
            Else
                Set_it = -1
            End If

            CursorBusy()
            Student_DB.Items.Clear()
            ' Format_Progress_Run and Sort_Force_Indiviudal_Family_Order are globals in effect
            ' while Build_Master_Table_Progress runs. The sort override is switched on only for
            ' that modal dialog and switched off straight after.
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            ' Each Master_Table row becomes one Student_DB entry. Columns 0 and 1, joined by a
            ' space, form the text. Columns 2 and 3 pass through Val, so text that does not start
            ' with a number becomes 0.
            If Master_Table.Rows.Count > 0 Then
                For X = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Student_DB, Master_Table.Rows(X).Item(0) & " " & Master_Table.Rows(X).Item(1), Val(Master_Table.Rows(X).Item(2)), Val(Master_Table.Rows(X).Item(3)), -7)
                Next X
            End If

            Student_Visitor.Items.Clear()
            OpenSV("Qry_Sign_Offline_Visitor_Student_Load_Names")
            ' MaxRowSV is -1 when the query returns nothing, so the loop runs from 0 to -1 and the
            ' list stays empty.
            For X = 0 To MaxRowSV

                ListBuild(Student_Visitor, ViewSV("Surname", X) & " " & ViewSV("Given", X), ViewSV("Student_id", X))
            Next X

            Student_load_Option = 4
            Student_load_Class_Filter = 0
            Student_load_No_pickups = 0
            ' Loads Link_files unfiltered, using the same defaults as Sign_Add_Load.
            Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Adult_id_in = pass1
            person_id_in = pass2
            Adult_mode_in = pass3
            Pickup_Link_find_Students3(Adult_id_in, person_id_in, Adult_mode_in, Link_files, Student_DB, Student_Visitor)

            Changing_Select_Index = 0

            CursorFree()
            ' If Link_files ends up empty, the form opens on tab index 1, which Student_DB_Change
            ' treats as the Student_DB tab.
            If Link_files.Items.Count = 0 Then
                Student_Tab.SelectedIndex = 1
            End If
            Change = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Shown", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ticks from stored links. Every tick in Link_files and Student_DB is cleared, then
    ''' two queries chosen by Adult_mode_in return the adult's linked student ids, and the
    ''' Link_files entry whose column 1 matches each id is ticked. Example: mode 1 and a returned
    ''' student_id of 57 tick the entry whose column 1 is 57; an id with no entry is skipped.
    ''' Student_DB is only cleared, never re-ticked. Each SetItemChecked raises the ItemCheck
    ''' handlers, which set Change to -1.
    ''' </summary>
    Sub Load_Pickup_Links()
        Dim xx As Integer
        Dim yy As String

        Try
            For x As Integer = 0 To Link_files.Items.Count - 1
                Link_files.SetItemChecked(x, False)
            Next
            For x As Integer = 0 To Student_DB.Items.Count - 1
                Student_DB.SetItemChecked(x, False)
            Next

            ' Mode 1 reads the two Online_Parent queries; any other mode reads the two
            ' Offline_Parent queries.
            If Adult_mode_in = 1 Then
                OpenSV("SELECT * FROM [Qry_Sign_1_Online_Parent_Pickup_Online_Students] Where [Adult_id]=" & Adult_id_in & ";")
                If MaxRowSV > -1 Then
                    For h = 0 To MaxRowSV
                        xx = ViewSV("student_id", h)
                        For x = 0 To Link_files.Items.Count - 1
                            ' Exit For stops at the first entry with this id, so only one entry
                            ' per returned id is ticked.
                            If ListItemD4(Link_files, 1, x) = xx Then
                                Link_files.SetItemChecked(x, True)
                                Exit For
                            End If
                        Next
                    Next
                End If


                OpenSV("SELECT * FROM [Qry_Sign_2_Online_Parent_Pickup_Offline_Students] Where [Adult_id]=" & Adult_id_in & ";")
                If MaxRowSV > -1 Then
                    For h = 0 To MaxRowSV
                        xx = ViewSV("student_id", h)
                        For x = 0 To Link_files.Items.Count - 1
                            If ListItemD4(Link_files, 1, x) = xx Then
                                Link_files.SetItemChecked(x, True)
                                Exit For
                            End If
                        Next
                    Next
                End If
            Else
                OpenSV("SELECT * FROM [Qry_Sign_3_Offline_Parent_Pickup_Online_Students] Where [Adult_id]=" & Adult_id_in & ";")
                If MaxRowSV > -1 Then
                    For h = 0 To MaxRowSV
                        xx = ViewSV("student_id", h)
                        For x = 0 To Link_files.Items.Count - 1
                            If ListItemD4(Link_files, 1, x) = xx Then
                                Link_files.SetItemChecked(x, True)
                                Exit For
                            End If
                        Next
                    Next
                End If
                OpenSV("SELECT * FROM [Qry_Sign_4_Offline_Parent_Pickup_Offline_Students] Where [Adult_id]=" & Adult_id_in & ";")
                If MaxRowSV > -1 Then
                    For h = 0 To MaxRowSV
                        xx = ViewSV("student_id", h)
                        For x = 0 To Link_files.Items.Count - 1
                            If ListItemD4(Link_files, 1, x) = xx Then
                                Link_files.SetItemChecked(x, True)
                                Exit For
                            End If
                        Next
                    Next
                End If
            End If

        Catch ex As Exception
            err("load_Pick_Link", ex, "", 0)

        End Try

    End Sub
    Sub load_Pickup_Visitors()
    End Sub
    ''' <summary>
    ''' Sets Hide_Format_Filters_process to 55, then opens the shared Format_Filters dialog. The
    ''' button shows the active icon when any of the three filter flags is nonzero. Student_DB is
    ''' then rebuilt from Master_Table the same way as in Sign_Add_Shown. Clearing and refilling the
    ''' list drops any ticks in Student_DB. Change is left as it was.
    ''' </summary>
    Private Sub btn_Filter_Student_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Filter_Student.Click
        Try
            Hide_Format_Filters_process = 55
            Format_Filters.ShowDialog()
            If Not Format_Filter_Active = 0 Or Not Format_Filter_Tagging_Active = 0 Or Not Format_Filter_More_Active = 0 Then
                btn_Filter_Student.Image = My.Resources.filters_Small_Active
            Else
                btn_Filter_Student.Image = My.Resources.filters_Small
            End If

            Student_DB.Items.Clear()
            Format_Progress_Run = 1
            Sort_Force_Indiviudal_Family_Order = -1
            Build_Master_Table_Progress.ShowDialog()
            Sort_Force_Indiviudal_Family_Order = 0
            If Master_Table.Rows.Count > 0 Then
                For x = 0 To Master_Table.Rows.Count - 1
                    ListBuild2(Student_DB, Master_Table.Rows(x).Item(0) & " " & Master_Table.Rows(x).Item(1), Val(Master_Table.Rows(x).Item(2)), Val(Master_Table.Rows(x).Item(3)), -7)
                Next x
            End If

            ' Highlighting the first entry goes through Student_DB's SelectedIndexChanged
            ' handling, which switches panels only when tab 1 is showing.
            If Student_DB.Items.Count > 0 Then Student_DB.SelectedIndex = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Filter Student", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Sends a double-click through the properties button, so it gets the same check that an entry
    ''' is highlighted.
    ''' </summary>
    Private Sub Student_DB_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        btn_Student_Properties.PerformClick()
    End Sub

    Private Sub Student_Visitor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Replaces the adult's whole set of pickup links with what is ticked now. Every row for the
    ''' adult in tbl_Sign_Link_pickup1 to 4 is deleted and saved first. Then one row is written per
    ''' ticked Link_files entry and one per ticked Student_DB entry, so an unticked student simply
    ''' loses the link. An exception rethrown from SaveSE ends the run in the outer Catch; rows
    ''' saved or deleted before it stay that way.
    ''' </summary>
    Private Sub Btn_Create_Link_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Create_Link.Click
        Try
            Dim Audit_message As String = ""
            Dim x As Integer
            Dim adult_id As Integer
            Dim person_id As Integer
            Dim student_idz As Integer
            Dim mode As Integer
            Dim PU_Record As Integer
            Dim pickup_type As Integer
            Dim unique_id As Integer

            ' The check comes before any delete, so refusing here leaves existing links untouched.
            If Student_DB.CheckedItems.Count = 0 And Link_files.CheckedItems.Count = 0 Then
                MsgBox("Please choose a student first before continuing to create a link", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            CursorBusy()

            ' Local copies let person_id be reused inside the Student_DB loop, while person_id_in
            ' keeps the adult's value for the reload at the end.
            adult_id = Adult_id_in
            person_id = person_id_in
            mode = Adult_mode_in

            'Audit logging the input values
            If Cloud_Active = -1 Then
                ' The audit string is 31 followed by mode, adult id and person id, each after a ☺
                ' separator; student entries and a Section1 marker are appended later. Example:
                ' mode 1, adult 12, person 34 and one ticked Link_files student 57 of type 1 give
                ' 31☺1☺12☺34☺57☺1☺Section1.
                Audit_message = "31"
                Audit_message = Audit_message & "☺" & mode
                Audit_message = Audit_message & "☺" & adult_id
                Audit_message = Audit_message & "☺" & person_id
            End If

            ' Deleting before inserting means a student ticked both before and now ends with one
            ' row, not two. MaxRowSE of -1 means the adult has no rows in that table, so the
            ' delete and save are skipped.
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup1] Where [adult_id]=" & adult_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If

            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup2] Where [adult_id]=" & adult_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If

            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup3] Where [adult_id]=" & adult_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If
            OpenSE("SELECT * FROM [tbl_Sign_Link_pickup4] Where [adult_id]=" & adult_id & ";")
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
            End If

            ' Column 1 of a Link_files entry holds the student id and column 3 the pickup type.
            ' IndexOf recovers the entry's position because CheckedItems holds the items
            ' themselves.
            For Each itm As Object In Link_files.CheckedItems
                x = Link_files.Items.IndexOf(itm)
                student_idz = ListItemD4(Link_files, 1, x)
                pickup_type = ListItemD4(Link_files, 3, x)

                If Cloud_Active = -1 Then
                    Audit_message = Audit_message & "☺" & student_idz & "☺" & pickup_type
                End If

                ' Table choice: in mode 1, type 1 goes to pickup1 and type 2 to pickup3. In other
                ' modes, type 1 goes to pickup2 and type 2 to pickup4. A type other than 1 or 2
                ' matches no Case, so that student appears in the audit string but gets no row.
                If mode = 1 Then
                    Select Case pickup_type
                        Case 1
                            OpenSE("tbl_Sign_Link_pickup1")
                            AddRowSE()
                            RowDataSE("Student_id", student_idz)
                            RowDataSE("Adult_id", adult_id)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                        Case 2
                            OpenSE("tbl_Sign_Link_pickup3")
                            AddRowSE()
                            RowDataSE("Student_id", student_idz)
                            RowDataSE("Adult_id", adult_id)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                    End Select

                Else
                    Select Case pickup_type
                        Case 1
                            OpenSE("tbl_Sign_Link_pickup2")
                            AddRowSE()
                            RowDataSE("Student_id", student_idz)
                            RowDataSE("Adult_id", adult_id)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                        Case 2
                            OpenSE("tbl_Sign_Link_pickup4")
                            AddRowSE()
                            RowDataSE("Student_id", student_idz)
                            RowDataSE("Adult_id", adult_id)
                            UpdateRowSE()
                            Try
                                SaveSE()
                            Catch ex As Exception
                                Throw
                            End Try
                    End Select
                End If

            Next

            ' Section1 separates the Link_files entries from the Student_DB person ids that follow
            ' in the audit string.
            If Cloud_Active = -1 Then
                Audit_message = Audit_message & "☺" & "Section1"
            End If

            ' Student_DB entries carry a person id in column 2. Each needs a
            ' tbl_Sign_Student_Online row. An existing row supplies its Student_id. Otherwise a
            ' row is created with an id from get_unique_id with 88, and the student is skipped
            ' entirely when that call does not return -1.
            For Each itm As Object In Student_DB.CheckedItems
                x = Student_DB.Items.IndexOf(itm)
                person_id = ListItemD2(Student_DB, 2, x)
                If Cloud_Active = -1 Then
                    Audit_message = Audit_message & "☺" & person_id
                End If
                OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & person_id & ";")
                If MaxRowSE = -1 Then
                    If get_unique_id(unique_id, 88) = -1 Then
                        AddRowSE()
                        RowDataSE("person_id", person_id)
                        RowDataSE("Student_id", unique_id)
                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                        student_idz = unique_id
                    Else
                        Continue For
                    End If
                Else
                    student_idz = ViewSE("Student_id", 0)
                End If

                ' Student_DB entries always go to the type-1 tables: pickup1 in mode 1, pickup2
                ' otherwise.
                If mode = 1 Then
                    OpenSE("tbl_Sign_Link_pickup1")
                    AddRowSE()
                    RowDataSE("Student_id", student_idz)
                    RowDataSE("Adult_id", adult_id)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                Else
                    OpenSE("tbl_Sign_Link_pickup2")
                    AddRowSE()
                    RowDataSE("Student_id", student_idz)
                    RowDataSE("Adult_id", adult_id)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If

            Next

            ' The audit record is sent once, after every row is saved, so a failure earlier
            ' creates none.
            If Cloud_Active = -1 Then
                Create_Cloud_People_Record(Audit_message)
            End If

            ' Reloads Link_files with the current filter. person_id_in is passed, not the local
            ' person_id, which the Student_DB loop overwrote. The Current_loaded_* indices are
            ' cleared so the next highlight in any list is handled even if it matches the old
            ' index. pass17 moves from the 0 set on load to -1 only here.
            Student_Tab.SelectedIndex = 0
            Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Pickup_Link_find_Students3(adult_id, person_id_in, mode, Link_files, Student_DB, Student_Visitor)
            Student_Tab.SelectedIndex = 0
            Current_loaded_Student2_index = -1
            Current_loaded_Student1_index = -1
            Current_loaded_Pickup1_index = -1
            Current_loaded_Pickup2_index = -1
            Changing_Select_Index = 0
            Current_loaded_Pickup3_index = -1
            Current_loaded_Student3_index = -1
            pass17 = -1
            CursorFree()

            ' The summary is built after the reload, so it lists the ticks as they stand in the
            ' refreshed lists.
            Work_out_Closing_message()

            Change = 0
            ' The form stays open for more links only when Dont_Exit is ticked.
            If Dont_Exit.Checked = False Then
                Me.Close()
            End If
        Catch ex As Exception
            ' The error path skips the CursorFree above, so the cursor is freed here before
            ' reporting.
            CursorFree()
            Dim AuditMsg As String = ""
            err("Sign In/Out pickup students", ex, AuditMsg, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Builds the confirmation text: a Success line, then the adult's name from Pickup_Name, then
    ''' one line per ticked entry. Link_files entries come before Student_DB entries, and each line
    ''' uses the entry's display text from ListDesc.
    ''' </summary>
    Sub Work_out_Closing_message()
        Dim msg As String = "Success!" & Carriage_R_D
        Dim indexx As Integer

        msg = msg & Pickup_Name & " Is going to pick up..." & Carriage_R_D

        For Each itm As Object In Link_files.CheckedItems
            indexx = Link_files.Items.IndexOf(itm)
            msg = msg & ListDesc(Link_files, indexx) & Carriage_R
        Next

        For Each itm As Object In Student_DB.CheckedItems
            indexx = Student_DB.Items.IndexOf(itm)
            msg = msg & ListDesc(Student_DB, indexx) & Carriage_R
        Next

        MsgBox(msg, MsgBoxStyle.Information, Pc)
    End Sub

    ''' <summary>
    ''' Ignores a repeat of the recorded index and records the new one even while the lock is held.
    ''' The lock is held around Student_DB_Change so the selections it clears do not run the other
    ''' lists' change routines.
    ''' </summary>
    Private Sub Student_DB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Current_loaded_Student2_index = Student_DB.SelectedIndex Then Exit Sub
            Current_loaded_Student2_index = Student_DB.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1

            Student_DB_Change()

            Changing_Select_Index = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Select change", ex, "", 0)

        End Try
    End Sub
    ''' <summary>
    ''' Acts only when Student_DB has a highlight and tab index 1 is showing. It clears the
    ''' highlight in the other two lists and forgets their recorded indices, so a later click on the
    ''' same entry still registers. Only the Student_DB button panel stays enabled.
    ''' </summary>
    Sub Student_DB_Change()
        If Student_DB.SelectedIndex > -1 And Student_Tab.SelectedIndex = 1 Then
            Dim xindex As Integer = Student_DB.SelectedIndex
            Student_Visitor.SelectedIndex = -1
            Link_files.SelectedIndex = -1
            Current_loaded_Student1_index = -1
            Current_loaded_Student3_index = -1
            Panel_Link_Files.Enabled = False
            Panel_Student_DB.Enabled = True
            Panel_Student_Visitor.Enabled = False
            Panel_Student_Visitor.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the online student properties for the highlighted Student_DB entry, passing its person
    ''' id in pass1 and its name in PassA. CRN_Activate_Change and CRN_Deactivate_Change bracket the
    ''' dialog. Link_files is reloaded only when the delete or class CRM_Student_* flag is -1. Under
    ''' On Error Resume Next, a failing step continues with the next one.
    ''' </summary>
    Private Sub btn_Student_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Student_Properties.Click
        On Error Resume Next
        If Student_DB.SelectedIndex > -1 Then
            pass1 = ListItemD2(Student_DB, 2, -1)
            Dim id As Integer = pass1
            PassA = Find_Person_Name_Online(id)
            CRN_Activate_Change(0)
            Property_Student_OnLine.ShowDialog()
            CRN_Deactivate_Change(0)
            If CRM_Student_Delete_Change = -1 Or CRM_Student_Class_Change = -1 Then
                Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            End If
        Else
            MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
        End If

    End Sub

    ''' <summary>
    ''' Same guard sequence as Student_DB_SelectedIndexChanged, applied to the visitor list and
    ''' Current_loaded_Student3_index.
    ''' </summary>
    Private Sub Student_Visitor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try


            If Current_loaded_Student3_index = Student_Visitor.SelectedIndex Then Exit Sub
            Current_loaded_Student3_index = Student_Visitor.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1

            Student_Visitor_Change()

            Changing_Select_Index = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Visitor select index ", ex, "", 0)

        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of Student_DB_Change for the visitor list on tab index 2. It leaves only
    ''' Panel_Student_Visitor enabled.
    ''' </summary>
    Sub Student_Visitor_Change()
        If Student_Visitor.SelectedIndex > -1 And Student_Tab.SelectedIndex = 2 Then
            Dim xindex As Integer = Student_Visitor.SelectedIndex
            Student_DB.SelectedIndex = -1
            Link_files.SelectedIndex = -1
            Current_loaded_Student1_index = -1
            Current_loaded_Student2_index = -1
            Panel_Link_Files.Enabled = False
            Panel_Student_DB.Enabled = False
            Panel_Student_Visitor.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Adds a visiting student through Property_Student_OffLine. New_Offline_Student_Id is set to
    ''' -1 first, so any value above -1 afterwards identifies the student just created. That student
    ''' is then found in Student_Visitor, highlighted and scrolled into view. The lists are reloaded
    ''' only when the name-change or delete flag is -1.
    ''' </summary>
    Private Sub btn_Student_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Student_Add.Click
        On Error Resume Next
        pass3 = 0
        New_Visiting_Student = -1
        New_Offline_Student_Id = -1
        CRN_Activate_Change(0)
        Property_Student_OffLine.ShowDialog()
        CRN_Deactivate_Change(0)

        If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
            Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
            Load_Visiting_Students(Student_Visitor)
        End If
        If Not Student_Visitor.SelectedIndex = -1 Then Panel_Student_Visitor.Enabled = True

        If New_Offline_Student_Id > -1 Then
            For x As Integer = 0 To Student_Visitor.Items.Count - 1
                If ListItemD(Student_Visitor, x) = New_Offline_Student_Id Then
                    ' Clearing the recorded index makes the highlight below count as a change even
                    ' if the same position was highlighted before.
                    Current_loaded_Student3_index = -1
                    Student_Visitor.SelectedIndex = x
                    Student_Visitor.TopIndex = x
                    Exit For
                End If
            Next
            MsgBox("The new student has been added to the 'Select the Student' list." & Carriage_R_D & "Please select this student in that list if you wish to create a link to that student.", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    ''' <summary>
    ''' Edits the highlighted visitor, passing its Student_Visitor id in pass1 and its name in
    ''' PassA, with pass2 and pass3 zeroed. Both Link_files and Student_Visitor are reloaded after a
    ''' name change or delete.
    ''' </summary>
    Private Sub btn_Student_Visitor_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Student_Visitor_Properties.Click
        Try
            If Not Student_Visitor.SelectedIndex = -1 Then
                pass1 = ListItemD(Student_Visitor, -1)
                PassA = Find_Person_Name_Offline(pass1)
                pass2 = 0
                pass3 = 0
                CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                CRN_Deactivate_Change(0)
                If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
                    Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                    Load_Visiting_Students(Student_Visitor)
                End If
            Else
                MsgBox("Please select a Student Visitor first before accessing the properties area.", MsgBoxStyle.Information, Pc)
            End If

        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Visitors add", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Removes a visitor after confirmation. Its rows in Tbl_Sign_Student_Offline are deleted and
    ''' saved, then its portrait file is removed. The entry is then dropped from the list before
    ''' Link_files is reloaded. Answering No returns before anything changes.
    ''' </summary>
    Private Sub btn_Student_Visitor_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Student_Visitor_Delete.Click
        Try
            If Student_Visitor.SelectedIndex > -1 Then
                Dim sname As String = Student_Visitor.Items(Student_Visitor.SelectedIndex).ToString
                If MsgBox("Please confirm you wish to remove the visitor " & sname, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub
                ' The id is read while the entry is still selected, before RemoveAt below.
                Dim student_id As Integer = ListItemD(Student_Visitor, -1)

                OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] WHERE [Student_id] =" & student_id & ";")
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try

                ' The portrait file name comes from the id: id 57 gives SnS_57.jpg under
                ' Portrait_Path. The Exists check skips the delete when there is no portrait.
                If IO.File.Exists(Portrait_Path & "SnS_" & student_id & ".jpg") = True Then
                    IO.File.Delete(Portrait_Path & "SnS_" & student_id & ".jpg")
                End If
                ' The entry is removed from the list directly instead of reloading
                ' Student_Visitor.
                Student_Visitor.Items.RemoveAt(Student_Visitor.SelectedIndex)
                Panel_Student_Visitor.Enabled = False

                Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                MsgBox(sname & " has been removed", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Visitor delete", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Sends a double-click to Btn_All_Link_Filters, which opens properties for the highlighted
    ''' entry.
    ''' </summary>
    Private Sub Link_files_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Btn_All_Link_Filters.PerformClick()
    End Sub

    ''' <summary>
    ''' Same guard sequence as the other SelectedIndexChanged handlers, applied to Link_files and
    ''' Current_loaded_Student1_index.
    ''' </summary>
    Private Sub Link_files_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If Current_loaded_Student1_index = Link_files.SelectedIndex Then Exit Sub
            Current_loaded_Student1_index = Link_files.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1

            Link_Files_Change()

            Changing_Select_Index = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Link Files", ex, "", 0)

        End Try
    End Sub
    ''' <summary>
    ''' Counterpart for Link_files on tab index 0. It leaves only Panel_Link_Files enabled.
    ''' </summary>
    Sub Link_Files_Change()
        If Link_files.SelectedIndex > -1 And Student_Tab.SelectedIndex = 0 Then
            Dim xindex As Integer = Link_files.SelectedIndex
            Student_DB.SelectedIndex = -1
            Student_Visitor.SelectedIndex = -1
            Current_loaded_Student2_index = -1
            Current_loaded_Student3_index = -1
            Panel_Link_Files.Enabled = True
            Panel_Student_DB.Enabled = False
            Panel_Student_Visitor.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Opens properties for the highlighted Link_files entry, choosing the dialog by the type in
    ''' column 3. Type 1 is an online student: its person id is looked up from the column 1 student
    ''' id. Any other type passes column 1 straight on as an offline student id. Only the offline
    ''' path also reloads after a name change.
    ''' </summary>
    Private Sub Btn_All_Link_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_All_Link_Filters.Click

        Try
            If Link_files.SelectedIndex = -1 Then
                MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim mode As Integer = ListItemD4(Link_files, 3, -1)
            Dim student_id As Integer = ListItemD4(Link_files, 1, -1)

            If mode = 1 Then
                If Not Link_files.SelectedIndex = -1 Then

                    pass1 = Find_Student_Person_Id(student_id)
                    Dim id As Integer = pass1
                    PassA = Find_Person_Name_Online(id)
                    CRN_Activate_Change(0)
                    Property_Student_OnLine.ShowDialog()
                    CRN_Deactivate_Change(0)
                    If CRM_Student_Delete_Change = -1 Then
                        Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                    End If
                Else
                    MsgBox("Please highlight a student first before accessing the properties area", MsgBoxStyle.Information, Pc)
                End If


            Else
                pass1 = student_id
                Dim id As Integer = pass1
                PassA = Find_Person_Name_Offline(id)
                pass2 = 0
                pass3 = 0
                CRN_Activate_Change(0)
                Property_Student_OffLine.ShowDialog()
                CRN_Deactivate_Change(0)
                If CRM_Student_Offline_Name_Change = -1 Or CRM_Student_Delete_Change = -1 Then
                    Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)
                End If
            End If

        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link All link filters", ex, "", 0)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the list filter dialog after zeroing pass3 and pass4. If the dialog leaves pass4 at
    ''' -1, nothing changes. Otherwise pass1, pass2 and pass3 become the load option, class filter
    ''' and no-pickups flag, Link_files is reloaded, and the icon and both labels are updated to
    ''' match.
    ''' </summary>
    Private Sub Btn_All_link_filter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_All_link_filter.Click
        pass3 = 0
        pass4 = 0
        Link_G_Student_Class_Pickup_Filters.ShowDialog()
        If Not pass4 = -1 Then
            Student_load_Option = pass1
            ' Option 4 is the unfiltered view, so only it gets the plain icon.
            If Student_load_Option = 4 Then
                Btn_All_link_filter.Image = My.Resources.filters_Small
            Else
                Btn_All_link_filter.Image = My.Resources.filters_Small_Active
            End If

            Student_load_Class_Filter = pass2
            Student_load_No_pickups = pass3


            Load_Link_Create_Students_Link3(Link_files, Student_load_Option, Student_load_Class_Filter, Student_load_No_pickups)

            ' The indices are cleared after the reload so the refreshed list treats the next
            ' highlight as new.
            Current_loaded_Student1_index = -1
            Current_loaded_Class1_index = -1
            Current_loaded_Class2_index = -1
            Select Case Student_load_Option
                Case 1
                    Label_All_Student.Text = "Students in all Classes"
                Case 2
                    Label_All_Student.Text = "Students in a specific Class"
                Case 3
                    Label_All_Student.Text = "Students not in a Class"
                Case 4
                    Label_All_Student.Text = "All Students"
            End Select

            If Student_load_No_pickups = -1 Then
                Label_no_pickup.Text = "No Pickup Person"
            Else
                Label_no_pickup.Text = ""
            End If
        End If
    End Sub

    Private Sub Link_files_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Link_files.ItemCheck
        ' Ticking any Link_files entry enables Btn_Create_Link, while unticking never disables it
        ' here. Change is set to -1 either way, including for ticks made by code such as
        ' Student_DB_ItemCheck.
        If e.NewValue = CheckState.Checked Then Btn_Create_Link.Enabled = True
        Change = -1
    End Sub

    ''' <summary>
    ''' Same guard sequence as Link_files_SelectedIndexChanged; this copy carries the Handles
    ''' clause.
    ''' </summary>
    Private Sub Link_files1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Link_files.SelectedIndexChanged
        Try
            If Current_loaded_Student1_index = Link_files.SelectedIndex Then Exit Sub
            Current_loaded_Student1_index = Link_files.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1

            Link_Files_Change()

            Changing_Select_Index = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Link Files", ex, "", 0)

        End Try
    End Sub

    Private Sub Student_DB_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Student_DB.Invalidated

    End Sub

    Private Sub Student_DB_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles Student_DB.ItemCheck
        ' ItemCheck fires before the tick changes, so CheckedItems still shows the old state. One
        ' is subtracted when this item is currently ticked, leaving a count of the other ticks
        ' only. Example: with two ticked and this one being unticked the count is 1, so the button
        ' stays enabled. With only this one ticked it is 0, so the button is disabled unless
        ' Link_files has ticks.
        Dim numchecked As Integer = Student_DB.CheckedItems.Count
        If e.CurrentValue = CheckState.Checked Then numchecked = numchecked - 1

        If numchecked > 0 Or e.NewValue = CheckState.Checked Or Link_files.CheckedItems.Count > 0 Then
            Btn_Create_Link.Enabled = True
        Else
            Btn_Create_Link.Enabled = False
        End If

        ' If this student already appears in Link_files as type 1 with the same person id in
        ' column 4, that entry is ticked instead. This tick is then cancelled by rewriting
        ' NewValue, so Btn_Create_Link_Click does not link the student twice.
        If e.NewValue = CheckState.Checked Then
            Dim person_id As Integer = ListItemD2(Student_DB, 2, -1)
            For x As Integer = 0 To Link_files.Items.Count - 1
                If person_id = ListItemD4(Link_files, 4, x) And ListItemD4(Link_files, 3, x) = 1 Then
                    MsgBox("The selected person you have just tagged is in the list on the Students Tab above, this Student will be tagged in that list", MsgBoxStyle.Information, Pc)
                    Link_files.SetItemChecked(x, True)
                    e.NewValue = CheckState.Unchecked
                    Exit For
                End If
            Next
        End If


        Change = -1
    End Sub

    ''' <summary>
    ''' Same guard sequence as Student_DB_SelectedIndexChanged; this copy carries the Handles
    ''' clause.
    ''' </summary>
    Private Sub Student_DB1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Student_DB.SelectedIndexChanged
        Try
            If Current_loaded_Student2_index = Student_DB.SelectedIndex Then Exit Sub
            Current_loaded_Student2_index = Student_DB.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1

            Student_DB_Change()

            Changing_Select_Index = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Select change", ex, "", 0)

        End Try
    End Sub

    Private Sub Student_Visitor1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Link_D_Student_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

    End Sub

    ''' <summary>
    ''' A double-click on a visitor opens the same properties dialog as its button.
    ''' </summary>
    Private Sub Student_Visitor2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Student_Visitor.DoubleClick
        btn_Student_Visitor_Properties.PerformClick()
    End Sub

    ''' <summary>
    ''' Same guard sequence as Student_Visitor_SelectedIndexChanged; this copy carries the Handles
    ''' clause.
    ''' </summary>
    Private Sub Student_Visitor2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Student_Visitor.SelectedIndexChanged
        Try
            If Current_loaded_Student3_index = Student_Visitor.SelectedIndex Then Exit Sub
            Current_loaded_Student3_index = Student_Visitor.SelectedIndex
            If Changing_Select_Index = -1 Then Exit Sub
            Changing_Select_Index = -1

            Student_Visitor_Change()

            Changing_Select_Index = 0
        Catch ex As Exception
            err("Sign In/Out Link 2 Create Link Student Visitor select index ", ex, "", 0)

        End Try
    End Sub

    Private Sub Link_D_Student_SystemColorsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SystemColorsChanged
    End Sub

    Private Sub TabPage5_Click(sender As Object, e As EventArgs)

    End Sub
End Class
