' Handles menu and button events on the family editor form, chiefly a bulk import that turns each
' checked row of a comma-separated list into a new saved family with up to twelve people, and adds
' any unknown suburb and postcode pairs to tbl_suburb_setup. The import reads its column mapping
' and rows from the Editor_Import dialog, fills the form's own controls, the people_* arrays,
' Detail_Data and the B_ objects for each person, and then persists everything through the save
' routines before clearing the form for the next row. Other handlers exchange values with their
' dialogs through the shared pass1, pass2, pass3, PassA and PassB variables: they seed them before
' ShowDialog and read them back afterwards. They also toggle auto-save through a settings file,
' check email fields, and re-sort the visitation grid on a hidden day-number column. Several
' actions first run the Test_Validate and Check_For_Saving_File guards so pending edits are dealt
' with before the form's contents are replaced.
Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    Public Sub Find_Occupation(id_value As Integer)

    End Sub

    Private Sub ImportExternalDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportExternalDataToolStripMenuItem.Click
        ' Serves as the column index in the mapping loop below, not as a message box result.
        Dim response As Integer

        ' These hold values that cannot go straight into a control: the two adults' surnames and
        ' contact numbers are copied into Detail_Data per person, and each suburb and postcode
        ' must be looked up in the suburb lists before it can be selected.
        Dim Temp_surname As String
        Dim Temp_Surname_2 As String
        Dim Temp_local_phone As String
        Dim Temp_local_mobile As String
        Dim local_contact_phone As String
        Dim local_contact_mobile As String
        Dim Temp_postal_suburb As String
        Dim Temp_postal_postcode As String
        Dim Temp_residential_suburb As String
        Dim Temp_residential_postcode As String


        Dim j As Integer
        Dim housing As Integer

        Try
            ' Import is refused in Cloud mode before any guard or dialog runs, so nothing on the
            ' form has changed when it exits.
            If Cloud_Active = True Then
                MsgBox("While in Cloud mode you are unable to import family files this needs to be done on the church office computer" & Carriage_R_D & "This is a feature to protect a mass change to the database from a Cloud Guest user.", vbInformation + vbOKOnly, Pc)
                Exit Sub
            End If

            ' Guards run in order (read-only check, validation of the current form, save prompt
            ' for the open family); a -1 from any of them stops the import before state is
            ' touched.
            If Read_only_test() = False Then Exit Sub
            If Test_Validate() = -1 Then Exit Sub
            If Check_For_Saving_File(0) = -1 Then Exit Sub

            Check_Saving_Cloud_File()

            ' The splash dialog signals cancellation by leaving pass1 at -1.
            Editor_Import_Splash.ShowDialog()
            If pass1 = -1 Then Exit Sub

            ' A pass1 of 0 from the mapping dialog means nothing is to be imported; the dialog is
            ' disposed here because the normal dispose near the end is never reached on this path.
            Editor_Import.ShowDialog()
            If pass1 = 0 Then
                Editor_Import.Dispose()
                Exit Sub
            End If

            ' import_active tells the Finally block that cleanup is still owed; it is reset to
            ' False on normal completion so Finally does not repeat the cleanup.
            import_active = True
            Go_home = True
            ' Moving the grid to its first cell and disabling the home button keeps the user on
            ' the family page during the import; DoEvents lets the form repaint before the busy
            ' cursor appears.
            Grid_Master_Menu.CurrentCell = Grid_Master_Menu.Item(0, 0)
            btn_home.Enabled = False
            Application.DoEvents()

            CursorBusy()

            ' The record open before the import is unlocked, because every imported row replaces
            ' the form's contents with a new family.
            Unlock_Family_File(lock_memory)

            Import_progress.Visible = True
            ' Array_response(j) is the field code chosen for CSV column j, read from the Import
            ' list. For example, codes 1 and 2 on columns 0 and 1 send column 0 to the surname and
            ' column 1 to the first person's name. A code of 0 or less means the column is
            ' ignored.
            Dim Array_response(Editor_Import.Import.Items.Count - 1) As Integer
            For j = 0 To Editor_Import.Import.Items.Count - 1
                Array_response(j) = ListItemD(Editor_Import.Import, j)
            Next j

            ' Maximum is Count - 1 so that the last loop value j equals Maximum and the bar ends
            ' full.
            Import_progress.Maximum = Editor_Import.People.Items.Count - 1
            For j = 0 To Editor_Import.People.Items.Count - 1
                Import_progress.Value = j
                ' Only rows the user checked are imported; unchecked rows just advance the
                ' progress bar.
                If Editor_Import.People.GetItemChecked(j) = True Then
                    ' The arrays are re-created with slots 0 to 11 for every row, so values from
                    ' the previous family never carry over; each slot index is one person.
                    ReDim people_names(11)
                    ReDim people_birthdate(11)
                    ReDim people_email(11)
                    ReDim people_mobile(11)

                    Temp_surname = ""
                    Temp_Surname_2 = ""
                    Temp_local_phone = ""
                    Temp_local_mobile = ""
                    local_contact_phone = ""
                    local_contact_mobile = ""
                    Temp_postal_suburb = ""
                    Temp_postal_postcode = ""
                    Temp_residential_suburb = ""
                    Temp_residential_postcode = ""

                    ' Setup_New_Family_File(True) clears the form to a blank family before this
                    ' row's values are written into it.
                    Call Setup_New_Family_File(True)

                    ' A plain comma split with no quote handling, so a value that itself contains
                    ' a comma moves every later value one column to the right.
                    Dim PEOPLE() As String = Split(ListDesc(Editor_Import.People, j), ",")
                    For response = 0 To UBound(Array_response)
                        ' Columns past the end of a short row are skipped, which leaves their
                        ' target fields blank rather than failing.
                        If Array_response(response) > 0 AndAlso response <= UBound(PEOPLE) Then

                            ' Each value is trimmed and then cut to the length limit of its target
                            ' field before it is assigned.
                            Dim as_text As String = Trim(PEOPLE(response))

                            ' The code ranges are: 1 surname, 2-13 names, 14-25 birthdates, 49-60
                            ' mobiles, 61-72 emails. Subtracting the block start gives the person
                            ' slot, so code 15 becomes slot 1 (the second person) and code 62 is
                            ' that person's email.
                            Select Case Array_response(response)
                                Case 1
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    Surname.Text = as_text
                                    Continue For
                                Case 2 To 13
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    people_names(Array_response(response) - 2) = as_text
                                    Continue For
                                Case 14 To 25
                                    If Len(as_text) > 10 Then as_text = as_text.Substring(0, 10)
                                    ' The birthdate is stored only when date_Test returns -1; any
                                    ' other result skips the value and leaves that person's
                                    ' birthdate empty.
                                    If date_Test(as_text, True) <> -1 Then
                                        Continue For
                                    End If
                                    people_birthdate(Array_response(response) - 14) = as_text
                                    Continue For
                                Case 26
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    ' Codes 26 and 27 hold a separate surname for the first and
                                    ' second adult; they are written into Detail_Data(3) when
                                    ' those people are added.
                                    Temp_surname = as_text
                                    Continue For
                                Case 27
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    Temp_Surname_2 = as_text
                                    Continue For
                                Case 28
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    Family_Phone.Text = as_text
                                    Continue For
                                Case 29
                                    If Len(as_text) > 50 Then as_text = as_text.Substring(0, 50)
                                    Residential_street.Text = as_text
                                    Continue For
                                Case 30
                                    If Len(as_text) > 50 Then as_text = as_text.Substring(0, 50)
                                    Residential_street2.Text = as_text
                                    Continue For
                                Case 31
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    ' The residential suburb and postcode are held back until the
                                    ' family's people are added, because they first need the
                                    ' suburb table lookup and possible insert below.
                                    Temp_residential_suburb = as_text
                                    Continue For
                                Case 32
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    Temp_residential_postcode = as_text
                                    Continue For
                                Case 33
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    Residential_state.Text = as_text
                                    Continue For
                                Case 34
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    Residential_country.Text = as_text
                                    Continue For
                                Case 35
                                    ' Map and reference values are limited to three characters.
                                    If Len(as_text) > 3 Then as_text = as_text.Substring(0, 3)
                                    Residential_map.Text = as_text
                                    Continue For
                                Case 36
                                    If Len(as_text) > 3 Then as_text = as_text.Substring(0, 3)
                                    Residential_ref.Text = as_text
                                    Continue For
                                Case 37
                                    If Len(as_text) > 50 Then as_text = as_text.Substring(0, 50)
                                    Postal_street.Text = as_text
                                    Continue For
                                Case 38
                                    If Len(as_text) > 50 Then as_text = as_text.Substring(0, 50)
                                    Postal_street2.Text = as_text
                                    Continue For
                                Case 39
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    ' The postal suburb and postcode are held back in the same way
                                    ' for the postal lookup.
                                    Temp_postal_suburb = as_text
                                    Continue For
                                Case 40
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    Temp_postal_postcode = as_text
                                    Continue For
                                Case 41
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    Postal_state.Text = as_text
                                    Continue For
                                Case 42
                                    If Len(as_text) > 30 Then as_text = as_text.Substring(0, 30)
                                    Postal_country.Text = as_text
                                    Continue For
                                Case 43
                                    If Len(as_text) > 80 Then as_text = as_text.Substring(0, 80)
                                    Family_email.Text = as_text
                                    Continue For
                                Case 44
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    Family_Mobile.Text = as_text
                                    Continue For
                                Case 45
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    ' Codes 45 and 46 are the first adult's contact numbers; codes
                                    ' 47 and 48 are the second adult's.
                                    Temp_local_phone = as_text
                                    Continue For
                                Case 46
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    Temp_local_mobile = as_text
                                    Continue For
                                Case 47
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    local_contact_phone = as_text
                                    Continue For
                                Case 48
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    local_contact_mobile = as_text
                                    Continue For
                                Case 49 To 60
                                    If Len(as_text) > 20 Then as_text = as_text.Substring(0, 20)
                                    people_mobile(Array_response(response) - 49) = as_text
                                    Continue For
                                Case 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72
                                    If Len(as_text) > 80 Then as_text = as_text.Substring(0, 80)
                                    people_email(Array_response(response) - 61) = as_text
                                    Continue For
                                ' Unknown codes are ignored, so a mapping outside 1-72 simply
                                ' drops that column.
                                Case Else
                                    Continue For
                            End Select
                        End If
                    Next
                    'surname and at least one person name must be entered to create a family
                    'if there is a previous family record then it must be saved to get this far
                    If Len(Surname.Text) <> 0 AndAlso
                        Len(people_names(0)) <> 0 Then

                        ' Starts at -1 and is incremented before use, so the people actually added
                        ' get contiguous positions from 0 even when name slots are skipped; names
                        ' in slots 0, 1 and 4 get positions 0, 1 and 2.
                        master_change_position = -1
                        ' All twelve slots are scanned and slots with an empty name are skipped;
                        ' slot 0 is non-empty here because the check above requires it.
                        For housing = 0 To 11
                            If Len(people_names(housing)) > 0 Then
                                master_change_position += 1
                                ' The per-person change arrays are grown before change_position is
                                ' set, and the B_ objects are cleared so the previous person's
                                ' status, group and flags are not copied onto this one.
                                Redim_change_objects()
                                change_position = master_change_position
                                Reset_B_Objects()
                                'get unique id for this person
                                Dim person As Integer
                                ' get_unique_id fills person by reference from id category 2. On
                                ' failure the whole import ends: families already saved stay
                                ' saved, this row is not saved, and Finally restores the cursor
                                ' and progress bar.
                                If get_unique_id(person, 2) = False Then
                                    MsgBox("Unable to create a unique person ID, please try entering this persons name again", vbOKOnly + vbInformation, Pc)
                                    Exit Sub
                                End If
                                Person_id = person
                                Dim family_member As Integer
                                ' Slots 0 and 1 are the adults and slots 2 to 11 are children; the
                                ' Integer holds True (-1) or False (0) and selects which list the
                                ' person goes to.
                                If housing < 2 Then
                                    'adult
                                    family_member = True
                                Else
                                    'child
                                    family_member = False
                                End If

                                ' Only the two adult slots get the extra surname and contact
                                ' numbers: slot 0 takes codes 26, 45 and 46, and slot 1 takes 27,
                                ' 47 and 48.
                                If housing = 0 Then
                                    Detail_Data(3) = Temp_surname
                                    Detail_Data(10) = Temp_local_phone
                                    Detail_Data(11) = Temp_local_mobile
                                End If
                                If housing = 1 Then
                                    Detail_Data(3) = Temp_Surname_2
                                    Detail_Data(10) = local_contact_phone
                                    Detail_Data(11) = local_contact_mobile
                                End If


                                ' The name reaches Add_New_Person through the Temp_Name text box;
                                ' mobile, birthdate and email go into Detail_Data slots 8, 6 and
                                ' 9.
                                Temp_Name.Text = people_names(housing)
                                Detail_Data(8) = people_mobile(housing)
                                Detail_Data(6) = people_birthdate(housing)
                                Detail_Data(9) = people_email(housing)

                                If family_member = True Then
                                    ' The adult and child calls differ only in passing Adult_list
                                    ' or Child_list.
                                    Call Add_New_Person(family_member, Person_id, change_position, _
                                    Adult_list, Family_Members, Temp_Name, B_Status, B_Group, _
                                    B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, _
                                    B_Flexi, B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
                                Else

                                    Call Add_New_Person(family_member, Person_id, change_position, _
                                    Child_list, Family_Members, Temp_Name, B_Status, B_Group, _
                                    B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, _
                                    B_Flexi, B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
                                End If
                            End If
                        Next
                        'If the suburb and postcode are Not present I want to add the 
                        'the combination To the tbl_suburb_setup table
                        Dim Cnt As Integer
                        ' The match against the suburb combo is case-insensitive through UCase. A
                        ' new row is written only when no item matches and a postcode was also
                        ' imported; a suburb without a postcode is never added.
                        If Len(Temp_residential_suburb) > 0 Then
                            Dim Hit As Integer = 0
                            For Cnt = 0 To Residential_suburb.Items.Count - 1
                                If UCase(ComboDesc(Residential_suburb, Cnt)) = UCase(Temp_residential_suburb) Then
                                    Hit = -1
                                    Exit For
                                End If
                            Next
                            If Hit = 0 AndAlso Len(Temp_residential_postcode) > 0 Then
                                'Write them into the table
                                Dim suburb_id As Integer
                                ' The row is added, filled and saved through the SE routines only
                                ' when a new suburb_id can be issued from id category 12.
                                OpenSE("tbl_suburb_setup")
                                If get_unique_id(suburb_id, 12) = True Then
                                    AddRowSE()
                                    RowDataSE("suburb", Temp_residential_suburb)
                                    RowDataSE("suburb_id", suburb_id)        'id for this suburb and postcode
                                    RowDataSE("postcode", Temp_residential_postcode)
                                    RowDataSE("position1", MaxRowSE + 2)
                                    UpdateRowSE()
                                    SaveSE()
                                End If
                                ' The suburb lists are reloaded so the newly written suburb can be
                                ' found by the selection loops below.
                                Call load_in_suburb()
                            End If
                        End If
                        ' The postal suburb goes through the same lookup and insert as the
                        ' residential suburb.
                        If Len(Temp_postal_suburb) > 0 Then
                            Dim Hit As Integer = 0
                            For Cnt = 0 To Postal_suburb.Items.Count - 1
                                If UCase(ComboDesc(Postal_suburb, Cnt)) = UCase(Temp_postal_suburb) Then
                                    Hit = -1
                                    Exit For
                                End If
                            Next
                            If Hit = 0 AndAlso Len(Temp_postal_postcode) > 0 Then
                                'Write them into the table
                                Dim suburb_id As Integer
                                OpenSE("tbl_suburb_setup")
                                If get_unique_id(suburb_id, 12) = True Then
                                    AddRowSE()
                                    RowDataSE("suburb", Temp_postal_suburb)
                                    RowDataSE("suburb_id", suburb_id)        'id for this suburb and postcode
                                    RowDataSE("postcode", Temp_postal_postcode)
                                    RowDataSE("position1", MaxRowSE + 2)
                                    UpdateRowSE()
                                    SaveSE()
                                End If
                                Call load_in_suburb()
                            End If
                        End If

                        'Select the suburb in the suburb list if it exists
                        For Cnt = 0 To Residential_suburb.Items.Count - 1
                            ' Case-insensitive selection of the imported suburb. The postcode text
                            ' is overwritten only when a postcode was imported; if no item
                            ' matches, neither the suburb nor the postcode reaches the form.
                            If UCase(ComboDesc(Residential_suburb, Cnt)) = UCase(Temp_residential_suburb) Then
                                Residential_suburb.SelectedIndex = Cnt
                                If Len(Temp_residential_postcode) > 0 Then Residential_postcode.Text = Temp_residential_postcode
                                Exit For
                            End If
                        Next
                        For Cnt = 0 To Postal_suburb.Items.Count - 1
                            If UCase(ComboDesc(Postal_suburb, Cnt)) = UCase(Temp_postal_suburb) Then
                                Postal_suburb.SelectedIndex = Cnt
                                If Len(Temp_postal_postcode) > 0 Then Postal_postcode.Text = Temp_postal_postcode
                                Exit For
                            End If
                        Next

                        ' The form now holds the complete family, and these calls persist it in
                        ' order: person ids, the family record, each person's details, then the
                        ' address.
                        Call Get_People_Personal_Id()
                        Call Save_New_Family()
                        Call Save_personal_information_Details(Detail_Data, Detail_Hidden, Detail_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
                        Call Save_Family_address()
                        ' Releases this row's split fields before the next row is read.
                        Erase PEOPLE
                    End If
                End If

150:
            Next
            ' The form is cleared once more after the last row, so the final imported family is
            ' not left open as if it were being edited.
            Call Setup_New_Family_File(True)

            Editor_Import.Dispose()
            Rebuild_personal_details = False
            CursorFree()
            Import_progress.Visible = False
            import_active = False

            MsgBox("Importing of records has now been completed", vbOKOnly + vbInformation, Pc)
        Catch ex As Exception
            ' Errors are reported through err; import_active is still True at that point, so
            ' Finally releases the dialog, cursor and progress bar.
            Call err("Editor import", ex, "", 0)
        Finally
            ' Runs only when the import did not reach its normal end (an exception or an early
            ' Exit Sub after import_active was set).
            If import_active = True Then
                Editor_Import.Dispose()
                CursorFree()
                Import_progress.Visible = False
                import_active = False
            End If
        End Try

    End Sub
    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click

        Call Quick_Date_Activate()

    End Sub

    Private Sub btn_home_MouseHover(sender As Object, e As EventArgs) Handles btn_home.MouseHover

        ToolTip1.SetToolTip(btn_home, "Family Members")

    End Sub

    Private Sub btn_address_MouseHover(sender As Object, e As EventArgs) Handles btn_address.MouseHover

        ToolTip1.SetToolTip(btn_address, "Address")

    End Sub

    Private Sub btn_personal_MouseHover(sender As Object, e As EventArgs) Handles btn_personal.MouseHover

        ToolTip1.SetToolTip(btn_personal, "Personal Details")

    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ' Opens help topic 6 for this form, identified through its Tag.
        Call ToolBox_Help(Tag, 6)
    End Sub

    ''' <summary>
    ''' An empty field passes. Otherwise the trimmed text goes to Test_Email_Format, and on failure
    ''' Test_Validating is set and e.Cancel keeps focus in the field until it is corrected or
    ''' cleared.
    ''' </summary>
    Private Sub Personal_Email_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Personal_Email.Validating
        If Len(Personal_Email.Text) > 0 Then
            If Test_Email_Format(Trim(Personal_Email.Text), False) = False Then
                Test_Validating = True
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same email rule as Personal_Email_Validating to the business address.
    ''' </summary>
    Private Sub Business_Email_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Business_Email.Validating
        If Len(Business_Email.Text) > 0 Then
            If Test_Email_Format(Trim(Business_Email.Text), False) = False Then
                Test_Validating = True
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same email rule to the family email, which the import also fills (code 43).
    ''' </summary>
    Private Sub Family_email_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Family_email.Validating
        If Len(Family_email.Text) > 0 Then
            If Test_Email_Format(Trim(Family_email.Text), False) = False Then
                Test_Validating = True
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Available_family_date_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_family_date_list.SelectedIndexChanged

    End Sub

    Private Sub OnlineTutorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlineTutorToolStripMenuItem.Click
        ' Opens the same help topic 7 as ToolStripMenuItem6.
        Call ToolBox_Help(Tag, 7)
    End Sub

    Private Sub btn_visit_view_Click(sender As Object, e As EventArgs) Handles btn_visit_view.Click
        ' A Surname_Id of 0 (False) means the family has not been saved yet; the saved id is
        ' passed to the view dialog in pass1.
        If Surname_Id = False Then
            MsgBox("The Visitation view mode only displays records that have been saved, to view records this family file firstly needs to be created by pressing the Save button", vbInformation + vbOKOnly, Pc)
            Exit Sub
        End If
        pass1 = Surname_Id
        Editor_Visitation_View.ShowDialog()
    End Sub

    Private Sub visitation_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles visitation_list.CellContentClick

    End Sub

    Private Sub Family_Date_Filter_TextChanged(sender As Object, e As EventArgs) Handles Family_Date_Filter.TextChanged

    End Sub

    Private Sub Family_Makeup_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Records change code 28 for the family makeup.
        Call Alter_Change(28)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Marital_Status.Click
        ' Comparing Count with False tests for zero, so the dialog needs at least one adult.
        If Adult_list.Items.Count = False Then
            MsgBox("Unable to set up Marital Status until some adults have been entered in the family file", vbInformation + vbOKOnly, Pc)
            Exit Sub
        End If


        'Add the name of the first adult record into the window
        PassA = ListDesc(Adult_list, 0)
        ' The second adult's name is passed only when there are exactly two adults; otherwise
        ' PassB is empty.
        If Adult_list.Items.Count = 2 Then PassB = ListDesc(Adult_list, 1) Else PassB = ""

        ' The dialog receives the current statuses in pass1 and pass2 and returns its result in
        ' the same variables. Comparing them before the assignment lets Alter_Change(24) flag an
        ' edit only when a status actually changed.
        pass1 = Family_Status_Primary
        pass2 = Family_Status_Secondary
        Editor_Family_Marital_Status.ShowDialog()
        If pass1 <> Family_Status_Primary Or pass2 <> Family_Status_Secondary Then
            Call Alter_Change(24)
            Family_Status_Primary = pass1
            Family_Status_Secondary = pass2
        End If
    End Sub

    Private Sub School_year_VisibleChanged(sender As Object, e As EventArgs) Handles School_year.VisibleChanged

    End Sub

    Private Sub Visitation_date_Filter_TextChanged(sender As Object, e As EventArgs) Handles Visitation_date_Filter.TextChanged

    End Sub

    Private Sub In_Date_Filter_TextChanged(sender As Object, e As EventArgs) Handles In_Date_Filter.TextChanged

    End Sub

    Private Sub Btn_Registry_Link_Click(sender As Object, e As EventArgs) Handles Btn_Registry_Link.Click
        Dim Response As Integer
        Try
            If Test_Validate() = -1 Then Exit Sub
            If File_Move_Security() = True Then Exit Sub
            If Check_For_Saving_File(0) = -1 Then Exit Sub

            Check_Saving_Cloud_File()

            ' The registry flags and sentinel are set before the dialog opens; if the dialog
            ' leaves pass2 at 100, nothing was chosen and the handler stops. pass3 carries the
            ' chosen record's id.
            Registry_Commitment_memory = True
            Registry_Marriage_memory = True
            Registry_Funeral_memory = True
            Registry_return_existing_record = False
            pass1 = Surname_Id
            pass2 = 100
            Call Registry_View_all_Links.ShowDialog()

            If pass2 = 100 Then Exit Sub
            Select Case pass2
                ' Cases 0 to 2 hand the chosen registry record to the registry area through the
                ' jump variables. A True Response from Program_area_change cancels the move;
                ' otherwise Naviagate_Active is raised around Me.Close so the close is treated as
                ' navigation.
                Case 0
                    Registry_File_jump = True
                    Registry_File_Jump_Type = pass2
                    Registry_File_Jump_id = pass3
                    Call Program_area_change(24, Response)
                    If Response = True Then Exit Sub
                    Naviagate_Active = True
                    Me.Close()
                    Naviagate_Active = 0

                Case 1
                    Registry_File_jump = True
                    Registry_File_Jump_Type = pass2
                    Registry_File_Jump_id = pass3
                    Call Program_area_change(24, Response)
                    If Response = True Then Exit Sub
                    Naviagate_Active = True
                    Me.Close()
                    Naviagate_Active = 0

                Case 2
                    Registry_File_jump = True
                    Registry_File_Jump_Type = pass2
                    Registry_File_Jump_id = pass3
                    Call Program_area_change(24, Response)
                    If Response = True Then Exit Sub
                    Naviagate_Active = True
                    Me.Close()
                    Naviagate_Active = 0

                ' Case 3 opens another family in this form: choosing the current family does
                ' nothing, a failed load leaves a blank new family, and the selection handler is
                ' rerun to refresh the displayed page.
                Case 3
                    'family record
                    pass1 = 2
                    If pass3 = Surname_Id Then Exit Sub
                    Surname_Id = pass3
                    If Load_family_file() = -1 Then
                        Call Setup_New_Family_File(-1)
                    End If
                    Call Grid_Master_Menu_SelectionChanged(sender, Dummy)
            End Select


        Catch ex As Exception
            Call err("Editor Registry Records", ex, "", 0)
        End Try

    End Sub

    Private Sub CccToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CccToolStripMenuItem.Click
        Editor_Set_Next_Previous.ShowDialog()
    End Sub

    Private Sub AutoSaveFamilyFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles File_Menu_Auto_save.Click
        Try
            ' Clicks are ignored while Loading_Setups is True.
            If Loading_Setups = True Then Exit Sub
            ' The setting is stored as the presence of Family_AutoSave.dat in local_setting_path:
            ' switching auto-save off recreates the file holding the current time, and switching
            ' it on deletes it, so an existing file means auto-save is off.
            If File_Menu_Auto_save.Checked = True Then
                Family_Auto_Save = False
                File_Menu_Auto_save.Checked = False
                If IO.File.Exists(local_setting_path & "Family_AutoSave.dat") Then
                    IO.File.Delete(local_setting_path & "Family_AutoSave.dat")
                End If

                Dim WriteFiletext As New IO.StreamWriter(local_setting_path & "Family_AutoSave.dat")
                WriteFiletext.WriteLine(Now)
                WriteFiletext.Close()
                WriteFiletext.Dispose()

            Else

                Family_Auto_Save = True

                File_Menu_Auto_save.Checked = True
                If IO.File.Exists(local_setting_path & "Family_AutoSave.dat") Then
                    IO.File.Delete(local_setting_path & "Family_AutoSave.dat")
                End If

            End If
        Catch ex As Exception
            Call err("Editor Auto save", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click

        ' Opens the venue booking area.
        Call Venue_Booking_Activate()

    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Call ToolBox_Help(Tag, 7)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Visit_Ascending.Click
        ' After the user confirms, every row's column 0 must hold a value CDate can convert.
        ' Column 7 gets the whole-day OLE Automation number of that date, so the sort compares
        ' numbers rather than text, and a date one day later gets a key exactly one greater.
        Dim response As Integer = MsgBox("This function Re orders the Visitation list with the Dates Ascending." & Carriage_R_D & _
                                         "Do you wish to continue?", vbYesNo + vbQuestion, Pc)
        If response = vbNo Then Exit Sub

        Dim Counter As Integer
        For Counter = 0 To visitation_list.Rows.Count - 1

            Dim temp_date As Date = CDate(visitation_list.Rows(Counter).Cells(0).Value)

            With temp_date
                Dim Temp_day = .Day
                visitation_list.Rows(Counter).Cells(7).Value = CInt(DateSerial(Year(temp_date), Month(temp_date), Temp_day).ToOADate)

            End With
        Next

        ' Sorting on the hidden key column reorders the rows; Alter_Change(16) then marks the
        ' visitation list as changed so the new order is saved.
        visitation_list.Sort(visitation_list.Columns(7), ComponentModel.ListSortDirection.Ascending)

        Call Alter_Change(16)

    End Sub


    Private Sub Visit_Decending_Click(sender As Object, e As EventArgs) Handles Visit_Decending.Click
        ' Builds the same day-number key in column 7 as Visit_Ascending and differs only in
        ' sorting it descending.
        Dim response As Integer = MsgBox("This function Re orders the Visitation list with the Dates Descending." & Carriage_R_D & _
                                         "Do you wish to continue?", vbYesNo + vbQuestion, Pc)
        If response = vbNo Then Exit Sub

        Dim Counter As Integer
        For Counter = 0 To visitation_list.Rows.Count - 1

            Dim temp_date As Date = CDate(visitation_list.Rows(Counter).Cells(0).Value)

            With temp_date
                Dim Temp_day = .Day
                visitation_list.Rows(Counter).Cells(7).Value = CInt(DateSerial(Year(temp_date), Month(temp_date), Temp_day).ToOADate)

            End With
        Next

        visitation_list.Sort(visitation_list.Columns(7), ComponentModel.ListSortDirection.Descending)

        Call Alter_Change(16)

    End Sub

    Private Sub Flexi_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Flexi_List.CellContentClick

    End Sub
End Class
