''' <summary>
''' A form for moving one offline pickup adult into the main church database, either into a chosen
''' existing family or into a newly created family file. On load it reads the offline record into
''' fields and fills a family filter; choosing a filter rebuilds the list of families to pick from.
''' Transfer_Pickup then runs the write steps in a fixed order: family, person and personal details,
''' online pickup row, portrait file, and student links. It deletes the offline record last. The
''' steps pass ids to each other through the form's fields rather than through parameters.
''' </summary>
Public Class Move_Pickup_To_Church_DB
    Private loading As Integer
    ''' <summary>
    ''' Adult_id of the offline pickup being moved, taken from pass2 on load; it is used to find the
    ''' offline row, its portrait and its student links.
    ''' </summary>
    Private Old_Pickup_id As Integer
    ''' <summary>
    ''' Adult_id given to the new online pickup row; Update_Pickup_Link writes it onto the copied
    ''' student links.
    ''' </summary>
    Private New_Pickup_id As Integer
    ''' <summary>
    ''' person_id of the new Tbl_People row, shared by the personal details, online pickup row and
    ''' portrait file name.
    ''' </summary>
    Private New_person_id As Integer
    ''' <summary>
    ''' Family the person joins: the selected list item's id for an existing family, or the id
    ''' created by Create_New_File.
    ''' </summary>
    Private surname_id As Integer
    Private family_transfer_to As String
    ''' <summary>
    ''' The fields from here to Title hold the offline record read on load and are copied into the
    ''' new rows; they stay Nothing if no offline row matched.
    ''' </summary>
    Private Surname As String
    Private Given As String
    Private Pickup_Notes As String
    Private PIN As String
    Private Family_Street As String
    Private Family_Suburb As String
    Private Family_post_Code As String
    Private Personal_Mobile As String
    Private Personal_Email As String
    Private Family_Phone As String
    Private Title As String
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        '**********************************************************
        'routine to provide action for the help button
        '**********************************************************
        LoadHelpButton(Tag)
    End Sub
    Private Sub Move_To_Church_DB_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Move_To_Church_DB_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()
        '**********************************************************
        'routine called when form initialised
        '**********************************************************
        MyBase.New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Filter entries 0 to 5 are fixed choices whose item data matches their index; family group
    ''' entries follow them, and load_people relies on that split.
    ''' </summary>
    Private Sub Move_To_Church_DB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '**********************************************************
        'only runs the first time the class is loaded 
        '**********************************************************
        Try
            Me.Text = "Move Pickup " + PassB + " To Church Database"
            pass1 = 0
            LoadHelp(Me) ' loads help Topic
            ComboBuild(Group_Filter, "Active Families", 0)
            ComboBuild(Group_Filter, "All Families", 1)
            ComboBuild(Group_Filter, "Privacy Request by Family", 2)
            ComboBuild(Group_Filter, "Active & Privacy Requested", 3)
            ComboBuild(Group_Filter, "Prospect Families", 4)
            ComboBuild(Group_Filter, "Archive Families", 5)
            suppress_security_message = True

            ' Family groups are added only when Secure_Test(60) returns 0; the flag set just
            ' before it is cleared straight afterwards, so it covers only this check.
            If Secure_Test(60) = 0 Then
                OpenSV("Qry_family_group_list")

                For x = 0 To MaxRowSV
                    ComboBuild(Group_Filter, ViewSV("Group1", x), ViewSV("family_group_id", x))
                Next

            End If
            suppress_security_message = False
            ' Setting the index raises Group_Filter_SelectedIndexChanged, which fills the family
            ' list for the first time.
            Group_Filter.SelectedIndex = 0
            Old_Pickup_id = pass2
            OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] WHERE [Adult_id]=" + CStr(Old_Pickup_id) + ";")
            ' Only row 0 is read, so if several offline rows share the Adult_id the first one is
            ' used.
            If MaxRowSV > -1 Then
                Surname = ViewSV("Surname", 0)
                Given = ViewSV("Given", 0)
                Pickup_Notes = ViewSV("Notes", 0)
                PIN = ViewSV("PIN", 0)
                Title = ViewSV("Title", 0)

                Family_Phone = ViewSV("Phone", 0)
                Family_Street = ViewSV("Street", 0)
                Family_Suburb = ViewSV("Suburb", 0)
                Family_post_Code = ViewSV("Post", 0)
                Personal_Mobile = ViewSV("Mobile", 0)
                Personal_Email = ViewSV("Email", 0)


            End If
        Catch ex As Exception
            err("Pickup Transfer To DB load", ex, "", 0)
        End Try
    End Sub


    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        '**********************************************************
        'close the form
        '**********************************************************
        pass1 = 0
        Close()
    End Sub

    ''' <summary>
    ''' Each change of filter rebuilds the family list and preselects its first entry, so a transfer
    ''' into an existing family has a default target.
    ''' </summary>
    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        If loading <> True Then
            load_people()
            If Available_members.Items.Count > 0 Then
                Available_members.SelectedIndex = 0
            End If

        End If
    End Sub
    Private Sub Move_To_Church_DB_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loading <> 0 Then
            loading = -1
        End If
    End Sub
    ''' <summary>
    ''' Fills Available_members with one entry per family, joining a first parent (position1 = 1) to
    ''' the next row when that row belongs to the same surname_id and is not itself a first parent;
    ''' each entry's item data is the surname_id.
    ''' </summary>
    Private Sub load_people()
        '**********************************************************
        'load all data into the screen from the database file
        '**********************************************************
        Dim strSQL As String
        Dim family As Long
        Dim rowcount As Integer
        Dim skip As Integer
        Dim combinedname As String
        Dim Previous As Integer
        Dim parent_surname As String
        Dim parent_given As String
        Try
            strSQL = ""
            Available_members.Items.Clear()
            ' An index of 6 or more is a family group entry, whose item data is a family_group_id;
            ' only positions 1 and 2 are loaded for it.
            If Group_Filter.SelectedIndex < 6 Then
                Select Case ComboItemD(Group_Filter, -1)
                    Case 0 : strSQL = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 0;" ' active families
                    Case 1 : strSQL = "SELECT * FROM [qry_Pastoral_address_book_include_decease];" ' all families including gone
                    Case 2 : strSQL = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 1;" 'privacy
                    Case 3 : strSQL = "SELECT * FROM [qry_Pastoral_address_book] WHERE ([condition] = 1 or [condition] = 0);" 'privacy and active 

                    Case 4 : strSQL = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 2;" ' prospects
                    Case 5 : strSQL = "SELECT * FROM [qry_Pastoral_address_book] WHERE [condition] = 3;" ' archive
                End Select
            Else
                family = ComboItemD(Group_Filter, -1)
                strSQL = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" +
                         Trim(Str(family)) + " AND (Position1=1 or Position1=2);" 'family 
            End If
            combinedname = ""
            OpenSV(strSQL)
            strSQL = ""

            rowcount = 0
            ' Example: rows Smith John (pos 1, id 5), Smith Mary (pos 2, id 5), Jones Ann (pos 2,
            ' id 7) give "Smith John & Mary" (5), then "Jones & Ann" (7).
            For x = 0 To MaxRowSV

                ' A first parent is waiting. It is added alone if this row starts another family
                ' or is another first parent; otherwise this row's name is joined to it and skip
                ' stops it being added again below.
                If rowcount = 1 Then
                    skip = -1
                    If ViewSV("position1", x) = 1 Or Previous <> ViewSV("surname_id", x) Then
                        Available_members.Items.Add(New ItemData(combinedname, Previous))
                        skip = 0
                        rowcount = 0  ' set equal to zero because a new surname which can be the first parent
                    Else
                        Available_members.Items.Add(New ItemData(combinedname + " & " & ViewSVL("Name", x), Previous))

                        rowcount = 0
                    End If
                End If

                ' A first parent is held back rather than added at once, so the next row can be
                ' joined to it.
                If ViewSV("position1", x) = 1 Then
                    combinedname = ViewSV("Surname", x) & " " & ViewSVL("Name", x)
                    strSQL = ViewSV("Surname", x) & " " & ViewSV("Name", x)
                    parent_surname = ViewSV("Surname", x)
                    parent_given = ViewSVL("Name", x)
                    Previous = ViewSV("Surname_id", x)
                    rowcount = 1
                Else
                    ' A row that does not follow a first parent of its own family is listed on its
                    ' own as "Surname & Name".
                    If skip = 0 Then
                        Available_members.Items.Add(New ItemData(ViewSV("Surname", x) + " & " & ViewSVL("Name", x),
                                                                    ViewSV("Surname_id", x)))
                    End If
                End If
                skip = 0

            Next
            ' Flushes a parent left waiting when the last row was a parent.
            If rowcount = 1 Then
                Available_members.Items.Add(New ItemData(combinedname, Previous))
            End If
        Catch ex As Exception
            Dim act As String
            act = ""
            err("Pickup move visitor to DB", ex, act, 0)
        End Try
    End Sub

    Private Sub btn_Move_To_DB_Click(sender As Object, e As EventArgs) Handles btn_Move_To_DB.Click
        Transfer_Pickup()
    End Sub
    ''' <summary>
    ''' Validates the choice, confirms with the user, then runs the transfer steps; every early exit
    ''' happens before the offline record is deleted.
    ''' </summary>
    Sub Transfer_Pickup()
        Try
            If Available_members.SelectedIndex = -1 Then
                MsgBox("Please choose which family you would like to transfer " + Given + " " + Surname + " first", vbOKOnly + vbInformation, Pc)
                Exit Sub
            End If
            ' The transfer_existing radio button picks the path; the two CheckedChanged handlers
            ' enable the family picker only for this path.
            If transfer_existing.Checked = True Then
                surname_id = CInt(ListItemD(Available_members, -1))
                family_transfer_to = ListDesc(Available_members, -1)
                ' A True result from confirm_family_exists ends the transfer before the user is
                ' asked to confirm.
                If confirm_family_exists(surname_id) = True Then Exit Sub
                If MsgBox("Please Confirm you wish to move " + Given + " " + Surname + " to the " + family_transfer_to + " family file", vbQuestion + vbOKCancel, Pc) =
                    vbCancel Then Exit Sub
            Else
                If MsgBox("Please Confirm you wish to move " + Given + " " + Surname + " to a new family file", vbQuestion + vbOKCancel, Pc) = vbCancel Then Exit Sub
                ' With no unique surname id Create_New_File writes nothing and leaves surname_id
                ' at 0, and the transfer stops here.
                surname_id = 0
                Create_New_File()
                If surname_id = 0 Then Exit Sub
                ' Only the new-family path sets address_book_refresh, because only that path
                ' creates a Tbl_Surname row.
                address_book_refresh = True
            End If
            ' Order matters: Add_To_Family_File sets New_person_id, which Create_New_Pickup_File
            ' and Update_Portrait use, and Create_New_Pickup_File sets New_Pickup_id, which
            ' Update_Pickup_Link writes. An exception escaping any step jumps to err and skips the
            ' later steps, including the delete. So does a step that gets no unique id: it writes
            ' nothing and leaves its id at 0.
            New_person_id = 0
            Add_To_Family_File()
            If New_person_id = 0 Then Exit Sub
            New_Pickup_id = 0
            Create_New_Pickup_File()
            If New_Pickup_id = 0 Then Exit Sub
            Update_Portrait()
            Update_Pickup_Link()
            Delete_Visiting_Pickup()
            MsgBox("Transfer of " + Given + " " + Surname + " to the church main database has now been completed", vbInformation, Pc)
            ' pass1 becomes True only here; Load and the Close button set it to 0.
            pass1 = True
            Close()


        Catch ex As Exception
            err("Student Transfer To DB Process", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Creates the Tbl_Surname row and a tbl_address row for a new family, then links a suburb if
    ''' one can be found or created. It sets surname_id through get_unique_id.
    ''' </summary>
    Sub Create_New_File()
        Dim Post_Code, suburb As String
        Dim suburb_id, test, new_postcode As Integer
        If get_unique_id(surname_id, 1) = True Then
            OpenSE("Tbl_Surname")
            AddRowSE()
            Rowdatase("Surname_id", surname_id)
            Rowdatase("Surname", Surname)
            Rowdatase("Primary_Name", Given)
            Rowdatase("Condition", 0)
            Rowdatase("Created", Now.Date)
            Rowdatase("Last_Edit", Now.Date)
            UpdateRowSE()
            SaveSE()
        Else
            MsgBox("Unable to create unique Surname_id. Please reboot this computer and try again", vbInformation, Pc)
            Exit Sub
        End If
        ' Fields without a matching offline value are written as 0 or empty strings, so the new
        ' address row has no null columns for these names.
        OpenSE("tbl_address")
        AddRowSE()
        Rowdatase("surname_id", surname_id)
        Rowdatase("phone_hidden", 0)
        Rowdatase("res_hidden", 0)
        Rowdatase("post_hidden", 0)
        Rowdatase("family_fax_hidden", 0)
        Rowdatase("family_email_hidden", 0)
        Rowdatase("family_mobile_hidden", 0)
        Rowdatase("transfer_exists", 0)
        Rowdatase("family_fax", "")
        Rowdatase("family_email", "")
        Rowdatase("family_email_description", "")
        Rowdatase("phone", Family_Phone)
        Rowdatase("family_mobile", "")
        Rowdatase("res_street", Family_Street)
        Rowdatase("res_street2", "")
        Rowdatase("res_map", "")
        Rowdatase("res_ref", "")
        Rowdatase("res_state", "")
        Rowdatase("res_country", "")
        Rowdatase("post_street", "")
        Rowdatase("post_street2", "")
        Rowdatase("post_state", "")
        Rowdatase("post_country", "")
        Rowdatase("audio_note", "")
        UpdateRowSE()
        Try
            SaveSE()
        Catch ex As Exception
            Throw
        End Try


        ' With no suburb in the offline record, no suburb link is written at all.
        If Len(Family_Suburb) > 0 Then
            OpenSV("Qry_suburb_list")

            ' The first row that matches on either suburb name or postcode wins, with case
            ' ignored. A postcode match on an earlier row is taken before a name match further
            ' down the list.
            For x = 0 To MaxRowSV
                If UCase(ViewSV("suburb", x)) = UCase(Family_Suburb) Then
                    suburb_id = ViewSV("suburb_id", x)
                    test = -1
                    Exit For
                End If
                If UCase(ViewSV("postcode", x)) = UCase(Family_post_Code) Then
                    suburb_id = ViewSV("suburb_id", x)
                    test = -1
                    Exit For
                End If
            Next
            ' test is only set to -1 by a match, so the existing suburb_id is linked; otherwise a
            ' new suburb is created below.
            If test = -1 Then
                OpenSE("tbl_suburb")
                AddRowSE()
                Rowdatase("surname_id", surname_id)
                Rowdatase("type", 1)
                Rowdatase("suburb_id", suburb_id)
                Rowdatase("postcode_var", Family_post_Code)
                UpdateRowSE()
                Try
                    SaveSE()
                Catch ex As Exception

                End Try
            Else
                ' A suburb that is unmatched and has no postcode is left unlinked. Save failures
                ' in this block are caught and do not stop the transfer.
                If Len(Family_post_Code) > 0 Then
                    suburb = Trim(Family_Suburb)
                    Post_Code = Family_post_Code
                    OpenSE("tbl_suburb_setup")
                    If get_unique_id(new_postcode, 12) = True Then
                        AddRowSE()
                        Rowdatase("suburb", suburb)
                        Rowdatase("suburb_id", new_postcode)
                        Rowdatase("postcode", Post_Code)
                        Rowdatase("position1", MaxRowSE + 2)
                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception

                        End Try

                        OpenSE("tbl_suburb")
                        AddRowSE()
                        Rowdatase("surname_id", surname_id)
                        Rowdatase("type", 1)
                        Rowdatase("suburb_id", new_postcode)
                        Rowdatase("postcode_var", Family_post_Code)
                        UpdateRowSE()
                        Try
                            SaveSE()
                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds the person to Tbl_People and its mirror, then adds personal details. position1 is 1 in
    ''' a new family; in an existing family it goes after any parents (below 3) and children already
    ''' there.
    ''' </summary>
    Sub Add_To_Family_File()
        Dim parents As Integer
        Dim children As Integer
        Dim position As Integer
        If transfer_existing.Checked = True Then
            OpenSV("SELECT * FROM [tbl_people] WHERE [Surname_ID]=" + CStr(surname_id) + ";")
            parents = 0
            children = 0

            For x = 0 To MaxRowSV
                If ViewSV("position1", x) < 3 Then
                    parents += 1
                Else
                    children += 1
                End If
            Next
            ' Examples: one parent and no children gives 3; two parents and one child gives 4; one
            ' parent and two children gives 5.
            If parents = 2 Or children > 0 Then
                position = children + 3
            Else
                position = 3
            End If
        Else
            position = 1
        End If

        ' If no unique person id is obtained, nothing is written and New_person_id stays 0.
        If get_unique_id(New_person_id, 2) = True Then
            OpenSE("Tbl_People")
            OpenSE3("Tbl_people_Mirror")
            AddRowSE()
            Rowdatase("Surname_id", surname_id)
            Rowdatase("person_id", New_person_id)
            Rowdatase("Name", Given)
            Rowdatase("Position1", position)
            Rowdatase("Active", True)
            Rowdatase("Privacy", False)
            Rowdatase("Prospect", False)
            Rowdatase("Archive", False)
            Rowdatase("Contact", False)
            Rowdatase("Decease", False)
            Rowdatase("preferred_name", "")
            Rowdatase("Preferred_Name_hidden", 0)
            UpdateRowSE()
            AddRowSE3()
            Rowdatase3("Surname_id", surname_id)
            Rowdatase3("person_id", New_person_id)
            UpdateRowSE3()
            SaveSE()
            SaveSE3()
            ' Called only after both people tables are saved, so that it sees the new member of
            ' the family.
            Rework_Out_Marital_Status(surname_id)
            OpenSE("Tbl_personal_details")
            AddRowSE()
            Rowdatase("Person_id", New_person_id)
            Rowdatase("Mobile_phone", Personal_Mobile)
            Rowdatase("Personal_email", Personal_Email)
            Rowdatase("Bussiness_hidden", 0)
            Rowdatase("Title", Title)
            Rowdatase("Title_hidden", 0)
            Rowdatase("middle_hidden", 0)
            Rowdatase("birthdate_hidden", 0)
            Rowdatase("surname_hidden", 0)
            Rowdatase("mobile_hidden", 0)
            Rowdatase("email_hidden", 0)
            Rowdatase("bussiness_phone_hidden", 0)
            Rowdatase("Bussiness_fax_hidden", 0)
            Rowdatase("bussiness_email_hidden", 0)
            UpdateRowSE()
            SaveSE()

        End If


    End Sub
    ''' <summary>
    ''' Creates the online pickup row, which carries the offline notes and PIN and ties the new
    ''' Adult_id to New_person_id. A failed save is rethrown to Transfer_Pickup.
    ''' </summary>
    Sub Create_New_Pickup_File()
        OpenSE("tbl_Sign_Parent_Online")
        If get_unique_id(New_Pickup_id, 89) = True Then
            AddRowSE()
            Rowdatase("person_id", New_person_id)
            Rowdatase("Adult_id", New_Pickup_id)
            Rowdatase("Notes", Pickup_Notes)
            Rowdatase("PIN", PIN)
            UpdateRowSE()
            Try
                SaveSE()
            Catch ex As Exception
                Throw
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Renames the offline portrait SnP_&lt;old Adult_id&gt;.jpg to &lt;New_person_id&gt;.jpg by
    ''' copying it and then deleting the old file. If there is no old portrait, nothing happens.
    ''' </summary>
    Sub Update_Portrait()
        If IO.File.Exists(Portrait_Path + "SnP_" + CStr(Old_Pickup_id) + ".jpg") Then
            ' File.Copy without overwrite throws if the target file exists; Transfer_Pickup then
            ' catches it and skips the link and delete steps.
            IO.File.Copy(Portrait_Path + "SnP_" + CStr(Old_Pickup_id) + ".jpg", Portrait_Path + CStr(New_person_id) + ".jpg")
            IO.File.Delete(Portrait_Path + "SnP_" + CStr(Old_Pickup_id) + ".jpg")
        End If
    End Sub
    ''' <summary>
    ''' Runs last so the offline record survives any earlier failure; a failed save here is caught
    ''' and not reported.
    ''' </summary>
    Sub Delete_Visiting_Pickup()
        OpenSE("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_id]=" + CStr(Old_Pickup_id) + ";")
        DeleteAllRowsSE()
        Try
            SaveSE()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies each student link of the old Adult_id into the matching table under New_Pickup_id.
    ''' Rows from Pickup2 go to Pickup1 and rows from Pickup4 go to Pickup3; the source rows are
    ''' left in place.
    ''' </summary>
    Sub Update_Pickup_Link()
        Dim student_id As Integer

        OpenSE("SELECT * FROM [tbl_Sign_Link_Pickup2] Where [Adult_id]=" + CStr(Old_Pickup_id) + ";")
        OpenSE2("tbl_Sign_Link_Pickup1")
        For x = 0 To MaxRowSE
            student_id = ViewSE("student_Id", x)
            AddRowSE2()
            Rowdatase2("Student_ID", student_id)
            Rowdatase2("Adult_Id", New_Pickup_id)
            UpdateRowSE2()
            Try
                SaveSE2()
            Catch ex As Exception
                Throw
            End Try

        Next
        ' Same copy as above for the second pair of link tables; each added row is saved on its
        ' own, and a failure is rethrown.
        OpenSE("SELECT * FROM [tbl_Sign_Link_Pickup4] Where [Adult_id]=" + CStr(Old_Pickup_id) + ";")
        OpenSE2("tbl_Sign_Link_Pickup3")
        For x = 0 To MaxRowSE
            student_id = ViewSE("student_Id", x)
            AddRowSE2()
            Rowdatase2("Student_ID", student_id)
            Rowdatase2("Adult_Id", New_Pickup_id)
            UpdateRowSE2()
            Try
                SaveSE2()
            Catch ex As Exception
                Throw
            End Try

        Next
    End Sub

    ''' <summary>
    ''' Enables the family filter and list, which Transfer_Pickup reads on the existing-family path.
    ''' </summary>
    Private Sub transfer_existing_CheckedChanged(sender As Object, e As EventArgs) Handles transfer_existing.CheckedChanged
        Available_members.Enabled = True
        Group_Filter.Enabled = True
    End Sub
    ''' <summary>
    ''' Disables the family filter and list, because a new family file needs no target selection.
    ''' </summary>
    Private Sub Transfer_New_File_CheckedChanged(sender As Object, e As EventArgs) Handles Transfer_New_File.CheckedChanged
        Available_members.Enabled = False
        Group_Filter.Enabled = False
    End Sub

    Private Sub Available_members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_members.SelectedIndexChanged

    End Sub
End Class
