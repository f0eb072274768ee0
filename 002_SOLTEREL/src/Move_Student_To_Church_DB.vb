''' <summary>
''' Moves a visiting student from the offline sign-in tables into the main church database, either
''' into an existing family or into a new family file. Load reads the student row, whose id comes
''' from pass2, into the form-level fields and fills the family filter. load_people then lists the
''' matching families, each with its surname id as item data. Transfer_Student runs the copy steps
''' in a fixed order, each using ids set by the earlier ones, and ends by deleting the offline
''' student row. The form fields are the only state the steps share, and pass1 is set to -1 only
''' when a transfer completes.
''' </summary>
Public Class Move_Student_To_Church_DB

    ''' <summary>
    ''' Read by Group_Filter_SelectedIndexChanged, which skips reloading when it is -1, and set to
    ''' -1 by Shown only when it is already nonzero.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' Offline student id taken from pass2 in Load; every query on the offline tables and the
    ''' portrait file name are keyed on it.
    ''' </summary>
    Dim Old_student_id As Integer
    ''' <summary>
    ''' Set by Create_New_Student_File and used as the student id in every online class, sign and
    ''' pickup row.
    ''' </summary>
    Dim New_Student_id As Integer
    ''' <summary>
    ''' Set by Add_To_Family_File; links the online student row and names the copied portrait file.
    ''' </summary>
    Dim New_person_id As Integer
    ''' <summary>
    ''' Target family id, either taken from the selected list item or created by Create_New_File.
    ''' </summary>
    Dim surname_id As Integer
    Dim family_transfer_to As String

    ''' <summary>
    ''' Copied from the offline student row in Load and written into the new family, person and
    ''' student records; they stay empty, zero or the default date when no row is found.
    ''' </summary>
    Dim Surname As String
    Dim Given As String
    Dim Student_Notes As String
    Dim Medical As Integer
    Dim Class_active As Integer
    Dim Custody_Alert As Integer
    Dim Protection_order As Integer
    Dim Family_Violence As Integer
    Dim Birth As Date
    Dim Family_Street As String
    Dim Family_Suburb As String
    Dim Family_post_Code As String
    Dim Personal_Mobile As String
    Dim Personal_Email As String
    Dim Family_Phone As String
    Dim Title As String


    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Move_To_Church_DB_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here releases the form on every close, including the Close call after a
        ' completed transfer.
        Me.Dispose()
    End Sub

    Private Sub Move_To_Church_DB_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()

        ' Scaling is set before InitializeComponent and set again after the controls exist, so the
        ' designer layout is built and then rescaled.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Move_To_Church_DB_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = "Move Student " & PassB & " To Church Database"
            ' Cleared first so the caller sees no transfer unless Transfer_Student completes and
            ' sets it to -1.
            pass1 = 0

            Call Help_Setup.LoadHelp(Me)


            ' The six fixed entries take indices 0 to 5 and carry item data 0 to 5; load_people
            ' relies on this order to tell them apart from family groups.
            Call Common_Combobox.ComboBuild(Group_Filter, "Active Families", 0)
            Call Common_Combobox.ComboBuild(Group_Filter, "All Families", 1)
            Call Common_Combobox.ComboBuild(Group_Filter, "Privacy Request by Family", 2)
            Call Common_Combobox.ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
            Call Common_Combobox.ComboBuild(Group_Filter, "Prospect Families", 4)
            Call Common_Combobox.ComboBuild(Group_Filter, "Archive Families", 5)
            ' The security message is turned off only for this test, so a user without permission
            ' 60 simply sees no family groups in the list.
            suppress_security_message = -1
            If Security_module.Secure_Test(60) = 0 Then
                Call OpenSV("Qry_family_group_list")
                For X = 0 To MaxRowSV
                    ' Each group entry carries its family_group_id as item data; load_people uses
                    ' that value in its query.
                    Call Common_Combobox.ComboBuild(Group_Filter, ViewSV("Group1", X), ViewSV("family_group_id", X))
                Next X
            End If
            suppress_security_message = 0
            ' Setting the index raises Group_Filter_SelectedIndexChanged, which fills
            ' Available_members and selects the first family.
            Group_Filter.SelectedIndex = 0

            Old_student_id = pass2

            ' Only row 0 is read, so if several rows share the student id the first one supplies
            ' the data.
            Call OpenSV("SELECT * FROM [Tbl_Sign_Student_Offline] WHERE [student_id]=" & Old_student_id & ";")

            If MaxRowSV > -1 Then

                Surname = ViewSV("Surname", 0)
                Given = ViewSV("Given", 0)
                Student_Notes = ViewSV("Notes", 0)
                Medical = ViewSV("Medical", 0)
                Custody_Alert = ViewSV("Custody_Alert", 0)
                Protection_order = ViewSV("Protection_order", 0)
                Family_Violence = ViewSV("Family_Violence", 0)
                Family_Phone = ViewSV("Phone", 0)
                Family_Street = ViewSV("Street", 0)
                Family_Suburb = ViewSV("Suburb", 0)
                Family_post_Code = ViewSV("Post", 0)
                Personal_Mobile = ViewSV("Mobile", 0)
                Personal_Email = ViewSV("Email", 0)
                Birth = ViewSV("Birthdate", 0)
                Title = ViewSV("Title", 0)

            End If

        Catch ex As Exception
            Call err("Student Transfer To DB load", ex, "", 0)
        End Try


    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' The form closes with pass1 left at 0, which tells the caller that nothing was moved.
        pass1 = 0
        Me.Close()

    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        If loading = -1 Then Exit Sub

        Call load_people()
        ' Selecting the first entry means a family is always chosen whenever the list has any
        ' entries.
        If Available_members.Items.Count > 0 Then Available_members.SelectedIndex = 0

    End Sub

    Private Sub Move_To_Church_DB_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loading <> 0 Then loading = -1

    End Sub

    ''' <summary>
    ''' Builds one list entry per family, with the surname id as item data. A Position1 = 1 row
    ''' opens a pending entry, "Surname Name". If the next row has the same surname id and is not
    ''' Position1 = 1, its name is joined to the pending entry; otherwise the pending entry is added
    ''' alone. Example rows: Smith 5 pos1 John, Smith 5 pos2 Mary, Brown 7 pos2 Ann. These give
    ''' "Smith John &amp; Mary" (5) and "Brown &amp; Ann" (7).
    ''' </summary>
    Private Sub load_people()
        Try
            Dim sql As String = ""
            Available_members.Items.Clear()

            ' Indices 0 to 5 are the fixed filters; any higher index is a family group added in
            ' Load.
            If Group_Filter.SelectedIndex < 6 Then

                ' Each case filters the address book on the condition value that matches the fixed
                ' label built in Load at that item data.
                Select Case ComboItemD(Group_Filter, -1)


                    Case 0
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0;"

                    Case 1
                        sql = "SELECT * FROM [qry_Pastoral_address_book_include_decease];"

                    Case 2
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1;"
                    Case 3
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0);"
                    Case 4
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2;"
                    Case 5
                        sql = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3;"


                End Select

            Else


                Dim code As Long
                code = ComboItemD(Group_Filter, -1)
                ' Only members at Position1 1 or 2 are read for a group, so each family yields at
                ' most one joined entry.
                sql = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(code)) & " AND (Position1=1 or Position1=2);"
            End If


            Dim surname_temp As String
            surname_temp = ""

            Call OpenSV(sql)

            Dim skip As Integer
            sql = ""
            skip = 0

            Dim Family As Integer
            Dim current_surname_id As Integer
            Dim move_on As Integer
            Dim full_name As String
            Dim last_name As String
            Dim first_name As String

            For X = 0 To MaxRowSV

                If skip = 1 Then

                    ' move_on stays -1 only when this row was joined to the pending entry, which
                    ' stops the Else branch below from listing it a second time.
                    move_on = -1

                    ' A new Position1 = 1 row or a change of surname id closes the pending entry
                    ' without a partner.
                    If ViewSV("position1", X) = 1 Or current_surname_id <> ViewSV("surname_id", X) Then

                        Available_members.Items.Add(New ItemData(surname_temp, current_surname_id))
                        move_on = 0

                        skip = 0


                    Else
                        Available_members.Items.Add(New ItemData(surname_temp & " & " & ViewSVL("Name", X), current_surname_id))
                        skip = 0
                    End If

                End If

                If ViewSV("position1", X) = 1 Then

                    surname_temp = ViewSV("Surname", X) & " " & ViewSVL("Name", X)
                    full_name = ViewSV("Surname", X) & " " & ViewSV("Name", X)
                    last_name = ViewSV("Surname", X)
                    first_name = ViewSVL("Name", X)

                    current_surname_id = ViewSV("Surname_id", X)
                    skip = 1

                Else

                    If move_on = 0 Then
                        ' A row that is not Position1 = 1 and was not joined to a pending entry
                        ' gets its own entry, "Surname & Name".
                        Available_members.Items.Add(New ItemData(ViewSV("Surname", X) + " & " & ViewSVL("Name", X), ViewSV("Surname_id", X)))
                    End If
                End If

                ' Reset for every row, so only a row joined in the skip branch is held back from
                ' its own entry.
                move_on = 0

            Next X

            ' The last family is still pending when the loop ends, so it is flushed here.
            If skip = 1 Then
                Available_members.Items.Add(New ItemData(surname_temp, current_surname_id))
            End If
        Catch ex As Exception
            Dim mess As String
            mess = ""
            Call err("class manager move visitor to DB", ex, mess, 0)
        End Try


    End Sub

    Private Sub btn_Move_To_DB_Click(sender As Object, e As EventArgs) Handles btn_Move_To_DB.Click
        Call Transfer_Student()
    End Sub
    Sub Transfer_Student()
        Try

            ' This runs in both modes, so even a move to a new family needs a list entry selected.
            If Available_members.SelectedIndex = -1 Then
                MsgBox("Please choose which family you would like to transfer " & Given & " " & Surname & " first", vbInformation, Pc)
                Exit Sub
            End If

            If transfer_existing.Checked = True Then

                ' Item data is the surname id set by load_people, and the description is the
                ' display text used in the confirm message.
                surname_id = ListItemD(Available_members, -1)
                family_transfer_to = ListDesc(Available_members, -1)

                ' confirm_family_exists returns -1 to stop the move before any record is written.
                If confirm_family_exists(surname_id) = -1 Then Exit Sub

                If MsgBox("Please Confirm you wish to move " & Given & " " & Surname & " to the " & family_transfer_to & " family file", vbQuestion + vbOKCancel, Pc) = vbCancel Then Exit Sub


            Else 'Means Transfer to New Family ID
                If MsgBox("Please Confirm you wish to move " & Given & " " & Surname & " to a new family file", vbQuestion + vbOKCancel, Pc) = vbCancel Then Exit Sub
                ' With no unique surname id Create_New_File writes nothing and leaves surname_id
                ' at 0, and the transfer stops here.
                surname_id = 0
                Call Create_New_File()
                If surname_id = 0 Then Exit Sub
                ' Raised only when a new family file was created.
                address_book_refresh = -1

            End If
            ' The order matters. Add_To_Family_File sets New_person_id, which the student row and
            ' the portrait use. Create_New_Student_File sets New_Student_id, which the class, sign
            ' and pickup copies use. An exception in any step skips every later step, including
            ' the delete, and the form stays open. So does a step that gets no unique id: it writes
            ' nothing and leaves its id at 0.
            New_person_id = 0
            Call Add_To_Family_File()
            If New_person_id = 0 Then Exit Sub
            New_Student_id = 0
            Call Create_New_Student_File()
            If New_Student_id = 0 Then Exit Sub
            Call Update_Class_List()
            Call Update_Sign_In_Out_Records()
            Call Update_Portrait()
            Call Update_Pickup_Link()

            Call Delete_Visiting_Student()

            MsgBox("Transfer of " & Given & " " & Surname & " to the church main database has now been completed", vbInformation, Pc)

            ' pass1 = -1 is set only on this path, after every step including the delete has run.
            pass1 = -1

            Me.Close()

        Catch ex As Exception
            Call err("Student Transfer To DB Process", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Creates a new family: a Tbl_Surname row, an address row with the student's phone and street
    ''' and blank, unhidden other fields, and, when a suburb is known, a suburb link. The Condition
    ''' of 0 places the family under the Active Families filter in load_people.
    ''' </summary>
    Sub Create_New_File()
        'upadte surname table
        Dim person_count As Integer


        ' get_unique_id fills surname_id when it returns True; the caller tests that value for 0
        ' to decide whether to go on.
        If True = get_unique_id(surname_id, 1) Then
            Call OpenSE("Tbl_Surname")
            Call AddRowSE()
            Call RowDataSE("Surname_id", surname_id)
            Call RowDataSE("Surname", Surname)
            Call RowDataSE("Primary_Name", Given)
            Call RowDataSE("Condition", 0)
            Call RowDataSE("Created", Now.Date)
            Call RowDataSE("Last_Edit", Now.Date)
            Call UpdateRowSE()
            Call SaveSE()


        Else
            MsgBox("Unable to create unique Surname_id. Please reboot this computer and try again", vbInformation, Pc)
            Exit Sub
        End If

        person_count = 0
        ' person_count is set but never read in this method.
        Call OpenSE("tbl_address")

        Call AddRowSE()
        Call RowDataSE("surname_id", surname_id)
        Call RowDataSE("phone_hidden", 0)
        Call RowDataSE("res_hidden", 0)
        Call RowDataSE("post_hidden", 0)
        Call RowDataSE("family_fax_hidden", 0)
        Call RowDataSE("family_email_hidden", 0)
        Call RowDataSE("family_mobile_hidden", 0)
        Call RowDataSE("transfer_exists", 0)
        Call RowDataSE("family_fax", "")
        Call RowDataSE("family_email", "")
        Call RowDataSE("family_email_description", "")
        Call RowDataSE("phone", Family_Phone)
        Call RowDataSE("family_mobile", "")
        Call RowDataSE("res_street", Family_Street)
        Call RowDataSE("res_street2", "")
        Call RowDataSE("res_map", "")
        Call RowDataSE("res_ref", "")
        Call RowDataSE("res_state", "")
        Call RowDataSE("res_country", "")
        Call RowDataSE("post_street", "")
        Call RowDataSE("post_street2", "")
        Call RowDataSE("post_state", "")
        Call RowDataSE("post_country", "")
        Call RowDataSE("audio_note", "")
        Call UpdateRowSE()

        ' A failed save is thrown on to Transfer_Student, which reports it and stops the move.
        Try
            Call SaveSE()
        Catch e As Exception
            Throw
        End Try


        'one the post_code setup file



        If Len(Family_Suburb) > 0 Then

            '----------------Add/Match suburb_id with suburb-------------------
            Call OpenSV("Qry_suburb_list")
            Dim temp_suburb_id As Integer
            Dim temp_new_suburb As Integer

            ' The first row whose suburb name matches without regard to case, or whose postcode
            ' matches, is used. The name is tested before the postcode in each row.
            For X = 0 To MaxRowSV
                If UCase(ViewSV("suburb", X)) = UCase(Family_Suburb) Then
                    temp_suburb_id = ViewSV("suburb_id", X)

                    temp_new_suburb = -1
                    Exit For
                End If

                If UCase(ViewSV("postcode", X)) = UCase(Family_post_Code) Then
                    temp_suburb_id = ViewSV("suburb_id", X)
                    temp_new_suburb = -1

                    Exit For
                End If

            Next X

            ' A match links the family to the existing suburb_id as type 1 and stores the
            ' student's postcode in postcode_var. A failed save is ignored, so the transfer goes
            ' on without the link.
            If temp_new_suburb = -1 Then

                Call OpenSE("tbl_suburb")
                Call AddRowSE()
                Call RowDataSE("surname_id", surname_id)
                Call RowDataSE("type", 1)
                Call RowDataSE("suburb_id", temp_suburb_id)

                Call RowDataSE("postcode_var", Family_post_Code)
                Call UpdateRowSE()
                Try
                    Call SaveSE()
                Catch ex As Exception
                End Try

            Else
                ' With no match and no postcode, no suburb row is written.
                If Len(Family_post_Code) > 0 Then


                    '=============================================================
                    Dim suburb As String
                    suburb = Trim(Family_Suburb)

                    Dim post_code As String
                    post_code = Family_post_Code

                    Call OpenSE("tbl_suburb_setup")

                    Dim setup_suburb_id As Integer
                    ' A new setup suburb is added under a fresh id and then linked to the family;
                    ' both saves ignore failures.
                    If True = get_unique_id(setup_suburb_id, 12) Then
                        Call AddRowSE()

                        Call RowDataSE("suburb", suburb)
                        Call RowDataSE("suburb_id", setup_suburb_id)
                        Call RowDataSE("postcode", post_code)
                        ' The position is taken from MaxRowSE of the open tbl_suburb_setup, which
                        ' puts the new suburb after the rows already there.
                        Call RowDataSE("position1", MaxRowSE + 2)

                        Call UpdateRowSE()
                        Try
                            Call SaveSE()
                        Catch e As Exception
                        End Try

                        Call OpenSE("tbl_suburb")
                        Call AddRowSE()
                        Call RowDataSE("surname_id", surname_id)
                        Call RowDataSE("type", 1)
                        Call RowDataSE("suburb_id", setup_suburb_id)

                        Call RowDataSE("postcode_var", Family_post_Code)
                        Call UpdateRowSE()

                        Try
                            Call SaveSE()
                        Catch e As Exception
                        End Try


                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the student as a person of the target family, with a mirror row and personal details.
    ''' Position 1 is used for a new family. For an existing family, rows at Position1 below 3 count
    ''' as members and the rest as decease_count. If there are two members or any higher rows, the
    ''' position is decease_count + 3; otherwise it is 3. Example: two members and one child give 1
    ''' + 3 = 4, and a single member with no other rows gives 3.
    ''' </summary>
    Sub Add_To_Family_File()

        Dim new_position As Integer

        If transfer_existing.Checked = True Then

            Dim person_count As Integer
            Dim decease_count As Integer
            Dim max_position As Integer

            Call OpenSV("SELECT * FROM [tbl_people] WHERE [Surname_ID]=" & surname_id & ";")

            person_count = 0
            decease_count = 0

            For X = 0 To MaxRowSV
                If ViewSV("position1", X) < 3 Then
                    person_count = person_count + 1
                Else
                    decease_count = decease_count + 1

                End If


            Next X

            If person_count = 2 Or decease_count > 0 Then
                max_position = decease_count + 3
            Else
                max_position = 3
            End If

            new_position = max_position
        Else
            new_position = 1

        End If


        ' If no unique id is obtained, nothing is written and New_person_id stays 0, which
        ' stops the transfer.
        If True = get_unique_id(New_person_id, 2) Then
            Call OpenSE("Tbl_People")
            ' Tbl_People and its mirror are open at the same time through SE and SE3, so the
            ' person and mirror rows are saved together.
            Call OpenSE3("Tbl_people_Mirror")




            Call AddRowSE()
            Call RowDataSE("Surname_id", surname_id)
            Call RowDataSE("person_id", New_person_id)
            Call RowDataSE("Name", Given)
            Call RowDataSE("Position1", new_position)
            Call RowDataSE("Active", True)
            Call RowDataSE("Privacy", False)
            Call RowDataSE("Prospect", False)
            Call RowDataSE("Archive", False)
            Call RowDataSE("Contact", False)
            Call RowDataSE("Decease", False)

            Call RowDataSE("preferred_name", "")
            Call RowDataSE("Preferred_Name_hidden", 0)

            Call UpdateRowSE()


            Call AddRowSE3()
            Call RowDataSE3("Surname_id", surname_id)
            Call RowDataSE3("person_id", New_person_id)

            Call UpdateRowSE3()


            Call SaveSE()
            Call SaveSE3()

            ' Called after both saves, so the new person is already in Tbl_People when the family
            ' is reworked.
            Call Rework_Out_Marital_Status(surname_id)


            ' Reopening SE replaces Tbl_People with the personal details table; the person rows
            ' were saved just above.
            Call OpenSE("Tbl_personal_details")
            Call AddRowSE()
            Call RowDataSE("Person_id", New_person_id)
            Call RowDataSE("Mobile_phone", Personal_Mobile)
            Call RowDataSE("Personal_email", Personal_Email)
            Call RowDataSE("Bussiness_hidden", 0)
            Call RowDataSE("Title", Title)
            Call RowDataSE("Birthdate", Birth)
            Call RowDataSE("Title_hidden", 0)
            Call RowDataSE("middle_hidden", 0)
            Call RowDataSE("birthdate_hidden", 0)
            Call RowDataSE("surname_hidden", 0)
            Call RowDataSE("mobile_hidden", 0)
            Call RowDataSE("email_hidden", 0)
            Call RowDataSE("bussiness_phone_hidden", 0)
            Call RowDataSE("Bussiness_fax_hidden", 0)
            Call RowDataSE("bussiness_email_hidden", 0)
            Call UpdateRowSE()

            Call SaveSE()
        End If
    End Sub
    ''' <summary>
    ''' Writes the online student row linked to New_person_id, carrying over the medical, custody,
    ''' protection, violence and notes values read in Load.
    ''' </summary>
    Sub Create_New_Student_File()
        ' Upate student ID link
        Call OpenSE("tbl_Sign_Student_Online")
        ' New_Student_id is set only when a unique id is obtained; otherwise it stays 0 and the
        ' transfer stops. The class, sign and pickup copies all use it.
        If True = get_unique_id(New_Student_id, 88) Then

            Call AddRowSE()
            Call RowDataSE("person_id", New_person_id)
            Call RowDataSE("Student_id", New_Student_id)
            Call RowDataSE("Medical", Medical)
            Call RowDataSE("Custody_Alert", Custody_Alert)
            Call RowDataSE("Protection_Order", Protection_order)
            Call RowDataSE("Family_Violence", Family_Violence)
            Call RowDataSE("Notes", Student_Notes)

            Call UpdateRowSE()
            Try
                Call SaveSE()
            Catch e As Exception
                ' A failed save is thrown on to Transfer_Student, which stops before the class,
                ' sign and pickup copies and before the delete.
                Throw
            End Try
        End If


    End Sub

    Sub Update_Class_List()
        Dim class_id As Integer
        Call OpenSE("SELECT * FROM [tbl_Sign_Link_Class2] Where [student_id]=" & Old_student_id & ";")

        Call OpenSE2("tbl_Sign_Link_Class1")

        ' One link is copied per class, and each row is saved on its own. A failed save stops the
        ' transfer before the visitor is deleted. The offline links are left in place.
        For class_count = 0 To MaxRowSE
            class_id = ViewSE("Class_Id", class_count)

            Call AddRowSE2()
            Call RowDataSE2("Student_ID", New_Student_id)
            Call RowDataSE2("Class_Id", class_id)

            Call UpdateRowSE2()

            Try
                Call SaveSE2()
            Catch e As Exception
                Throw
            End Try


        Next class_count

    End Sub

    ''' <summary>
    ''' Copies each offline sign record to Tbl_Sign_Online under New_Student_id, keeping its
    ''' Sign_Date_ID, class and times.
    ''' </summary>
    Sub Update_Sign_In_Out_Records()
        Dim sign_id As Integer
        Dim Class_ID As Integer

        Dim pickin As String
        Dim pickup As String
        Dim signin As Date
        Dim Signout As Date

        Call OpenSE("SELECT * FROM [tbl_Sign_Offline] Where [student_id]=" & Old_student_id & ";")

        Call OpenSE2("Tbl_Sign_Online")

        For old_sign = 0 To MaxRowSE

            sign_id = ViewSE("Sign_Date_ID", old_sign)
            Class_ID = ViewSE("Class_ID", old_sign)
            signin = ViewSE("Sign_In", old_sign)
            Signout = ViewSE("Sign_Out", old_sign)

            pickin = ViewSE("Pickup_In", old_sign)
            pickup = ViewSE("Pickup_Out", old_sign)
            ' A null pickup value compares equal to Nothing and is stored as an empty string.
            If pickin = Nothing Then pickin = ""
            If pickup = Nothing Then pickup = ""

            Call AddRowSE2()
            Call RowDataSE2("Student_ID", New_Student_id)
            Call RowDataSE2("Sign_Date_ID", sign_id)
            Call RowDataSE2("Class_Id", Class_ID)
            Call RowDataSE2("Sign_In", signin)
            Call RowDataSE2("Sign_Out", Signout)
            Call RowDataSE2("Pickup_In", pickin)
            Call RowDataSE2("Pickup_Out", pickup)
            Call UpdateRowSE2()

            ' A failed save is ignored, so one bad sign record does not stop the loop or the
            ' transfer.
            Try
                Call SaveSE2()
            Catch e As Exception
            End Try


        Next old_sign


    End Sub

    ''' <summary>
    ''' The portrait is renamed from the offline student file name to the new person id.
    ''' </summary>
    Sub Update_Portrait()

        If IO.File.Exists(Portrait_Path & "SnS_" & Old_student_id & ".jpg") Then
            ' File.Copy without an overwrite argument throws when the target already exists.
            ' Transfer_Student then stops before the pickup copies and the delete.
            IO.File.Copy(Portrait_Path & "SnS_" & Old_student_id & ".jpg", Portrait_Path & New_person_id & ".jpg")
            IO.File.Delete(Portrait_Path & "SnS_" & Old_student_id & ".jpg")
        End If

    End Sub

    Sub Delete_Visiting_Student()
        '=======================delete old student========================
        Call OpenSE("SELECT * FROM [Tbl_Sign_Student_Offline] Where [student_id]=" & Old_student_id & ";")
        ' Every offline row with this student id is marked for deletion, not only the first one.
        Call DeleteAllRowsSE()

        ' A failed save is ignored, so the success message still shows while the offline row may
        ' remain.
        Try
            Call SaveSE()
        Catch e As Exception

        End Try
        '=================================================================

    End Sub

    ''' <summary>
    ''' Copies pickup adult links from Pickup3 to Pickup1 and from Pickup4 to Pickup2, giving each
    ''' the new student id. Every failed save is thrown on and stops the transfer before the delete.
    ''' </summary>
    Sub Update_Pickup_Link()

        Dim adult_id As Integer

        Call OpenSE("SELECT * FROM [tbl_Sign_Link_Pickup3] Where [student_id]=" & Old_student_id & ";")
        Call OpenSE2("tbl_Sign_Link_Pickup1")

        For X = 0 To MaxRowSE
            adult_id = ViewSE("Adult_Id", X)
            Call AddRowSE2()
            Call RowDataSE2("Student_ID", New_Student_id)
            Call RowDataSE2("Adult_Id", adult_id)
            Call UpdateRowSE2()

            Try
                Call SaveSE2()
            Catch e As Exception
                Throw
            End Try

        Next X


        ' Reopening SE and SE2 replaces the first pair of tables, so the second pair is read and
        ' written on its own.
        Call OpenSE("SELECT * FROM [tbl_Sign_Link_Pickup4] Where [student_id]=" & Old_student_id & ";")
        Call OpenSE2("tbl_Sign_Link_Pickup2")

        For X = 0 To MaxRowSE
            adult_id = ViewSE("Adult_Id", X)

            Call AddRowSE2()
            Call RowDataSE2("Student_ID", New_Student_id)
            Call RowDataSE2("Adult_Id", adult_id)
            Call UpdateRowSE2()

            Try
                Call SaveSE2()
            Catch e As Exception
                Throw
            End Try

        Next X

    End Sub

    Private Sub transfer_existing_CheckedChanged(sender As Object, e As EventArgs) Handles transfer_existing.CheckedChanged
        ' The family list and filter are used only in existing-family mode. The new-file option
        ' below disables them but does not clear the selection, which Transfer_Student still
        ' checks.
        Available_members.Enabled = True
        Group_Filter.Enabled = True

    End Sub

    Private Sub Transfer_New_File_CheckedChanged(sender As Object, e As EventArgs) Handles Transfer_New_File.CheckedChanged
        Available_members.Enabled = False
        Group_Filter.Enabled = False
    End Sub

    Private Sub Available_members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_members.SelectedIndexChanged

    End Sub
End Class
