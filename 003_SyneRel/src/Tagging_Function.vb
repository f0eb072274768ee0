''' <summary>
''' Applies a file of tagging records to the database, one line at a time. Check_Tagging_Setup
''' splits each line into the shared New_Data array and maps its ids through the Get_Correct_* and
''' Get_*_Setup_id lookups into the module fields client_id, Family_id and itm. It then calls the
''' handler chosen by the record type in field 0. The handlers take no arguments for these values
''' and read the shared fields and New_Data directly, so each must run straight after the dispatcher
''' has set them for the current line. Most handlers read field 1 as an action, where 1 adds or
''' updates and 2 removes. A status change can also clear a person's roster links and recompute the
''' Marital codes for the whole family.
''' </summary>
Module Tagging_Function
    ''' <summary>
    ''' Family (surname) id for the current line, usually taken from field 2. Family_Visitation
    ''' takes it from field 2 or field 5 depending on its action.
    ''' </summary>
    Dim Family_id As Integer
    ''' <summary>
    ''' Person id for the current line. Lines that only set Family_id leave the value from an
    ''' earlier line in place here.
    ''' </summary>
    Dim client_id As Integer
    ''' <summary>
    ''' Setup id of the item being tagged. Handlers compare it with the group_id, ministry_id,
    ''' list_id and similar columns.
    ''' </summary>
    Dim itm As Integer

    ''' <summary>
    ''' Status code read by Indiviudal_Details_Group. A value of 0 to 5 picks which one of the six
    ''' status flags becomes 1.
    ''' </summary>
    Dim C_itm As Integer
    ''' <summary>
    ''' Connected person ids for Relationship_Group, split from field 5 on '#'.
    ''' </summary>
    Dim conn(-1) As String

    ''' <summary>
    ''' Reads the unpacked file named File_Name and dispatches every line, then logs a progress
    ''' entry naming User_Name.
    ''' </summary>
    Public Sub Check_Tagging_Setup(User_Name As String, File_Name As String)
        Try
            ' The path is the plain concatenation of Update_Unpack_Folder and File_Name; no
            ' separator is added between them.
            Dim objReader4 As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            ' Peek returns -1 once no characters remain, so every line, including a last line
            ' without a line break, is read.
            Do While objReader4.Peek() <> -1
                Try
                    ' New_Data is shared with every handler below, which index into it by field
                    ' position.
                    New_Data = objReader4.ReadLine().Split("☺"c)
                    ' Val returns 0 for non-numeric text, so a line whose field 0 is blank or text
                    ' is handled as type 0. A type with no matching case, such as 15, is read and
                    ' skipped without a save.
                    Select Case CInt(Val(New_Data(0)))
                        Case 0
                            ' Person-level records carry the person in field 2 and the setup item
                            ' in field 3.
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_Careplus_Status_Setup_id(Val(New_Data(3)))
                            Tagg_Status()
                        Case 1
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_Groups_Record_Setup_id(Val(New_Data(3)))
                            Tagg_In_Group()
                        Case 2
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_Ministry_Setup_id(Val(New_Data(3)))
                            ' Types 2 and 3 use the same setup lookup. The argument 1 or 2 becomes
                            ' the ministry type that Ministry_Group filters on and stores.
                            Ministry_Group(1)
                        Case 3
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_Ministry_Setup_id(Val(New_Data(3)))
                            Ministry_Group(2)
                        Case 4
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_In_date_Setup_id(Val(New_Data(3)))
                            In_Date_Group()
                        Case 5
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_Flexi_Setup_id(Val(New_Data(3)))
                            Flexi_Group()
                        Case 10
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_Medical_Setup_id(Val(New_Data(3)))
                            Medical_Group()
                        Case 11
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_Relationship_Setup_id(Val(New_Data(3)))
                            Relationship_Group()
                        Case 12
                            ' Type 12 differs from the other person records: the person comes from
                            ' field 1 and the family from field 2. Its handler therefore has no
                            ' action code in field 1.
                            client_id = Get_Correct_Person_id(Val(New_Data(1)))
                            Family_id = Get_Correct_Surname_id(Val(New_Data(2)))
                            Indiviudal_Details_Group()
                        Case 14
                            client_id = Get_Correct_Person_id(Val(New_Data(2)))
                            itm = Get_List_Setup_id(Val(New_Data(3)))
                            SMS_Email_List_Group()
                        Case 6
                            ' Family-level records set only Family_id, so client_id still holds
                            ' whatever an earlier line set.
                            Family_id = Get_Correct_Surname_id(Val(New_Data(2)))
                            itm = Get_Family_Group_Setup_id(Val(New_Data(3)))
                            Family_Group()
                        Case 7
                            Family_id = Get_Correct_Surname_id(Val(New_Data(2)))
                            itm = Get_Family_Date_Setup_id(Val(New_Data(3)))
                            Family_Dates_Group()
                        Case 8
                            ' No ids are resolved here; Family_Visitation resolves its own ids
                            ' from fields that depend on the action.
                            Family_Visitation()
                        Case 9
                            Family_id = Get_Correct_Surname_id(Val(New_Data(2)))
                            Family_Suburb_added()
                        Case 13
                            Family_id = Get_Correct_Surname_id(Val(New_Data(2)))
                            Family_Details()
                        Case 17
                            Family_id = Get_Correct_Surname_id(Val(New_Data(2)))
                            Family_Formating()
                    End Select
                Catch ex As Exception
                    ' A failure on one line is logged and the loop moves on to the next line. Any
                    ' fields already set by the failed line stay in the module fields.
                    Error_Record(578, ex)
                End Try
            Loop
            objReader4.Close()
            objReader4.Dispose()
            ' Records the progress text at Process_postion and advances the position. This is
            ' reached only when the outer Try did not fail.
            Process_Records(Process_postion) = "Tagging Function on Family Files - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(579, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Field 1 picks what to reformat: 1 the surname, 2 every first name in the family, 3 the
    ''' residential address, 4 the postal address. Field 3 picks the Format_String style.
    ''' </summary>
    Public Sub Family_Formating()
        Try

            Dim tbl_family As Object
            Dim sig As String
            Dim sig2 As String
            Select Case Val(New_Data(1))
                Case 1 ' Formating for Surname
                    OpenSE("tbl_surname")
                    ' Select returns the table's own rows, so changes made through tbl_family are
                    ' what SaveSE writes.
                    tbl_family = Dtset_S_E.Tables("QRY_1").Select("surname_id = " & Family_id)
                    If tbl_family.length > 0 Then
                        sig = tbl_family(0)("surname")
                        sig2 = Format_String(sig, Val(New_Data(3)))
                        tbl_family(0)("surname") = sig
                        sig = sig2
                        ' The formatted text is the value left in the row when SaveSE runs.
                        tbl_family(0)("surname") = sig
                        SaveSE()
                    End If
                Case 2 ' Formating for Firstname
                    ' Loads every person of the family, and the loop visits rows 0 to MaxRowSE2
                    ' inclusive.
                    OpenSE2("SELECT * FROM [tbl_people] WHERE [surname_id] =" & Family_id & ";")
                    For r As Integer = 0 To MaxRowSE2
                        ' An empty name comes back as Nothing. Format_String turns Nothing into
                        ' "", so an empty name is written back as "".
                        sig2 = Get_just_name(r)
                        sig2 = Format_String(sig2, Val(New_Data(3)))
                        EditSE2("name", r, sig2)
                    Next
                    SaveSE2()

                Case 3 ' Formating for resident
                    OpenSE3("tbl_address")
                    tbl_family = Dtset_S_E3.Tables("QRY_1").Select("surname_id = " & Family_id)
                    If tbl_family.length > 0 Then
                        ' Blank columns are skipped, so they keep their stored value rather than
                        ' being overwritten.
                        sig = Vrow(tbl_family(0)("res_street"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("res_street") = sig2
                        End If
                        sig = Vrow(tbl_family(0)("res_street2"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("res_street2") = sig2
                        End If

                        ' Only the street, street2, country and state columns are reformatted; all
                        ' other address columns are left as they are.
                        sig = Vrow(tbl_family(0)("res_country"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("res_country") = sig2
                        End If

                        sig = Vrow(tbl_family(0)("res_state"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("res_state") = sig2
                        End If
                        SaveSE3()
                    End If

                Case 4 ' Formating for postal
                    OpenSE3("tbl_address")
                    tbl_family = Dtset_S_E3.Tables("QRY_1").Select("surname_id = " & Family_id)
                    If tbl_family.length > 0 Then

                        ' The postal columns are handled in the same way as the residential ones
                        ' in case 3.
                        sig = Vrow(tbl_family(0)("post_street"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("post_street") = sig2
                        End If


                        sig = Vrow(tbl_family(0)("post_street2"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("post_street2") = sig2
                        End If

                        sig = Vrow(tbl_family(0)("post_country"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("post_country") = sig2
                        End If

                        sig = Vrow(tbl_family(0)("post_state"))
                        If Len(sig) > 0 Then
                            sig2 = Format_String(sig, Val(New_Data(3)))
                            tbl_family(0)("post_state") = sig2
                        End If
                    End If
                    SaveSE3()
            End Select
        Catch ex As Exception
            Error_Record(580, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads from the dataset loaded by the last OpenSE2 call, so that call must come first. The
    ''' declared return type is unspecified, so the result is an Object, and it is Nothing when MNS
    ''' of the name has no length.
    ''' </summary>
    Public Function Get_just_name(ByVal Row_position As Integer)

        If Len(MNS(Dtset_S_E2.Tables("QRY_1").Rows(Row_position)("name"))) > 0 Then
            Return Dtset_S_E2.Tables("QRY_1").Rows(Row_position)("name")
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Field 1 picks the action: 1 sets the surname's Condition, 2 upserts the family memo, 3
    ''' upserts the visitation target. Each value comes from field 3.
    ''' </summary>
    Public Sub Family_Details()
        Try

            Dim family_return As Object
            Select Case Val(New_Data(1))
                Case 1
                    OpenSE("tbl_surname")
                    family_return = Dtset_S_E.Tables("QRY_1").Select("surname_id = " & Family_id)
                    If family_return.length > 0 Then
                        family_return(0)("Condition") = Val(New_Data(3))
                        SaveSE()
                    End If
                Case 2
                    OpenSE2("tbl_file_memo")
                    ' The token "$@#" in the incoming text stands for a line break and is turned
                    ' into CRLF before the text is stored.
                    Dim fg As String = New_Data(3).Replace("$@#", vbCrLf)
                    family_return = Dtset_S_E2.Tables("QRY_1").Select("surname_id = " & Family_id)
                    ' An upsert: a new memo row is added when the family has none, otherwise the
                    ' first match is overwritten. memo_opening comes from field 4 in both
                    ' branches.
                    If family_return.length = 0 Then
                        AddRowSE2()
                        RowDataSE2("surname_id", Family_id)
                        RowDataSE2("memo_record", fg)
                        RowDataSE2("memo_opening", Val(New_Data(4)))
                        UpdateRowSE2()
                        SaveSE2()
                    Else
                        family_return(0)("memo_record") = fg
                        family_return(0)("memo_opening") = Val(New_Data(4))
                        SaveSE2()
                    End If

                Case 3
                    OpenSE3("tbl_visitation_target")
                    family_return = Dtset_S_E3.Tables("QRY_1").Select("surname_id = " & Family_id)
                    If family_return.length = 0 Then
                        AddRowSE3()
                        RowDataSE3("surname_id", Family_id)
                        RowDataSE3("target", Val(New_Data(3)))
                        UpdateRowSE3()
                    Else
                        family_return(0)("target") = Val(New_Data(3))
                    End If
                    ' A single save covers both the added row and the edited row.
                    SaveSE3()
            End Select
        Catch ex As Exception
            Error_Record(581, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Action 1 sets a suburb for the family and action 2 removes one. The two actions read their
    ''' values from different fields.
    ''' </summary>
    Public Sub Family_Suburb_added()
        Try

            OpenSE("tbl_suburb")
            Dim family_return As Object
            Dim SF As Integer
            Select Case Val(New_Data(1))
                Case 1
                    ' For action 1, field 2 picks the type (non-zero gives 1, zero gives 2), field
                    ' 4 holds the suburb and field 5 the postcode.
                    itm = Get_Suburb_Record_Setup_id(Val(New_Data(4)))
                    If Val(New_Data(2)) <> 0 Then
                        family_return = Dtset_S_E.Tables("QRY_1").Select("surname_id = " & Family_id & " AND Type = 1")
                    Else
                        family_return = Dtset_S_E.Tables("QRY_1").Select("surname_id = " & Family_id & " AND Type = 2")
                    End If
                    ' At most one row per family and type is kept up to date by this branch: it
                    ' adds a row when none exists and otherwise edits only the first match.
                    If family_return.length = 0 Then
                        AddRowSE()
                        If Val(New_Data(2)) <> 0 Then
                            RowDataSE("type", 1)
                        Else
                            RowDataSE("type", 2)
                        End If
                        RowDataSE("suburb_id", itm)
                        RowDataSE("surname_id", Family_id)
                        RowDataSE("postcode_var", New_Data(5))
                        UpdateRowSE()
                    Else
                        family_return(0)("suburb_id") = itm
                        family_return(0)("postcode_var") = New_Data(5)
                    End If
                    SaveSE()
                Case 2

                    ' For action 2, field 3 holds the suburb and field 4 picks the type: 1 gives
                    ' type 1, and any other value gives 2.
                    itm = Get_Suburb_Record_Setup_id(Val(New_Data(3)))
                    If Val(New_Data(4)) = 1 Then SF = 1 Else SF = 2
                    For r As Integer = 0 To MaxRowSE
                        ' Scans the whole loaded tbl_suburb, skipping rows whose state is 8. Only
                        ' the first row matching type, family and suburb is deleted.
                        If RowStateSE(r) <> 8 AndAlso ViewSE("type", r) = SF AndAlso ViewSE("surname_id", r) = Family_id AndAlso ViewSE("suburb_id", r) = itm Then
                            DeleteRowSE(r)
                            Exit For
                        End If
                    Next
                    SaveSE()
            End Select
        Catch ex As Exception
            Error_Record(582, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each call adds a new row and never looks for an existing one, so the same line processed
    ''' twice inserts two rows.
    ''' </summary>
    Public Sub Family_Visitation()
        Try

            Dim CF As String
            Select Case Val(New_Data(1))
                Case 1 ' must be new visitation request- add it in fully
                    ' Action 1 reads the family from field 5, the person from field 3, the team
                    ' from field 4, the date from field 2, notes from field 6 and the requester
                    ' from field 7.
                    Family_id = Get_Correct_Surname_id(Val(New_Data(5)))
                    client_id = Get_Correct_Person_id(Val(New_Data(3)))
                    Dim sig As String = New_Data(6).Replace("$@#", vbCrLf)
                    OpenSE("Tbl_visitation_request")
                    AddRowSE()
                    ' The date text is passed through Go_Fix_Date before it is stored.
                    RowDataSE("Request_Date", Go_Fix_Date(New_Data(2)))
                    RowDataSE("person_id", client_id)
                    RowDataSE("team_id", Get_Correct_Visitation_Setup_id(Val(New_Data(4))))
                    RowDataSE("surname_id", Family_id)
                    RowDataSE("pre_notes", sig)
                    RowDataSE("Requested_by", New_Data(7))
                    UpdateRowSE()
                    SaveSE()
                Case 2 ' must be new visitation - add it in fully
                    ' Action 2 reads the family from field 2, the date from field 3, the requester
                    ' from field 4, the visitor from field 5 and the two comment texts from fields
                    ' 6 and 7.
                    Family_id = Get_Correct_Surname_id(Val(New_Data(2)))

                    CF = New_Data(6).Replace("$@#", vbCrLf)
                    Dim sg As String = New_Data(7).Replace("$@#", vbCrLf)
                    OpenSE("tbl_visitation")
                    AddRowSE()
                    RowDataSE("surname_id", Family_id)
                    RowDataSE("Date1", Go_Fix_Date(New_Data(3)))
                    RowDataSE("Requested_by", New_Data(4))
                    RowDataSE("visitor", New_Data(5))
                    RowDataSE("pre_comments", CF)
                    RowDataSE("Comments", sg)
                    UpdateRowSE()
                    SaveSE()
            End Select
        Catch ex As Exception
            Error_Record(583, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rows are keyed by the pair of family and family_date_id. Action 1 upserts the row and action
    ''' 2 deletes the first match.
    ''' </summary>
    Public Sub Family_Dates_Group()
        Try

            OpenSE("tbl_family_date")
            ' The lookup runs before the action is known. Action 2 does not use it and scans the
            ' rows itself.
            Dim family_date_return As Object = Dtset_S_E.Tables("QRY_1").Select("surname_id = " & Family_id & " AND family_date_id =" & itm)
            Select Case Val(New_Data(1))
                Case 1 ' update record from pocket PC
                    If family_date_return.length = 0 Then
                        AddRowSE()
                        RowDataSE("family_date_id", itm)
                        RowDataSE("surname_id", Family_id)
                        ' The date is written only when field 5 is non-empty, so an empty field
                        ' leaves a stored date unchanged. The tagged flag from field 4 is always
                        ' written.
                        If Len(New_Data(5)) > 0 Then RowDataSE("family_date", New_Data(5))
                        RowDataSE("family_date_tagged", Val(New_Data(4)))
                        UpdateRowSE()
                        SaveSE()
                    Else
                        If Len(New_Data(5)) > 0 Then family_date_return(0)("family_date") = New_Data(5)
                        family_date_return(0)("family_date_tagged") = Val(New_Data(4))
                        SaveSE()
                    End If

                Case 2 ' delete record from surname - never should happen.
                    For r As Integer = 0 To MaxRowSE
                        ' Skips rows whose state is 8, then deletes and saves only the first
                        ' match.
                        If RowStateSE(r) <> 8 AndAlso ViewSE("surname_id", r) = Family_id AndAlso ViewSE("family_date_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(584, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Action 1 adds the family-group link only when it is absent, so a repeated add does nothing.
    ''' Action 2 removes the first match.
    ''' </summary>
    Public Sub Family_Group()
        Try

            Select Case Val(New_Data(1))
                Case 1
                    OpenSE("tbl_family_group")
                    If Dtset_S_E.Tables("QRY_1").Select("surname_id = " & Family_id & " AND family_group_id =" & itm).length = 0 Then
                        AddRowSE()
                        RowDataSE("family_group_id", itm)
                        RowDataSE("surname_id", Family_id)
                        ' New links get the fixed f_position 99999, the same value the group,
                        ' ministry, status and relationship handlers use for their positions.
                        RowDataSE("f_position", 99999)
                        UpdateRowSE()
                        SaveSE()
                    End If
                Case 2
                    OpenSE("tbl_family_group")
                    For r As Integer = 0 To MaxRowSE
                        If RowStateSE(r) <> 8 AndAlso ViewSE("surname_id", r) = Family_id AndAlso ViewSE("family_group_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(585, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Links a person to a list. Action 1 adds the link when it is missing, with both forced flags
    ''' set to 0, and action 2 removes the first match.
    ''' </summary>
    Public Sub SMS_Email_List_Group()
        Try

            Select Case Val(New_Data(1))
                Case 1
                    OpenSE("tbl_list_groups")
                    If Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND list_id =" & itm).length = 0 Then
                        AddRowSE()
                        RowDataSE("list_id", itm)
                        RowDataSE("person_id", client_id)
                        RowDataSE("forced_list", 0)
                        RowDataSE("forced_person", 0)
                        UpdateRowSE()
                        SaveSE()
                    End If
                Case 2
                    OpenSE("tbl_list_groups")
                    For r As Integer = 0 To MaxRowSE
                        If RowStateSE(r) <> 8 AndAlso ViewSE("person_id", r) = client_id AndAlso ViewSE("list_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(586, ex)
        End Try
    End Sub
    ''' <summary>
    ''' This method has no Try of its own, so any exception goes to the dispatcher and is logged as
    ''' 578. It has four independent sections, each run only when its marker field holds -1: field 4
    ''' for status, 5 for gender, 7 for title and 10 for occupation.
    ''' </summary>
    Public Sub Indiviudal_Details_Group()
        Dim tbl_family As Object

        If Val(New_Data(4)) = -1 Then ' change of status

            OpenSE("SELECT * FROM tbl_people WHERE surname_id=" & Family_id & ";")
            ' Exactly one of the six flags becomes 1 and the rest become 0. For example, C_itm 3
            ' gives Archive 1 and Active, Privacy, Prospect, Contact and Decease 0. A value
            ' outside 0 to 5 clears all six.
            C_itm = Val(New_Data(3))
            tbl_family = Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id)
            If tbl_family.length > 0 Then
                If C_itm = 0 Then tbl_family(0)("Active") = 1 Else tbl_family(0)("Active") = 0
                If C_itm = 1 Then tbl_family(0)("Privacy") = 1 Else tbl_family(0)("Privacy") = 0
                If C_itm = 2 Then tbl_family(0)("Prospect") = 1 Else tbl_family(0)("Prospect") = 0
                If C_itm = 3 Then tbl_family(0)("Archive") = 1 Else tbl_family(0)("Archive") = 0
                If C_itm = 4 Then tbl_family(0)("Contact") = 1 Else tbl_family(0)("Contact") = 0
                If C_itm = 5 Then tbl_family(0)("Decease") = 1 Else tbl_family(0)("Decease") = 0
            End If
            ' The save runs even when the person is not in the family, in which case nothing has
            ' changed.
            SaveSE()

            ' Codes 3 (Archive) and 5 (Decease) also clear the person's roster rows. The family
            ' recount runs for every status change and depends on Family_id.
            If C_itm = 3 Or C_itm = 5 Then Reset_indiviudal_tagging_rosters(client_id)
            Reset_individuals_Conditions()
        End If

        If Val(New_Data(5)) = -1 Then ' change of gender

            OpenSE2("tbl_personal_details")
            tbl_family = Dtset_S_E2.Tables("QRY_1").Select("person_id = " & client_id)
            If tbl_family.length > 0 Then
                ' The gender is written from field 6, and only when the personal-details row
                ' exists.
                tbl_family(0)("Gender") = Val(New_Data(6))
            End If
            SaveSE2()
        End If

        If Val(New_Data(7)) = -1 Then ' change of title

            OpenSE2("tbl_personal_details")
            tbl_family = Dtset_S_E2.Tables("QRY_1").Select("person_id = " & client_id)
            If tbl_family.length > 0 Then
                ' The title text comes from field 8 and its hidden flag from field 9.
                tbl_family(0)("Title") = New_Data(8)
                tbl_family(0)("Title_hidden") = Val(New_Data(9))
            End If
            SaveSE2()
        End If

        If Val(New_Data(10)) = -1 Then ' change of occupation

            OpenSE2("tbl_personal_details")
            ' Both datasets are opened because the occupation row lives in tbl_occupation while
            ' the hidden flag lives in tbl_personal_details.
            OpenSE3("tbl_occupation")
            tbl_family = Dtset_S_E3.Tables("QRY_1").Select("person_id = " & client_id)
            ' An upsert: the existing occupation row gets the id from field 11, otherwise a new
            ' row is added. Both branches set the hidden flag from field 12.
            If tbl_family.length > 0 Then
                tbl_family(0)("occupation_id") = Val(New_Data(11))
                Dim tbl_family2 As Object = Dtset_S_E2.Tables("QRY_1").Select("person_id = " & client_id)
                If tbl_family2.length > 0 Then
                    tbl_family2(0)("Bussiness_Hidden") = Val(New_Data(12))
                End If
                SaveSE2()
                SaveSE3()
            Else
                AddRowSE3()
                RowDataSE3("occupation_id", Val(New_Data(11)))
                RowDataSE3("person_id", client_id)
                UpdateRowSE3()
                Dim tbl_family2 As Object = Dtset_S_E2.Tables("QRY_1").Select("person_id = " & client_id)
                If tbl_family2.length > 0 Then
                    tbl_family2(0)("Bussiness_hidden") = Val(New_Data(12))
                End If
                SaveSE2()
                SaveSE3()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Field 4 holding -1 adds a relationship; any other value removes the first matching row.
    ''' Field 5 lists connected people separated by '#', and field 6 carries the match id.
    ''' </summary>
    Public Sub Relationship_Group()
        Dim tbl_family As Object
        Dim id As Integer
        'Add new relationship - Set up blank record
        Try
            ' The array is emptied before it is refilled, so no ids from an earlier line remain.
            ReDim conn(-1)
            OpenSE("tbl_relationship")
            OpenSE2("tbl_Relationship_People")
            ' Split always returns at least one element. An empty field 5 gives a single "" entry,
            ' which Val turns into 0 and which is then looked up as person 0.
            conn = New_Data(5).Split("#"c)
            If Val(New_Data(4)) = -1 Then
                tbl_family = Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND relationship_id =" & itm)
                If tbl_family.length = 0 Then
                    ' The relationship row is added only when get_unique_id returns -1. The id it
                    ' yields is the key shared by the new relationship row and its
                    ' connected-people rows.
                    If get_unique_id(id, 62) = -1 Then
                        AddRowSE()
                        RowDataSE("relationship_id", itm)
                        RowDataSE("person_id", client_id)
                        RowDataSE("r_position", 99999)
                        RowDataSE("Relationship_key_id", id)
                        UpdateRowSE()
                        Update_List_Relationship_Match_two_id(id, Val(New_Data(6)))
                        ' Each save has its own Try, so a failed save is logged as 587, 588 or 589
                        ' and the remaining connected rows are still added.
                        Try
                            SaveSE()
                        Catch ex As Exception
                            Error_Record(587, ex)
                        End Try
                    ' Adds one tbl_Relationship_People row per entry of conn, from 0 to UBound
                    ' inclusive, all under the same new key.
                    For e = 0 To UBound(conn)
                        AddRowSE2()
                        RowDataSE2("Relationship_key_id", id)
                        RowDataSE2("Person_connected_id", Get_Correct_Person_id(Val(conn(e))))
                        UpdateRowSE2()
                        Try
                            SaveSE2()
                        Catch ex As Exception
                            Error_Record(588, ex)
                        End Try
                    Next
                    End If
                Else
                    ' When the relationship already exists, the connected rows added below are
                    ' keyed by Get_Relationship_Match_id of field 6.
                    id = tbl_family(0)("Relationship_key_id")
                    For e = 0 To UBound(conn)
                        AddRowSE2()
                        RowDataSE2("Relationship_key_id", Get_Relationship_Match_id(Val(New_Data(6))))
                        RowDataSE2("Person_connected_id", Get_Correct_Person_id(Val(conn(e))))
                        UpdateRowSE2()
                        Try
                            SaveSE2()
                        Catch ex As Exception
                            Error_Record(589, ex)
                        End Try
                    Next
                End If
            Else
                ' Removes only the first matching tbl_relationship row. No tbl_Relationship_People
                ' rows are deleted in this method.
                For r As Integer = 0 To MaxRowSE
                    If RowStateSE(r) <> 8 AndAlso ViewSE("person_id", r) = client_id AndAlso ViewSE("relationship_id", r) = itm Then
                        DeleteRowSE(r)
                        SaveSE()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Error_Record(590, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Only action 1 is handled; any other action changes nothing and saves nothing.
    ''' </summary>
    Public Sub Medical_Group()
        Try

            OpenSE("tbl_medical")
            Dim family_medical As Object = Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND medical_id =" & itm)
            Dim sig As String
            Select Case Val(New_Data(1))
                Case 1
                    Dim sig2 As String = New_Data(4).Replace("$@#", vbCrLf)
                    If family_medical.length = 0 Then
                        AddRowSE()
                        RowDataSE("medical_id", itm)
                        RowDataSE("person_id", client_id)
                        RowDataSE("m_position", 99999)
                        RowDataSE("Medical_Notes", sig2)
                        UpdateRowSE()
                    Else
                        ' New notes are appended to the existing ones rather than replacing them.
                        ' For example, stored "A" and incoming "B" become "A" & Carriage_R & "B".
                        sig = family_medical(0)("medical_Notes") & Carriage_R & sig2
                        family_medical(0)("medical_Notes") = sig
                    End If
                    SaveSE()
                Case Else
            End Select
        Catch ex As Exception
            Error_Record(591, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same upsert and delete pattern as Family_Dates_Group, keyed by person and
    ''' flexi_id. The text in field 5 is written only when it is non-empty.
    ''' </summary>
    Public Sub Flexi_Group()
        Try

            OpenSE("tbl_flexi")
            Dim family_flexi As Object = Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND flexi_id =" & itm)
            Select Case Val(New_Data(1))
                Case 1 ' update record from pocket PC
                    If family_flexi.length = 0 Then
                        AddRowSE()
                        RowDataSE("flexi_id", itm)
                        RowDataSE("person_id", client_id)
                        If Len(New_Data(5)) > 0 Then RowDataSE("flexi_field", New_Data(5))
                        RowDataSE("flexi_tagged", Val(New_Data(4)))
                        UpdateRowSE()
                        SaveSE()
                    Else
                        If Len(New_Data(5)) > 0 Then family_flexi(0)("flexi_field") = New_Data(5)
                        family_flexi(0)("flexi_tagged") = Val(New_Data(4))
                        SaveSE()
                    End If
                Case 2 ' delete record from person - never should happen.
                    For r As Integer = 0 To MaxRowSE
                        If RowStateSE(r) <> 8 AndAlso ViewSE("person_id", r) = client_id AndAlso ViewSE("flexi_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(592, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same upsert and delete pattern as Flexi_Group, keyed by person and in_date_id.
    ''' </summary>
    Public Sub In_Date_Group()
        Try

            OpenSE("tbl_individual_date")
            Dim family_in_date As Object = Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND in_date_id =" & itm)
            Select Case Val(New_Data(1))
                Case 1 ' update record from pocket PC
                    If family_in_date.length = 0 Then
                        AddRowSE()
                        RowDataSE("in_date_id", itm)
                        RowDataSE("person_id", client_id)
                        If Len(New_Data(5)) > 0 Then RowDataSE("in_date", New_Data(5))
                        RowDataSE("in_date_tagged", Val(New_Data(4)))
                        UpdateRowSE()
                        SaveSE()
                    Else
                        If Len(New_Data(5)) > 0 Then family_in_date(0)("in_date") = New_Data(5)
                        family_in_date(0)("in_date_tagged") = Val(New_Data(4))
                        SaveSE()
                    End If
                Case 2 ' delete record from person - never should happen.
                    For r As Integer = 0 To MaxRowSE
                        If RowStateSE(r) <> 8 AndAlso ViewSE("person_id", r) = client_id AndAlso ViewSE("in_date_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(593, ex)
        End Try
    End Sub
    ''' <summary>
    ''' typ decides which ministry type is loaded, so both the duplicate check and the delete scan
    ''' see only rows of that type. New rows store typ in ministry_type.
    ''' </summary>
    Public Sub Ministry_Group(ByVal typ As Integer)
        Try

            If typ = 1 Then
                OpenSE("SELECT * FROM [tbl_ministry] WHERE Ministry_Type=1;")
            Else
                OpenSE("SELECT * FROM [tbl_ministry] WHERE Ministry_Type=2;")
            End If
            Select Case Val(New_Data(1))
                Case 1
                    ' The link is added only when absent, so a repeated add leaves the table
                    ' unchanged.
                    If Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND ministry_id =" & itm).length = 0 Then
                        AddRowSE()
                        RowDataSE("ministry_id", itm)
                        RowDataSE("person_id", client_id)
                        RowDataSE("m_position", 99999)
                        RowDataSE("ministry_type", typ)
                        UpdateRowSE()
                        SaveSE()
                    End If
                Case 2
                    For r As Integer = 0 To MaxRowSE
                        If RowStateSE(r) <> 8 AndAlso ViewSE("person_id", r) = client_id AndAlso ViewSE("ministry_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(594, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Group membership also records history: an add writes a history row, and a delete calls
    ''' Remove_History_To_Group. In both cases this happens only when a row was actually added or
    ''' deleted.
    ''' </summary>
    Public Sub Tagg_In_Group()
        Try

            Select Case Val(New_Data(1))
                Case 1
                    OpenSE("tbl_group")
                    If Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND group_id =" & itm).length = 0 Then
                        AddRowSE()
                        RowDataSE("group_id", itm)
                        RowDataSE("person_id", client_id)
                        RowDataSE("g_position", 99999)
                        UpdateRowSE()
                        SaveSE()
                        ' Runs after SaveSE, so history is written only once the membership row
                        ' has been saved without an exception.
                        Add_History_To_Group(itm, client_id)
                    End If
                Case 2
                    OpenSE("tbl_group")
                    For r As Integer = 0 To MaxRowSE
                        If RowStateSE(r) <> 8 AndAlso ViewSE("person_id", r) = client_id AndAlso ViewSE("group_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Update_File_Individual.Remove_History_To_Group(itm, client_id)
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(595, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes a history row stamped with the current time through the NW2 calls rather than the SE
    ''' ones its caller used. Errors are logged under 595, the same number as Tagg_In_Group.
    ''' </summary>
    Public Sub Add_History_To_Group(ByVal group_id As Integer, ByVal person_id As Integer)
        Dim id As Integer
        Try
            OpenSE_NW2("[tbl_group_history]")
            ' The history row is added only when get_unique_id returns -1; the id it yields
            ' becomes history_id.
            If get_unique_id(id, 22) = -1 Then
                AddRowSE_NW2()
                Dim newDate As String = Date_Short_Time(System.DateTime.Now)
                RowDataSE_NW2("date_in", newDate)
                RowDataSE_NW2("history_id", id)
                RowDataSE_NW2("group_id", group_id)
                RowDataSE_NW2("person_id", person_id)
                UpdateRowSE_NW2()
                SaveSE_NW2()
            End If
        Catch ex As Exception
            Error_Record(595, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Action 1 adds the status link when it is absent, and action 2 removes the first match.
    ''' </summary>
    Public Sub Tagg_Status()
        Try

            Select Case Val(New_Data(1))
                Case 1 ' update record from pocket PC
                    OpenSE("tbl_status")
                    If Dtset_S_E.Tables("QRY_1").Select("person_id = " & client_id & " AND Status_id =" & itm).length = 0 Then
                        AddRowSE()
                        RowDataSE("status_id", itm)
                        RowDataSE("person_id", client_id)
                        RowDataSE("S_position", 99999)
                        UpdateRowSE()
                        SaveSE()
                    End If
                Case 2 ' delete record from person - never should happen.
                    OpenSE("tbl_status")
                    For r As Integer = 0 To MaxRowSE
                        If RowStateSE(r) <> 8 AndAlso ViewSE("person_id", r) = client_id AndAlso ViewSE("status_id", r) = itm Then
                            DeleteRowSE(r)
                            SaveSE()
                            Exit For
                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(596, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row for the person in the three roster tables. On Error Resume Next lets a
    ''' failed step be skipped, so the remaining tables are still cleared.
    ''' </summary>
    Private Sub Reset_indiviudal_tagging_rosters(ByVal id As Integer)
        On Error Resume Next
        OpenSE4("SELECT * FROM [tbl_roster_people] WHERE [person_id]= " & id & ";")
        DeleteAllRowsSE4()
        SaveSE4()

        OpenSE4("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & id & ";")
        DeleteAllRowsSE4()
        SaveSE4()

        OpenSE4("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & id & ";")
        DeleteAllRowsSE4()
        SaveSE4()
    End Sub

    ''' <summary>
    ''' Reloads the family's people ordered by position1 and recomputes the Marital code for each
    ''' person, then saves all changes with one SaveSE4.
    ''' </summary>
    Private Sub Reset_individuals_Conditions()
        Dim marr As Integer
        Dim C As Integer
        Dim KEY As Integer
        Dim DKEY As Integer
        Dim Cired As Integer
        Dim VIP As Integer
        Dim i As Integer
        Dim XKEY As Integer
        Dim CC As Integer
        Dim Marital As Integer
        Dim Marital1 As Integer
        Dim tbl_family As Object

        Dim List_people_Adult As New ListBox
        Dim List_people_Children As New ListBox
        List_people_Adult.Items.Clear()
        List_people_Children.Items.Clear()
        OpenSE4("SELECT * FROM [tbl_people] WHERE surname_id= " & Family_id & " ORDER BY position1;")
        Dim arrayMarr(,) As Integer
        For r As Integer = 0 To MaxRowSE4
            marr = DB_Family_Edit_Single4.ViewSE4("position1", r)
            ' People with position1 1 or 2 go into the adult list; everyone else goes into the
            ' child list.
            If marr = 1 Or marr = 2 Then
                List_Controls.ListBuild(List_people_Adult, "A", DB_Family_Edit_Single4.ViewSE4("person_id", r))
            Else
                List_Controls.ListBuild(List_people_Children, "C", DB_Family_Edit_Single4.ViewSE4("person_id", r))
            End If
        Next

        ' Six rows, one per status flag from Active (0) to Decease (5), and one column per person
        ' in the family.
        ReDim arrayMarr(5, List_people_Adult.Items.Count + List_people_Children.Items.Count - 1) ' C - must change if more markers are added
        For r As Integer = 0 To MaxRowSE4
            marr = r
            ' Each flag that is 1 resets the column, so when several flags are set the last one
            ' checked wins. A person with no flag set keeps an all-zero column.
            If DB_Family_Edit_Single4.ViewSE4("active", r) = 1 Then
                arrayMarr(0, marr) = 1
                arrayMarr(1, marr) = 0
                arrayMarr(2, marr) = 0
                arrayMarr(3, marr) = 0
                arrayMarr(4, marr) = 0
                arrayMarr(5, marr) = 0
            End If
            If DB_Family_Edit_Single4.ViewSE4("privacy", r) = 1 Then
                arrayMarr(0, marr) = 0
                arrayMarr(1, marr) = 1
                arrayMarr(2, marr) = 0
                arrayMarr(3, marr) = 0
                arrayMarr(4, marr) = 0
                arrayMarr(5, marr) = 0
            End If
            If DB_Family_Edit_Single4.ViewSE4("prospect", r) = 1 Then
                arrayMarr(0, marr) = 0
                arrayMarr(1, marr) = 0
                arrayMarr(2, marr) = 1
                arrayMarr(3, marr) = 0
                arrayMarr(4, marr) = 0
                arrayMarr(5, marr) = 0
            End If
            If DB_Family_Edit_Single4.ViewSE4("archive", r) = 1 Then
                arrayMarr(0, marr) = 0
                arrayMarr(1, marr) = 0
                arrayMarr(2, marr) = 0
                arrayMarr(3, marr) = 1
                arrayMarr(4, marr) = 0
                arrayMarr(5, marr) = 0
            End If
            If DB_Family_Edit_Single4.ViewSE4("contact", r) = 1 Then
                arrayMarr(0, marr) = 0
                arrayMarr(1, marr) = 0
                arrayMarr(2, marr) = 0
                arrayMarr(3, marr) = 0
                arrayMarr(4, marr) = 1
                arrayMarr(5, marr) = 0
            End If
            If DB_Family_Edit_Single4.ViewSE4("decease", r) = 1 Then
                arrayMarr(0, marr) = 0
                arrayMarr(1, marr) = 0
                arrayMarr(2, marr) = 0
                arrayMarr(3, marr) = 0
                arrayMarr(4, marr) = 0
                arrayMarr(5, marr) = 1
            End If
        Next
        CC = List_people_Adult.Items.Count + List_people_Children.Items.Count
        i = List_people_Children.Items.Count - 1 ' calculate if any children are in VIP group
        For X As Integer = 0 To i
            ' Cired becomes -1 if any child is deceased, and DKEY becomes -1 if any child is not.
            ' For example, with two children of whom one is deceased, both are -1; with no
            ' children, both stay 0.
            If arrayMarr(5, X + List_people_Adult.Items.Count) = 1 Then Cired = -1 Else DKEY = -1
        Next
        i = List_people_Adult.Items.Count - 1 ' calculate adult numbering
        For X As Integer = 0 To i
            KEY = 0
            XKEY = 0
            VIP = 0
            ' Column X is read as the X-th adult and column X plus the adult count as a child. A
            ' deceased adult gets code 16.
            If arrayMarr(5, X) = 1 Then
                C = 16
            Else
                ' A lone adult sets KEY. With two or more adults XKEY is set, and the first two
                ' adults also get KEY and VIP when the other of the pair is deceased.
                If List_people_Adult.Items.Count = 1 Then
                    KEY = -1
                Else
                    XKEY = -1
                    If X = 0 AndAlso arrayMarr(5, 1) = 1 Then
                        KEY = -1
                        VIP = -1
                    End If
                    If X = 1 AndAlso arrayMarr(5, 0) = 1 Then
                        KEY = -1
                        VIP = -1
                    End If
                End If
                ' Worked cases: one living adult and no children gives KEY -1 and DKEY 0, so C is
                ' 1. Two living adults and one living child give XKEY -1 and DKEY -1, so C is 4.
                ' One adult whose only child is deceased has Cired -1, so C is 9.
                If KEY = -1 And DKEY = 0 Then
                    C = 1
                    If VIP = -1 Then C = 8 ' vip male
                    If Cired = -1 Then C = 9 ' male to carry tag
                    If VIP = -1 And Cired = -1 Then C = 10 ' carry VIP
                ElseIf KEY = -1 And DKEY = -1 Then
                    C = 2 ' female/male
                    If VIP = -1 Then C = 11 ' vip female
                    If Cired = -1 Then C = 12 ' female to carry tag
                    If VIP = -1 And Cired = -1 Then C = 13 ' vip carry female
                ElseIf XKEY = -1 And DKEY = 0 Then
                    C = 3
                    If Cired = -1 Then C = 14 ' female to carry tag - child only
                ElseIf XKEY = -1 And DKEY = -1 Then
                    C = 4 ' child only
                    If Cired = -1 Then C = 15 ' child only
                End If
            End If
            ' Only two codes are kept: Marital for the first adult and Marital1 for the second.
            If X = 0 Then Marital = C
            If X = 1 Then Marital1 = C
        Next
        ' The first adult gets Marital, and every later adult gets Marital1.
        For X As Integer = 0 To List_people_Adult.Items.Count - 1 ' save changes to marital status
            Dim vb As Integer = List_Controls.ListItemD(List_people_Adult, X)
            tbl_family = Dtset_S_E4.Tables("QRY_1").Select("person_id = " & vb)
            If tbl_family.length > 0 Then
                If X = 0 Then
                    tbl_family(0)("Marital") = Marital
                Else
                    tbl_family(0)("Marital") = Marital1
                End If
            End If
        Next
        For X As Integer = 0 To List_people_Children.Items.Count - 1 ' save changes to marital status
            Dim VB As Integer = List_Controls.ListItemD(List_people_Children, X)
            tbl_family = Dtset_S_E4.Tables("QRY_1").Select("person_id = " & VB)
            If tbl_family.length > 0 Then
                ' A child gets 16 if its Decease flag was the winning flag, and 1 otherwise.
                If arrayMarr(5, X + List_people_Adult.Items.Count) = 1 Then
                    tbl_family(0)("Marital") = 16
                Else
                    tbl_family(0)("Marital") = 1
                End If
            End If
        Next
        DB_Family_Edit_Single4.SaveSE4()
    End Sub
    ''' <summary>
    ''' typ 1 gives proper case through StrConv, 2 upper case and 3 lower case. Any other typ
    ''' returns "". d is passed ByRef but is never modified.
    ''' </summary>
    Public Function Format_String(ByRef d As String, typ As Integer) As String
        ' Comparing a string with Nothing is also true for "", so both empty and missing text
        ' return "".
        If d = Nothing Then
            Return ("")
        End If
        Select Case typ
            Case 1
                Format_String = StrConv(d, vbProperCase) ' Proper case first letters - numbuer
            Case 2
                Format_String = d.ToUpper ' Upper case - number 
            Case 3
                Format_String = d.ToLower ' Lower case - number 
            Case Else
                Format_String = ""
        End Select
    End Function

End Module
