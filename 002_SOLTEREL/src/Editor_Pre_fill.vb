' Collects one new family in memory before it is written anywhere: a surname and family condition,
' an address with phone numbers and email, and people split between an adult list and a child
' list. Each person row is an Editor_Pre_ItemData built by Add_New_pre_Person, holding the given
' name, a person id from get_unique_id, a position number and a nine-slot detail string array that
' the detail panel edits through Save_Detail_Tab and Load_Pre_Detail_Data. Before a new row is
' loaded, any pending panel edits (change = -1) are written back to the previously tracked row.
' That row's id, position and array are then loaded into the shared fields Person_id,
' change_position and Detail_Data. The flags moving_list, updating_list and Loading_Setups are set
' to -1 around programmatic list and combo changes so the SelectedIndexChanged handlers ignore the
' events those changes raise.
Imports System.Data.OleDb
''' <summary>
''' Dialog that collects a surname, adult and child given names with per-person details, and the
''' family address and contacts. Each name row carries its person id, position number and detail
''' array. Add and Cancel close the form, Add with pass1 = -1; its caller reads its controls and
''' then disposes it.
''' </summary>
Public Class Editor_Pre_fill
    ''' <summary>
    ''' -1 while the setup combos are filled in Load and while a row's details are copied into the
    ''' panel. Residential_suburb_SelectedIndexChanged returns early in that state, so loading never
    ''' overwrites the postcode.
    ''' </summary>
    Dim Loading_Setups As Integer
    ''' <summary>
    ''' Index of the row whose details are in the panel, or -1 when none is tracked. While it is
    ''' above -1, a row switch or an empty Enter_Name gaining focus saves the panel into that row
    ''' first.
    ''' </summary>
    Dim List_Box_Memory_Postion As Integer
    ''' <summary>
    ''' When above -1, Update_Pre_Indiviudal_Details writes to this index instead of the list's
    ''' current selection. Callers reset it to -1 after the save.
    ''' </summary>
    Dim memr As Integer = -1 'names list / Membership list re-focus after data entry 
    ''' <summary>
    ''' Set to -1 only while Enter_Name_GotFocus clears both list selections.
    ''' </summary>
    Dim dont_alter As Integer
    ''' <summary>
    ''' After Load, slots 0 to 8 hold: condition index, gender index, occupation id (or -1), title,
    ''' preferred name, birth date, other surname, mobile and email. Integer values are kept in
    ''' their string form.
    ''' </summary>
    Dim Detail_Data() As String 'create an array
    Dim Person_id As Integer 'used to create person id to be used in tables
    ''' <summary>
    ''' This is the position number of the person added or selected last, -1 before the first add.
    ''' </summary>
    Dim change_position As Integer
    ''' <summary>
    ''' This is the last position number handed out by Add_Person, -1 before the first add.
    ''' </summary>
    Dim last_position As Integer = -1
    Dim surname_id As Integer
    ''' <summary>
    ''' -1 once any detail control has changed since the last load or save. A row switch or
    ''' accepting the dialog then calls Update_Individual(0).
    ''' </summary>
    Dim change As Integer
    Dim Family_Entry_list_Memory As Integer
    ''' <summary>
    ''' -1 during delete and up/down moves, so both selection handlers exit before loading or saving
    ''' anything.
    ''' </summary>
    Dim moving_list As Integer
    ''' <summary>
    ''' Set to -1 when a name is added while the adult list is still empty, then handed to the move
    ''' routines.
    ''' </summary>
    Dim primary_name_Ch As Integer
    ''' <summary>
    ''' -1 while a save or a selection handler rebuilds or reselects list rows, so the nested
    ''' SelectedIndexChanged events return early.
    ''' </summary>
    Dim updating_list As Integer
    ''' <summary>
    ''' 1 means the adult list and 2 the child list. Update_Individual writes to Adult_list only for
    ''' 1; any other value goes to Child_list.
    ''' </summary>
    Dim list_type As Integer 'global variable to determine what list is being used
    Dim Family_Members_Highlight_Memory As Integer
    Dim Family_Entry_position_Memory As Integer

    ''' <summary>
    ''' Closes without touching pass1, unlike btn_prefill_Click, which sets it to -1 before closing.
    ''' </summary>
    Private Sub btn_Skip_Click(sender As Object, e As EventArgs) Handles btn_Skip.Click
        Me.Close()

    End Sub

    Private Sub Editor_Pre_fill_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub
    Private Sub Editor_Pre_fill_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Private Sub Editor_Pre_fill_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub
    ''' <summary>
    ''' The two scale calls sit on either side of InitializeComponent, so the second runs only after
    ''' the designer's controls exist.
    ''' </summary>
    Sub New()


        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Loading_Setups stays -1 until every combo is filled, so the suburb handler cannot react to
    ''' the items being added.
    ''' </summary>
    Private Sub Editor_Pre_fill_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Loading_Setups = -1


            LoadHelp(Me)
            ' Nine slots, 0 to 8, one for each detail field written by Save_Detail_Tab.
            ReDim Detail_Data(8)
            ' -1 until a person is added or selected.
            change_position = -1
            List_Box_Memory_Postion = -1
            Family_Entry_list_Memory = -1

            ' Items are added in index order, so the trailing numbers are also the SelectedIndex
            ' of each condition.
            Family_Condition.Items.Add("Active") '0
            Family_Condition.Items.Add("Privacy Request") '1
            Family_Condition.Items.Add("Prospect") '2
            Family_Condition.Items.Add("Archive") '3
            Family_Condition.SelectedIndex = 0

            ' Each ComboBuild id equals its index here. Load_Pre_Detail_Data restores gender and
            ' condition by SelectedIndex, so the two must stay aligned.
            ComboBuild(Gender, "Unknown", 0)
            ComboBuild(Gender, "Male", 1)
            ComboBuild(Gender, "Female", 2)
            Gender.SelectedIndex = 0

            ComboBuild(Individual_Condition, "Active", 0)
            ComboBuild(Individual_Condition, "Privacy Request", 1)
            ComboBuild(Individual_Condition, "Prospect", 2)
            ComboBuild(Individual_Condition, "Archive", 3)
            ComboBuild(Individual_Condition, "Contact", 4)
            ComboBuild(Individual_Condition, "Deceased", 5)

            Individual_Condition.SelectedIndex = 0

            load_in_occupation()
            Occupation.SelectedIndex = -1

            DB_Family_View_Single.OpenSV("Qry_title_list")
            ' Each loop reads rows 0 through MaxRowSV inclusive from the view just opened by
            ' OpenSV, so every loop must follow its own OpenSV call.
            For x As Integer = 0 To MaxRowSV
                ComboBuild(Title, ViewSV("title", x), ViewSV("title_id", x))
            Next


            load_in_suburb()

            DB_Family_View_Single.OpenSV("Tbl_state")
            For x As Integer = 0 To MaxRowSV
                Residential_state.Items.Add(ViewSV("state", x))

            Next
            DB_Family_View_Single.OpenSV("Tbl_country")
            For x As Integer = 0 To MaxRowSV
                Residential_country.Items.Add(ViewSV("country", x))

            Next


            ' Only reached when nothing above threw. After an exception the flag stays -1 and the
            ' suburb handler keeps ignoring selections.
            Loading_Setups = 0
        Catch ex As Exception
            err("Editor Pre fill load", ex, "", 0)
        End Try


    End Sub
    ''' <summary>
    ''' Rebuilds the suburb combo with a placeholder at index 0 (id 0). Every later item carries a
    ''' suburb id and a postcode, which the handlers read back as ComboItemD10 columns 1 and 2.
    ''' </summary>
    Sub load_in_suburb()
        Try
            Residential_suburb.Items.Clear()
            comboBuild10(Residential_suburb, "Unknown Suburb", 0, "")
            DB_Family_View_Single.OpenSV("Qry_suburb_list")
            For x As Integer = 0 To MaxRowSV
                comboBuild10(Residential_suburb, ViewSV("suburb", x), ViewSV("suburb_id", x), ViewSV("postcode", x))
            Next
        Catch ex As Exception
            err("Editor Pre fill load in suburb", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is the "Unknown Occupation" placeholder with id 0. Occupation_SelectedIndexChanged
    ''' turns a pick of it into no selection, and Load_Pre_Detail_Data starts its search at 1 to
    ''' skip it.
    ''' </summary>
    Sub load_in_occupation()
        Try
            Occupation.Items.Clear()
            DB_Family_View_Single.OpenSV("Qry_occupation_list")
            ComboBuild(Occupation, "Unknown Occupation", 0)
            For x As Integer = 0 To MaxRowSV
                ComboBuild(Occupation, ViewSV("occupation", x), ViewSV("occupation_id", x))
            Next
        Catch ex As Exception
            err("Editor Pre fill load in occupation", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Occupation_build_Click(sender As Object, e As EventArgs) Handles btn_Occupation_build.Click
        Try

            ' In cloud mode no setup data may be added, so the add dialog is never opened.
            If Cloud_Active = -1 Then
                MsgBox("While in Cloud Mode no new Setup data can be entered into Pastoral Care, this must be done at the church office", vbInformation, Pc)
                Exit Sub
            End If
            ' pass1 and pass2 are zeroed before the dialog opens. Afterwards pass1 = 1 means
            ' nothing needs reloading, and otherwise pass2 holds the id to select.
            pass1 = 0
            pass2 = 0

            Editor_Occupation_Add.ShowDialog()

            If pass1 = 1 Then
                'do nothing
            Else
                pass4 = -1
                ' Reloading clears the items, so the selection is -1 until the loop finds the
                ' entry whose id equals pass2. For example, pass2 = 17 selects the item built from
                ' occupation_id 17; with no match, no occupation stays selected.
                load_in_occupation()
                For build_1 = 0 To Occupation.Items.Count - 1
                    If ComboItemD(Occupation, build_1) = pass2 Then
                        Occupation.SelectedIndex = build_1
                        Exit For
                    End If
                Next
            End If

        Catch ex As Exception
            err("Editor Pre fill build occupation", ex, "", 0)
        End Try

    End Sub

    Private Sub Residential_suburb_add_Click(sender As Object, e As EventArgs) Handles Residential_suburb_add.Click
        Try
            If Cloud_Active = -1 Then
                MsgBox("While in Cloud Mode no new Setup data can be entered into Pastoral Care, this must be done at the church office", vbInformation, Pc)
                Exit Sub
            End If
            pass1 = 0
            pass2 = 0

            ' Same pass1/pass2 handshake as the occupation dialog.
            Editor_Suburb_Add.ShowDialog()

            If pass1 = 1 Then
                'do nothing
            Else
                pass3 = -1
                load_in_suburb()
                For build_1 = 0 To Residential_suburb.Items.Count - 1
                    ' Column 1 is the suburb id. Setting SelectedIndex raises
                    ' Residential_suburb_SelectedIndexChanged, which copies that suburb's postcode
                    ' because Loading_Setups is 0 here.
                    If ComboItemD10(Residential_suburb, 1, build_1) = pass2 Then
                        Residential_suburb.SelectedIndex = build_1
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            err("Editor Pre fill residential add", ex, "", 0)
        End Try
    End Sub


    Private Sub Occupation_KeyDown(sender As Object, e As KeyEventArgs) Handles Occupation.KeyDown
        ' Enter moves forward and Escape moves back along a fixed chain of controls. The same
        ' pattern repeats in the other KeyDown handlers.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Title.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Gender.Focus()

        End If
    End Sub

    Private Sub Occupation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Occupation.SelectedIndexChanged
        ' Picking the placeholder clears the selection. This re-raises the event with index -1,
        ' which ends without recursion. Either way the person is marked changed.
        If Occupation.SelectedIndex = 0 Then
            Occupation.SelectedIndex = -1
        End If
        change = -1
    End Sub

    Private Sub Residential_suburb_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_suburb.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_postcode.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_street2.Focus()

        End If
    End Sub

    Private Sub Residential_suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Residential_suburb.SelectedIndexChanged
        If Loading_Setups = -1 Then
            Exit Sub
        End If

        ' Index 0 is the placeholder, so it is turned into no selection. Setting -1 re-enters this
        ' handler, which then does nothing. Any other pick copies the postcode from column 2.
        If Residential_suburb.SelectedIndex > -1 Then
            If Residential_suburb.SelectedIndex = 0 Then
                Residential_suburb.SelectedIndex = -1
            Else
                Residential_postcode.Text = ComboItemD10(Residential_suburb, 2, Residential_suburb.SelectedIndex)
            End If
        End If
    End Sub


    Private Sub btn_prefill_Click(sender As Object, e As EventArgs) Handles btn_prefill.Click
        ' A blank or all-space surname counts as missing.
        If Len(Trim(Surname.Text)) = 0 Then
            MsgBox("Please enter a 'Surname' first before attempting to add pre filled information into a family file", vbInformation, Pc)
            Exit Sub
        End If

        ' At least one adult is required; children alone are not accepted.
        If Adult_list.Items.Count = 0 Then
            MsgBox("You need to have at least one given name entered for a person before attempting to add pre filled information into a family file", vbInformation, Pc)
            Exit Sub
        End If


        ' Writes pending panel edits into the row last tracked before the form closes, so the
        ' caller reads the latest details from the list items.
        If change = -1 Then Update_Individual(0)

        ' pass1 = -1 marks the pre fill as accepted. Closing a dialog keeps the form and its data
        ' alive until the caller disposes it.
        pass1 = -1

        Me.Close()
    End Sub


    Private Sub Enter_Name_GotFocus(sender As Object, e As EventArgs) Handles Enter_Name.GotFocus
        ' The detail panel stays disabled until a row is selected again and
        ' People_Editor_Buttons(-1) re-enables it.
        details_panel.Enabled = False

        ' An empty name box means a fresh entry is starting. The tracked row is saved first, then
        ' both selections are cleared; each selection handler exits at index -1.
        If Len(Trim(Enter_Name.Text)) = 0 Then
            If List_Box_Memory_Postion > -1 Then
                Update_Individual(-1)
            End If

            memr = -1
            dont_alter = -1
            Adult_list.SelectedIndex = -1
            Child_list.SelectedIndex = -1

            dont_alter = 0
        End If

    End Sub
    Private Sub Enter_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles Enter_Name.KeyDown
        If e.KeyCode = Keys.Enter Then 'detects the return key
            e.SuppressKeyPress = True
            ' Enter either adds the typed name as a new person or, if a row is still selected,
            ' renames that row.
            Add_Person()
        End If
        If e.KeyCode = Keys.Escape Then 'detects the escape key
            e.SuppressKeyPress = True
            Title.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Decides whether the name box adds a new adult, adds a new child, renames the selected row,
    ''' or just moves focus to the first adult. A new person gets a fresh detail array, a unique id
    ''' and the next position number before Add_New_pre_Person appends the row.
    ''' </summary>
    Sub Add_Person()
        Dim ans As Integer
        Try

            ' An empty box with adults present selects the first adult, which loads its details
            ' through Adult_list_SelectedIndexChanged.
            If Len(Trim(Enter_Name.Text)) = 0 Then
                If Adult_list.Items.Count > 0 Then
                    Adult_list.SelectedIndex = 0
                    Adult_list.Focus()
                    Exit Sub

                End If

            End If

            If Len(Trim(Enter_Name.Text)) > 0 Then
                'work out if person is a child or adult
                If Adult_list.Items.Count = 0 Then primary_name_Ch = -1



                'first name must equal primary name
                Dim memory_list_position As Integer

                ' With an adult row still selected, the typed text renames that row through
                ' Update_Individual instead of adding a person, and the selection is restored
                ' afterward.
                If Adult_list.SelectedIndex > -1 Then
                    memory_list_position = Adult_list.SelectedIndex
                    Update_Individual(-1)

                    Adult_list.SelectedIndex = memory_list_position
                    Exit Sub
                End If

                ' The same rename path for a selected child row.
                If Child_list.SelectedIndex > -1 Then
                    memory_list_position = Child_list.SelectedIndex
                    Update_Individual(-1)
                    memory_list_position = Adult_list.SelectedIndex

                    Exit Sub
                End If

                If Len(Trim(Enter_Name.Text)) = 0 Then
                    MsgBox("Please enter the given name you wish to add to the family before pressing the enter key", vbInformation, Pc)
                    Exit Sub
                End If
                ''''create person id
                Reset_B_Objects()

                ' get_unique_id returns 0 on failure, and in that case nothing is added and no
                ' position number is used up.
                If get_unique_id(ans, 2) = 0 Then
                    MsgBox("Unable to create a unique person ID, please try entering this persons name again", vbInformation, Pc)
                    Exit Sub
                End If

                Person_id = ans
                ' Each new person gets the next position number, starting at 0.
                last_position = last_position + 1
                change_position = last_position

                Dim Adult As Integer


                ' With no adults, the name becomes an adult without asking. With one adult and no
                ' children, the user is asked. For example, 1 adult and 0 children asks; 1 adult
                ' and 1 child, or 2 adults, goes straight to the child list.
                If Adult_list.Items.Count = 0 Or (Child_list.Items.Count = 0 And Adult_list.Items.Count < 2) Then


                    If Adult_list.Items.Count = 1 Then
                        Dim response As Integer
                        response = MsgBox("Do you wish to add " & Trim(Enter_Name.Text) & " as an Adult", vbYesNo + vbQuestion, Pc)
                        If response = vbNo Then
                            GoTo go_to_children

                        End If
                    End If

                    Adult = -1

                    Add_New_pre_Person(Adult, Person_id, change_position, Adult_list, Enter_Name, Detail_Data)

                    Exit Sub
                End If

' Reached by a No answer or when the adult conditions above fail.
go_to_children:
45:

                Adult = 0
                Add_New_pre_Person(Adult, Person_id, change_position, Child_list, Enter_Name, Detail_Data)


            End If

        Catch ex As Exception
            err("Editor Pre fill add person", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Appends the person at the end of the given list with the given id, position and detail
    ''' array. Clearing the text box then raises Enter_Name_TextChanged, which disables the Add
    ''' button.
    ''' </summary>
    Sub Add_New_pre_Person(Adult As Integer, person_id As Integer, change_position As Integer, list_box As ListBox, text_box As TextBox, String_Data() As String)

        list_box.Items.Add(New Editor_Class.Editor_Pre_ItemData(Trim(text_box.Text), person_id, change_position, String_Data))

        text_box.Text = ""
    End Sub
    ''' <summary>
    ''' Copies the panel into Detail_Data and rebuilds the tracked row with the current name, id,
    ''' position and array. The row is written into the list named by list_type, at the index held
    ''' in List_Box_Memory_Postion when one is tracked.
    ''' </summary>
    Sub Update_Individual(rset As Integer)
        Try

            ' Passing the tracked index through memr makes the save hit the row that was being
            ' edited, even if the list's selection has already moved.
            If List_Box_Memory_Postion > -1 Then
                memr = List_Box_Memory_Postion
            End If

            Dim person_name As String = Trim(Enter_Name.Text)
            ' Must run before the row is rebuilt, because the rebuilt item takes Detail_Data as it
            ' stands.
            Save_Detail_Tab()
            ' The remove/add/insert steps that follow raise SelectedIndexChanged repeatedly; this
            ' flag makes both handlers ignore them.
            updating_list = -1


            If list_type = 1 Then
                Dim pos As Integer

                pos = Adult_list.SelectedIndex
                'the reason for this process is that there are 3 or 4 processes involved in changing all of the text boxes and being loaded into
                'the membership tabs. when alterations are made to the membership list these processes can crash or make the user lose the focus
                'This process is a save routine where the list box will be updated then the focus is retrieved and the scroll is reset to last position.
                'so in theory the list will flash briffly but the lost focus problem will not come up.
                'There is no setting to stop windows form repainting and this is minor compaired with the function of this program
                Update_Pre_Indiviudal_Details(Adult_list, Enter_Name, Person_id, change_position, Detail_Data)

            Else
                Dim pos As Integer
                pos = Adult_list.Items.Count + Child_list.SelectedIndex
                Update_Pre_Indiviudal_Details(Child_list, Enter_Name, Person_id, change_position, Detail_Data)

            End If

            ' Nothing is tracked afterward, so no later row switch saves again until a row is
            ' loaded.
            List_Box_Memory_Postion = -1


            updating_list = 0
            change = 0
        Catch ex As Exception
            err("Editor Pre update person", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the family fields and the detail panel to their start values: empty text, no suburb
    ''' or occupation, and the first condition and gender entries.
    ''' </summary>
    Sub Reset_Objects()
        Surname.Text = ""
        Family_Phone.Text = ""

        Residential_street.Text = ""
        Residential_street2.Text = ""
        Residential_postcode.Text = ""
        Residential_map.Text = ""
        Residential_ref.Text = ""
        Residential_state.Text = ""
        Residential_country.Text = ""


        Family_email.Text = ""
        Family_Mobile.Text = ""

        Residential_suburb.SelectedIndex = -1
        Individual_Condition.SelectedIndex = 0
        Family_Condition.SelectedIndex = 0
        Gender.SelectedIndex = 0

        Occupation.SelectedIndex = -1
        Title.Text = ""
        Preffered_Name.Text = ""
        BirthDate.Text = ""
        Other_Surname.Text = ""
        Mobile_Phone.Text = ""
        Personal_Email.Text = ""
        Birth_Age.Text = ""

    End Sub

    ''' <summary>
    ''' Replaces the row at memr (or at the list's selection) with a new item carrying the given
    ''' name, id, position and array, keeping its place in the list. With no row to use, nothing
    ''' changes and the text box keeps its text.
    ''' </summary>
    Sub Update_Pre_Indiviudal_Details(list_box As ListBox, text_box As TextBox, Person_id As Integer, change_position As Integer, String_Data() As String)

        Try


            Dim pos As Integer

            If memr > -1 Then
                pos = memr
            Else
                pos = list_box.SelectedIndex
            End If

            If pos > -1 Then
                Dim newname As String

                ' A blank name box keeps the row's current display text as its ToString gives it.
                If Len(Trim(text_box.Text)) > 0 Then
                    newname = Trim(text_box.Text)
                Else
                    newname = list_box.Items(pos).ToString
                End If


                ' The rebuilt item is appended and selected, then put back at pos and the last
                ' entry removed, so the person keeps their place in the list. The last RemoveAt
                ' must drop the appended copy, not the one at pos, and the list is left with no
                ' selection (Mono would keep it on the last entry, which a move then takes). Each
                ' step raises SelectedIndexChanged, which the caller blocks with updating_list.
                list_box.Items.RemoveAt(pos)

                list_box.Items.Add(New Editor_Class.Editor_Pre_ItemData(newname, Person_id, change_position, String_Data))

                list_box.SelectedIndex = list_box.Items.Count - 1

                'select newname
                list_box.Items.Insert(pos, list_box.SelectedItem)
                list_box.Items.RemoveAt(list_box.Items.Count - 1)
                list_box.SelectedIndex = -1

                ' Clearing the name box also disables the Add button through
                ' Enter_Name_TextChanged.
                text_box.Text = ""

            End If

        Catch ex As Exception
            err("Editor Pre update individuals details", ex, "", 0)
        End Try
    End Sub
    Sub Save_Detail_Tab()
        'saves data in the details data array for refiling in the list depending on the change in the data.
        Try
            ' The age is cleared so it is recomputed when the row is next loaded.
            Birth_Age.Text = ""

            ' Integer values go into a String array as text; for example, the Female gender index
            ' 2 is stored as "2".
            Detail_Data(0) = Individual_Condition.SelectedIndex
            Detail_Data(1) = Gender.SelectedIndex

            ' Stores the occupation id read through ComboItemD, or -1 when nothing is selected.
            ' Load_Pre_Detail_Data matches either form back to an item or to no selection.
            If Occupation.SelectedIndex > -1 Then
                Detail_Data(2) = ComboItemD(Occupation, -1)
            Else
                Detail_Data(2) = -1
            End If

            Detail_Data(3) = Title.Text
            Detail_Data(4) = Preffered_Name.Text
            Detail_Data(5) = BirthDate.Text

            Detail_Data(6) = Other_Surname.Text
            Detail_Data(7) = Mobile_Phone.Text
            Detail_Data(8) = Personal_Email.Text

        Catch ex As Exception
            err("Editor Pre fill save detail tab", ex, "", 0)
        End Try

    End Sub


    ''' <summary>
    ''' ReDim without Preserve allocates a new array with the same upper bound (8) and all slots
    ''' Nothing, leaving the previous array object untouched.
    ''' </summary>
    Sub Reset_B_Objects()
        Dim uu As Integer
        uu = UBound(Detail_Data)
        ReDim Detail_Data(uu)

    End Sub

    Private Sub Enter_Name_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Enter_Name.KeyPress

    End Sub

    Private Sub Enter_Name_TextChanged(sender As Object, e As EventArgs) Handles Enter_Name.TextChanged
        ' The Add button is enabled only while the box holds non-blank text.
        If Len(Trim(Enter_Name.Text)) > 0 Then
            Btn_Family_Add.Enabled = True
        Else
            Btn_Family_Add.Enabled = False
        End If
        Cap_Toggle(Enter_Name)
    End Sub

    Private Sub Btn_Family_Edit_Click(sender As Object, e As EventArgs) Handles Btn_Family_Edit.Click
        ' Only one list keeps a selection, since each selection handler clears the other list, so
        ' at most one of these edits runs.
        If Adult_list.SelectedIndex > -1 Then
            Editor_Edit_Given_Name(Adult_list, Enter_Name)
        End If

        If Child_list.SelectedIndex > -1 Then
            Editor_Edit_Given_Name(Child_list, Enter_Name)

        End If
        ' Editing disables the row buttons and the detail panel until a row is selected again.
        People_Editor_Buttons(0)
    End Sub

    ''' <summary>
    ''' -1 enables the row buttons and the detail panel; any other value disables them. The
    ''' selection handlers enable them, and edit and delete disable them.
    ''' </summary>
    Sub People_Editor_Buttons(tg As Integer)

        If tg = -1 Then
            Btn_Family_Edit.Enabled = True
            Btn_Family_Delete.Enabled = True
            Btn_Family_up.Enabled = True
            Btn_Family_down.Enabled = True
            details_panel.Enabled = True
        Else
            Btn_Family_Edit.Enabled = False
            Btn_Family_Delete.Enabled = False
            Btn_Family_up.Enabled = False
            Btn_Family_down.Enabled = False
            details_panel.Enabled = False
        End If

    End Sub
    Private Sub Btn_Family_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Family_Delete.Click
        Try
            Dim pos As Integer
            Dim given_name As String = ""

            ' The name comes from whichever list has a selection, for use in the confirmation
            ' message.
            If Adult_list.SelectedIndex > -1 Then

                given_name = Adult_list.SelectedItem.ToString
            End If

            If Child_list.SelectedIndex > -1 Then
                given_name = Child_list.SelectedItem.ToString
            End If

            Dim response As Integer
            response = MsgBox("Please confirm that you wish to delete " & given_name, vbYesNo + vbQuestion, Pc)
            ' Raised before any removal, so the SelectedIndexChanged events caused by removing
            ' items are ignored.
            moving_list = -1
            If response = vbNo Then
                moving_list = 0
                Exit Sub
            Else
                If Adult_list.SelectedIndex > -1 Then

                    pos = Adult_list.SelectedIndex

                    Adult_list.Items.Remove(Adult_list.SelectedItem)


                End If

                If Child_list.SelectedIndex > -1 Then
                    pos = Adult_list.Items.Count + Child_list.SelectedIndex
                    Child_list.Items.Remove(Child_list.SelectedItem)
                End If

            End If
            ' Tracking is cleared so no later row switch writes the panel back into a row that no
            ' longer exists.
            List_Box_Memory_Postion = -1

            People_Editor_Buttons(0)

            Family_Entry_list_Memory = -1

            moving_list = 0

        Catch ex As Exception
            err("Editor Pre fill btn_delete", ex, "", 0)

        End Try
    End Sub

    Private Sub Btn_Family_up_Click(sender As Object, e As EventArgs) Handles Btn_Family_up.Click
        Try
            ' The same muting as in delete. The row move itself is done by
            ' Editor_Control.Editor_Family_Move_Up.
            moving_list = -1
            Family_Entry_list_Memory = -1
            Pre_fill_Family = -1
            Dim move As Integer = Editor_Control.Editor_Family_Move_Up(Child_list, Adult_list, Family_Members, primary_name_Ch, User_Family_Members)
            ' A return of -1 marks the person as changed, so the next row switch saves the panel.
            If move = -1 Then
                change = -1
                Family_Members_Highlight_Memory = -1
            End If
            Pre_fill_Family = 0
            ' The tracker is pointed at whichever list now holds a selection. list_type is set to
            ' match, so a later save writes to the moved row's list.
            If Adult_list.SelectedIndex > -1 Then
                List_Box_Memory_Postion = Adult_list.SelectedIndex
                list_type = 1
            End If
            If Child_list.SelectedIndex > -1 Then
                List_Box_Memory_Postion = Child_list.SelectedIndex
                list_type = 2
            End If
            moving_list = 0
        Catch ex As Exception
            err("Editor Pre fill family up", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Family_down_Click(sender As Object, e As EventArgs) Handles Btn_Family_down.Click
        Try
            moving_list = -1
            Family_Entry_list_Memory = -1
            Pre_fill_Family = -1
            ' Mirrors the up button, using Editor_Control.Editor_Family_Move_down.
            Dim move As Integer = Editor_Control.Editor_Family_Move_down(Child_list, Adult_list, Family_Members, primary_name_Ch, User_Family_Members)
            If move = -1 Then
                change = -1
                Family_Members_Highlight_Memory = -1
            End If
            Pre_fill_Family = 0
            If Adult_list.SelectedIndex > -1 Then
                List_Box_Memory_Postion = Adult_list.SelectedIndex
                list_type = 1
            End If
            If Child_list.SelectedIndex > -1 Then
                List_Box_Memory_Postion = Child_list.SelectedIndex
                list_type = 2
            End If
            moving_list = 0
        Catch ex As Exception
            err("Editor Pre fill family down", ex, "", 0)
        End Try
    End Sub
    Private Sub Adult_list_DoubleClick(sender As Object, e As EventArgs) Handles Adult_list.DoubleClick
        ' A double-click on a row acts like the Edit button.
        Btn_Family_Edit.PerformClick()
    End Sub

    Private Sub Adult_list_GotFocus(sender As Object, e As EventArgs) Handles Adult_list.GotFocus
        ' Keeps only one list selected when the adult list takes focus with a row already
        ' selected.
        If Adult_list.SelectedIndex > -1 Then
            Child_list.SelectedIndex = -1
        End If

    End Sub

    Private Sub Adult_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Adult_list.SelectedIndexChanged
        Try

            ' Runs on every change, even muted ones, so the name box never keeps text from the
            ' previous row.
            Enter_Name.Text = ""

            If Adult_list.SelectedIndex = -1 Then
                Exit Sub
            End If
            ' Delete and move set this flag so their own selection changes load nothing.
            If moving_list = -1 Then
                'what ever changed not allowed just yet
                Exit Sub
            End If

            If updating_list = -1 Then
                'what ever changed not allowed just yet
                Exit Sub
            End If

            If Adult_list.SelectedIndex > -1 Then
                ' Clearing the child selection raises its handler, which exits at index -1.
                Child_list.SelectedIndex = -1
                People_Editor_Buttons(-1)
            End If

            Dim newpos As Integer
            ' Remembered because the save below rebuilds rows and ends with the selection cleared.
            newpos = Adult_list.SelectedIndex

            ' list_type still names the previous row's list at this point, so pending edits go to
            ' the row that was being edited. It switches to 1 only afterward. For example, editing
            ' adult row 0 and clicking row 2 saves row 0 and then loads row 2.
            If List_Box_Memory_Postion > -1 Then
                If change = -1 Then
                    Update_Individual(0)
                End If

            End If
            memr = -1
            list_type = 1
            ' Reselecting re-raises this handler; the flag makes the nested call return early.
            updating_list = -1
            Adult_list.SelectedIndex = newpos


            List_Box_Memory_Postion = Adult_list.SelectedIndex

            Family_Editor_Pre_Load_Individual_Data(Adult_list)

            updating_list = 0 ' turning off prevention switch
            ' Loading the controls raises their change handlers, so change is reset after the
            ' load.
            change = 0
        Catch ex As Exception
            err("Editor Pre fill adult list selection change", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected row's id, position and detail array into the shared fields, then shows
    ''' the array in the panel. An unselected list changes nothing.
    ''' </summary>
    Sub Family_Editor_Pre_Load_Individual_Data(List_box As ListBox)
        Try

            Dim pos As Integer

            pos = List_box.SelectedIndex
            If pos = -1 Then
                Exit Sub
            End If
            ' Stops the suburb handler from reacting while the panel is filled.
            Loading_Setups = -1

            ' This overwrites Person_id and change_position with the row's values, so a later
            ' save writes them back to this row.
            Family_Editor_Pre_Load_person_id(List_box, Person_id, pos)
            Family_Editor_Pre_Load_change_pos(List_box, change_position, pos)

            Dim uu As Integer
            uu = UBound(Detail_Data)
            ' The fresh array is replaced at once by the row's own array through the ByRef
            ' parameter below.
            ReDim Detail_Data(uu)
            Family_Editor_Pre_Load_String_Array(List_box, Detail_Data, pos)

            Load_Pre_Detail_Data()

            change = 0
            Loading_Setups = 0
        Catch ex As Exception
            err("Editor Pre fill pre load individual data", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' ByRef lets the assignment replace the caller's variable, here the Detail_Data field itself.
    ''' </summary>
    Sub Family_Editor_Pre_Load_String_Array(ByRef family_Names As ListBox, ByRef string_Data() As String, pos As Integer)
        string_Data = DirectCast(family_Names.Items(pos), Editor_Class.Editor_Pre_ItemData).Detail_String
    End Sub
    Sub Family_Editor_Pre_Load_person_id(ByRef family_Names As ListBox, ByRef person_id As Integer, ByRef pos As Integer)
        person_id = DirectCast(family_Names.Items(pos), Editor_Class.Editor_Pre_ItemData).Person_id
    End Sub
    Sub Family_Editor_Pre_Load_change_pos(ByRef family_Names As ListBox, ByRef change_position As Integer, ByRef pos As Integer)
        change_position = DirectCast(family_Names.Items(pos), Editor_Class.Editor_Pre_ItemData).change_position
    End Sub


    ''' <summary>
    ''' Shows Detail_Data in the panel, then writes the panel values back into the array. Values the
    ''' controls cannot show, such as an occupation id no longer in the list, are stored as the
    ''' panel holds them.
    ''' </summary>
    Sub Load_Pre_Detail_Data()
        Try

            ' The indexes are stored as text and converted back to Integer when assigned.
            Individual_Condition.SelectedIndex = Detail_Data(0)

            Gender.SelectedIndex = Detail_Data(1)

            ' In VB a String compared with Nothing is also equal to "", so an empty slot or one
            ' never set gives no occupation.
            If Detail_Data(2) = Nothing Then
                Occupation.SelectedIndex = -1
            Else
                Occupation.SelectedIndex = -1
                ' The search starts at 1 to skip the placeholder. A stored "-1" or an id with no
                ' matching item leaves the selection at -1, and the write-back below then stores
                ' -1.
                For x As Integer = 1 To Occupation.Items.Count - 1
                    If ComboItemD(Occupation, x) = Detail_Data(2) Then
                        Occupation.SelectedIndex = x
                        Exit For
                    End If
                Next
            End If

            Title.Text = Detail_Data(3)
            Preffered_Name.Text = Detail_Data(4)
            BirthDate.Text = Detail_Data(5)

            Other_Surname.Text = Detail_Data(6)
            Mobile_Phone.Text = Detail_Data(7)
            Personal_Email.Text = Detail_Data(8)
            Birth_Age.Text = ""
            ' Fills Birth_Age from the birth date just loaded.
            Work_out_pre_birthday_age(BirthDate.Text)



            Detail_Data(0) = Individual_Condition.SelectedIndex
            Detail_Data(1) = Gender.SelectedIndex
            If Occupation.SelectedIndex > -1 Then Detail_Data(2) = ComboItemD(Occupation, -1) Else Detail_Data(2) = -1
            Detail_Data(3) = Title.Text
            Detail_Data(4) = Preffered_Name.Text
            Detail_Data(5) = BirthDate.Text

            Detail_Data(6) = Other_Surname.Text
            Detail_Data(7) = Mobile_Phone.Text
            Detail_Data(8) = Personal_Email.Text


        Catch ex As Exception
            err("Editor Pre fill load pre detail data", ex, "", 0)
        End Try


    End Sub
    ''' <summary>
    ''' Writes "N years" to Birth_Age when date_Test accepts the trimmed date with mode -1. Blank
    ''' input clears it, and a rejected date leaves Birth_Age as it was.
    ''' </summary>
    Sub Work_out_pre_birthday_age(dt As String)

        If Len(Trim(dt)) > 0 Then

            dt = Trim(dt)
            If date_Test(dt, -1) = -1 Then
                Dim birthday As String = Trim(dt)

                Birth_Age.Text = Workout_Age(birthday, Now) & " years"

                Exit Sub
            End If
        Else
            Birth_Age.Text = ""
        End If

    End Sub


    Private Sub BirthDate_KeyDown(sender As Object, e As KeyEventArgs) Handles BirthDate.KeyDown
        ' Check_Return_Esc_Move moves focus along key_order on this form.
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub

    Private Sub BirthDate_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BirthDate.KeyPress
        Date_Only(1, e)
    End Sub

    Private Sub BirthDate_LostFocus(sender As Object, e As EventArgs) Handles BirthDate.LostFocus
        ' Recomputes the age each time the date field is left.
        Work_out_birthday_age(BirthDate.Text)
    End Sub

    Sub Work_out_birthday_age(dt As String)

        If Len(Trim(dt)) > 0 Then
            ' A date containing "XXXX" in any letter case shows no age.
            If InStr(1, UCase(dt), "XXXX") > 0 Then
                Birth_Age.Text = ""
                Exit Sub
            End If

            dt = Trim(dt)
            If date_Test(dt, -1) = -1 Then
                Dim birthday As String = Trim(dt)

                Birth_Age.Text = Workout_Age(birthday, Now) & " years"

                Exit Sub
            End If
        Else
            Birth_Age.Text = ""
        End If

    End Sub

    Private Sub BirthDate_TextChanged(sender As Object, e As EventArgs) Handles BirthDate.TextChanged
        ' Any edit of the date, including the trimmed text written back by Validating, marks the
        ' person as changed.
        change = -1


    End Sub


    ''' <summary>
    ''' A date that date_Test rejects with mode 0 cancels validation and keeps focus in the field.
    ''' An accepted one is written back trimmed.
    ''' </summary>
    Private Sub BirthDate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles BirthDate.Validating
        Dim Test_date As String = Trim(BirthDate.Text)
        If date_Test(Test_date, 0) = 0 Then

            e.Cancel = True

            Exit Sub
        End If
        BirthDate.Text = Test_date
    End Sub

    Private Sub Child_list_DoubleClick(sender As Object, e As EventArgs) Handles Child_list.DoubleClick
        ' A double-click on a row acts like the Edit button.
        Btn_Family_Edit.PerformClick()
    End Sub

    Private Sub Child_list_GotFocus(sender As Object, e As EventArgs) Handles Child_list.GotFocus
        ' Keeps only one list selected when the child list takes focus with a row already
        ' selected.
        If Child_list.SelectedIndex > -1 Then
            Adult_list.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Mirrors Adult_list_SelectedIndexChanged for children. Pending edits are saved to the
    ''' previously tracked row before list_type becomes 2 and the child row is loaded.
    ''' </summary>
    Private Sub Child_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Child_list.SelectedIndexChanged
        Try


            Enter_Name.Text = ""

            If Child_list.SelectedIndex = -1 Then
                Exit Sub
            End If
            If moving_list = -1 Then
                'what ever changed not allowed just yet
                Exit Sub
            End If

            If updating_list = -1 Then
                'what ever changed not allowed just yet
                Exit Sub
            End If

            If Child_list.SelectedIndex > -1 Then
                Adult_list.SelectedIndex = -1
                People_Editor_Buttons(-1)


            End If

            ' Remembered because the save below ends with the selection cleared, and the row is
            ' reselected with updating_list raised.
            Dim newpos As Integer = Child_list.SelectedIndex
            If List_Box_Memory_Postion > -1 Then

                If change = -1 Then
                    Update_Individual(0)
                End If
            End If

            list_type = 2 'working with children
            memr = -1

            updating_list = -1
            Child_list.SelectedIndex = newpos

            List_Box_Memory_Postion = Child_list.SelectedIndex

            Family_Editor_Pre_Load_Individual_Data(Child_list)
            updating_list = 0 ' turning off prevention switch
        Catch ex As Exception
            err("Editor Pre fill child selection change", ex, "", 0)
        End Try
    End Sub


    Private Sub Individual_Condition_KeyDown(sender As Object, e As KeyEventArgs) Handles Individual_Condition.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Gender.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Enter_Name.Focus()
        End If

    End Sub

    Private Sub Individual_Condition_KeyUp(sender As Object, e As KeyEventArgs) Handles Individual_Condition.KeyUp

    End Sub

    Private Sub Individual_Condition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Individual_Condition.SelectedIndexChanged
        ' Each detail control's change handler marks the person as changed so the next row switch
        ' or Add saves the panel.
        change = -1
    End Sub
    Private Sub Gender_KeyDown(sender As Object, e As KeyEventArgs) Handles Gender.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Occupation.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Individual_Condition.Focus()
        End If
    End Sub

    Private Sub Gender_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Gender.SelectedIndexChanged
        change = -1
    End Sub
    Private Sub Title_KeyDown(sender As Object, e As KeyEventArgs) Handles Title.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Preffered_Name.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Enter_Name.Focus()
        End If
    End Sub


    Private Sub Title_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Title.SelectedIndexChanged
        change = -1
    End Sub

    Private Sub Preffered_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles Preffered_Name.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Other_Surname.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Title.Focus()
        End If

    End Sub
    Private Sub Preffered_Name_TextChanged(sender As Object, e As EventArgs) Handles Preffered_Name.TextChanged
        change = -1
    End Sub

    Private Sub Other_Surname_KeyDown(sender As Object, e As KeyEventArgs) Handles Other_Surname.KeyDown
        ' Uses the key_order chain rather than fixed focus targets.
        Check_Return_Esc_Move(e, key_order, Me)


    End Sub

    Private Sub Other_Surname_TextChanged(sender As Object, e As EventArgs) Handles Other_Surname.TextChanged
        change = -1
    End Sub
    Private Sub Mobile_Phone_KeyDown(sender As Object, e As KeyEventArgs) Handles Mobile_Phone.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)

    End Sub
    Private Sub Mobile_Phone_TextChanged(sender As Object, e As EventArgs) Handles Mobile_Phone.TextChanged
        change = -1
    End Sub
    Private Sub Personal_Email_KeyDown(sender As Object, e As KeyEventArgs) Handles Personal_Email.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)
    End Sub

    Private Sub Personal_Email_TextChanged(sender As Object, e As EventArgs) Handles Personal_Email.TextChanged
        change = -1
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        ' Opens help for the form's Tag, as the form's KeyDown handler does through LoadHelpKey.
        LoadHelpButton(Tag)
    End Sub

    Private Sub Surname_KeyDown(sender As Object, e As KeyEventArgs) Handles Surname.KeyDown
        ' Enter skips Family_Condition and goes straight to the name box. Escape wraps to the last
        ' family field.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Enter_Name.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Family_email.Focus()
        End If
    End Sub

    Private Sub Surname_TextChanged(sender As Object, e As EventArgs) Handles Surname.TextChanged
        ' The surname goes through the same Cap_Toggle treatment as the name box.
        Cap_Toggle(Surname)
    End Sub

    Private Sub Family_Condition_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_Condition.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Enter_Name.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Surname.Focus()
        End If
    End Sub

    Private Sub Family_Condition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Family_Condition.SelectedIndexChanged

    End Sub

    Private Sub Residential_street_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_street.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)

    End Sub

    Private Sub Residential_street_TextChanged(sender As Object, e As EventArgs) Handles Residential_street.TextChanged

    End Sub

    Private Sub Residential_street2_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_street2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_postcode.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_street.Focus()
        End If
    End Sub

    Private Sub Residential_street2_TextChanged(sender As Object, e As EventArgs) Handles Residential_street2.TextChanged

    End Sub

    Private Sub Residential_postcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_postcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_map.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_street2.Focus()
        End If

    End Sub

    Private Sub Residential_postcode_TextChanged(sender As Object, e As EventArgs) Handles Residential_postcode.TextChanged

    End Sub

    Private Sub Residential_map_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_map.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)

    End Sub

    Private Sub Residential_map_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Residential_map.KeyPress
        ' Numbers_Only filters each key typed into the map field.
        Numbers_Only(e, 0)

    End Sub

    Private Sub Residential_map_TextChanged(sender As Object, e As EventArgs) Handles Residential_map.TextChanged

    End Sub

    Private Sub Residential_ref_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_ref.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_state.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_map.Focus()
        End If

    End Sub

    Private Sub Residential_ref_TextChanged(sender As Object, e As EventArgs) Handles Residential_ref.TextChanged

    End Sub


    Private Sub Residential_state_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_state.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_country.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_ref.Focus()
        End If

    End Sub

    Private Sub Residential_state_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Residential_state.SelectedIndexChanged

    End Sub

    Private Sub Residential_country_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_country.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Family_Phone.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_state.Focus()
        End If

    End Sub

    Private Sub Residential_country_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Residential_country.SelectedIndexChanged

    End Sub

    Private Sub Family_Phone_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_Phone.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Family_Mobile.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_country.Focus()
        End If

    End Sub

    Private Sub Family_Phone_TextChanged(sender As Object, e As EventArgs) Handles Family_Phone.TextChanged

    End Sub

    Private Sub Family_Mobile_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_Mobile.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)

    End Sub

    Private Sub Family_Mobile_TextChanged(sender As Object, e As EventArgs) Handles Family_Mobile.TextChanged

    End Sub

    Private Sub Family_email_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_email.KeyDown
        Check_Return_Esc_Move(e, key_order, Me)


    End Sub

    Private Sub Family_email_TextChanged(sender As Object, e As EventArgs) Handles Family_email.TextChanged

    End Sub

    ''' <summary>
    ''' Control names in Enter/Escape order. Check_Return_Esc_Move uses this list to find the next
    ''' or previous control by name, so each entry must match a control name on the form.
    ''' </summary>
    Dim key_order() As String = {"Surname",
                                    "Family_Condition",
                                    "Enter_Name",
                                    "Individual_Condition",
                                    "Title",
                                    "Preffered_Name",
                                    "Other_Surname",
                                    "BirthDate",
                                    "Mobile_Phone",
                                    "Personal_Email",
                                    "Residential_street",
                                    "Residential_street2",
                                    "Residential_suburb",
                                    "Residential_postcode",
                                    "Residential_map",
                                    "Residential_ref",
                                    "Residential_state",
                                    "Residential_country",
                                    "Family_Phone",
                                    "Family_Mobile",
                                    "Family_email"}

    Private Sub Editor_Pre_fill_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus starts on the surname once the form is visible, because btn_prefill_Click requires
        ' a surname first.
        Surname.Focus()

    End Sub

    Private Sub Btn_Family_Add_Click(sender As Object, e As EventArgs) Handles Btn_Family_Add.Click
        ' Same path as pressing Enter in the name box.
        Add_Person()

    End Sub
End Class
