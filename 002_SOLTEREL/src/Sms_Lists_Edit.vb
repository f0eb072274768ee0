''' <summary>
''' Edits one SMS list, whose id is read from pass1, by showing each member in a grid where the user
''' can fix which stored number each member is sent to or mark members for removal. The Shown
''' handler fills the grid. Entering a row runs update_lists, which fills the Family and others
''' boxes through load_in_values and then reselects the stored choice through find_position. Picking
''' an entry, or clicking the Automatic button, writes forced_list and forced_person to
''' tbl_list_groups at once and sends a Create_Updated_list message when Cloud_Active is -1. Checked
''' rows are deleted only when the form closes, in remove_files, and the flags loading and
''' dont_update stop the handlers from writing while the form sets its own controls.
''' </summary>
Public Class Sms_Lists_Edit
    Dim loaded As Integer
    ''' <summary>
    ''' Key of the list being edited, copied from pass1 in the Shown handler; every tbl_list_groups
    ''' query here filters on it.
    ''' </summary>
    Dim list_id As Integer
    ''' <summary>
    ''' Set to -1 while update_lists fills and preselects the list boxes, so their
    ''' SelectedIndexChanged handlers and the radio click handlers return before writing to the
    ''' database; 0 otherwise.
    ''' </summary>
    Dim dont_update As Integer
    ''' <summary>
    ''' Person_id and surname_id of the row last loaded by update_lists; the selection handlers and
    ''' RadioButton_Auto_Click use these instead of reading the grid.
    ''' </summary>
    Dim person_id_position_id As Integer
    Dim surname_id_position_id As Integer
    ''' <summary>
    ''' Set to -1 when the list's list_Send field is 1, so each grid row stands for a whole family
    ''' and every change applies to all its members; 0 when rows are single people.
    ''' </summary>
    Dim family_mode As Integer
    ''' <summary>
    ''' Set to -1 from the Load event until the Shown handler has added all rows, so RowEnter and
    ''' the radio click handlers do nothing while the grid fills.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' Grid row index last passed to update_lists, used by RadioButton_Auto_Click because
    ''' CurrentRow can still point at the row being left.
    ''' </summary>
    Dim row_pos As Integer

    ''' <summary>
    ''' The form is disposed as soon as it closes, after FormClosing has already run remove_files.
    ''' </summary>
    Private Sub Email_Lists_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' Deletes from tbl_list_groups each member whose Remove box is checked, after one Yes/No
    ''' confirmation; answering No, or checking nothing, leaves the list unchanged. In family mode a
    ''' checked row removes every person returned for its surname_id, and in individual mode it
    ''' removes just that row's person.
    ''' </summary>
    Sub remove_files()
        Call CursorBusy()

        Dim x As Integer
        Dim family_surname_id As Integer
        Dim count As Integer
        Dim person_clause As String
        Dim person_stamp As String
        Dim z As Integer
        Dim this_person_id As Integer

        count = 0

        ' count becomes -1 on the first checked row; x is reused for the message box result, which
        ' works only because the loop is left right after.
        For x = 0 To People_list.Rows.Count - 1
            If People_list.Item(0, x).Value = True Then
                count = -1
                Call CursorFree()
                x = MsgBox("You have selected people to remove from this list, please confirm that you wish to continue and remove these people", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If x = MsgBoxResult.No Then Exit Sub
                Exit For
            End If
        Next x

        ' No row was checked, so the method stops before any query runs.
        If count = 0 Then
            Exit Sub
        End If

        If family_mode = -1 Then
            ' family_mode = -1
            For x = 0 To People_list.Rows.Count - 1
                If People_list.Item(0, x).Value = True Then
                    ' Column 4 holds the hidden surname_id set by the Shown handler.
                    family_surname_id = People_list.Item(4, x).Value

                    Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(family_surname_id) & ";")
                    ' count is reused here as a first-member flag while the loop builds an OR
                    ' clause over the family's person ids, plus a stamp of the same ids joined by
                    ' #; for example, ids 12 and 15 give " [person_id] =12 OR [person_id] =15" and
                    ' "12#15".
                    person_clause = ""
                    count = 0
                    person_stamp = ""
                    For z = 0 To MaxRowSV
                        If count = 0 Then
                            this_person_id = ViewSV("person_id", z)
                            person_clause = " [person_id] =" & this_person_id
                            person_stamp = this_person_id
                            count = -1
                        Else
                            this_person_id = ViewSV("person_id", z)
                            person_clause = person_clause & " OR [person_id] =" & this_person_id
                            person_stamp = person_stamp & "#" & this_person_id
                        End If
                        ' Each family member returned is time-stamped with the argument 20, before
                        ' the delete below runs.
                        Call Individual_Tagging_TimeStamp(Val(ViewSV("person_id", z)), 20)
                    Next z

                    ' A family with no members is skipped, and any later checked rows are still
                    ' removed.
                    If Len(person_clause) = 0 Then
                        Continue For
                    Else
                        person_clause = "(" & person_clause & ")"
                    End If

                    ' The brackets keep the list_id test applying to every id in the OR clause;
                    ' without them AND would bind only to the first id.
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND " & person_clause & ";")
                    Call DeleteAllRowsSE()
                    Call SaveSE()

                    If Cloud_Active = -1 Then
                        ' The cloud message is fields joined by the ☺ character: a leading code,
                        ' the list id and the person ids joined by #.
                        Call Create_Updated_list("7☺" & list_id & "☺" & person_stamp)
                    End If
                End If
            Next x
        End If

        If family_mode = 0 Then
            ' family_mode = 0
            For x = 0 To People_list.Rows.Count - 1
                If People_list.Item(0, x).Value = True Then
                    ' Column 3 holds the hidden person_id of the row.
                    this_person_id = People_list.Item(3, x).Value

                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND [Person_id] =" & Str(this_person_id) & ";")
                    Call DeleteAllRowsSE()

                    Call SaveSE()
                    If Cloud_Active = -1 Then
                        Call Create_Updated_list("6☺" & list_id & "☺" & this_person_id)
                    End If

                    ' Stamped after the row is removed, with the same argument 20 as in family
                    ' mode.
                    Call Individual_Tagging_TimeStamp(this_person_id, 20)
                End If
            Next x
        End If

        Call CursorFree()
    End Sub

    ''' <summary>
    ''' Removal runs on every close, whether from Btn_Close or the window frame, and it cannot
    ''' cancel the close.
    ''' </summary>
    Private Sub Email_Lists_Edit_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call remove_files()
    End Sub

    Private Sub Email_Lists_Edit_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Sub New()
        ' Scale_Mode_Auto_Set runs before the controls exist, and Scale_Mode_Rescale_Set runs
        ' after InitializeComponent has created them.
        Call Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Email_Lists_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' loading stays -1 until the Shown handler finishes, so adding columns here and rows
            ' there raises no row loading.
            loading = -1

            Call LoadHelp(Me)

            'add remove column 
            Dim check As New DataGridViewCheckBoxColumn(False)
            check.HeaderText = "Remove"
            check.Name = "Remove"
            People_list.Columns.Add(check)

            'add other columns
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

            ' Columns 3 to 6 carry each row's keys and stored choice, and stay hidden from the
            ' user.
            People_list.Columns(3).Visible = False
            People_list.Columns(4).Visible = False
            People_list.Columns(5).Visible = False
            People_list.Columns(6).Visible = False

            Call Change_To_Arial_10_Font(People_list)

            Persons_Name.Text = ""

        Catch ex As Exception
            Call err("SMS list edit load event", ex, "", 0)
        End Try

    End Sub

    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Closing goes through FormClosing, so checked rows are removed on this path too.
        Call Me.Close()

    End Sub

    Private Sub Email_Lists_Edit_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub

    ''' <summary>
    ''' Fills the grid from qry_sms_list_edit for list_id, with one row per member or one per family
    ''' in family mode, then loads the first row. Each row's Search Type text is rebuilt from its
    ''' stored forced_list code and, for codes tied to one person, from the name found by surname_id
    ''' and position.
    ''' </summary>
    Private Sub Email_Lists_Edit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim x As Integer
        Dim y As Integer
        Dim z As Integer
        Dim forced_list As Integer
        Dim forced_person As Integer
        Dim forced_name As String
        Dim nickname As String
        Dim method As String
        Dim forced As String
        Dim surname_id As Integer

        Try
            Call CursorBusy()

            forced_name = ""
            nickname = ""
            method = ""
            forced = ""

            ' pass1 must hold the list id before the form is shown.
            list_id = pass1

            Call OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str(list_id) & ";")

            ' MaxRowSV is the last row index, so -1 means there is no list record; loading then
            ' stays -1 and row entry stays inert.
            If MaxRowSV = -1 Then Call CursorFree() : Exit Sub
            ' list_Send = 1 marks a family list; any other value gives individual mode.
            If CInt(ViewSV("list_Send", 0)) = 1 Then
                ' list to send too family
                family_mode = -1
            Else
                ' send to individuals
                family_mode = 0
            End If

            Dim txt_out As String
            Call OpenSV("SELECT * FROM [qry_sms_list_edit] WHERE [list_id] =" & Str(list_id) & ";")
            For z = 0 To MaxRowSV
                surname_id = ViewSV("surname_id", z)
                ' In family mode a row is skipped when its surname_id equals the previous row's,
                ' so one row is added per run of equal surname_ids. This depends on the query
                ' returning a family's members next to each other.
                If family_mode = -1 Then
                    If x = surname_id Then GoTo 78
                    x = surname_id
                End If

                Dim preferred_name As String = ViewSV("preferred_name", z)
                Dim name As String = ViewSV("name", z)
                ' A non-empty preferred name is shown unless Preferred_Name_hidden is set;
                ' otherwise the plain name is used.
                If Len(preferred_name) > 0 Then
                    If ViewSV("Preferred_Name_hidden", z) = 0 Then
                        nickname = preferred_name
                    Else
                        nickname = name
                    End If
                Else
                    nickname = name
                End If

                y = surname_id
                forced_list = ViewSV("forced_list", z)
                forced_person = ViewSV("forced_person", z)

                If forced_list = 0 Then forced = "Automatic"
                If forced_list = 1 Then forced = "Family Mobile"
                If forced_list = 2 Then forced = "Personal Phone"
                If forced_list = 3 Then forced = "Family Phone"
                If forced_list = 4 Then forced = "Family Fax"
                If forced_list = 5 Then forced = "Business Phone"
                If forced_list = 6 Then forced = "Business Fax"

                txt_out = ""
                ' Codes 2, 5 and 6 point at one member's own number, so that member is looked up
                ' by surname and Position1. The stored forced_person is one below Position1, hence
                ' the +1: forced_person 2 looks up Position1 3.
                If forced_list = 2 Or forced_list = 5 Or forced_list = 6 Then
                    Call OpenSE("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(y) & " AND [Position1] =" & Str(forced_person + 1) & ";")
                    ' With no member at that position, the row keeps its code but its text marks
                    ' the number as attached to someone missing.
                    If MaxRowSE = -1 Then
                        txt_out = " (Attached to a person that no long exists)"
                    Else

                        If Len(ViewSE("preferred_name", 0)) > 0 Then
                            If Val(ViewSE("Preferred_Name_hidden", 0)) = 0 Then
                                forced_name = ViewSE("preferred_name", 0)
                            Else
                                forced_name = ViewSE("Name", 0)
                            End If
                        Else
                            forced_name = ViewSE("Name", 0)
                        End If

                        If forced_list = 2 Then txt_out = " (" & forced_name & " Personal Mobile)"
                        If forced_list = 5 Then txt_out = " (" & forced_name & " Business Phone)"
                        If forced_list = 6 Then txt_out = " (" & forced_name & " Business Fax)"
                    End If
                End If
                ' Family rows are named "<surname> Family", and individual rows put the surname
                ' before the chosen name.
                If family_mode = -1 Then
                    nickname = ViewSV("surname", z) & " Family"
                Else
                    nickname = ViewSV("surname", z) & " " & nickname
                End If

                ' Values go into the seven columns in the order set up in the Load event, with the
                ' Remove box unchecked.
                People_list.Rows.Add(New Object() {False, nickname, forced & txt_out, ViewSV("person_id", z), y, forced_list, forced_person})

78:
            Next z

            People_list.Enabled = True
            Call CursorFree()

            ' From here RowEnter and the radio handlers may act; the first row is then loaded
            ' directly, since RowEnter was ignored while rows were added.
            loading = 0

            If People_list.RowCount > 0 Then
                Call update_lists(0, sender)
            End If

        Catch ex As Exception
            Call err("SMS list edit shown event", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Selects the box entry matching the row's stored choice, once load_in_values has filled the
    ''' boxes. For codes above 1, both the code and the position must match, with the memory value
    ''' equal to forced_person + 1; a family-wide entry has memory "0" and stored -1, so it matches
    ''' as well. If nothing matches, the first Family entry with the same code is taken.
    ''' </summary>
    Sub find_position(ByVal pos As Integer)
        Dim x As Integer
        Dim forced_list As Integer
        Dim forced_person As Integer
        Dim surname_id As String

        Try
            forced_list = People_list.Item(5, pos).Value
            forced_person = People_list.Item(6, pos).Value


            ' For example, a row with forced_list 5 and forced_person 2 selects the Family entry
            ' with code 5 whose memory value is 3.
            If forced_list > 1 Then
                For x = 0 To Family.Items.Count - 1
                    If ListItemD(Family, x) = forced_list Then
                        surname_id = Family_Memory.Items(x).ToString
                        If Val(surname_id) = forced_person + 1 Then
                            Family.SelectedIndex = x
                            Exit Sub
                        End If
                    End If
                Next x

                ' Numbers of other family members are searched the same way, in others and
                ' others_memory.
                For x = 0 To others.Items.Count - 1
                    If ListItemD(others, x) = forced_list Then
                        surname_id = others_memory.Items(0).ToString
                        surname_id = others_memory.Items(0).ToString
                        If Val(others_memory.Items(x).ToString) = forced_person + 1 Then
                            others.SelectedIndex = x
                            Exit Sub
                        End If
                    End If
                Next x

            End If


            ' Code 1, or a code above 1 whose position found no match, ends up here, where only
            ' the code is compared.
            For x = 0 To Family.Items.Count - 1
                If ListItemD(Family, x) = forced_list Then
                    Family.SelectedIndex = x
                    Exit Sub
                End If
            Next x

            ' Nothing matched, so the row is saved and shown as Automatic.
            MsgBox("The previous sms address attached no longer exists within the family file, the program is now going to choose the 'Automatic' mode for this person", MsgBoxStyle.Information, Pc)
            ' dont_update is cleared first so that the Auto click below writes code 0 to
            ' tbl_list_groups and the grid instead of returning early.
            dont_update = 0
            RadioButton_Auto.Checked = True
            Call RadioButton_Auto_Click(RadioButton_Auto, Dummy)
        Catch ex As Exception
            Call err("SMS list edit find position", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Fills Family with the numbers reachable for the row's person: their own mobile and business
    ''' numbers plus the family mobile, phone and fax. Numbers of other people with the same
    ''' surname_id go into others. Family_Memory and others_memory run parallel to the two boxes,
    ''' each item holding that entry's Position1, or "0" for a family-wide number, which
    ''' find_position and the selection handlers read by the same index.
    ''' </summary>
    Sub load_in_values(ByVal pos As Integer)
        Dim x As Integer
        Dim txt_out_Family_Mobile As String
        Dim txt_out_Family_Phone As String
        Dim txt_out_Family_Fax As String
        Dim family_added_mobile As Integer
        Dim family_added_phone As Integer
        Dim family_added_fax As Integer
        Dim c As String
        Dim person_id As Integer
        Dim surname_id As Integer

        Try
            ' All four lists are cleared together so the box and memory indexes stay aligned.
            Call Family.Items.Clear()
            Call others.Items.Clear()
            Call Family_Memory.Items.Clear()
            Call others_memory.Items.Clear()

            txt_out_Family_Mobile = ""
            txt_out_Family_Phone = ""
            txt_out_Family_Fax = ""

            person_id = People_list.Item(3, pos).Value
            surname_id = People_list.Item(4, pos).Value

            Call OpenSV("SELECT * FROM [qry_sms_list_edit_family_details] WHERE [surname_id] =" & Str(surname_id) & ";")
            ' Only the first family-details row is read; each family number becomes a ready-made
            ' label, left empty when the field is blank.
            If MaxRowSV > -1 Then

                c = ViewSV("Family_mobile", 0)
                If Len(c) > 0 Then txt_out_Family_Mobile = "Family Mobile (" & c & ")"
                c = ViewSV("Phone", 0)
                If Len(c) > 0 Then txt_out_Family_Phone = "Family Phone (" & c & ")"
                c = ViewSV("Family_Fax", 0)
                If Len(c) > 0 Then txt_out_Family_Fax = "Family Fax (" & c & ")"

            End If

            Dim nickname As String

            Call OpenSV("SELECT * FROM [qry_sms_list_edit_individual_details] WHERE [surname_id] =" & Str(surname_id) & ";")
            For x = 0 To MaxRowSV

                If Len(ViewSV("preferred_name", x)) > 0 Then
                    If ViewSV("Preferred_Name_hidden", x) = 0 Then
                        nickname = ViewSV("preferred_name", x)
                    Else
                        nickname = ViewSV("name", x)
                    End If
                Else
                    nickname = ViewSV("name", x)
                End If

                ' The row's own person gets their personal mobile first, then the family numbers,
                ' then the business numbers. For example, a person with a personal mobile and a
                ' family phone yields Personal Mobile (code 2, memory Position1) followed by
                ' Family Phone (code 3, memory "0").
                If person_id = ViewSV("person_id", x) Then
                    ' belongs to family
                    If Len(ViewSV("mobile_phone", x)) > 0 Then
                        ListBuild(Family, nickname + " (Personal Mobile " + ViewSV("Mobile_phone", x) + ")", 2)
                        Family_Memory.Items.Add(ViewSV("position1", x))
                    End If
                    If Len(txt_out_Family_Mobile) > 0 Then
                        ' add it if they do not have their own personal mobile number
                        ListBuild(Family, txt_out_Family_Mobile, 1)
                        Family_Memory.Items.Add("0")
                        ' The flags record that the family numbers were added, so they are not
                        ' appended again after the loop.
                        family_added_mobile = -1
                    End If
                    If Len(txt_out_Family_Phone) > 0 Then
                        ListBuild(Family, txt_out_Family_Phone, 3)
                        Family_Memory.Items.Add("0")
                        family_added_phone = -1
                    End If
                    If Len(txt_out_Family_Fax) > 0 Then
                        ListBuild(Family, txt_out_Family_Fax, 4)
                        Family_Memory.Items.Add("0")
                        family_added_fax = -1
                    End If

                    If Len(ViewSV("business_phone", x)) > 0 Then
                        ListBuild(Family, nickname + " (Business Phone " + ViewSV("business_phone", x) + ")", 5)
                        Family_Memory.Items.Add(ViewSV("position1", x))
                    End If

                    If Len(ViewSV("business_fax", x)) > 0 Then
                        ListBuild(Family, nickname + " (Business Fax " + ViewSV("business_fax", x) + ")", 6)
                        Family_Memory.Items.Add(ViewSV("position1", x))
                    End If
                Else
                    ' do not belong to family
                    If Len(ViewSV("Mobile_Phone", x)) > 0 Then
                        ' Other members contribute only their personal mobile and business
                        ' numbers, with codes 2, 5 and 6.
                        ListBuild(others, nickname + " (Personal Mobile " + ViewSV("Mobile_Phone", x) + ")", 2)
                        others_memory.Items.Add(ViewSV("position1", x))
                    End If
                    If Len(ViewSV("business_phone", x)) > 0 Then
                        ListBuild(others, nickname + " (Business Phone " + ViewSV("business_phone", x) + ")", 5)
                        others_memory.Items.Add(ViewSV("position1", x))
                    End If
                    If Len(ViewSV("business_fax", x)) > 0 Then
                        ListBuild(others, nickname + " (Business Fax " + ViewSV("business_fax", x) + ")", 6)
                        others_memory.Items.Add(ViewSV("position1", x))
                    End If
                End If
            Next x

            ' add in unattached family number
            If family_added_mobile = 0 Then
                ' Reached when no returned member matched the row's person_id, so the family-wide
                ' numbers were not yet added; they go to the end of Family.
                If Len(txt_out_Family_Mobile) > 0 Then
                    ListBuild(Family, txt_out_Family_Mobile, 1)
                    Family_Memory.Items.Add("0")
                End If
            End If
            If family_added_phone = 0 Then
                If Len(txt_out_Family_Phone) > 0 Then
                    ListBuild(Family, txt_out_Family_Phone, 3)
                    Family_Memory.Items.Add("0")
                End If
            End If
            If family_added_fax = 0 Then
                If Len(txt_out_Family_Fax) > 0 Then
                    ListBuild(Family, txt_out_Family_Fax, 4)
                    Family_Memory.Items.Add("0")
                End If
            End If
        Catch ex As Exception
            Call err("SMS list edit load in values", ex, "", 0)
        End Try
    End Sub

    Private Sub Persons_Name_Click(sender As Object, e As EventArgs) Handles Persons_Name.Click

    End Sub

    ''' <summary>
    ''' Saves the chosen Family entry as the row's forced method, for every family member in family
    ''' mode or for the loaded person otherwise, then refreshes columns 2, 5 and 6 of the current
    ''' row. It returns at once while dont_update is -1, so selections made by update_lists write
    ''' nothing.
    ''' </summary>
    Private Sub Family_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Family.SelectedIndexChanged
        Dim method As String
        Dim pos As Integer
        Dim x As Integer
        Dim y As String
        Dim z As Integer
        Dim forced_list As Integer
        Dim forced_person As Integer
        Dim txt_out_family_member As String
        Dim name_id As String
        Dim surname_id As Integer
        Dim this_person_id As Integer

        Try
            method = ""
            If dont_update = -1 Then Exit Sub

            ' Selecting in one box clears the other; the others handler then sees index -1 and
            ' does nothing.
            If Family.SelectedIndex > -1 Then others.SelectedIndex = -1

            If Family.SelectedIndex > -1 Then
                pos = People_list.CurrentRow.Index
                If family_mode = -1 Then
                    ' copy again for all family members

                    surname_id = Val(People_list.Item(4, pos).Value)

                    Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(surname_id) & ";")

                    ' Builds the same OR clause and #-joined id stamp as remove_files, over every
                    ' member of the row's family.
                    y = ""
                    x = 0
                    name_id = ""
                    For z = 0 To MaxRowSV
                        If x = 0 Then
                            this_person_id = ViewSV("person_id", z)
                            y = " [person_id] =" & this_person_id
                            name_id = this_person_id
                            x = -1
                        Else
                            this_person_id = ViewSV("person_id", z)
                            y = y & " OR [person_id] =" & this_person_id
                            name_id = name_id & "#" & this_person_id
                        End If
                    Next z

                    ' With no family members returned, nothing is written and the grid row keeps
                    ' its old values.
                    If Len(y) = 0 Then
                        Call CursorFree()
                        Exit Sub
                    Else
                        y = "(" & y & ")"
                    End If


                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND " & y & ";")
                    For z = 0 To MaxRowSE
                        ' forced_person is stored one below the memory value, so Position1 3 is
                        ' saved as 2 and a family-wide entry ("0") as -1. The subtraction turns
                        ' the memory text into a number before Val sees it.
                        Call EditSE("forced_list", z, ListItemD(Family, Family.SelectedIndex))
                        Call EditSE("forced_person", z, Val(Family_Memory.Items(Family.SelectedIndex).ToString - 1))
                        Call SaveSE()

                        If Cloud_Active = -1 Then
                            ' This sends one cloud message for each updated row, each carrying the
                            ' whole family's ids.
                            Call Create_Updated_list("3☺" & list_id & "☺" & name_id & "☺" & ListItemD(Family, Family.SelectedIndex) & "☺" & Val(Family_Memory.Items(Family.SelectedIndex).ToString - 1))
                        End If
                    Next z

                End If

                If family_mode = 0 Then
                    ' In individual mode only the person loaded by update_lists is written, and
                    ' only when their tbl_list_groups row exists.
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND [Person_id] =" & Str(person_id_position_id) & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("forced_list", 0, ListItemD(Family, Family.SelectedIndex))
                        Call EditSE("forced_person", 0, Val(Family_Memory.Items(Family.SelectedIndex) - 1))
                        Call SaveSE()
                        If Cloud_Active = -1 Then
                            Call Create_Updated_list("4☺" & list_id & "☺" & person_id_position_id & "☺" & ListItemD(Family, Family.SelectedIndex) & "☺" & Val(Family_Memory.Items(Family.SelectedIndex) - 1))
                        End If
                    End If
                End If


                forced_list = ListItemD(Family, Family.SelectedIndex)
                ' Here forced_person is the raw memory value, that is Position1, so the name
                ' lookup uses it directly and the grid gets it minus one to match the stored
                ' value.
                forced_person = Val(Family_Memory.Items(Family.SelectedIndex).ToString)

                If forced_list = 0 Then method = "Automatic"
                If forced_list = 1 Then method = "Family Mobile"
                If forced_list = 2 Then method = "Personal Phone"
                If forced_list = 3 Then method = "Family Phone"
                If forced_list = 4 Then method = "Family Fax"
                If forced_list = 5 Then method = "Business Phone"
                If forced_list = 6 Then method = "Business Fax"

                txt_out_family_member = ""
                If forced_list = 2 Or forced_list = 5 Or forced_list = 6 Then

                    ' surname_id_position_id comes from update_lists; family-wide codes skip this
                    ' lookup.
                    Call OpenSV("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(surname_id_position_id) & " AND [Position1] =" & Str(forced_person) & ";")
                    If MaxRowSV = -1 Then
                        txt_out_family_member = " (Attached to a person that no long exists)"
                    Else
                        Dim nickname As String
                        If Len(ViewSV("preferred_name", 0)) > 0 Then
                            If Val(ViewSV("Preferred_Name_hidden", 0)) = 0 Then
                                nickname = ViewSV("preferred_name", 0)
                            Else
                                nickname = ViewSV("name", 0)
                            End If
                        Else
                            nickname = ViewSV("name", 0)
                        End If

                        If forced_list = 2 Then txt_out_family_member = " (" & nickname & " Personal Phone)"
                        If forced_list = 5 Then txt_out_family_member = " (" & nickname & " Business Phone)"
                        If forced_list = 6 Then txt_out_family_member = " (" & nickname & " Business Fax)"
                    End If
                End If

                ' Columns 5 and 6 now equal what was saved, so find_position reselects this entry
                ' when the row is entered again.
                People_list.Item(2, pos).Value = method & txt_out_family_member
                People_list.Item(5, pos).Value = forced_list
                People_list.Item(6, pos).Value = forced_person - 1
            End If

        Catch ex As Exception
            Call err("SMS list edit family selected", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors Family_SelectedIndexChanged for the numbers of other family members, read from
    ''' others and others_memory, with the same rules for the stored and shown values.
    ''' </summary>
    Private Sub others_SelectedIndexChanged(sender As Object, e As EventArgs) Handles others.SelectedIndexChanged
        Dim method As String
        Dim pos As Integer
        Dim x As Integer
        Dim y As String
        Dim z As Integer
        Dim forced_list As Integer
        Dim forced_person As Integer
        Dim txt_out_family_member As String
        Dim name_id As String
        Dim surname_id As Integer

        Try
            method = ""
            If dont_update = -1 Then Exit Sub

            If others.SelectedIndex > -1 Then Family.SelectedIndex = -1

            If others.SelectedIndex > -1 Then
                pos = People_list.CurrentRow.Index
                If family_mode = -1 Then
                    surname_id = Val(People_list.Item(4, pos).Value)

                    Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(surname_id) & ";")

                    y = ""
                    name_id = ""
                    For z = 0 To MaxRowSV
                        ' x is a fresh local at 0, so the first returned member starts the OR
                        ' clause.
                        If x = 0 Then
                            y = " [person_id] =" & Str(ViewSV("person_id", z))
                            name_id = ViewSV("person_id", z)
                            x = -1
                        Else
                            y = y & " OR [person_id] =" & Str(ViewSV("person_id", z))
                            name_id = name_id & "#" & ViewSV("person_id", z)
                        End If
                    Next z

                    If Len(y) = 0 Then
                        Call CursorFree()
                        Exit Sub
                    Else
                        y = "(" & y & ")"
                    End If


                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND " & y & ";")
                    For z = 0 To MaxRowSE
                        Call EditSE("forced_list", z, ListItemD(others, others.SelectedIndex))
                        Call EditSE("forced_person", z, Val(others_memory.Items(others.SelectedIndex) - 1))
                        Call SaveSE()
                    Next z
                    ' Unlike the Family handler, this sends a single cloud message after all the
                    ' row updates.
                    If Cloud_Active = -1 Then
                        Call Create_Updated_list("3☺" & list_id & "☺" & name_id & "☺" & ListItemD(others, others.SelectedIndex) & "☺" & Val(others_memory.Items(others.SelectedIndex) - 1))
                    End If
                End If

                If family_mode = 0 Then
                    Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id] =" & Str(list_id) & " AND [Person_id] =" & Str(person_id_position_id) & ";")
                    If MaxRowSE > -1 Then
                        Call EditSE("forced_list", 0, ListItemD(others, others.SelectedIndex))
                        Call EditSE("forced_person", 0, Val(others_memory.Items(others.SelectedIndex) - 1))
                        Call SaveSE()
                        If Cloud_Active = -1 Then
                            Call Create_Updated_list("4☺" & list_id & "☺" & person_id_position_id & "☺" & ListItemD(others, others.SelectedIndex) & "☺" & Val(others_memory.Items(others.SelectedIndex) - 1))
                        End If
                    End If
                End If

                forced_list = ListItemD(others, others.SelectedIndex)
                forced_person = Val(others_memory.Items(others.SelectedIndex).ToString)

                If forced_list = 0 Then method = "Automatic"
                If forced_list = 1 Then method = "Family Mobile"
                If forced_list = 2 Then method = "Personal Phone"
                If forced_list = 3 Then method = "Family Phone"
                If forced_list = 4 Then method = "Family Fax"
                If forced_list = 5 Then method = "Business Phone"
                If forced_list = 6 Then method = "Business Fax"

                txt_out_family_member = ""
                If forced_list = 2 Or forced_list = 5 Or forced_list = 6 Then
                    Call OpenSV("SELECT * FROM [qry_sms_list_forced_name] WHERE [surname_id] =" & Str(surname_id_position_id) & " AND [Position1] =" & Str(forced_person) & ";")
                    If MaxRowSV = -1 Then
                        txt_out_family_member = " (Attached to a person that no long exists)"
                    Else
                        ' name_id is reused here for the display name, after the id stamp has been
                        ' sent.
                        If Len(ViewSV("preferred_name", 0)) > 0 Then
                            If Val(ViewSV("Preferred_Name_hidden", 0)) = 0 Then
                                name_id = ViewSV("preferred_name", 0)
                            Else
                                name_id = ViewSV("name", 0)
                            End If
                        Else
                            name_id = ViewSV("name", 0)
                        End If

                        If forced_list = 2 Then txt_out_family_member = " (" & name_id & " Personal Phone)"
                        If forced_list = 5 Then txt_out_family_member = " (" & name_id & " Business Phone)"
                        If forced_list = 6 Then txt_out_family_member = " (" & name_id & " Business Fax)"
                    End If
                End If

                People_list.Item(2, pos).Value = method & txt_out_family_member
                People_list.Item(5, pos).Value = forced_list
                People_list.Item(6, pos).Value = forced_person - 1
            End If
        Catch ex As Exception
            Call err("SMS list edit other selected event", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the row to automatic selection by disabling the number boxes. Unless the form is
    ''' loading or dont_update is -1, it also writes code 0 and position 0 for the person, or for
    ''' every family member in family mode, and updates the grid row at row_pos.
    ''' </summary>
    Private Sub RadioButton_Auto_Click(sender As Object, e As EventArgs) Handles RadioButton_Auto.Click
        Dim pos As Integer

        Try
            If loading = -1 Then Exit Sub

            ' The boxes are disabled even when dont_update is -1, so update_lists can call this
            ' just to set the controls.
            Family.Enabled = False
            Label1.Enabled = False
            others.Enabled = False
            Label2.Enabled = False

            If dont_update = -1 Then Exit Sub

            Family.SelectedIndex = -1
            others.SelectedIndex = -1


            ' The row for person_id_position_id, or in family mode each family member's, is reset
            ' to code 0, with stored position 0.
            If family_mode = -1 Then Call OpenSV("SELECT * FROM [qry_sms_access_family] WHERE [surname_id] =" & Str(surname_id_position_id) & ";")
            For x As Integer = 0 To If(family_mode = -1, MaxRowSV, 0)
                Dim person_id As Integer = If(family_mode = -1, CInt(ViewSV("person_id", x)), person_id_position_id)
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
            pos = row_pos

            ' Columns 5 and 6 become 0, so the next entry into this row checks the Automatic
            ' button.
            People_list.Item(2, pos).Value = "Automatic"
            People_list.Item(5, pos).Value = 0
            People_list.Item(6, pos).Value = 0

        Catch ex As Exception
            Call err("SMS list edit auto click", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Enables the number boxes and, outside update_lists, preselects the first Family entry or
    ''' else the first others entry. That selection raises the matching SelectedIndexChanged
    ''' handler, which saves it.
    ''' </summary>
    Private Sub RadioButton_Fixed_Click(sender As Object, e As EventArgs) Handles RadioButton_Fixed.Click
        Try
            If loading = -1 Then Exit Sub

            Family.Enabled = True
            Label1.Enabled = True
            others.Enabled = True
            Label2.Enabled = True
            If dont_update = -1 Then Exit Sub

            If Family.Items.Count > 0 Then
                Family.SelectedIndex = 0
                Exit Sub
            End If

            If others.Items.Count > 0 Then
                others.SelectedIndex = 0
                Exit Sub
            End If

            ' Neither box holds a number for this person.
            MsgBox("This person doesn't have phone number to access within the family file. Pastoral Care is now going to turn the search method back to 'Automatic', it is suggested you enter a phone number within the family file.", MsgBoxStyle.Information, Pc)
            ' Only the radio state changes here: setting Checked raises no Click event, so no
            ' database row is written and the boxes stay enabled.
            RadioButton_Auto.Checked = True

        Catch ex As Exception
            Call err("SMS list edit fixed click", ex, "", 0)
        End Try
    End Sub

    Private Sub People_list_LocationChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Loads grid row pos into the editing panel: it records the row's ids, shows its name, sets
    ''' the radio button from the stored code, fills the boxes and reselects the stored number.
    ''' dont_update is -1 throughout, so no step writes to the database unless find_position falls
    ''' back to Automatic. A pos of -1 disables the panel and returns with dont_update still -1.
    ''' </summary>
    Private Sub update_lists(pos As Integer, sender As Object)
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
            row_pos = pos

            person_id_position_id = People_list.Item(3, pos).Value
            surname_id_position_id = People_list.Item(4, pos).Value

            Persons_Name.Text = "Working with: " & People_list.Item(1, pos).Value

            ' Column 5 holds the stored code, and 0 means Automatic. The click handlers are called
            ' directly because setting Checked raises no Click; with dont_update at -1 they only
            ' enable or disable the boxes.
            If People_list.Item(5, pos).Value = 0 Then
                RadioButton_Auto.Checked = True
                Call RadioButton_Auto_Click(sender, Dummy)
            Else
                RadioButton_Fixed.Checked = True
                Call RadioButton_Fixed_Click(sender, Dummy)
            End If

            ' The boxes are filled after the radio state is set and before find_position, which
            ' needs their entries to select from.
            Call load_in_values(pos)

            If RadioButton_Fixed.Checked Then
                Call find_position(pos)
            End If
            dont_update = 0

        Catch ex As Exception
            Call err("SMS list edit update list", ex, "", 0)
        End Try
    End Sub

    Private Sub People_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    ''' <summary>
    ''' Toggles the Remove box by hand on a click in column 0; rows left checked are deleted when
    ''' the form closes.
    ''' </summary>
    Private Sub People_list_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles People_list.CellContentClick
        If People_list.CurrentCell.ColumnIndex = 0 Then
            ' checkbox column
            If People_list.CurrentRow.Index > -1 Then
                ' now check if it is on or off
                If People_list.Item(0, People_list.CurrentRow.Index).Value = False Then
                    ' turn on
                    People_list.Item(0, People_list.CurrentRow.Index).Value = True
                Else
                    People_list.Item(0, People_list.CurrentRow.Index).Value = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each entered row is loaded into the editing panel. Rows entered during loading are ignored,
    ''' since the Shown handler loads the first row itself after adding all rows.
    ''' </summary>
    Private Sub People_list_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles People_list.RowEnter
        On Error Resume Next

        If loading = -1 Then Exit Sub

        If People_list.RowCount > 0 Then
            Call update_lists(e.RowIndex, sender)
        End If

    End Sub

End Class
