''' <summary>
''' Lets the user review the members of one mailing list, choose which stored email address each
''' member or family is sent to, and tick members to remove. Shown reads the list id from pass1,
''' uses list_Send to decide whether rows are families or people, and fills People_list. Entering a
''' row runs update_lists, which rebuilds the Family and others address lists through load_in_values
''' and reselects the saved choice through find_position. Picking an address or Automatic writes
''' forced_list and forced_person back to tbl_list_groups and copies them into hidden grid columns.
''' The dont_update and loading flags stop those handlers from saving while the form fills itself,
''' and ticked rows are deleted when the form closes.
''' </summary>
Public Class Email_Lists_Edit

    Dim loaded As Integer
    ''' <summary>
    ''' Id of the list being edited, read from pass1 in Shown and used in every tbl_list_groups
    ''' query.
    ''' </summary>
    Dim list_id As Integer
    ''' <summary>
    ''' -1 while update_lists sets the radio buttons and list selections itself, so the click and
    ''' selection handlers skip their database writes; 0 otherwise.
    ''' </summary>
    Dim dont_update As Integer
    ''' <summary>
    ''' Person_id from grid column 3 of the row last loaded by update_lists; per-person saves use
    ''' it.
    ''' </summary>
    Dim person_id_position_id As Integer
    ''' <summary>
    ''' Surname_id from grid column 4 of that row; used to find the family's members and the names
    ''' behind forced addresses.
    ''' </summary>
    Dim surname_id_position_id As Integer
    ''' <summary>
    ''' -1 when the list's list_Send is 1 and each grid row stands for a whole family, 0 when each
    ''' row is one person.
    ''' </summary>
    Dim family_mode As Integer
    ''' <summary>
    ''' -1 from Load until Shown has filled the grid; RowEnter and the radio click handlers do
    ''' nothing in the meantime.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' Grid index of the row that update_lists last loaded.
    ''' </summary>
    Dim row_pos As Integer


    ''' <summary>
    ''' Disposing on close means the instance cannot be shown again; a new form must be created.
    ''' </summary>
    Private Sub Email_Lists_Edit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Deletes the tbl_list_groups rows behind every ticked row after a single Yes/No confirmation.
    ''' It runs from FormClosing, so removals take effect as the form closes. With no ticked rows,
    ''' or if the user answers No, it returns without changing anything.
    ''' </summary>
    Public Sub remove_files()
        Call CursorBusy()
        Dim tempsurname_id As Integer = 0
        Dim fails As Integer = 0

        Dim i As Integer
        ' The first ticked row found triggers the question, and fails is then set to show there is
        ' work to do.
        For i = 0 To People_list.Rows.Count - 1
            If People_list.Item(0, i).Value = True Then
                fails = -1
                Call CursorFree()
                i = MsgBox("You have selected people to remove from this list, please confirm that you wish to continue and remove these people", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If i = MsgBoxResult.No Then
                    Exit Sub
                End If
                Exit For
            End If
        Next
        If fails = 0 Then
            Exit Sub
        End If

        Dim surnameid As Integer
        Dim n As Integer
        Dim ss As String
        Dim MailingStr As String
        ' In family mode a ticked row removes every member of that family. The members come from
        ' qry_sms_access_family and are joined into one OR condition.
        If family_mode = -1 Then
            For i = 0 To People_list.Rows.Count - 1
                If People_list.Item(0, i).Value = True Then
                    surnameid = People_list.Item(4, i).Value
                    Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(surnameid) & ";")
                    ss = ""
                    fails = 0
                    MailingStr = ""
                    ' For members 12 and 15, ss becomes " [person_id] =12 OR [person_id] =15" and
                    ' MailingStr becomes "12#15"; fails is reused here to mark the first member.
                    For n = 0 To MaxRowSV
                        If fails = 0 Then
                            tempsurname_id = ViewSV("person_id", n)
                            ss = " [person_id] =" & tempsurname_id
                            MailingStr = tempsurname_id
                            fails = -1
                        Else
                            tempsurname_id = ViewSV("person_id", n)
                            ss = ss & " OR [person_id] =" & tempsurname_id
                            MailingStr = MailingStr & "#" & tempsurname_id
                        End If
                        ' Each member is time-stamped with tag 21, the same tag used in per-person
                        ' mode.
                        Individual_Tagging_TimeStamp(Val(ViewSV("person_id", n)), 21)
                    Next
                    ' A family with no people is skipped, and any ticked rows after it are still
                    ' removed.
                    If Len(ss) = 0 Then Continue For
                    ss = "(" & ss & ")"
                    ' One query selects all of the family's rows in this list, so they are deleted
                    ' and saved together.
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND " & ss & ";")
                    Call DeleteAllRowsSE()
                    Call SaveSE()
                    If Cloud_Active = -1 Then
                        ' When Cloud_Active is -1, the change also goes to Create_Updated_list as
                        ' a ☺-separated message: code 7, the list id, then the member ids joined
                        ' by #.
                        Call Create_Updated_list("7☺" & list_id & "☺" & MailingStr)
                    End If
                End If
            Next
        End If
        ' In per-person mode only the ticked person's row is deleted, using the id in hidden
        ' column 3, and a code 6 message is sent.
        If family_mode = 0 Then
            For i = 0 To People_list.Rows.Count - 1
                If People_list.Item(0, i).Value = True Then
                    tempsurname_id = People_list.Item(3, i).Value
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND [Person_id] =" & Str(tempsurname_id) & ";")
                    Call DeleteAllRowsSE()
                    Call SaveSE()
                    If Cloud_Active = -1 Then
                        Call Create_Updated_list("6☺" & list_id & "☺" & tempsurname_id)
                    End If
                    Call Individual_Tagging_TimeStamp(tempsurname_id, 21)
                End If
            Next
        End If
        Call CursorFree()
    End Sub
    Private Sub Email_Lists_Edit_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Removal runs on every close, whether from Btn_Close or any other way of closing the
        ' form.
        Call remove_files()
    End Sub
    Private Sub Email_Lists_Edit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key press is passed to LoadHelpKey together with the form's Tag.
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs
        ' after it, so together they surround the creation of the designer's controls.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Builds the grid columns in a fixed order that the rest of the form reads by index: 0 Remove
    ''' tick, 1 Name, 2 Search Type, 3 Person_id, 4 Surname_id, 5 Forced_List, 6 Forced_Person.
    ''' loading is set first so that no row or radio event acts before Shown has filled the grid.
    ''' </summary>
    Private Sub Email_Lists_Edit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            loading = -1
            Call LoadHelp(Me)
            Dim CheckBox As New DataGridViewCheckBoxColumn(False)
            CheckBox.HeaderText = "Remove"
            CheckBox.Name = "Remove"
            People_list.Columns.Add(CheckBox)
            People_list.Columns.Add("send2", "Name")
            People_list.Columns.Add("send3", "Search Type")
            People_list.Columns.Add("send4", "Person_id")
            People_list.Columns.Add("send5", "Surname_id")
            People_list.Columns.Add("send6", "Forced_List")
            People_list.Columns.Add("send7", "Forced_Person")
            People_list.Columns(0).Width = 70
            People_list.Columns(1).Width = 395
            People_list.Columns(2).Width = 395
            People_list.Columns(3).Width = 100
            People_list.Columns(4).Width = 100
            People_list.Columns(5).Width = 100
            People_list.Columns(6).Width = 100
            ' Columns 3 to 6 stay hidden; they carry the ids and the saved address choice for each
            ' row.
            People_list.Columns(3).Visible = False
            People_list.Columns(4).Visible = False
            People_list.Columns(5).Visible = False
            People_list.Columns(6).Visible = False
            Call Change_To_Arial_10_Font(People_list)

            Persons_Name.Text = ""
        Catch ex As Exception
            err("Email list edit load event", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Email_Lists_Edit_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    ''' <summary>
    ''' Fills the grid from qry_sms_list_edit for the list in pass1, then loads the first row into
    ''' the address panel. If the list is not found in tbl_list_name, it returns with the grid empty
    ''' and loading still -1.
    ''' </summary>
    Private Sub Email_Lists_Edit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Call CursorBusy()
            Dim person_name As String = ""
            Dim person_name1 As String = ""
            Dim search_type1 As String = ""
            Dim surname_id As Integer
            Dim surname As Integer = 0
            Dim tempperson_id As Integer
            Dim tempsurname_id As Integer
            Dim temp1 As String
            Dim tp1 As String
            Dim l As String = ""
            Dim i2 As Integer
            list_id = pass1
            Call OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(list_id) & ";")
            If MaxRowSV = -1 Then
                Call CursorFree()
                Exit Sub
            End If
            ' A list_Send of 1 makes each row a family; any other value makes each row a person.
            If CInt(ViewSV("list_Send", 0)) = 1 Then
                family_mode = -1
            Else
                family_mode = 0
            End If
            Call OpenSV("SELECT * FROM [qry_sms_list_edit] WHERE [list_id] =" & Str(list_id) & ";")
            ' In family mode only the first row of each run of equal surname_id is used, giving
            ' one grid row per family; this depends on the query returning a family's rows next to
            ' each other.
            For i2 = 0 To MaxRowSV
                surname_id = ViewSV("surname_id", i2)
                If family_mode = -1 Then
                    If surname = surname_id Then
                        Continue For
                    Else
                        surname = surname_id
                    End If
                End If
                ' The preferred name is used when it is set and either not hidden or
                ' Hidden_Prefer_Given is -1; otherwise the plain name is used.
                temp1 = ViewSV("preferred_name", i2)
                tp1 = ViewSV("name", i2)
                If Len(temp1) > 0 Then
                    If ViewSV("Preferred_Name_hidden", i2) = 0 Or Hidden_Prefer_Given = -1 Then
                        person_name1 = temp1
                    Else
                        person_name1 = tp1
                    End If
                Else
                    person_name1 = tp1
                End If
                ' The locals are reused from here on: tempperson_id now holds the surname id,
                ' surname_id holds the forced_list type and tempsurname_id holds the forced_person
                ' value.
                tempperson_id = surname_id
                surname_id = ViewSV("forced_list", i2)
                tempsurname_id = ViewSV("forced_person", i2)
                ' The forced_list values 0 to 3 map to the four search type labels.
                If surname_id = 0 Then
                    search_type1 = "Automatic"
                End If
                If surname_id = 1 Then
                    search_type1 = "Family Email"
                End If
                If surname_id = 2 Then
                    search_type1 = "Personal Email"
                End If
                If surname_id = 3 Then
                    search_type1 = "Business Email"
                End If
                l = ""
                ' For a personal or business address, the owner is looked up by surname and
                ' Position1 = forced_person + 1, because forced_person is stored one lower than
                ' the position; forced_person 2, for example, finds Position1 3.
                If surname_id > 1 Then
                    Call OpenSE("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(tempperson_id) & " AND [Position1] =" & Str(tempsurname_id + 1) & ";")
                    If MaxRowSE = -1 Then
                        l = " (Attached to a person that no long exists)"
                    Else
                        If Len(ViewSE("preferred_name", 0)) > 0 Then
                            If Val(ViewSE("Preferred_Name_hidden", 0)) = 0 Or Hidden_Prefer_Given = -1 Then
                                person_name = ViewSE("preferred_name", 0)
                            Else
                                person_name = ViewSE("Name", 0)
                            End If
                        Else
                            person_name = ViewSE("Name", 0)
                        End If
                        If surname_id = 2 Then
                            l = " (" & person_name & " Personal Email)"
                        End If
                        If surname_id = 3 Then
                            l = " (" & person_name & " Business Email)"
                        End If
                    End If
                End If
                ' A family row is labelled with the surname plus " Family"; a person row with the
                ' surname followed by the chosen name.
                If family_mode = -1 Then
                    person_name1 = ViewSV("surname", i2) & " Family"
                Else
                    person_name1 = ViewSV("surname", i2) & " " & person_name1
                End If
78:             People_list.Rows.Add(False, person_name1, search_type1 & l, ViewSV("person_id", i2), tempperson_id, surname_id, tempsurname_id)
            Next
            ' loading drops to 0 only after every row has been added, and the first row is then
            ' loaded directly because RowEnter was ignored while the grid was filling.
            People_list.Enabled = True
            Call CursorFree()
            loading = 0
            If People_list.RowCount > 0 Then
                Call update_lists(0, sender)
            End If
        Catch ex As Exception
            err("Email list edit shown event", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Selects the address-list entry that matches the row's saved choice in hidden columns 5 and
    ''' 6. For a personal or business type (above 1), an entry must match both type and owner,
    ''' searching Family first and then others. Otherwise, or if no owner matches, the first Family
    ''' entry of the same type is taken. If nothing fits, the user is told and the row is reset to
    ''' Automatic.
    ''' </summary>
    Public Sub find_position(ByVal pos As Integer)
        Try
            Dim fixed_position As Integer
            Dim fixed_person As Long
            fixed_position = People_list.Item(5, pos).Value
            fixed_person = People_list.Item(6, pos).Value
            If fixed_position > 1 Then
                Dim i As Integer
                For i = 0 To Family.Items.Count - 1
                    If ListItemD(Family, i) = fixed_position Then
                        ' The memory lists hold Position1, which is one above the saved
                        ' forced_person, hence the + 1.
                        If Val(Family_Memory.Items.Item(i).ToString) = fixed_person + 1 Then
                            Family.SelectedIndex = i
                            Exit Sub
                        End If
                    End If

                Next
                For i = 0 To others.Items.Count - 1
                    If ListItemD(others, i) = fixed_position Then
                        If Val(others_memory.Items.Item(i).ToString) = fixed_person + 1 Then
                            others.SelectedIndex = i
                            Exit Sub
                        End If
                    End If

                Next
            End If
            Dim Postition As Integer
            For Postition = 0 To Family.Items.Count - 1
                If ListItemD(Family, Postition) = fixed_position Then
                    Family.SelectedIndex = Postition
                    Exit Sub
                End If

            Next
            MsgBox("The previous email address attached no longer exists within the family file, the program is now going to choose the 'Automatic' mode for this person", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
            ' dont_update is cleared first so that the Automatic handler writes the reset instead
            ' of returning early.
            dont_update = 0
            ' Setting Checked does not raise Click, so the handler is called directly to save
            ' Automatic and disable the lists.
            RadioButton_Auto.Checked = True
            Call RadioButton_Auto_Click(RadioButton_Auto, Dummy)
        Catch ex As Exception
            err("Email list edit find position", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the Family and others lists for a row. Family_Memory and others_memory are kept in
    ''' step, so item i of a memory list holds the Position1 of item i of its address list. The
    ''' row's own person adds Family entries in the order personal, family email, business; every
    ''' other member of the surname adds personal and business entries to others. The third argument
    ''' to ListBuild is the address type: 1 family, 2 personal, 3 business.
    ''' </summary>
    Public Sub load_in_values(ByVal pos As Integer)
        Try
            Family.Items.Clear()
            others.Items.Clear()
            Family_Memory.Items.Clear()
            others_memory.Items.Clear()
            Dim family_email As String = ""
            Dim pos1 As Integer
            pos1 = People_list.Item(3, pos).Value
            Dim pos2 As Integer
            pos2 = People_list.Item(4, pos).Value
            Dim i As Integer
            ' The family address is taken only from the first row of
            ' qry_email_edit_family_details; an empty value adds no family entry.
            Call OpenSV("SELECT * FROM [qry_email_edit_family_details] WHERE [surname_id] =" & Str(pos2) & ";")
            'load list with available email addresses
            If MaxRowSV > -1 Then
                Dim home_email As String = ViewSV("family_email", 0)
                If Len(home_email) > 0 Then
                    family_email = "Family Email (" & home_email & ")"
                End If
            End If
            Call OpenSV("SELECT * FROM [qry_email_list_edit_individual_details] WHERE [surname_id] =" & Str(pos2) & ";")
            Dim person_name As String
            Dim shunt_right As Integer = 0
            For i = 0 To MaxRowSV
                If Len(ViewSV("preferred_name", i)) > 0 Then
                    If ViewSV("Preferred_Name_hidden", i) = 0 Or Hidden_Prefer_Given = -1 Then
                        person_name = ViewSV("preferred_name", i)
                    Else
                        person_name = ViewSV("name", i)
                    End If
                Else
                    person_name = ViewSV("name", i)
                End If
                'family member match to person
                If pos1 = ViewSV("person_id", i) Then
                    If Len(ViewSV("Personal_email", i)) > 0 Then
                        ListBuild(Family, person_name & " (Personal Email " + ViewSV("Personal_email", i) + ")", 2)
                        Family_Memory.Items.Add(ViewSV("position1", i))
                    End If
                    If Len(family_email) > 0 Then
                        'automatic search shunt
                        ListBuild(Family, family_email, 1)
                        ' The family entry has no owner, so its memory value is "0", which is
                        ' saved as forced_person -1.
                        Family_Memory.Items.Add("0")
                        shunt_right = -1
                    End If
                    If Len(ViewSV("business_email", i)) > 0 Then
                        ListBuild(Family, person_name & " (Business Email " + ViewSV("business_email", i) + ")", 3)
                        Family_Memory.Items.Add(ViewSV("position1", i))
                    End If
                Else
                    'other family members
                    If Len(ViewSV("Personal_email", i)) > 0 Then
                        ListBuild(others, person_name & " (Personal Email " + ViewSV("Personal_email", i) + ")", 2)
                        others_memory.Items.Add(ViewSV("position1", i))
                    End If
                    If Len(ViewSV("business_email", i)) > 0 Then
                        ListBuild(others, person_name & " (Business Email " + ViewSV("business_email", i) + ")", 3)
                        others_memory.Items.Add(ViewSV("position1", i))
                    End If
                End If

            Next
            ' If the row's person was not among the members returned, the family address is still
            ' added, at the end of Family.
            If shunt_right = 0 Then
                If Len(family_email) > 0 Then
                    'automatic search shunt
                    ListBuild(Family, family_email, 1)
                    Family_Memory.Items.Add("0")
                End If
            End If
        Catch ex As Exception
            err("Email list edit load in values", ex, "", 0)
        End Try
    End Sub
    Private Sub Persons_Name_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Persons_Name.Click

    End Sub
    ''' <summary>
    ''' Saves the chosen Family entry as the current row's forced address, then refreshes that row's
    ''' Search Type text and hidden columns 5 and 6. Clearing the others selection raises that
    ''' list's handler, which does nothing for index -1. Nothing is saved while dont_update is -1,
    ''' and the row affected is People_list.CurrentRow.
    ''' </summary>
    Private Sub Family_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family.SelectedIndexChanged
        Try
            Dim temp As String = ""
            If dont_update = -1 Then
                Exit Sub
            End If
            If Family.SelectedIndex > -1 Then
                others.SelectedIndex = -1
            End If
            If Family.SelectedIndex > -1 Then
                Dim pos As Integer
                pos = People_list.CurrentRow.Index
                ' In family mode the choice is written to every member's row in this list. The
                ' members are gathered as in remove_files, into one OR condition and a #-joined id
                ' list.
                If family_mode = -1 Then
                    Dim surname_id As Integer
                    surname_id = Val(People_list.Item(4, pos).Value)
                    Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(surname_id) & ";")
                    Dim n As Integer
                    Dim ss As String
                    Dim fails As Integer
                    Dim tempsurname_id As Integer
                    Dim MailingStr As String
                    ss = ""
                    fails = 0
                    MailingStr = ""
                    For n = 0 To MaxRowSV
                        If fails = 0 Then
                            tempsurname_id = ViewSV("person_id", n)
                            ss = " [person_id] =" & tempsurname_id
                            MailingStr = tempsurname_id
                            fails = -1
                        Else
                            tempsurname_id = ViewSV("person_id", n)
                            ss = ss & " OR [person_id] =" & tempsurname_id
                            MailingStr = MailingStr & "#" & tempsurname_id
                        End If
                    Next
                    ' A family with no members has nothing to update, so the handler stops here.
                    If Len(ss) = 0 Then
                        Call CursorFree()
                        Exit Sub
                    Else
                        ss = "(" & ss & ")"
                    End If
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND " & ss & ";")
                    ' Each member row gets the same type and a forced_person equal to the memory
                    ' value less one, and is saved. When the cloud is active, a code 3 message is
                    ' also sent, once per row.
                    For n = 0 To MaxRowSE
                        Call EditSE("forced_list", n, ListItemD(Family, Family.SelectedIndex))
                        Call EditSE("forced_person", n, Val(Family_Memory.Items.Item(Family.SelectedIndex).ToString - 1))
                        Call SaveSE()
                        If Cloud_Active = -1 Then
                            Call Create_Updated_list("3☺" & list_id & "☺" & MailingStr & "☺" & ListItemD(Family, Family.SelectedIndex) & "☺" & Val(Family_Memory.Items.Item(Family.SelectedIndex).ToString - 1))
                        End If
                    Next
                End If
                ' In per-person mode only the row for person_id_position_id changes, and a code 4
                ' message carries the list, the person, the type and forced_person.
                If family_mode = 0 Then
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND [Person_id] =" & Str(person_id_position_id) & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("forced_list", 0, ListItemD(Family, Family.SelectedIndex))
                        Call EditSE("forced_person", 0, Val(Family_Memory.Items.Item(Family.SelectedIndex) - 1))
                        Call SaveSE()
                        If Cloud_Active = -1 Then
                            Call Create_Updated_list("4☺" & list_id & "☺" & person_id_position_id & "☺" & ListItemD(Family, Family.SelectedIndex) & "☺" & Val(Family_Memory.Items.Item(Family.SelectedIndex) - 1))
                        End If
                    End If
                End If
                Dim forced_id As Integer
                Dim forced_position As Integer
                ' The label and hidden columns are set from the selection rather than read back
                ' from the database; for a personal or business address the owner's name is found
                ' by surname and Position1, as in Shown.
                forced_id = ListItemD(Family, Family.SelectedIndex)
                forced_position = Val(Family_Memory.Items.Item(Family.SelectedIndex).ToString)
                If forced_id = 0 Then
                    temp = "Automatic"
                End If
                If forced_id = 1 Then
                    temp = "Family Email"
                End If
                If forced_id = 2 Then
                    temp = "Personal Email"
                End If
                If forced_id = 3 Then
                    temp = "Business Email"
                End If
                Dim person_name As String
                Dim temps As String = ""
                If forced_id > 1 Then
                    Call OpenSV("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(surname_id_position_id) & " AND [Position1] =" & Str(forced_position) & ";")
                    If MaxRowSV = -1 Then
                        temps = " (Attached to a person that no long exists)"
                    Else
                        If Len(ViewSV("preferred_name", 0)) > 0 Then
                            If Val(ViewSV("Preferred_Name_hidden", 0)) = 0 Or Hidden_Prefer_Given = -1 Then
                                person_name = ViewSV("preferred_name", 0)
                            Else
                                person_name = ViewSV("name", 0)
                            End If
                        Else
                            person_name = ViewSV("name", 0)
                        End If
                        If forced_id = 2 Then
                            temps = " (" & person_name & " Personal Email)"
                        End If
                        If forced_id = 3 Then
                            temps = " (" & person_name & " Business Email)"
                        End If
                    End If
                End If
                People_list.Item(2, pos).Value = temp & temps
                People_list.Item(5, pos).Value = forced_id
                ' Column 6 holds the position less one, matching what was saved, so find_position
                ' can add the one back.
                People_list.Item(6, pos).Value = forced_position - 1
            End If
        Catch ex As Exception
            err("Email list edit family selected", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the Family handler but for the others list: it clears the Family selection, saves
    ''' the chosen other member's address for the current row or the whole family, and updates the
    ''' row's label and hidden columns.
    ''' </summary>
    Private Sub others_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles others.SelectedIndexChanged
        Try
            Dim temp As String = ""
            If dont_update = -1 Then
                Exit Sub
            End If
            If others.SelectedIndex > -1 Then
                Family.SelectedIndex = -1
            End If
            If others.SelectedIndex > -1 Then
                Dim pos As Integer
                pos = People_list.CurrentRow.Index
                If family_mode = -1 Then
                    Dim surname_id As Integer
                    surname_id = Val(People_list.Item(4, pos).Value)
                    Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(surname_id) & ";")
                    Dim n As Integer
                    Dim ss As String
                    Dim fails As Integer = 0
                    Dim MailingStr As String
                    ss = ""
                    MailingStr = ""
                    For n = 0 To MaxRowSV
                        If fails = 0 Then
                            ' The ids here go through Str, which puts a leading space before a
                            ' positive number; MailingStr uses CInt, so the #-joined ids have no
                            ' spaces.
                            ss = " [person_id] =" & Str(ViewSV("person_id", n))
                            MailingStr = CStr(CInt(ViewSV("person_id", n)))
                            fails = -1
                        Else
                            ss = ss & " OR [person_id] =" & Str(ViewSV("person_id", n))
                            MailingStr = MailingStr & "#" & CInt(ViewSV("person_id", n))
                        End If
                    Next
                    If Len(ss) = 0 Then
                        Call CursorFree()
                        Exit Sub
                    Else
                        ss = "(" & ss & ")"
                    End If
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND " & ss & ";")
                    For n = 0 To MaxRowSE
                        Call EditSE("forced_list", n, ListItemD(others, others.SelectedIndex))
                        Call EditSE("forced_person", n, Val(others_memory.Items.Item(others.SelectedIndex) - 1))
                        Call SaveSE()
                        If Cloud_Active = -1 Then
                            Call Create_Updated_list("3☺" & list_id & "☺" & MailingStr & "☺" & ListItemD(others, others.SelectedIndex) & "☺" & Val(others_memory.Items.Item(others.SelectedIndex) - 1))
                        End If
                    Next
                End If
                If family_mode = 0 Then
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND [Person_id] =" & Str(person_id_position_id) & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("forced_list", 0, ListItemD(others, others.SelectedIndex))
                        Call EditSE("forced_person", 0, Val(others_memory.Items.Item(others.SelectedIndex) - 1))
                        Call SaveSE()
                        If Cloud_Active = -1 Then
                            Call Create_Updated_list("4☺" & list_id & "☺" & person_id_position_id & "☺" & ListItemD(others, others.SelectedIndex) & "☺" & Val(others_memory.Items.Item(others.SelectedIndex) - 1))
                        End If
                    End If
                End If
                Dim forced_id As Integer
                Dim forced_position As Integer
                forced_id = ListItemD(others, others.SelectedIndex)
                forced_position = Val(others_memory.Items.Item(others.SelectedIndex).ToString)
                If forced_id = 0 Then
                    temp = "Automatic"
                End If
                If forced_id = 1 Then
                    temp = "Family Email"
                End If
                If forced_id = 2 Then
                    temp = "Personal Email"
                End If
                If forced_id = 3 Then
                    temp = "Business Email"
                End If
                Dim person_name As String
                Dim temps As String = ""
                If forced_id > 1 Then
                    Call OpenSV("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(surname_id_position_id) & " AND [Position1] =" & Str(forced_position) & ";")
                    If MaxRowSV = -1 Then
                        temps = " (Attached to a person that no long exists)"
                    Else
                        If Len(ViewSV("preferred_name", 0)) > 0 Then
                            If Val(ViewSV("Preferred_Name_hidden", 0)) = 0 Or Hidden_Prefer_Given = -1 Then
                                person_name = ViewSV("preferred_name", 0)
                            Else
                                person_name = ViewSV("name", 0)
                            End If
                        Else
                            person_name = ViewSV("name", 0)
                        End If
                        If forced_id = 2 Then
                            temps = " (" & person_name & " Personal Email)"
                        End If
                        If forced_id = 3 Then
                            temps = " (" & person_name & " Business Email)"
                        End If
                    End If
                End If

                People_list.Item(2, pos).Value = temp & temps
                People_list.Item(5, pos).Value = forced_id
                People_list.Item(6, pos).Value = forced_position - 1
            End If
        Catch ex As Exception
            err("Email list edit other selected event", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Disables the address lists. Unless dont_update is -1, it also resets the row to Automatic,
    ''' setting forced_list and forced_person to 0 in tbl_list_groups for person_id_position_id, or
    ''' for every family member in family mode.
    ''' </summary>
    Private Sub RadioButton_Auto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Auto.Click
        Try
            If loading = -1 Then
                Exit Sub
            End If

            Family.Enabled = False
            Label1.Enabled = False
            others.Enabled = False
            Label2.Enabled = False
            If dont_update = -1 Then
                Exit Sub
            End If
            Family.SelectedIndex = -1
            others.SelectedIndex = -1
            ' The row for person_id_position_id, or in family mode each family member's, is reset.
            If family_mode = -1 Then Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(surname_id_position_id) & ";")
            ' Per-person mode makes a single pass with n = 0; a family with three members gives
            ' MaxRowSV 2 and three passes.
            For n As Integer = 0 To If(family_mode = -1, MaxRowSV, 0)
                Dim person_id As Integer = If(family_mode = -1, CInt(ViewSV("person_id", n)), person_id_position_id)
                Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND [Person_id] =" & Str(person_id) & ";")

                If MaxRowSE > -1 Then
                    Call EditSE("forced_list", 0, 0)
                    Call EditSE("forced_person", 0, 0)
                    Call SaveSE()
                    If Cloud_Active = -1 Then
                        Call Create_Updated_list("5☺" & list_id & "☺" & person_id)
                    End If
                End If
            Next
            ' The row update_lists loaded; in RowEnter, CurrentRow is still the row being left.
            Dim pos As Integer = row_pos
            People_list.Item(2, pos).Value = "Automatic"
            People_list.Item(5, pos).Value = 0
            People_list.Item(6, pos).Value = 0
        Catch ex As Exception
            err("Email list edit auto click", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Enables the address lists. Unless dont_update is -1, it selects the first Family entry, or
    ''' else the first others entry, and the selection handler of that list does the saving. If
    ''' there is no address at all, the user is told and the Automatic button is checked.
    ''' </summary>
    Private Sub RadioButton_Fixed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Fixed.Click
        Try
            If loading = -1 Then
                Exit Sub
            End If

            Family.Enabled = True
            Label1.Enabled = True
            others.Enabled = True
            Label2.Enabled = True
            If dont_update = -1 Then
                Exit Sub
            End If
            ' Setting SelectedIndex raises Family_SelectedIndexChanged, which saves the entry
            ' because dont_update is not -1 at this point.
            If Family.Items.Count > 0 Then
                Family.SelectedIndex = 0
            Else
                If others.Items.Count > 0 Then
                    others.SelectedIndex = 0
                Else
                    MsgBox("This person doesn't have a email address to access within the family file. Pastoral Care is now going to turn the search method back to 'Automatic', it is suggested you enter a email address within the family file.", MsgBoxStyle.Information, Pc)
                    RadioButton_Auto.Checked = True
                End If
            End If
        Catch ex As Exception
            err("Email list edit fixed click", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Loads grid row pos into the address panel; a pos of -1 disables the panel instead. The order
    ''' matters: the radio handler sets which lists are enabled, load_in_values fills them, and
    ''' find_position then selects the saved entry. dont_update stays -1 throughout so none of these
    ''' steps writes to the database, and it is cleared at the end.
    ''' </summary>
    Private Sub update_lists(ByVal pos As Integer, ByVal sender As Object)
        Try
            dont_update = -1
            If pos = -1 Then
                GroupBox1.Enabled = False
                RadioButton_Auto.Enabled = False
                RadioButton_Fixed.Enabled = False
                Exit Sub
            End If
            GroupBox1.Enabled = True
            RadioButton_Auto.Enabled = True
            RadioButton_Fixed.Enabled = True
            ' row_pos is kept so the Automatic handler updates this row even when CurrentRow has
            ' not moved yet.
            row_pos = pos

            person_id_position_id = People_list.Item(3, pos).Value
            surname_id_position_id = People_list.Item(4, pos).Value

            Persons_Name.Text = "Working with: " & People_list.Item(1, pos).Value
            'person id / position id     surname id / position id
            If People_list.Item(5, pos).Value = 0 Then
                RadioButton_Auto.Checked = True
                Call RadioButton_Auto_Click(sender, Dummy)
            Else
                RadioButton_Fixed.Checked = True
                Call RadioButton_Fixed_Click(sender, Dummy)
            End If
            Call load_in_values(pos)
            If RadioButton_Fixed.Checked = True Then
                Call find_position(pos)
            End If
            dont_update = 0
        Catch ex As Exception
            err("Email list edit update list", ex, "", 0)
        End Try
    End Sub
    Private Sub People_list_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub
    ''' <summary>
    ''' Flips the Remove tick of the current row when its checkbox column is clicked; remove_files
    ''' later reads these ticks.
    ''' </summary>
    Private Sub People_list_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles People_list.CellContentClick
        If People_list.CurrentCell.ColumnIndex = 0 Then
            If People_list.CurrentRow.Index > -1 Then
                If People_list.Item(0, People_list.CurrentRow.Index).Value = False Then
                    People_list.Item(0, People_list.CurrentRow.Index).Value = True
                Else
                    People_list.Item(0, People_list.CurrentRow.Index).Value = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads each row the user enters once Shown has finished; e.RowIndex is the row being entered.
    ''' On Error Resume Next lets any failure in this handler pass without a message.
    ''' </summary>
    Private Sub People_list_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles People_list.RowEnter
        On Error Resume Next
        If loading = -1 Then
            Exit Sub
        End If

        If People_list.RowCount > 0 Then
            Call update_lists(e.RowIndex, sender)
        End If
    End Sub

End Class
