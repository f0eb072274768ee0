''' <summary>
''' Lets the user pick a family from a filtered list or find one by text search, then open its file,
''' send SMS or email, map it, or request a visitation. Load fills the filter combo, and choosing a
''' filter rebuilds the family list, merging a head row with the row that directly follows it.
''' Selecting a family shows its address. The search scans query rows from the current family
''' onward, wraps once, and selects the list entry of the first matching row. Results pass through
''' the shared pass1, pass2 and PassA values; the Open button sets pass1 to -1 with the surname_id
''' in pass2 before closing.
''' </summary>
Public Class Editor_Search
    Dim loading As Integer
    ''' <summary>
    ''' Set to 0 when a fresh search starts and to -1 once any run of that search selects a match;
    ''' it keeps the not-found message from appearing when Search Next finds nothing after an
    ''' earlier hit.
    ''' </summary>
    Private found_item As Integer

    ''' <summary>
    ''' Resets pass1 to 0 each time the form is activated, including when a dialog shown from it
    ''' with ShowDialog closes and focus returns, so a value a dialog left in pass1 does not stay
    ''' once this form is active again.
    ''' </summary>
    Private Sub Editor_Search_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        pass1 = 0
    End Sub

    Private Sub Editor_Search_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means the next opening builds a new instance, and Load fills the
        ' combo and list again from the database.
        Me.Dispose()
    End Sub

    Private Sub Editor_Search_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Key presses go to the help lookup, keyed by the form's Tag.
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Runs after InitializeComponent, so the designer-built controls exist when it is called;
        ' Scale_Mode_Auto_Set above runs before any control is created.
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub ' NEW

    Private Sub Editor_Search_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            loading = -1

            Call LoadHelp(Me)

            ' The fixed entries get item data 0 to 5, matching their list positions; load_people
            ' relies on this when it tests SelectedIndex < 6 and then switches on the item data.
            Call ComboBuild(Group_Filter, "All Families", 0)
            Call ComboBuild(Group_Filter, "Active Families", 1)
            Call ComboBuild(Group_Filter, "Privacy Request by Family", 2)
            Call ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
            Call ComboBuild(Group_Filter, "Prospect Families", 4)
            Call ComboBuild(Group_Filter, "Archive Families", 5)
            ' Everyone (data 6) is offered only when Main_menu_decease_archive is -1. With it,
            ' family groups start at position 7; without it, they start at 6.
            If Main_menu_decease_archive = -1 Then
                Call ComboBuild(Group_Filter, "Everyone", 6)
            End If

            ' The flag is raised only around the Secure_Test(60) call and cleared again after it.
            ' A result of 0 allows family groups to be listed.
            suppress_security_message = -1
            If Secure_Test(60) = 0 Then
                Call OpenSV("Qry_family_group_list")
                Dim x As Integer
                ' Each group is added with its family_group_id as item data. An empty query leaves
                ' MaxRowSV at -1, so no groups are added.
                For x = 0 To MaxRowSV
                    Call ComboBuild(Group_Filter, ViewSV("Group1", x), ViewSV("family_group_id", x))
                Next x
            Else
                ' The placeholder takes the first group position with data 0;
                ' Group_Filter_SelectedIndexChanged intercepts it before any load.
                Call ComboBuild(Group_Filter, "Security Restriction", 0)
            End If
            suppress_security_message = 0

            loading = 0

            ' Changing from no selection to 1 raises SelectedIndexChanged, which fills the family
            ' list before the form is shown.
            Group_Filter.SelectedIndex = 1 ' defaults to show active families

        Catch ex As Exception
            Call err("Editor Search load", ex, "", 0)
        End Try
    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Group_Filter.SelectedIndexChanged

        Try
            ' The placeholder is recognised by its text. Setting index 0 raises this handler
            ' again, which loads all families; Exit Sub keeps this call from loading for the
            ' placeholder.
            If Group_Filter.Items(Group_Filter.SelectedIndex).ToString = "Security Restriction" Then
                Call MsgBox("Your Security level has restrictions on this area where you are unable to access Family Groups", vbInformation, Pc)
                Group_Filter.SelectedIndex = 0
                Exit Sub
            End If

            Call load_people()

            ' Selecting the first entry raises Available_Members_SelectedIndexChanged, which shows
            ' that family's address. The total counts list entries, so a merged couple counts as
            ' one.
            If Available_Members.Items.Count > 0 Then
                Available_Members.SelectedIndex = 0
                label_files.Text = "Family Files Total = " & Available_Members.Items.Count
            Else
                label_files.Text = "Family Files Total = 0"
            End If

        Catch ex As Exception
            Call err("Editor Search selection index change", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds Available_Members from a query chosen by the filter. Each entry is an ItemData
    ''' holding display text and surname_id, which the buttons and search read back.
    ''' </summary>
    Private Sub load_people()

        Try
            Dim sqlstring As String = ""
            Dim family_group_id As Long
            Dim stop_flag As Integer
            Dim STOP_flag2 As Integer
            Dim old_surname_id As Integer
            Dim name As String

            Available_Members.Items.Clear()

            ' Entries 0 to 5 are the fixed status filters, plus "Everyone" at 6 when it is offered.
            ' Any later entry is treated as a family group, and its item data is used as
            ' family_group_id.
            If Group_Filter.SelectedIndex < 6 Or (Main_menu_decease_archive = -1 And Group_Filter.SelectedIndex = 6) Then ' load members into listbox (not family groups)
                ' get status from group
                Select Case ComboItemD(Group_Filter, -1)
                    ' With Main_menu_decease_archive at -1, 'All Families' leaves out deceased and
                    ' archived records, and case 6 'Everyone' gives the unfiltered view; without
                    ' the flag, 'All Families' is itself unfiltered.
                    Case 0 ' all families
                        If Main_menu_decease_archive = -1 Then
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book_include_decease] where [Decease]=0 and [Archive]=0;"
                        Else
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                        End If
                    ' Cases 1 to 5 filter on condition: 0 is active, 1 is privacy, 0 or 1 covers
                    ' both, 2 is prospect and 3 is archive. Each also excludes deceased and
                    ' archived records when Main_menu_decease_archive is -1.
                    Case 1 ' active
                        If Main_menu_decease_archive = -1 Then
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0 and [Decease]=0 and [Archive]=0;"
                        Else
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0;"
                        End If
                    Case 2 ' privacy
                        If Main_menu_decease_archive = -1 Then
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1 and [Decease]=0 and [Archive]=0;"
                        Else
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1;"
                        End If
                    Case 3 ' active & privacy
                        If Main_menu_decease_archive = -1 Then
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0) and [Decease]=0 and [Archive]=0;"
                        Else
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0);"
                        End If
                    Case 4 ' prospect
                        If Main_menu_decease_archive = -1 Then
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2 and [Decease]=0 and [Archive]=0;"
                        Else
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2;"
                        End If
                    Case 5 ' archive
                        If Main_menu_decease_archive = -1 Then
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3 and [Decease]=0 and [Archive]=0;"
                        Else
                            sqlstring = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3;"
                        End If
                    Case 6 ' all families
                        sqlstring = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"
                End Select


            Else ' load family groups into listbox (not members)

                ' Group entries carry family_group_id as item data. Str puts a leading space
                ' before a positive number, which Trim removes before the id is joined into the
                ' SQL.
                family_group_id = ComboItemD(Group_Filter, -1)

                ' Only Position1 values 1 and 2 are fetched; the pairing loop below merges them.
                sqlstring = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(family_group_id)) & " AND (Position1=1 or Position1=2);"

            End If

            Dim name_old As String
            name_old = ""

            Call OpenSV(sqlstring)
            sqlstring = ""

            stop_flag = 0
            Dim x As Integer
            ' A Position1 = 1 row is held back rather than added, and the next row decides its
            ' entry. For example, rows (Smith, John, pos 1, id 5) then (Smith, Mary, pos 2, id 5)
            ' give the single entry 'Smith John & Mary' with id 5.
            For x = 0 To MaxRowSV
                If stop_flag = 1 Then
                    ' STOP_flag2 stays -1 only when the current row is merged into the held entry,
                    ' so the else branch below does not add that row a second time.
                    STOP_flag2 = -1
                    ' Another head row or a change of surname_id adds the held row alone. Only the
                    ' row directly after the held one can merge, so the query's row order decides
                    ' pairing.
                    If ViewSV("position1", x) = 1 Or old_surname_id <> ViewSV("surname_id", x) Then
                        Available_Members.Items.Add(New ItemData(name_old, old_surname_id))
                        STOP_flag2 = 0
                        stop_flag = 0
                    Else
                        Available_Members.Items.Add(New ItemData(name_old & " & " & ViewSVL("Name", x), old_surname_id))
                        stop_flag = 0
                    End If

                End If


                ' A new head replaces the held name and id; any earlier held head was already
                ' added by the block above.
                If ViewSV("position1", x) = 1 Then
                    name_old = ViewSV("Surname", x) & " " & ViewSVL("Name", x)
                    name = ViewSV("Surname", x) & " " & ViewSV("Name", x)
                    Dim surname As String = ViewSV("Surname", x)
                    Dim membername As String = ViewSVL("Name", x)
                    old_surname_id = ViewSV("Surname_id", x)
                    stop_flag = 1 ' get ready to store
                Else
                    ' A non-head row that was not just merged is added as its own entry.
                    If STOP_flag2 = 0 Then
                        Available_Members.Items.Add(New ItemData(ViewSV("Surname", x) & " " & ViewSVL("Name", x), ViewSV("Surname_id", x)))
                    End If
                End If
                ' Cleared on every row, so the skip applies only to the merged row.
                STOP_flag2 = 0

            Next x
            ' A head on the last row has no following row to add it, so it is added here.
            If stop_flag = 1 Then
                Available_Members.Items.Add(New ItemData(name_old, old_surname_id))
            End If
        Catch ex As Exception
            Dim data As String
            data = ""
            Call err("Editor Search", ex, data, 0)

        End Try

    End Sub

    Private Sub Btn_Family_Visitation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Family_Visitation.Click
        Try
            ' Any result above 0 ends the click. The SMS and email buttons use the same
            ' test-then-exit pattern with areas 45 and 30.
            If Secure_Test(47) > 0 Then
                Exit Sub
            End If

            If Available_Members.SelectedIndex = -1 Then
                Call MsgBox("Please choose a family first before continuing", vbInformation, Pc)
                Exit Sub
            End If
            ' open the page/record

            If Network_Check_Lock_area(1) = True Then
                Exit Sub
            End If
            ' Area 2 is locked only after the area 1 check passes. A True from any of these three
            ' tests ends the click before the dialog opens.
            If Network_Lock_Area(2) = True Then
                Exit Sub
            End If
            If visitation_setup_lock_check() = True Then
                Exit Sub
            End If

            ' The dialog receives the surname_id in pass1 and the list text, including a merged
            ' '&' name, in PassA.
            pass1 = ListItemD(Available_Members, -1)
            PassA = Available_Members.Items(Available_Members.SelectedIndex).ToString
            Pastoral_Visitation_Request.ShowDialog()


        Catch ex As Exception

            Call err("Editor Search visitation click", ex, "", 0)

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Leaves pass1 at 0 and sets Navigate_dont_move before closing; the Open button instead
        ' sets pass1 to -1.
        pass1 = 0
        Navigate_dont_move = True
        Me.Close()

    End Sub

    Private Sub btn_address_sms_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_address_sms.Click


        If Secure_Test(45) > 0 Then
            Exit Sub
        End If

        If Available_Members.SelectedIndex = -1 Then
            Call MsgBox("Please choose a family first before continuing", vbInformation, Pc)
            Exit Sub
        End If

        pass1 = 0
        ' Mode 3 goes with the selected entry's text in PassA and its surname_id in pass2, with
        ' pass1 cleared; the email button sets Email_Mode to 3 the same way.
        Sms_Mode = 3
        PassA = ListDesc(Available_Members, -1)
        pass2 = ListItemD(Available_Members, -1)

        B_Flexible_Sms_Control.ShowDialog()

    End Sub

    Private Sub btn_address_email_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_address_email.Click

        If Secure_Test(30) > 0 Then
            Exit Sub
        End If

        If Available_Members.SelectedIndex = -1 Then
            Call MsgBox("Please choose a family first before continuing", vbInformation, Pc)
            Exit Sub
        End If


        pass1 = 0
        Email_Mode = 3
        PassA = ListDesc(Available_Members, -1)
        pass2 = ListItemD(Available_Members, -1)

        B_Flexible_Email_Control.ShowDialog()


    End Sub

    Private Sub btn_address_map_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_address_map.Click

        If Available_Members.SelectedIndex = -1 Then
            Call MsgBox("Please choose a family first before continuing", vbInformation, Pc)
            Exit Sub
        End If
        ' Unlike SMS, email and visitation, mapping has no Secure_Test step; it needs only a
        ' selection.
        PassA = Available_Members.SelectedItem.ToString
        pass2 = ListItemD(Available_Members, -1)

        Mapping_Control.ShowDialog()


    End Sub

    Private Sub Available_Members_DoubleClick(sender As Object, e As EventArgs) Handles Available_Members.DoubleClick
        ' Double-click reuses the Open button's handler, including its setup check.
        If Available_Members.SelectedIndex > -1 Then
            btn_address_open.PerformClick()
        End If

    End Sub


    Private Sub Available_Members_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Available_Members.SelectedIndexChanged

        ' Runs on every selection change, including those made by a filter reload or a search hit,
        ' so address2 always follows the selected family.
        Call load_address(Available_Members, address2, 1)

    End Sub

    Private Sub btn_address_open_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_address_open.Click
        ' open a family file which was selected

        If Test_if_Setup_active() = True Then
            Exit Sub
        End If

        If Available_Members.SelectedIndex > -1 Then

            If Test_if_Setup_active() = True Then
                Exit Sub
            End If
            ' pass1 = -1 with surname_id in pass2 marks that a family was chosen. Close follows at
            ' once, so Activated has no chance to reset pass1.
            pass1 = -1
            pass2 = ListItemD(Available_Members, -1)
            Me.Close()
        Else
            Call MsgBox("Please select a family file to open first", MsgBoxStyle.Information, Pc)
        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        Call LoadHelpButton(Me.Tag)

    End Sub

    ''' <summary>
    ''' Finds the next family whose rows contain the entered text. The scan starts at the chosen
    ''' family, runs to the last row, then wraps to row 0 until it reaches the selected family
    ''' again.
    ''' </summary>
    Private Sub btn_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_search.Click
        Try
            Dim done As Integer
            Dim x As Integer
            Dim sx As Integer
            Dim name As String
            Dim surname_id As Integer
            Dim found As Integer
            Dim stop_flag As Integer
            Dim start_family_person_id As Integer
            Dim start As Integer
            Dim data_view_id As String
            Dim matched As Integer
            Dim delayed_start As Integer

            If Available_Members.Items.Count = 0 Then
                x = MsgBox("Unable to do a search as no families exist", vbInformation, Pc)
                Exit Sub
            End If

            If Len(Trim(Find.Text)) = 0 Then
                x = MsgBox("Please enter what you would like to search for first", vbInformation, Pc)
                Exit Sub
            End If

            ' The term is trimmed and uppercased once, and the row checks uppercase each field, so
            ' matching ignores case; inner spaces in the term are kept.
            name = UCase(Trim(Find.Text))

            If Available_Members.SelectedIndex > -1 Then
                ' Choosing the start family: with 'Search Next', the entry after the selection, so
                ' the current hit is skipped. With a fresh search, the selected entry itself, and
                ' found_item is reset. From the last entry, entry 0. With nothing selected, 0,
                ' meaning start at row 0.
                If Available_Members.SelectedIndex < Available_Members.Items.Count - 1 Then
                    If btn_search.Text = "&Search Next" Then
                        surname_id = ListItemD(Available_Members, Available_Members.SelectedIndex + 1)
                    Else
                        found_item = 0
                        surname_id = ListItemD(Available_Members, Available_Members.SelectedIndex)
                    End If
                Else
                    surname_id = ListItemD(Available_Members, 0)
                End If
            Else
                surname_id = 0
            End If

            ' Set before scanning, so pressing Enter again continues from the new hit;
            ' Find_TextChanged sets it back to '&Search'.
            btn_search.Text = "&Search Next"

            Call CursorBusy()

            If Search_names.Checked = True Then
                data_view_id = "[qry_search_names]"
            Else
                data_view_id = "[qry_search_all]"
            End If


            found = 0

            Call OpenSV(data_view_id)

            ' tbl_Address goes into the second view so search_address_data can look up
            ' Family_mobile through LRow2.
            Call OpenSV2("[tbl_Address]")

            If MaxRowSV = -1 Then
                Call CursorFree()
                Call MsgBox("No family's available to search")
                Exit Sub
            End If

            ' The last row's person_id marks the end of the first pass.
            start_family_person_id = ViewSV("person_id", MaxRowSV)

            done = 0

            ' Flags hold VB True, which is -1. For example, with row surname_ids 3, 3, 7, 9 and a
            ' start id of 7: rows 0 and 1 are skipped and rows 2 and 3 are tested. Row 3 is the
            ' last row, so the index is reset and row 0 is tested next, because delayed_start
            ' stays set.
            For x = 0 To MaxRowSV

                ' ignore any recordings from the last selected person (if found any matches for them)
                If start = 0 Then
                    ' With a start id, testing begins at the first row of that family. With 0,
                    ' every row is tested from row 0 and start stays 0, so the wrap never happens
                    ' and only one pass is made.
                    If surname_id > 0 Then
                        If surname_id = ViewSV("surname_id", x) Then
                            delayed_start = True
                            start = True
                        End If
                    Else
                        delayed_start = True
                    End If
                End If

                ' jump to the last surname selected (as we have reached the end of the file)
                If start = True Then
                    If ViewSV("person_id", x) = start_family_person_id Then
                        stop_flag = True
                    End If
                End If

                If delayed_start = True Then
                    found = 0
                    If Search_names.Checked = True Then
                        Call search_names_data(x, name, found)
                    Else
                        Call search_address_data(x, name, found)
                    End If

                    ' A matching row selects the list entry with the same surname_id. If the
                    ' family is not in the current filter's list, no entry matches and the scan
                    ' goes on.
                    If found = True Then
                        ' find the group this record belongs to
                        sx = ViewSV("surname_id", x)
                        For y As Integer = 0 To Available_Members.Items.Count - 1
                            If ListItemD(Available_Members, y) = sx Then
                                ' Setting SelectedIndex raises
                                ' Available_Members_SelectedIndexChanged, which shows the address.
                                Available_Members.SelectedIndex = y
                                found_item = -1
                                done = -1
                                Exit For
                            End If
                        Next y
                    End If
                    If done = True Then
                        Exit For
                    End If
                End If

                ' After the wrap, reaching a row of the selected family ends the scan, so the
                ' second pass stops there.
                If matched = True Then
                    If ListItemD(Available_Members, Available_Members.SelectedIndex) = ViewSV("surname_id", x) Then
                        Exit For
                    End If
                End If

                ' get ready for the next surname
                If stop_flag = True Then
                    ' x = -1 makes Next continue at row 0. start is cleared so it is set again at
                    ' the start family, and matched now enables the stop test above.
                    stop_flag = 0
                    matched = True
                    x = -1
                    found = 0
                    start = 0
                End If
            Next x

            Call CursorFree()

            ' The message and the reset to '&Search' appear only when neither this run nor an
            ' earlier run of the same search found anything; after an earlier hit, a fruitless
            ' Search Next ends silently.
            If done = False And found_item = 0 Then
                x = MsgBox("Unable to find any families matching the search criteria entered", vbInformation, Pc)
                btn_search.Text = "&Search"
            End If

        Catch ex As Exception
            Call err("Editor Search 'search button'", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Sets ps to True (-1) at the first field of row x containing fnd, which must already be
    ''' uppercase. It never sets ps to false, so the caller clears found before each call.
    ''' </summary>
    Sub search_names_data(ByVal x As Integer, ByVal fnd As String, ByRef ps As Integer)
        Dim Y As String

        ' Name is read directly from table qry_1 of Dtset_S_V; the other fields are read through
        ' ViewSV.
        Y = Dtset_S_V.Tables("qry_1").Rows(x).Item("Name")

        ' Empty fields are skipped. InStr returns the 1-based position of fnd, or 0 when it is
        ' absent.
        If Len(Y) > 0 Then
            If InStr(UCase(Y), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        If Len(ViewSV("surname", x)) > 0 Then
            If InStr(UCase(ViewSV("surname", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        If Len(ViewSV("other_surname", x)) > 0 Then
            If InStr(UCase(ViewSV("other_surname", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        If Len(ViewSV("middle_name", x)) > 0 Then
            If InStr(UCase(ViewSV("middle_name", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        If Len(ViewSV("preferred_name", x)) > 0 Then
            If InStr(UCase(ViewSV("preferred_name", x)), fnd) > 0 Then
                ps = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same hit rule as search_names_data over a wider set: names, the family mobile from
    ''' tbl_Address, phones, faxes, emails, and residential and postal address fields, stopping at
    ''' the first hit.
    ''' </summary>
    Sub search_address_data(ByVal x As Integer, ByVal fnd As String, ByRef ps As Integer)

        Dim ly As String
        Dim mobile_phone As String
        Dim Y As String
        Dim _specific_search As String

        ' do default part
        Y = Dtset_S_V.Tables("qry_1").Rows(x).Item("Name")

        If Len(Y) > 0 Then
            If InStr(UCase(Y), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        If Len(ViewSV("surname", x)) > 0 Then
            If InStr(UCase(ViewSV("surname", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        If Len(ViewSV("other_surname", x)) > 0 Then
            If InStr(UCase(ViewSV("other_surname", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' data from tbl_address

        Dim address_id As Integer = ViewSV("surname_id", x)
        Dim address_row As Object
        ' LRow2 filters the tbl_Address rows loaded by OpenSV2. When no row has this surname_id,
        ' the family mobile check is skipped.
        address_row = LRow2("surname_id =" & address_id)
        If address_row.length > 0 Then

            ' mobile phone
            _specific_search = UCase(DB_Common.Vrow(address_row(0)("Family_mobile")))
            If InStr(_specific_search, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
            ' A second check with spaces removed from the stored number lets a term typed without
            ' spaces match, so '12345' matches '123 45'. Only the stored value is stripped, so a
            ' term with inner spaces matches only the raw form.
            _specific_search = _specific_search.Replace(" ", "")
            If InStr(_specific_search, fnd) > 0 Then
                ps = True
                Exit Sub
            End If

        End If

        If Len(ViewSV("middle_name", x)) > 0 Then
            If InStr(UCase(ViewSV("middle_name", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        If Len(ViewSV("preferred_name", x)) > 0 Then
            If InStr(UCase(ViewSV("preferred_name", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If


        ' family phone
        If Len(ViewSV("phone", x)) > 0 Then
            ' Phone, fax and mobile fields get the same raw-then-unspaced check; email and address
            ' fields are matched only in their raw form.
            ly = UCase(ViewSV("phone", x))
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
            ly = ly.Replace(" ", "")
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' family fax
        If Len(ViewSV("family_fax", x)) > 0 Then
            ly = UCase(ViewSV("family_fax", x))
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
            ly = ly.Replace(" ", "")
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If

        End If

        ' family email
        If Len(ViewSV("family_email", x)) > 0 Then
            If InStr(UCase(ViewSV("family_email", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' Mobile phone
        If Len(ViewSV("Mobile_phone", x)) > 0 Then
            mobile_phone = UCase(ViewSV("Mobile_phone", x))
            If InStr(mobile_phone, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
            mobile_phone = mobile_phone.Replace(" ", "")
            If InStr(mobile_phone, fnd) > 0 Then
                ps = True
                Exit Sub
            End If

        End If

        ' Preferred email
        If Len(ViewSV("Personal_email", x)) > 0 Then
            If InStr(UCase(ViewSV("Personal_email", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' work phone

        If Len(ViewSV("business_phone", x)) > 0 Then
            ly = UCase(ViewSV("business_phone", x))
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
            ly = ly.Replace(" ", "")
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If


        ' work fax

        If Len(ViewSV("business_fax", x)) > 0 Then
            ly = UCase(ViewSV("business_fax", x))
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
            ly = ly.Replace(" ", "")
            If InStr(ly, fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' work email
        If Len(ViewSV("business_email", x)) > 0 Then
            If InStr(UCase(ViewSV("business_email", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' Residential fields checked are street, second line, state, country and map; postal
        ' fields are street, second line, state and country.
        If Len(ViewSV("res_street", x)) > 0 Then
            If InStr(UCase(ViewSV("res_street", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' res address line 2
        If Len(ViewSV("res_street2", x)) > 0 Then
            If InStr(UCase(ViewSV("res_street2", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' res state
        If Len(ViewSV("res_state", x)) > 0 Then
            If InStr(UCase(ViewSV("res_state", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If
        ' res country
        If Len(ViewSV("res_country", x)) > 0 Then
            If InStr(UCase(ViewSV("res_country", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If
        ' res map
        If Len(ViewSV("res_map", x)) > 0 Then
            If InStr(UCase(ViewSV("res_map", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If


        ' post street
        If Len(ViewSV("post_street", x)) > 0 Then
            If InStr(UCase(ViewSV("post_street", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' post street 2
        If Len(ViewSV("post_street2", x)) > 0 Then
            If InStr(UCase(ViewSV("post_street2", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' post state
        If Len(ViewSV("post_state", x)) > 0 Then
            If InStr(UCase(ViewSV("post_state", x)), fnd) > 0 Then
                ps = True
                Exit Sub
            End If
        End If

        ' post country
        If Len(ViewSV("post_country", x)) > 0 Then
            If InStr(UCase(ViewSV("post_country", x)), fnd) > 0 Then
                ps = True
            End If
        End If


    End Sub

    Private Sub Find_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Find.KeyDown
        ' SuppressKeyPress keeps Enter from reaching the text box, and PerformClick runs the
        ' search handler, so repeated Enter presses step through matches.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btn_search.PerformClick()
        End If

    End Sub

    Private Sub Find_TextChanged(sender As Object, e As EventArgs) Handles Find.TextChanged
        ' Any edit returns the button to '&Search', so the next click restarts from the selected
        ' family and resets found_item. The search controls stay disabled while the box is blank.
        btn_search.Text = "&Search"
        If Len(Trim(Find.Text)) > 0 Then
            btn_search.Enabled = True
            Search_names.Enabled = True
            Search_all.Enabled = True
        Else
            btn_search.Enabled = False
            Search_names.Enabled = False
            Search_all.Enabled = False
        End If
    End Sub

    Private Sub Search_all_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Search_all.CheckedChanged

    End Sub

    Private Sub Editor_Search_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
    End Sub
End Class
