''' <summary>
''' Builds a table of email recipients while a progress bar runs, hands it on through Global_Table,
''' and then closes. On Shown, the form reads pass1 to choose a per-person or per-family column
''' layout and uses Email_Mode to pick its source list, table or grid. It then walks each entry and
''' passes the person or family id to find_Individual_Emails, find_family_Emails or
''' find_forced_email. Those helpers pick one address per entry from the order and ticks in
''' Global_Checklist and the hidden-email options, append a row to Table, and count ticked rows in
''' pass2. Entries with no address can become unticked placeholder rows, and in modes 7, 8 and 9
''' their names go to Viewer_People_Not_Loaded, which is shown before the form closes.
''' </summary>
Public Class Email_Load_Progress
    ''' <summary>
    ''' Copied from pass1 when the form is shown, before any helper runs. 0 selects the per-person
    ''' layout and lookups, and any other value selects the per-family ones.
    ''' </summary>
    Dim family_group As Integer
    ''' <summary>
    ''' Filled only by the three lookup helpers. Column order differs by layout, so Email Address is
    ''' at index 4 for people and index 3 for families, and each duplicate check reads the index
    ''' that matches its layout.
    ''' </summary>
    Dim Table As New DataTable
    ''' <summary>
    ''' Set for each entry in Shown and written into every row. find_forced_email reads 1 as family
    ''' email, 2 as personal and 3 as business; any other nonzero value gives an unavailable row.
    ''' </summary>
    Dim forced_list As Integer
    ''' <summary>
    ''' Member position used for forced lookups, always matched against Position1 as forced_person +
    ''' 1.
    ''' </summary>
    Dim forced_person As Integer
    ''' <summary>
    ''' Set to -1 by a helper when an entry in mode 7, 8 or 9 has no address, and never reset here.
    ''' Shown then opens the not-loaded viewer.
    ''' </summary>
    Dim no_data_active As Integer
    ''' <summary>
    ''' Display name of the current entry, set only in modes 7, 8 and 9; in other modes it keeps
    ''' whatever value it last held.
    ''' </summary>
    Dim No_email_Name As String
    Private Sub Main_Menu_Group_Email_Load_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes

    End Sub

    Private Sub Main_Menu_Group_Email_Load_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    Public Sub New()
        ' The two Common_Scaling calls bracket InitializeComponent, so the first takes effect
        ' before the designer creates the controls and the second after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' All loading happens here rather than in Load, so the form and bar are already on screen; the
    ''' DoEvents call in the loop lets them repaint between entries.
    ''' </summary>
    Private Sub Main_Menu_Group_Email_Load_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' pass2 counts rows added with Send ticked, so it restarts at zero for every load.
            pass2 = 0
            family_group = pass1
            ' Person layout has separate Surname and Given columns; the family layout merges them
            ' into one Family column, which moves every later column down by one index.
            If family_group = 0 Then
                Table.Columns.Add("Send", GetType(Boolean))
                Table.Columns.Add("Type", GetType(String))
                Table.Columns.Add("Surname", GetType(String))
                Table.Columns.Add("Given", GetType(String))
                Table.Columns.Add("Email Address", GetType(String))
                Table.Columns.Add("Family ID", GetType(String))
                Table.Columns.Add("Person ID", GetType(String))
                Table.Columns.Add("Forced List", GetType(String))
                Table.Columns.Add("Forced Person", GetType(String))
                Table.Columns.Add("Name Description", GetType(String))
            Else
                Table.Columns.Add("Send", GetType(Boolean))
                Table.Columns.Add("Type", GetType(String))
                Table.Columns.Add("Family", GetType(String))
                Table.Columns.Add("Email Address", GetType(String))
                Table.Columns.Add("Family ID", GetType(String))
                Table.Columns.Add("Person ID", GetType(String))
                Table.Columns.Add("Forced List", GetType(String))
                Table.Columns.Add("Forced Person", GetType(String))
                Table.Columns.Add("Name Description", GetType(String))
            End If

            ' Records a target 0.2 seconds past the start so that the bar stays visible at least
            ' that long, even when loading is instant.
            Dim Seconds As Double = timer()
            Seconds = Seconds + 0.2

            Dim maximum As Integer
            ' Entry count for each source. A mode with no case here leaves maximum at 0 and ends
            ' at the message below.
            Select Case Email_Mode
                Case 1
                    maximum = MainMenu.Group_people.Items.Count
                Case 2
                    maximum = Group_Display.Group_people.Items.Count
                Case 4
                    maximum = Global_listbox.Items.Count
                Case 5
                    maximum = Master_Table.Rows.Count
                Case 7
                    maximum = Email_Sms_Master_Table.Rows.Count
                Case 8
                    maximum = Email_Output_Format.Group_people.Items.Count
                Case 9
                    ' Mode 9 loads just the entry selected in Email_Output_Format, so the loop
                    ' runs once.
                    maximum = 1
                Case 10
                    maximum = Dashboard_People.Group_people.Items.Count
                Case 11
                    maximum = Dashboard_People_Roll.Group_people.Items.Count
                Case 12
                    maximum = Datagridview_Global.Rows.Count
            End Select
            If maximum < 1 Then
                MsgBox("There are no people to load", MsgBoxStyle.Information, PC)
                Close() ' FormClosing disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
                Exit Sub
            End If
            CursorBusy()
            ' Opens the query before the loop; find_family_Emails reads Dtset_S_V.Tables(0) for
            ' each family.
            Call OpenSV("Qry_Email_Main_Menu_Group")
            ' Value runs from 0 to maximum - 1, so the bar stops one step short of full unless the
            ' not-loaded branch below fills it.
            ProgressBar1.Maximum = maximum
            Dim Pos_indvidual As Integer
            Dim Pos_family As Integer
            Dim Old_pos As Integer
            For count = 0 To maximum - 1
                ProgressBar1.Value = count
                Application.DoEvents()
                If family_group = 0 Then
                    Select Case Email_Mode
                        Case 1
                            Pos_indvidual = ListItemD2(MainMenu.Group_people, 2, count)
                            forced_list = 0
                            forced_person = 0
                        Case 2
                            Pos_indvidual = ListItemD2(Group_Display.Group_people, 2, count)
                            forced_list = 0
                            forced_person = 0
                        Case 4
                            ' Global_listbox items carry four values: family id, person id, forced
                            ' list and forced person.
                            Pos_family = ListItemD4(Global_listbox, 1, count)
                            Pos_indvidual = ListItemD4(Global_listbox, 2, count)
                            forced_list = ListItemD4(Global_listbox, 3, count)
                            forced_person = ListItemD4(Global_listbox, 4, count)
                            Try
                                ' Forced choices are confirmed against the database. For example,
                                ' forced_person 2 queries Position1 3, and if no row comes back
                                ' (MaxRowSE = -1) both values are cleared and the normal lookup
                                ' runs. An exception during the check is ignored, so the values
                                ' read from the list stay in force.
                                If forced_person > 0 Then
                                    Call OpenSE("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(Pos_family) & " AND [Position1] =" & Str(forced_person + 1) & ";")
                                    If MaxRowSE = -1 Then
                                        forced_list = 0
                                        forced_person = 0
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                        Case 5
                            Pos_indvidual = Master_Table.Rows.Item(count)("Person_id")
                            forced_list = 0
                            forced_person = 0
                        Case 7
                            ' Modes 7, 8 and 9 also record a display name, so the helpers can list
                            ' the entry as not loaded.
                            No_email_Name = Email_Sms_Master_Table.Rows.Item(count)("surname") & " " & Email_Sms_Master_Table.Rows.Item(count)("Given")
                            Pos_indvidual = Email_Sms_Master_Table.Rows.Item(count)("Person_id")
                            forced_list = 0
                            forced_person = 0
                        Case 8
                            No_email_Name = Email_Output_Format.Group_people.Items.Item(count).ToString
                            Pos_indvidual = ListItemD2(Email_Output_Format.Group_people, 2, count)
                            forced_list = 0
                            forced_person = 0
                        Case 9
                            No_email_Name = Email_Output_Format.Group_people.Items.Item(Email_Output_Format.Group_people.SelectedIndex).ToString
                            Pos_indvidual = ListItemD2(Email_Output_Format.Group_people, 2, Email_Output_Format.Group_people.SelectedIndex)
                            forced_list = 0
                            forced_person = 0
                        Case 10
                            Pos_indvidual = ListItemD2(Dashboard_People.Group_people, 2, count)
                            forced_list = 0
                            forced_person = 0
                        Case 11
                            Pos_indvidual = ListItemD2(Dashboard_People_Roll.Group_people, 2, count)
                            forced_list = 0
                            forced_person = 0
                        Case 12
                            ' In the grid source, cell 3 holds the person id in person mode; in
                            ' family mode, cells 2 and 4 supply the family id and name.
                            Pos_indvidual = Datagridview_Global.Rows(count).Cells(3).Value
                            forced_list = 0
                            forced_person = 0
                    End Select
                    ' A nonzero forced_list bypasses the checklist and takes the one address type
                    ' named by the list entry.
                    If forced_list = 0 Then
                        Call find_Individual_Emails(Pos_indvidual)
                    Else
                        Call find_forced_email(Pos_family, Pos_indvidual)
                    End If
                Else
                    ' Reset each pass, so a mode that sets no name passes an empty one.
                    Dim No_Name As String = ""
                    Select Case Email_Mode
                        Case 1
                            Pos_family = ListItemD(MainMenu.Group_people, count)
                            No_Name = ListDesc(MainMenu.Group_people, count)
                            forced_list = 0
                            forced_person = 0
                        Case 2
                            Pos_family = ListItemD(Group_Display.Group_people, count)
                            No_Name = ListDesc(Group_Display.Group_people, count)
                            forced_list = 0
                            forced_person = 0
                        Case 4
                            ' Family names get a " Family" suffix here, as in modes 5 and 7, while
                            ' the list-based modes use the list description as it stands.
                            No_Name = ListDesc(Global_listbox, count) & " Family"
                            Pos_family = ListItemD4(Global_listbox, 1, count)
                            Pos_indvidual = ListItemD4(Global_listbox, 2, count)
                            forced_list = ListItemD4(Global_listbox, 3, count)
                            forced_person = ListItemD4(Global_listbox, 4, count)
                            Try
                                If forced_person > 0 Then
                                    Call OpenSE("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(Pos_family) & " AND [Position1] =" & Str(forced_person + 1) & ";")
                                    If MaxRowSE = -1 Then
                                        forced_list = 0
                                        forced_person = 0
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                        Case 5
                            Pos_family = Master_Table.Rows.Item(count)("Surname_id")
                            No_Name = Master_Table.Rows.Item(count)("Surname") & " Family"
                            forced_list = 0
                            forced_person = 0
                        Case 7
                            No_email_Name = Email_Sms_Master_Table.Rows.Item(count)("Surname") & " Family"
                            Pos_family = Email_Sms_Master_Table.Rows.Item(count)("Surname_id")
                            No_Name = Email_Sms_Master_Table.Rows.Item(count)("Surname") & " Family"
                            forced_list = 0
                            forced_person = 0
                        Case 8
                            No_email_Name = Email_Output_Format.Group_people.Items.Item(count).ToString
                            Pos_family = ListItemD(Email_Output_Format.Group_people, count)
                            No_Name = ListDesc(Email_Output_Format.Group_people, count)
                            forced_list = 0
                            forced_person = 0
                        Case 9
                            No_email_Name = Email_Output_Format.Group_people.Items.Item(Email_Output_Format.Group_people.SelectedIndex).ToString
                            Pos_family = ListItemD(Email_Output_Format.Group_people, Email_Output_Format.Group_people.SelectedIndex)
                            No_Name = ListDesc(Email_Output_Format.Group_people, Email_Output_Format.Group_people.SelectedIndex)
                            forced_list = 0
                            forced_person = 0
                        Case 10
                            Pos_family = ListItemD(Dashboard_People.Group_people, count)
                            No_Name = ListDesc(Dashboard_People.Group_people, count)
                            forced_list = 0
                            forced_person = 0
                        Case 11
                            Pos_family = ListItemD(Dashboard_People_Roll.Group_people, count)
                            No_Name = ListDesc(Dashboard_People_Roll.Group_people, count)
                            forced_list = 0
                            forced_person = 0
                        Case 12
                            Pos_family = Datagridview_Global.Rows(count).Cells(2).Value
                            No_Name = Datagridview_Global.Rows(count).Cells(4).Value
                            forced_list = 0
                            forced_person = 0
                    End Select
                    ' Consecutive entries with the same family id give one lookup; a family that
                    ' recurs after a different one is looked up again. Old_pos starts at 0.
                    If Pos_family <> Old_pos Then
                        If forced_list = 0 Then
                            Call find_family_Emails(Pos_family, No_Name)
                        Else
                            Call find_forced_email(Pos_family, Pos_indvidual)
                        End If
                    End If
                    Old_pos = Pos_family
                End If
            Next
            ' Global_Table receives the same DataTable object, so later readers see every row
            ' added above.
            Global_Table = Table
            ' Spins until the 0.2-second target passes. The second test ends the wait if timer()
            ' drops below the start value, so a clock that wraps cannot hold the form open.
            While Seconds >= timer() AndAlso timer() >= Seconds - 0.2
                Application.DoEvents()
            End While
            CursorFree()
            ' The viewer opens only in modes 7, 8 and 9 when some entry had no address; the bar is
            ' first set to full so it does not look stalled behind the dialog.
            If (Email_Mode = 7 Or Email_Mode = 8 Or Email_Mode = 9) And no_data_active = -1 Then
                ProgressBar1.Style = ProgressBarStyle.Blocks
                ProgressBar1.Value = ProgressBar1.Maximum
                ' pass1 is changed to 1 before the viewer opens, after this form has finished
                ' reading it.
                pass1 = 1
                Viewer_People_Not_Loaded.ShowDialog()
            End If
            Close() ' FormClosing disposes it once the dialog ends (Mono fails a dialog disposed in Shown)
        Catch ex As Exception
            Dim Mname As String = ""
            Call err("Email load progress shown event", ex, Mname, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one row for an entry whose address type was fixed by the list. It does not consult
    ''' Global_Checklist, the duplicate check or the not-loaded list.
    ''' </summary>
    Sub find_forced_email(Pos_family As Integer, Pos_indvidual As Integer)
        Try
            Dim Member_Email As String = ""
            Dim Member_type As String = ""
            Member_type = ""
            Dim No_description As String = ""
            Dim Desc As Object
            ' A family email is read from the entry's own person row, together with its
            ' description.
            If forced_list = 1 Then
                Desc = LRow("person_ID=" & Pos_indvidual)
                Member_Email = Srow(Desc, "Family_email")
                Member_type = "Family Email"
                No_description = Srow(Desc, "family_email_description")
            End If
            ' Personal and business emails come from the family member at Position1 =
            ' forced_person + 1. For example, family 12 with forced_person 0 reads the member at
            ' Position1 1.
            If forced_list = 2 Or forced_list = 3 Then
                If forced_list = 2 Then
                    Desc = LRow("surname_ID =" & Pos_family & " And Position1=" & forced_person + 1)
                    Member_Email = Srow(Desc, "Personal_email")
                    Member_type = "Personal Email"
                End If
                If forced_list = 3 Then
                    Desc = LRow("surname_ID =" & Pos_family & " And Position1=" & forced_person + 1)
                    Member_Email = Srow(Desc, "Business_email")
                    Member_type = "Business Email"
                End If
            End If

            ' Desc is reloaded with the entry's own person row, so names and ids come from
            ' Pos_indvidual even when the address came from another member.
            Desc = LRow("person_ID=" & Pos_indvidual)
            Dim Family_Name As String
            ' Other_Surname is used only in person mode, only when it is non-empty, and only when
            ' Surname_hidden is 0 or Hidden_Other_surname is -1. For example, Other_Surname "X"
            ' with Surname_hidden 1 and Hidden_Other_surname 0 falls back to Surname.
            If Global_Email_Surname_Checkbox.Checked = True And family_group = 0 Then
                Family_Name = Srow(Desc, "Other_Surname")
                If Len(Family_Name) > 0 Then
                    If Not (Srow(Desc, "Surname_hidden") = 0 Or Hidden_Other_surname = -1) Then
                        Family_Name = Srow(Desc, "Surname")
                    End If
                Else
                    Family_Name = Srow(Desc, "Surname")
                End If
            Else
                Family_Name = Srow(Desc, "Surname")
            End If
            ' Holds the Surname_id value, which goes into the Family ID column; Str adds a leading
            ' space to non-negative numbers.
            Dim Person_id As Integer = Srow(Desc, "Surname_id")
            If family_group = 0 Then
                ' An empty Member_type means no address was chosen; such entries are kept only as
                ' unticked placeholder rows when Reveal_None_Data is -1, and they are not counted
                ' in pass2.
                If Len(Member_type) = 0 Then
                    If Reveal_None_Data = -1 Then
                        Member_Email = "No available email address"
                        Table.Rows.Add(False, Member_type, Family_Name, Srow(Desc, "Name"), Member_Email, Str(Person_id), Pos_indvidual, forced_list, forced_person, No_description)
                    End If
                Else
                    Table.Rows.Add(True, Member_type, Family_Name, Srow(Desc, "Name"), Member_Email, Str(Person_id), Pos_indvidual, forced_list, forced_person, No_description)
                    pass2 = pass2 + 1
                End If
            Else
                ' The family layout has one fewer column, so the Given value is left out and the
                ' surname carries the " Family" suffix.
                If Len(Member_type) = 0 Then
                    If Reveal_None_Data = -1 Then
                        Member_Email = "No available email address"
                        Table.Rows.Add(False, Member_type, Family_Name & " Family", Member_Email, Str(Person_id), Pos_indvidual, forced_list, forced_person, No_description)
                    End If
                Else
                    Table.Rows.Add(True, Member_type, Family_Name & " Family", Member_Email, Str(Person_id), Pos_indvidual, forced_list, forced_person, No_description)
                    pass2 = pass2 + 1
                End If

            End If

        Catch ex As Exception
            Dim Mname As String = ""
            Call err("Email load progress find forced email", ex, Mname, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses one address for family pos and appends a family-layout row. The surname text surn
    ''' goes into the Family column as given.
    ''' </summary>
    Private Sub find_family_Emails(pos As Integer, surn As String)
        Try
            Dim Member_Email As String = ""
            Dim Email_type As String = ""
            Dim Member_description As String = ""
            Dim Last_ID As Integer
            ' Last_ID takes the first Person_id found for the family in the opened query, or stays
            ' 0 if none matches, and is stored in the Person ID column.
            For Each row1d As DataRow In Dtset_S_V.Tables(0).Select("Surname_ID =" & pos)
                Last_ID = Mrow(row1d, "Person_id")
                Exit For
            Next
            Dim end_now As Integer = 0
            ' Ticked checklist items are tried in list order, and the first type that finds a
            ' usable address wins. For example, with Business above Personal, a family whose only
            ' business email is hidden and whose personal email is visible yields the personal
            ' one.
            For count = 0 To Global_Checklist.Items.Count - 1
                If Global_Checklist.GetItemChecked(count) = True Then
                    Select Case ListItemD(Global_Checklist, count)
                        Case 0 'Select personal
                            ' Within one type, members are scanned in LRow order and the first
                            ' non-empty address is taken. That address must also be visible, or
                            ' hidden addresses must be allowed by Global_Email_Hidden_Checkbox.
                            For Each row1 As DataRow In LRow("Surname_ID =" & pos)
                                Member_Email = Mrow(row1, "Personal_email")
                                If Len(Member_Email) > 0 Then
                                    If Global_Email_Hidden_Checkbox.Checked = True Then
                                        Email_type = "Personal Email"
                                        ' end_now carries the success out of the inner member
                                        ' loop, so the outer checklist loop stops as well.
                                        end_now = -1
                                        Exit For
                                    End If
                                    If Mrow(row1, "Email_Hidden") = 0 Then
                                        Email_type = "Personal Email"
                                        end_now = -1
                                        Exit For
                                    End If
                                End If
                            Next
                        Case 1 'Select family
                            For Each row1 As DataRow In LRow("Surname_ID =" & pos)
                                Member_Email = Mrow(row1, "Family_email")
                                If Len(Member_Email) > 0 Then
                                    If Global_Email_Hidden_Checkbox.Checked = True Then
                                        Member_description = Mrow(row1, "family_email_description")
                                        Email_type = "Family Email"
                                        end_now = -1
                                        Exit For
                                    End If
                                    If Mrow(row1, "Family_Email_Hidden") = 0 Then
                                        Member_description = Mrow(row1, "family_email_description")
                                        Email_type = "Family Email"
                                        end_now = -1
                                        Exit For
                                    End If
                                End If
                            Next
                        Case 2 'Select Business
                            For Each row1 As DataRow In LRow("Surname_ID =" & pos)
                                Member_Email = Mrow(row1, "Business_email")
                                If Len(Member_Email) > 0 Then
                                    If Global_Email_Hidden_Checkbox.Checked = True Then
                                        Email_type = "Business Email"
                                        end_now = -1
                                        Exit For
                                    End If
                                    If Mrow(row1, "Bussiness_Email_Hidden") = 0 Then
                                        Email_type = "Business Email"
                                        end_now = -1
                                        Exit For
                                    End If
                                End If
                            Next
                    End Select
                End If
                If end_now = -1 Then Exit For
            Next
            ' If no type succeeded, Member_Email may still hold a rejected value. It is either
            ' overwritten with the placeholder text or not used.
            If Len(Email_type) = 0 Then
                If Reveal_None_Data = -1 Then
                    Member_Email = "No available email address"
                    Table.Rows.Add(False, Email_type, surn, Member_Email, Str(pos), Last_ID, 0, 0, Member_description)
                End If
                ' The not-loaded list is filled whether or not a placeholder row is added, and
                ' no_data_active makes Shown open the viewer.
                If Email_Mode = 7 Or Email_Mode = 8 Or Email_Mode = 9 Then
                    Viewer_People_Not_Loaded.No_data.Items.Add(No_email_Name)
                    no_data_active = -1
                End If
            Else
                Dim duplicate_active As Integer = 0
                ' When duplicate suppression is on, an address already present in column 3 of any
                ' existing row is not added again, and pass2 stays unchanged.
                If Dont_Load_Duplicate_Email = -1 Then
                    For Each row1 As DataRow In Table.Rows
                        If Member_Email = row1(3) Then
                            duplicate_active = -1
                        End If
                    Next
                End If
                If duplicate_active = 0 Then
                    Table.Rows.Add(True, Email_type, surn, Member_Email, Str(pos), Last_ID, 0, 0, Member_description)
                    pass2 = pass2 + 1
                End If
            End If
        Catch ex As Exception
            Dim Mname As String = ""
            Call err("Email load progress find family email", ex, Mname, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Person-level counterpart of find_family_Emails: it applies the same checklist priority and
    ''' hidden rules to the single person row for pos, then appends a person-layout row.
    ''' </summary>
    Private Sub find_Individual_Emails(pos As Integer)
        Try
            Dim Desc = LRow("person_ID =" & pos)
            Dim Member_type As String = ""
            Dim Member_Email As String = ""
            Dim Member_description As String = ""

            Dim end_now As Integer = 0
            For count = 0 To Global_Checklist.Items.Count - 1
                If Global_Checklist.GetItemChecked(count) = True Then
                    Select Case ListItemD(Global_Checklist, count)
                        Case 0 'Select personal
                            Member_Email = Srow(Desc, "Personal_email")
                            If Len(Member_Email) > 0 Then
                                If Global_Email_Hidden_Checkbox.Checked = True Then
                                    Member_type = "Personal Email"
                                    end_now = -1
                                    ' With no inner loop in this method, Exit For leaves the
                                    ' checklist loop directly, so the end_now test below only
                                    ' repeats that exit.
                                    Exit For
                                End If
                                If Srow(Desc, "Email_Hidden") = 0 Then
                                    Member_type = "Personal Email"
                                    end_now = -1
                                    Exit For
                                End If
                            End If
                        Case 1 'Select family
                            Member_Email = Srow(Desc, "Family_email")
                            If Len(Member_Email) > 0 Then
                                If Global_Email_Hidden_Checkbox.Checked = True Then
                                    Member_description = Srow(Desc, "family_email_description")
                                    Member_type = "Family Email"
                                    end_now = -1
                                    Exit For
                                End If
                                If Srow(Desc, "Family_Email_Hidden") = 0 Then
                                    Member_description = Srow(Desc, "family_email_description")
                                    Member_type = "Family Email"
                                    end_now = -1
                                    Exit For
                                End If
                            End If
                        Case 2 'Select Business
                            Member_Email = Srow(Desc, "Business_email")
                            If Len(Member_Email) > 0 Then
                                If Global_Email_Hidden_Checkbox.Checked = True Then
                                    Member_type = "Business Email"
                                    end_now = -1
                                    Exit For
                                End If
                                If Srow(Desc, "Bussiness_Email_Hidden") = 0 Then
                                    Member_type = "Business Email"
                                    end_now = -1
                                    Exit For
                                End If
                            End If
                    End Select
                End If
                If end_now = -1 Then Exit For
            Next
            Dim Family_Name As String
            ' Same surname choice as in find_forced_email, without the family_group test, since
            ' this method is only called in person mode.
            If Global_Email_Surname_Checkbox.Checked = True Then
                Family_Name = Srow(Desc, "Other_Surname")
                If Len(Family_Name) > 0 Then
                    If Not (Srow(Desc, "Surname_hidden") = 0 Or Hidden_Other_surname = -1) Then
                        Family_Name = Srow(Desc, "Surname")
                    End If
                Else
                    Family_Name = Srow(Desc, "Surname")
                End If
            Else
                Family_Name = Srow(Desc, "Surname")
            End If
            ' Holds the Surname_id value, written to the Family ID column with Str's leading
            ' space.
            Dim Person_id As Integer = Srow(Desc, "Surname_id")
            ' When pass3 is 3, every person gets a row, unticked with placeholder text if no
            ' address was found. This branch skips the Reveal_None_Data setting, duplicate
            ' suppression and the not-loaded list, and keeps the current forced values.
            If pass3 = 3 Then
                If Len(Member_type) = 0 Then
                    Member_Email = "No available email address"
                    Table.Rows.Add(False, Member_type, Family_Name, Srow(Desc, "Name"), Member_Email, Str(Person_id), pos, forced_list, forced_person, Member_description)
                Else
                    Table.Rows.Add(True, Member_type, Family_Name, Srow(Desc, "Name"), Member_Email, Str(Person_id), pos, forced_list, forced_person, Member_description)
                    pass2 = pass2 + 1
                End If
            Else
                If Len(Member_type) = 0 Then
                    If Reveal_None_Data = -1 Then
                        Member_Email = "No available email address"
                        ' Outside the pass3 = 3 branch, the forced columns are written as 0
                        ' whatever the fields hold.
                        Table.Rows.Add(False, Member_type, Family_Name, Srow(Desc, "Name"), Member_Email, Str(Person_id), pos, 0, 0, Member_description)
                    End If
                    If Email_Mode = 7 Or Email_Mode = 8 Or Email_Mode = 9 Then
                        Viewer_People_Not_Loaded.No_data.Items.Add(No_email_Name)
                        no_data_active = -1
                    End If
                Else
                    Dim duplicate_active As Integer = 0
                    ' Duplicate suppression compares against column 4, the Email Address position
                    ' in the person layout.
                    If Dont_Load_Duplicate_Email = -1 Then
                        For Each row1 As DataRow In Table.Rows
                            If Member_Email = row1(4) Then
                                duplicate_active = -1
                            End If
                        Next
                    End If
                    If duplicate_active = 0 Then
                        Table.Rows.Add(True, Member_type, Family_Name, Srow(Desc, "Name"), Member_Email, Str(Person_id), pos, 0, 0, Member_description)
                        pass2 = pass2 + 1
                    End If
                End If
            End If

        Catch ex As Exception
            Dim Mname As String = ""
            Call err("Email load find individual email", ex, Mname, 0)
        End Try
    End Sub
End Class
