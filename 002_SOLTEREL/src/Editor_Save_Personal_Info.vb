Module Editor_Save_Personal_Info


    ''' <summary>
    ''' Rewrites tbl_status for each person whose status flag is -1. The flag is read at
    ''' status_change(Change_position_order(i)), not status_change(i); with Change_position_order =
    ''' {2, 0}, the first person in Id_Used is tested with status_change(2). B_Status is used as a
    ''' scratch list: it is reloaded for each person, and its item order becomes S_position 1, 2, 3
    ''' and so on.
    ''' </summary>
    Public Sub Save_personal_information_Status(ByRef B_Status As ListBox, ByRef status_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim A_Position_order As Integer
        Dim A_status_id As Integer
        Dim Status_position As Integer
        Dim Individual_ID As Integer
        Dim FilePath As String

        ' The loop bound comes from Id_Used alone, so Id_position and Change_position_order must
        ' have at least as many entries as Id_Used or the indexing throws.
        For A_Position_order = 0 To UBound(Id_Used)
            If status_change(Change_position_order(A_Position_order)) = -1 Then
                ' Column 1 of Id_position is the person's index inside whichever list column 0
                ' selects.
                A_Position = Id_position(A_Position_order, 1)
                ' P_ID is the database key used by every query and row for this person.
                P_ID = Id_Used(A_Position_order)
                ' Column 0 of Id_position picks the source list: 1 means Adult_list, any other
                ' value Child_list.
                If Id_position(A_Position_order, 0) = 1 Then
                    ' The last argument selects which data is loaded into the target list; this
                    ' module passes 1 for status, 2 groups, 3 active ministry, 4 potential
                    ' ministry, 5 medical, 6 relationships, 7 SMS lists and 8 email lists.
                    Call Family_Editor_Load_List(Adult_list, B_Status, A_Position, 1)
                Else
                    Call Family_Editor_Load_List(Child_list, B_Status, A_Position, 1)
                End If
                ' Every existing status row for the person is opened and deleted before the list
                ' is re-added, so the saved set matches the list exactly; an empty list leaves the
                ' person with no status rows.
                Call OpenSE("SELECT * FROM [tbl_status] WHERE [person_id]=" & P_ID & ";")
                Call DeleteAllRowsSE()
                Status_position = 1
                ' The loop runs from 0 to Count - 1, so it is skipped entirely when the list is
                ' empty.
                For A_status_id = 0 To B_Status.Items.Count - 1
                    Call AddRowSE()
                    ' CInt needs the item's data to be numeric; otherwise the exception leaves
                    ' this method, and the persons already handled stay saved.
                    Individual_ID = CInt(ListItemD(B_Status, A_status_id))
                    Call RowDataSE("status_id", Individual_ID)
                    Call RowDataSE("person_id", P_ID)
                    Call RowDataSE("S_position", Status_position)
                    Call UpdateRowSE()
                    Status_position = Status_position + 1
                Next
                ' A single SaveSE commits this person's deletions and additions together.
                Call SaveSE()
                ' The same area number, 14, is written as Cloud_Area below, so the stamp and the
                ' record describe the same area.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 14)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "14"
                        FilePath = Cloud_File_Individual(P_ID)
                        ' A StreamWriter opened with only a path creates the file or overwrites
                        ' what is there, so the record replaces earlier content at that path
                        ' rather than appending to it.
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            ' The header holds the time stamp, area, family id, area stamp and
                            ' person id, separated by commas; the status ids follow, one per line.
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For IndividualIdStore = 0 To B_Status.Items.Count - 1
                                ' The ids are written in list order, the same order that gave
                                ' S_position above.
                                NewWriter.WriteLine(ListItemD(B_Status, IndividualIdStore))
                            Next
                        Catch ex As Exception
                            ' A failure while writing lines is reported here, and the writer is
                            ' still closed below; a failure while opening the file goes to the
                            ' outer handler instead.
                            Call Cloud_Error_Message()
                        End Try
                        ' Close is reached whether or not the inner Try caught an error, so the
                        ' file handle is released in both cases.
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Saves the single tbl_personal_details row for each person. A row is added only when none
    ''' exists; otherwise row 0 is edited in place. When Rebuild_personal_details is -1, every
    ''' person in Id_Used is written even if their Detail_change flag is 0.
    ''' </summary>
    Public Sub Save_personal_information_Details(ByRef Detail_Data() As String, ByRef Detail_hidden() As Integer, ByRef Detail_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim A_Position_order As Integer
        For A_Position_order = 0 To UBound(Id_Used)
            ' Or evaluates both sides, but either one being -1 is enough to save this person.
            If Detail_change(Change_position_order(A_Position_order)) = -1 Or Rebuild_personal_details = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    ' Detail_Data receives the text fields and Detail_hidden the per-field hidden
                    ' flags; both are shared buffers that are reloaded for each person before use.
                    Call Family_Editor_Load_String_Array(Adult_list, Detail_Data, A_Position)
                    Call Family_Editor_Load_Integer_Array(Adult_list, Detail_hidden, A_Position)
                Else
                    Call Family_Editor_Load_String_Array(Child_list, Detail_Data, A_Position)
                    Call Family_Editor_Load_Integer_Array(Child_list, Detail_hidden, A_Position)
                End If
                Call OpenSE("SELECT * FROM [tbl_personal_details] WHERE [person_id]=" & P_ID & ";")
                ' A MaxRowSE of -1 is how this module tests for an empty result; here it chooses
                ' between insert and edit.
                If MaxRowSE = -1 Then
                    Call AddRowSE()
                    Call RowDataSE("Person_id", P_ID)
                    ' Val reads the leading number in the text and gives 0 for blank or
                    ' non-numeric text, for example "2" becomes 2 and "" becomes 0, so Gender and
                    ' School_Year always get a number.
                    Call RowDataSE("Gender", CDbl(Val(Detail_Data(1))))
                    Call RowDataSE("Title", Detail_Data(3))
                    Call RowDataSE("middle_name", Detail_Data(5))
                    ' A birthdate containing XXXX in any case, matched through UCase, has its last
                    ' four characters replaced by 1800, for example "14/03/XXXX" becomes
                    ' "14/03/1800". Detail_Data(6) is changed in place, so the cloud data below
                    ' carries the 1800 form too.
                    If InStr(1, UCase(Detail_Data(6)), "XXXX") > 0 Then
                        Detail_Data(6) = Left1(Detail_Data(6), Len(Detail_Data(6)) - 4) & "1800"
                    End If
                    ' The birthdate is stored as text, in whatever form the loader supplied.
                    Call RowDataSE("Birthdate", Detail_Data(6))
                    Call RowDataSE("other_surname", Detail_Data(7))
                    Call RowDataSE("Mobile_phone", Detail_Data(8))
                    Call RowDataSE("Personal_email", Detail_Data(9))
                    Call RowDataSE("business_phone", Detail_Data(10))
                    Call RowDataSE("business_fax", Detail_Data(11))
                    Call RowDataSE("business_email", Detail_Data(12))
                    Call RowDataSE("School_Year", CDbl(Val(Detail_Data(14))))
                    ' Each hidden flag maps to its column by a fixed index (0 business, 1 title, 3
                    ' middle name and so on). The edit branch and the cloud line use the same
                    ' indices, so a change to one mapping has to be made in all three places.
                    Call RowDataSE("Bussiness_hidden", Detail_hidden(0))
                    Call RowDataSE("Title_hidden", Detail_hidden(1))
                    Call RowDataSE("middle_hidden", Detail_hidden(3))
                    Call RowDataSE("birthdate_hidden", Detail_hidden(4))
                    Call RowDataSE("surname_hidden", Detail_hidden(5))
                    Call RowDataSE("mobile_hidden", Detail_hidden(6))
                    Call RowDataSE("email_hidden", Detail_hidden(7))
                    Call RowDataSE("bussiness_phone_hidden", Detail_hidden(8))
                    Call RowDataSE("Bussiness_fax_hidden", Detail_hidden(9))
                    Call RowDataSE("bussiness_email_hidden", Detail_hidden(10))
                    Call UpdateRowSE()
                Else
                    ' Edits go to row 0 only; if the person has several rows, the others are left
                    ' unchanged.
                    Call EditSE("Gender", 0, CDbl(Val(Detail_Data(1))))
                    Call EditSE("Title", 0, Detail_Data(3))
                    Call EditSE("middle_name", 0, Detail_Data(5))
                    ' This is the same XXXX-to-1800 rewrite as in the insert branch, so both paths
                    ' store the same birthdate form.
                    If InStr(1, UCase(Detail_Data(6)), "XXXX") > 0 Then
                        Detail_Data(6) = Left1(Detail_Data(6), Len(Detail_Data(6)) - 4) & "1800"
                    End If
                    Call EditSE("Birthdate", 0, Detail_Data(6))
                    Call EditSE("other_surname", 0, Detail_Data(7))
                    Call EditSE("Mobile_phone", 0, Detail_Data(8))
                    Call EditSE("Personal_email", 0, Detail_Data(9))
                    Call EditSE("business_phone", 0, Detail_Data(10))
                    Call EditSE("business_fax", 0, Detail_Data(11))
                    Call EditSE("business_email", 0, Detail_Data(12))
                    Call EditSE("School_Year", 0, CDbl(Val(Detail_Data(14))))
                    Call EditSE("Bussiness_hidden", 0, Detail_hidden(0))
                    Call EditSE("Title_hidden", 0, Detail_hidden(1))
                    Call EditSE("middle_hidden", 0, Detail_hidden(3))
                    Call EditSE("birthdate_hidden", 0, Detail_hidden(4))
                    Call EditSE("surname_hidden", 0, Detail_hidden(5))
                    Call EditSE("mobile_hidden", 0, Detail_hidden(6))
                    Call EditSE("email_hidden", 0, Detail_hidden(7))
                    Call EditSE("bussiness_phone_hidden", 0, Detail_hidden(8))
                    Call EditSE("Bussiness_fax_hidden", 0, Detail_hidden(9))
                    Call EditSE("bussiness_email_hidden", 0, Detail_hidden(10))
                End If
                ' The row is committed before the cloud step, so the database keeps the original
                ' text even though Fix_Cloud_Comma then rewrites Detail_Data(3) to (12) in place.
                Call SaveSE()
                ' Area 11 is the personal details area, and the same code is written to Cloud_Area
                ' below.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 11)
                If Cloud_Active = -1 Then
                    Try
                        ' Text fields 3 to 12 go through Fix_Cloud_Comma before being joined with
                        ' commas; fields 1 and 14 are numeric-style values and are joined as they
                        ' are.
                        For T_Data = 3 To 12
                            Detail_Data(T_Data) = Fix_Cloud_Comma(Detail_Data(T_Data))
                        Next
                        ' Cloud_Data holds 21 values: eleven detail fields (1, 3, 5 to 12 and 14),
                        ' then the ten hidden flags, in the same order as the database columns.
                        Cloud_Data = Detail_Data(1) & "," & Detail_Data(3) & "," & Detail_Data(5) & "," & Detail_Data(6) & "," & Detail_Data(7) & "," & Detail_Data(8) & "," & Detail_Data(9) & "," & Detail_Data(10) & "," & Detail_Data(11) & "," & Detail_Data(12) & "," & Detail_Data(14) & "," & Detail_hidden(0) & "," & Detail_hidden(1) & "," & Detail_hidden(3) & "," & Detail_hidden(4) & "," & Detail_hidden(5) & "," & Detail_hidden(6) & "," & Detail_hidden(7) & "," & Detail_hidden(8) & "," & Detail_hidden(9) & "," & Detail_hidden(10)
                        Cloud_Area = "11"
                        ' This record goes through Create_Cloud_Data_Individual_File with the
                        ' stamp and person id instead of a StreamWriter opened here.
                        Call Create_Cloud_Data_Individual_File(Cloud_Stamp, Cloud_Data, P_ID)
                    Catch ex As Exception
                        ' Any exception in the cloud step, including one from
                        ' Create_Cloud_Data_Individual_File, shows this fixed message; the
                        ' database row has already been saved.
                        MsgBox("Unable to save Cloud data on this family as Cloud handles up to a maximum of 12 people in the family file. Please add further people to this family file at the church office.", MsgBoxStyle.Information, Pc)
                    End Try
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Keeps one tbl_occupation row per person through row 0. Detail_Data(2) carries the occupation
    ''' id taken from the person's list entry; the other fields loaded into Detail_Data are not used
    ''' here.
    ''' </summary>
    Public Sub Save_personal_information_occupation(ByRef Detail_Data() As String, ByRef Detail_hidden() As Integer, ByRef occupation_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim A_Position_order As Integer
        For A_Position_order = 0 To UBound(Id_Used)
            If occupation_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_String_Array(Adult_list, Detail_Data, A_Position)
                Else
                    Call Family_Editor_Load_String_Array(Child_list, Detail_Data, A_Position)
                End If
                Call OpenSE("SELECT * FROM [tbl_occupation] WHERE [person_id]=" & P_ID & ";")
                ' Detail_Data(2) is text compared with the integer -1, so VB converts it for the
                ' comparison, and text that is not numeric makes it throw. "-1" removes any
                ' occupation row, while for example "5" inserts the row or edits it to 5.
                If Detail_Data(2) = -1 Then
                    If MaxRowSE <> -1 Then
                        ' Rows are deleted only when some exist; the SaveSE below still runs
                        ' either way.
                        Call DeleteAllRowsSE()
                    End If
                Else
                    If MaxRowSE = -1 Then
                        Call AddRowSE()
                        Call RowDataSE("Person_id", P_ID)
                        ' The id is passed as the loaded text, and the conversion is left to
                        ' RowDataSE and the database column.
                        Call RowDataSE("occupation_id", Detail_Data(2))
                        Call UpdateRowSE()
                    Else
                        ' An existing row is edited instead of replaced, so the person keeps a
                        ' single occupation row.
                        Call EditSE("occupation_id", 0, Detail_Data(2))
                    End If
                End If
                Call SaveSE()
                ' Area 12. The occupation id is sent as one value with no local Try, so a failure
                ' in Create_Cloud_Data_Individual_File leaves this method.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 12)
                If Cloud_Active = -1 Then
                    Cloud_Data = Detail_Data(2)
                    Cloud_Area = "12"
                    Call Create_Cloud_Data_Individual_File(Cloud_Stamp, Cloud_Data, P_ID)
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Saves or clears each changed person's P.I.N. in tbl_pin, one row per person. Unlike the
    ''' other per-person saves, it writes no cloud record. Person_Name is read only for the
    ''' duplicate warning.
    ''' </summary>
    Public Sub Save_personal_information_Pin(ByRef Detail_Data() As String, ByRef Detail_hidden() As Integer, ByRef Pin_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim A_Position_order As Integer
        Dim Person_Name As String
        Dim PIN_No As Long
        For A_Position_order = 0 To UBound(Id_Used)
            If Pin_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_String_Array(Adult_list, Detail_Data, A_Position)
                    ' ListDesc supplies the display name shown in the warning, taken from the same
                    ' list and index as the data.
                    Person_Name = ListDesc(Adult_list, A_Position)
                Else
                    Call Family_Editor_Load_String_Array(Child_list, Detail_Data, A_Position)
                    Person_Name = ListDesc(Child_list, A_Position)
                End If
                ' Val gives 0 for blank or non-numeric text and drops leading zeros, for example
                ' "0042" becomes 42, so "0000" and "" both count as having no P.I.N.
                PIN_No = Val(Detail_Data(13))
                ' Zero clears the P.I.N.: the person's rows are deleted, and SaveSE is called only
                ' when there was something to delete.
                If PIN_No = 0 Then
                    Call OpenSE("SELECT * FROM [tbl_pin] WHERE [person_id]=" & P_ID & ";")
                    If MaxRowSE > -1 Then
                        Call DeleteAllRowsSE()
                        Call SaveSE()
                    End If
                Else
                    ' This is the uniqueness check: it looks for the same number under a different
                    ' person_id, so re-saving a person's own P.I.N. is not treated as a clash.
                    Call OpenSE("SELECT * FROM [tbl_pin] WHERE [personal_pin] = " & PIN_No & " AND NOT [person_id] = " & P_ID & ";")
                    If MaxRowSE > -1 Then
                        ' On a clash nothing is written for this person and the loop moves on to
                        ' the next; Carriage_R_D separates the rule sentence from the request.
                        MsgBox("You have attempted to add a P.I.N. number to " & Person_Name & " that is already in use by another person, please assign a new P.I.N. number to " & Person_Name & "." & Carriage_R_D & "P.I.N. numbers must be unique to each person", MsgBoxStyle.Information, Pc)
                    Else
                        ' SE is reopened on the person's own rows because the uniqueness check
                        ' left it on the clash query.
                        Call OpenSE("SELECT * FROM [tbl_pin] WHERE [person_id]=" & P_ID & ";")
                        If MaxRowSE = -1 Then
                            Call AddRowSE()
                            Call RowDataSE("Person_id", P_ID)
                            Call RowDataSE("personal_pin", PIN_No)
                            Call UpdateRowSE()
                        Else
                            ' Row 0 is edited in place, keeping one P.I.N. row per person.
                            Call EditSE("personal_pin", 0, PIN_No)
                        End If
                        Call SaveSE()
                    End If
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Rewrites tbl_group for each changed person. Before the rows are replaced, the stored groups
    ''' are compared with the edited list, so group history is updated only for groups actually left
    ''' or joined.
    ''' </summary>
    Public Sub Save_personal_information_Group(ByRef B_group As ListBox, ByRef in_group_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim A_Position_order As Integer
        Dim A_group_id As Integer
        Dim A_group_id2 As Integer
        Dim group_position As Integer
        Dim group_id As Integer
        Dim group_id_storedT As Integer
        Dim storedT As Integer
        Dim FilePath As String
        For A_Position_order = 0 To UBound(Id_Used)
            If in_group_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    ' Kind 2 loads the person's group ids into B_group.
                    Call Family_Editor_Load_List(Adult_list, B_group, A_Position, 2)
                Else
                    Call Family_Editor_Load_List(Child_list, B_group, A_Position, 2)
                End If
                Call OpenSE("SELECT * FROM [tbl_group] WHERE [person_id]=" & P_ID & ";")
                ' First pass: each stored group_id that is missing from B_group is passed to
                ' Remove_History_To_Group. With stored {3, 7} and list {7, 9}, only 3 is removed.
                For group_position = 0 To MaxRowSE
                    group_id_storedT = ViewSE("group_id", group_position)
                    storedT = 0
                    For B_position = 0 To B_group.Items.Count - 1
                        group_id = ListItemD(B_group, B_position)
                        ' A match sets storedT to -1 and stops the scan; storedT staying 0 means
                        ' the group is no longer in the list.
                        If group_id_storedT = group_id Then
                            storedT = -1
                            Exit For
                        End If
                    Next
                    If storedT = 0 Then
                        ' History is removed per group, so a person who left two groups gets two
                        ' calls.
                        Call Remove_History_To_Group(group_id_storedT, P_ID)
                    End If
                Next
                ' Second pass: each list group_id that is missing from the stored rows goes to
                ' Add_History_To_Group; in the example above, only 9 is added. Both passes have to
                ' run before DeleteAllRowsSE, because they read the old rows through ViewSE.
                For B_position = 0 To B_group.Items.Count - 1
                    group_id = ListItemD(B_group, B_position)
                    storedT = 0
                    For group_position = 0 To MaxRowSE
                        group_id_storedT = ViewSE("group_id", group_position)
                        If group_id_storedT = group_id Then
                            storedT = -1
                            Exit For
                        End If
                    Next
                    If storedT = 0 Then
                        ' History is added only for new memberships, not for groups the person
                        ' already had.
                        Call Add_History_To_Group(group_id, P_ID)
                    End If
                Next
                ' Only after both comparisons are the old rows dropped and the list written back.
                Call DeleteAllRowsSE()
                A_group_id2 = 1
                For A_group_id = 0 To B_group.Items.Count - 1
                    Call AddRowSE()
                    group_id = ListItemD(B_group, A_group_id)
                    Call RowDataSE("group_id", group_id)
                    Call RowDataSE("person_id", P_ID)
                    ' g_position follows list order starting at 1, so with list {7, 9} the rows
                    ' get positions 1 and 2.
                    Call RowDataSE("g_position", A_group_id2)
                    Call UpdateRowSE()
                    A_group_id2 = A_group_id2 + 1
                Next
                Call SaveSE()
                ' Area 15 covers the person's groups.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 15)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "15"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            ' The header has the same layout as the other individual areas; the
                            ' group ids follow in list order.
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For IndividualIdStore = 0 To B_group.Items.Count - 1
                                NewWriter.WriteLine(ListItemD(B_group, IndividualIdStore))
                            Next
                        Catch ex As Exception
                        End Try
                        ' Errors while writing group lines are caught with no message, and the
                        ' writer is still closed here.
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Saves active ministries as tbl_ministry rows with ministry_type 1. Potential ministries
    ''' share the same table with type 2, so every query and row here is restricted to type 1.
    ''' </summary>
    Public Sub Save_personal_information_Active(ByRef B_active As ListBox, ByRef Active_Ministry_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim Active_Ministry_id As Integer
        Dim Active_Ministry_position As Integer
        Dim FilePath As String

        For A_Position_order = 0 To UBound(Id_Used)
            If Active_Ministry_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_List(Adult_list, B_active, A_Position, 3)
                Else
                    Call Family_Editor_Load_List(Child_list, B_active, A_Position, 3)
                End If
                ' The Ministry_Type=1 filter limits the deletion below to active rows and leaves
                ' the person's type 2 rows untouched.
                Call OpenSE("SELECT * FROM [tbl_ministry] WHERE [person_id]=" & P_ID & " And Ministry_Type=1;")
                Call DeleteAllRowsSE()
                Active_Ministry_position = 1
                For A_Ministry_position = 0 To B_active.Items.Count - 1
                    Call AddRowSE()
                    ' CInt needs the item's data to be a numeric ministry id.
                    Active_Ministry_id = CInt(ListItemD(B_active, A_Ministry_position))
                    Call RowDataSE("ministry_id", Active_Ministry_id)
                    ' ministry_type is written as 1 to match the filter, so the next save finds
                    ' these rows and replaces them.
                    Call RowDataSE("ministry_type", 1)
                    Call RowDataSE("person_id", P_ID)
                    Call RowDataSE("m_position", Active_Ministry_position)
                    Call UpdateRowSE()
                    Active_Ministry_position = Active_Ministry_position + 1
                Next
                Call SaveSE()
                ' Area 16 covers active ministries.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 16)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "16"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            ' The header is followed by one ministry id per line, in m_position
                            ' order.
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For IndividualIdStore = 0 To B_active.Items.Count - 1
                                NewWriter.WriteLine(ListItemD(B_active, IndividualIdStore))
                            Next
                        Catch ex As Exception
                            Call Cloud_Error_Message()
                        End Try
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors the active ministry save, but with ministry_type 2, load kind 4 and cloud area 17.
    ''' </summary>
    Public Sub Save_personal_information_Potential(ByRef B_potential As ListBox, ByRef Potential_Ministry_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim Potential_Ministry_id As Integer
        Dim Potential_Ministry_position As Integer
        Dim FilePath As String
        For A_Position_order = 0 To UBound(Id_Used)
            If Potential_Ministry_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_List(Adult_list, B_potential, A_Position, 4)
                Else
                    Call Family_Editor_Load_List(Child_list, B_potential, A_Position, 4)
                End If
                ' Filtering on Ministry_Type=2 keeps the deletion from touching active ministry
                ' rows.
                Call OpenSE("SELECT * FROM [tbl_ministry] WHERE [person_id]=" & P_ID & " And Ministry_Type=2;")
                Call DeleteAllRowsSE()
                Potential_Ministry_position = 1
                For A_Ministry_position = 0 To B_potential.Items.Count - 1
                    Call AddRowSE()
                    Potential_Ministry_id = CInt(ListItemD(B_potential, A_Ministry_position))
                    Call RowDataSE("ministry_id", Potential_Ministry_id)
                    ' Type 2 must match the filter above, or the next save would not replace these
                    ' rows.
                    Call RowDataSE("ministry_type", 2)
                    Call RowDataSE("person_id", P_ID)
                    Call RowDataSE("m_position", Potential_Ministry_position)
                    Call UpdateRowSE()
                    Potential_Ministry_position = Potential_Ministry_position + 1
                Next
                Call SaveSE()
                ' Area 17 covers potential ministries.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 17)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "17"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For IndividualIdStore = 0 To B_potential.Items.Count - 1
                                NewWriter.WriteLine(ListItemD(B_potential, IndividualIdStore))
                            Next
                        Catch ex As Exception
                            Call Cloud_Error_Message()
                        End Try
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rewrites tbl_medical for each changed person. Each B_Medical item holds two values read
    ''' through ListItemD10: value 1 is the medical id and value 2 is the free-text note.
    ''' </summary>
    Public Sub Save_personal_information_Medical(ByRef B_Medical As ListBox, ByRef Medical_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim A_Medical_id As Integer
        Dim Medical_position As Integer
        Dim R_Medical_id As Integer
        Dim FilePath As String
        Dim M_Note As String
        Dim R_medical_id_Store As String
        For A_Position_order = 0 To UBound(Id_Used)
            If Medical_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_List(Adult_list, B_Medical, A_Position, 5)
                Else
                    Call Family_Editor_Load_List(Child_list, B_Medical, A_Position, 5)
                End If
                Call OpenSE("SELECT * FROM [tbl_medical] WHERE [person_id]=" & P_ID & ";")
                Call DeleteAllRowsSE()
                Medical_position = 1
                ' Items are written in list order with M_position counting from 1.
                For A_Medical_id = 0 To B_Medical.Items.Count - 1
                    Call AddRowSE()
                    ' Value 1 must convert with CInt, while the note in value 2 is stored as it
                    ' is.
                    R_Medical_id = CInt(ListItemD10(B_Medical, 1, A_Medical_id))
                    Call RowDataSE("M_position", Medical_position)
                    Call RowDataSE("medical_id", R_Medical_id)
                    Call RowDataSE("person_id", P_ID)
                    ' The database keeps the note with its line breaks and commas; only the cloud
                    ' copy is escaped.
                    Call RowDataSE("Medical_Notes", ListItemD10(B_Medical, 2, A_Medical_id))
                    Call UpdateRowSE()
                    Medical_position = Medical_position + 1
                Next
                Call SaveSE()
                ' Area 18 covers medical entries.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 18)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "18"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For IndividualIdStore = 0 To B_Medical.Items.Count - 1
                                ' Notes may span several lines and contain commas, so CRLF becomes
                                ' !%# and commas become $@#, keeping each entry on one id,note
                                ' line; for example "Asthma, mild" plus CRLF plus "Inhaler"
                                ' becomes "Asthma$@# mild!%#Inhaler".
                                M_Note = ListItemD10(B_Medical, 2, IndividualIdStore)
                                ' An empty note gives the id followed by a bare comma.
                                If Len(M_Note) > 0 Then
                                    R_medical_id_Store = (M_Note.Replace(vbCrLf, "!%#").Replace(",", "$@#"))
                                Else
                                    R_medical_id_Store = ""
                                End If
                                NewWriter.WriteLine(ListItemD10(B_Medical, 1, IndividualIdStore) & "," & R_medical_id_Store)
                            Next
                        Catch ex As Exception
                            Call Cloud_Error_Message()
                        End Try
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rewrites each changed person's relationships. A relationship row holds the type and a
    ''' generated key, and the people it links to go in tbl_Relationship_People under that key. The
    ''' outer Try reports any failure, though rows saved before it remain.
    ''' </summary>
    Public Sub Save_personal_information_Relationship(ByRef B_Relationship As ListBox, ByRef Relationship_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Try
            Dim A_Position As Integer
            Dim P_ID As Integer
            Dim A_Relationship_position As Integer
            Dim R_Id As Integer
            Dim R_Key As Integer
            Dim FilePath As String
            Dim R_Person_connected_id As Integer
            Dim Person_storage As ListBox
            Dim Person_index As Integer
            Dim R_Id_text As String
            ' Person_storage starts as an empty ListBox and is then replaced, for each
            ' relationship, by the list returned from ListItemD11.
            Person_storage = New ListBox
            For A_Position_order = 0 To UBound(Id_Used)
                If Relationship_change(Change_position_order(A_Position_order)) = -1 Then
                    A_Position = Id_position(A_Position_order, 1)
                    P_ID = Id_Used(A_Position_order)
                    If Id_position(A_Position_order, 0) = 1 Then
                        ' Kind 6 loads the person's relationships, each item holding a
                        ' relationship id and its connected people.
                        Call Family_Editor_Load_List(Adult_list, B_Relationship, A_Position, 6)
                    Else
                        Call Family_Editor_Load_List(Child_list, B_Relationship, A_Position, 6)
                    End If
                    ' All of the person's tbl_Relationship rows are deleted and rebuilt, and each
                    ' rebuilt row gets a new key.
                    Call OpenSE("SELECT * FROM [tbl_Relationship] WHERE [person_id]=" & P_ID & ";")
                    Call DeleteAllRowsSE()
                    A_Relationship_position = 1
                    For A_relationship_id = 0 To B_Relationship.Items.Count - 1
                        ' An entry is saved only when get_unique_id returns -1. R_Key, as it
                        ' stands after that call, links this row to its people rows. When the call
                        ' returns anything else, the entry is skipped and R_position does not
                        ' advance.
                        If get_unique_id(R_Key, 62) = -1 Then
                            Call AddRowSE()
                            R_Id = CInt(ListItemD11(B_Relationship, 1, A_relationship_id))
                            ' Value 2 of the item is the list of connected people, and value 1 is
                            ' the relationship id.
                            Person_storage = ListItemD11(B_Relationship, 2, A_relationship_id)
                            Call RowDataSE("relationship_id", R_Id)
                            Call RowDataSE("R_position", A_Relationship_position)
                            Call RowDataSE("person_id", P_ID)
                            ' The key, rather than person_id, is what tbl_Relationship_People rows
                            ' refer to.
                            Call RowDataSE("Relationship_key_id", R_Key)
                            Call UpdateRowSE()
                            A_Relationship_position = A_Relationship_position + 1
                            ' The relationship row is committed before SE2 is opened, so the key
                            ' is saved with its row before any people rows use it.
                            Call SaveSE()
                            ' OpenSE2 gets the bare table name, so the people rows are appended to
                            ' the table rather than replacing a filtered set.
                            Call OpenSE2("tbl_Relationship_People")
                            Try
                                For Person_index = 0 To Person_storage.Items.Count - 1
                                    Call AddRowSE2()
                                    Call RowDataSE2("Relationship_key_id", R_Key)
                                    ' Each connected person id must convert with CInt.
                                    R_Person_connected_id = CInt(ListItemD(Person_storage, Person_index))
                                    Call RowDataSE2("Person_connected_id", R_Person_connected_id)
                                    Call UpdateRowSE2()
                                Next
                            Catch ex As Exception
                                ' The rethrow sends a failure in the people rows to the outer
                                ' handler and err, which stops the remaining persons.
                                Throw
                            End Try
                        End If
                        ' SaveSE2 runs for every entry, including skipped ones.
                        Call SaveSE2()
                    Next
                    ' This commits the deletions when the list is empty, because the per-entry
                    ' SaveSE calls never run in that case.
                    Call SaveSE()
                    Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 19)
                    If Cloud_Active = -1 Then
                        Try
                            Cloud_Area = "19"
                            FilePath = Cloud_File_Individual(P_ID)
                            Dim NewWriter As New IO.StreamWriter(FilePath)
                            Try
                                NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                                ' Each line is the relationship id followed by its connected
                                ' person ids; for id 5 with people 12 and 40, the loop builds
                                ' "12,40," and the line becomes "5,12,40".
                                For IndividualIdStore = 0 To B_Relationship.Items.Count - 1
                                    Person_storage = ListItemD11(B_Relationship, 2, IndividualIdStore)
                                    R_Id_text = ""
                                    For Person_index = 0 To Person_storage.Items.Count - 1
                                        R_Id_text = R_Id_text & ListItemD(Person_storage, Person_index) & ","
                                    Next
                                    ' The length check stops Left from getting a negative length
                                    ' when a relationship has no people; the line is then "5,".
                                    If Len(R_Id_text) > 0 Then
                                        R_Id_text = Left(R_Id_text, Len(R_Id_text) - 1)
                                    End If
                                    NewWriter.WriteLine(ListItemD11(B_Relationship, 1, IndividualIdStore) & "," & R_Id_text)
                                Next
                            Catch ex As Exception
                                Call Cloud_Error_Message()
                            End Try
                            NewWriter.Close()
                            NewWriter.Dispose()
                        Catch ex As Exception
                            Call Cloud_Error_Message()
                        End Try
                    End If
                End If
            Next
        Catch ex As Exception
            ' err receives a fixed label for this save together with the exception.
            err("Editor save relationships", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Updates SMS list membership in tbl_list_groups by difference rather than by rewrite. Current
    ''' memberships come from qry_lists_editor_load with List_Type 2, and only rows for lists
    ''' removed from or added to B_Sms are deleted or inserted.
    ''' </summary>
    Public Sub Save_personal_information_Sms(ByRef B_Sms As ListBox, ByRef Sms_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim FilePath As String
        Dim B_Sms_max As Integer
        Dim B_Sms_array(0) As Integer
        Dim A_Sms_array(0) As Integer
        Dim Sms_id As Integer
        Dim Identity_B As Integer
        Dim Updated_Sms As Integer
        For A_Position_order = 0 To UBound(Id_Used)
            If Sms_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_List(Adult_list, B_Sms, A_Position, 7)
                Else
                    Call Family_Editor_Load_List(Child_list, B_Sms, A_Position, 7)
                End If
                ' With an empty list B_Sms_max is -1; ReDim to -1 gives a zero-length array, so
                ' every loop over it is skipped.
                B_Sms_max = B_Sms.Items.Count - 1
                ReDim B_Sms_array(B_Sms_max)
                For A_Sms_id = 0 To B_Sms_max
                    ' The edited ids are copied into an array so that both comparison passes can
                    ' scan them without going back to the list.
                    B_Sms_array(A_Sms_id) = CInt(ListItemD(B_Sms, A_Sms_id))
                Next
                Updated_Sms = 0
                ' OpenSV reads the stored memberships; MaxRowSV of -1 gives another zero-length
                ' array.
                Call OpenSV("SELECT * FROM [qry_lists_editor_load] WHERE [person_id]=" & P_ID & " AND List_Type = 2;")
                ReDim A_Sms_array(MaxRowSV)
                For in_sms = 0 To MaxRowSV
                    ' The stored list ids are copied into A_Sms_array, and both passes below read
                    ' from it.
                    A_Sms_array(in_sms) = ViewSV("list_id", in_sms)
                Next
                ' Removal pass: with stored {4, 6} and edited {6, 8}, list 4 is not in
                ' B_Sms_array, so this person's tbl_list_groups rows for 4 are deleted.
                For in_sms = 0 To MaxRowSV
                    Sms_id = A_Sms_array(in_sms)
                    Identity_B = 0
                    For in_sms2 = 0 To B_Sms_max
                        If Sms_id = B_Sms_array(in_sms2) Then
                            Identity_B = -1
                            Exit For
                        End If
                    Next
                    If Identity_B = 0 Then
                        ' Remove individual from list
                        Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [person_id]=" & P_ID & " AND List_id =" & Sms_id & ";")
                        If MaxRowSE > -1 Then
                            Call DeleteAllRowsSE()
                            ' Each removal is saved at once because SE is reopened for the next
                            ' one.
                            Call SaveSE()
                        End If
                    End If
                Next
                ' The deletions reopened SE on filtered queries, so the whole table is opened
                ' before new rows are added.
                Call OpenSE("tbl_list_groups")
                ' Addition pass: in the example only 8 is missing from A_Sms_array, so it gets a
                ' new row.
                For A_Sms_id = 0 To B_Sms_max
                    Sms_id = B_Sms_array(A_Sms_id)
                    Identity_B = 0
                    For in_sms = 0 To MaxRowSV
                        If Sms_id = A_Sms_array(in_sms) Then
                            Identity_B = -1
                            Exit For
                        End If
                    Next
                    If Identity_B = 0 Then
                        ' Add individual to list
                        Updated_Sms = -1
                        Call AddRowSE()
                        Call RowDataSE("person_id", P_ID)
                        Call RowDataSE("list_id", Sms_id)
                        ' New memberships are written with forced_list and forced_person set to 0.
                        Call RowDataSE("forced_list", 0)
                        Call RowDataSE("forced_person", 0)
                        Call UpdateRowSE()
                    End If
                Next
                ' SaveSE runs only when a row was added; deletions were already saved one by one
                ' above.
                If Updated_Sms = -1 Then
                    Call SaveSE()
                End If
                ' Area 20 covers SMS lists.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 20)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "20"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For Sms_index = 0 To B_Sms.Items.Count - 1
                                ' The cloud file lists every current list id, not just the
                                ' changes.
                                NewWriter.WriteLine(ListItemD(B_Sms, Sms_index))
                            Next
                        Catch ex As Exception
                            Call Cloud_Error_Message()
                        End Try
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same difference-based update as the SMS save, but for List_Type 1 lists, with load kind 8
    ''' and cloud area 21.
    ''' </summary>
    Public Sub Save_personal_information_Email(ByRef B_Email As ListBox, ByRef Email_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim FilePath As String
        Dim B_email_max As Integer
        Dim B_email_array(0) As Integer
        Dim A_Email_array(0) As Integer
        Dim email_id As Integer
        Dim Identity_B As Integer
        Dim Updated_email As Integer
        For A_Position_order = 0 To UBound(Id_Used)
            If Email_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_List(Adult_list, B_Email, A_Position, 8)
                Else
                    Call Family_Editor_Load_List(Child_list, B_Email, A_Position, 8)
                End If
                B_email_max = B_Email.Items.Count - 1
                ReDim B_email_array(B_email_max)
                For A_Email_id = 0 To B_email_max
                    B_email_array(A_Email_id) = CInt(ListItemD(B_Email, A_Email_id))
                Next
                Updated_email = 0
                ' List_Type 1 selects email lists from the same query that the SMS save reads with
                ' type 2.
                Call OpenSV("SELECT * FROM [qry_lists_editor_load] WHERE [person_id]=" & P_ID & " AND List_Type = 1;")
                ReDim A_Email_array(MaxRowSV)
                For in_email = 0 To MaxRowSV
                    A_Email_array(in_email) = ViewSV("list_id", in_email)
                Next
                ' Removal pass: each stored email list id missing from the edited ids has its row
                ' for this person deleted and saved.
                For in_email = 0 To MaxRowSV
                    email_id = A_Email_array(in_email)
                    Identity_B = 0
                    For in_email2 = 0 To B_email_max
                        If email_id = B_email_array(in_email2) Then
                            Identity_B = -1
                            Exit For
                        End If
                    Next
                    If Identity_B = 0 Then
                        ' Remove individual from list
                        Call OpenSE("SELECT * FROM [tbl_list_groups] WHERE [person_id]=" & P_ID & " AND List_id =" & email_id & ";")
                        If MaxRowSE > -1 Then
                            Call DeleteAllRowsSE()
                            Call SaveSE()
                        End If
                    End If
                Next
                ' SE is reopened on the whole table because the removal queries left it filtered.
                Call OpenSE("tbl_list_groups")
                For A_Email_id = 0 To B_email_max
                    email_id = B_email_array(A_Email_id)
                    Identity_B = 0
                    For in_email = 0 To MaxRowSV
                        If email_id = A_Email_array(in_email) Then
                            Identity_B = -1
                            Exit For
                        End If
                    Next
                    ' Only ids missing from the stored set are added, so an unchanged list adds
                    ' nothing and skips the final SaveSE.
                    If Identity_B = 0 Then
                        ' Add individual to list
                        Updated_email = -1
                        Call AddRowSE()
                        Call RowDataSE("person_id", P_ID)
                        Call RowDataSE("list_id", email_id)
                        Call RowDataSE("forced_list", 0)
                        Call RowDataSE("forced_person", 0)
                        Call UpdateRowSE()
                    End If
                Next
                If Updated_email = -1 Then
                    Call SaveSE()
                End If
                ' Area 21 covers email lists.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 21)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "21"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For Sms_index = 0 To B_Email.Items.Count - 1
                                NewWriter.WriteLine(ListItemD(B_Email, Sms_index))
                            Next
                        Catch ex As Exception
                            Call Cloud_Error_Message()
                        End Try
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rewrites tbl_individual_date from grid rows, where cell 1 is the tag checkbox, cell 2 the
    ''' date text and cell 3 the date id. Family_Editor_Load_Grid kind 1 fills the grid; the flexi
    ''' save uses kind 2.
    ''' </summary>
    Public Sub Save_personal_information_in_date(ByRef B_in_date As DataGridView, ByRef Individual_date_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim x_I_date As String
        Dim FilePath As String
        For A_Position_order = 0 To UBound(Id_Used)
            If Individual_date_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_Grid(Adult_list, B_in_date, A_Position, 1)
                Else
                    Call Family_Editor_Load_Grid(Child_list, B_in_date, A_Position, 1)
                End If
                Call OpenSE("SELECT * FROM [tbl_individual_date] WHERE [person_id]=" & P_ID & ";")
                Call DeleteAllRowsSE()
                ' Every grid row is saved, with no blank-row test.
                For In_date = 0 To B_in_date.Rows.Count - 1
                    Call AddRowSE()
                    x_I_date = B_in_date.Rows(In_date).Cells(2).Value
                    ' There is no UCase here, unlike the birthdate check; a date containing XXXX
                    ' has its last four characters replaced by 1800, for example "01/06/XXXX"
                    ' becomes "01/06/1800".
                    If InStr(1, x_I_date, "XXXX") > 0 Then
                        x_I_date = Left1(x_I_date, Len(x_I_date) - 4) & "1800"
                    End If
                    Call RowDataSE("person_id", P_ID)
                    Call RowDataSE("in_date", x_I_date)
                    ' A checked cell, equal to True, is stored as -1, and an unchecked one as 0.
                    If B_in_date.Rows(In_date).Cells(1).Value = True Then
                        Call RowDataSE("in_date_tagged", -1)
                    Else
                        Call RowDataSE("in_date_tagged", 0)
                    End If
                    ' The date id in cell 3 is stored as it is in the grid.
                    Call RowDataSE("in_date_id", B_in_date.Rows(In_date).Cells(3).Value)
                    Call UpdateRowSE()
                Next
                ' One SaveSE commits the deletions and the new rows together.
                Call SaveSE()
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 22)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "22"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For In_date = 0 To B_in_date.Rows.Count - 1
                                ' The cloud line lists date, tag and id, with the date taken
                                ' straight from cell 2, so a date containing XXXX is written here
                                ' without the 1800 rewrite.
                                NewWriter.WriteLine(B_in_date.Rows(In_date).Cells(2).Value & "," & B_in_date.Rows(In_date).Cells(1).Value & "," & B_in_date.Rows(In_date).Cells(3).Value)
                            Next
                        Catch ex As Exception
                            Call Cloud_Error_Message()
                        End Try
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rewrites tbl_flexi from grid rows, where cell 1 is the tag, cell 2 the field text and cell 3
    ''' the flexi id.
    ''' </summary>
    Public Sub Save_personal_information_flexi(ByRef B_flexi As DataGridView, ByRef flexi_change() As Integer, ByRef Adult_list As ListBox, ByRef Child_list As ListBox, ByRef Id_Used() As Integer, ByRef Id_position(,) As Integer, ByRef Change_position_order() As Integer)
        Dim A_Position As Integer
        Dim P_ID As Integer
        Dim w_flexi_field As String
        Dim x_flexi_field As String
        Dim FilePath As String
        For A_Position_order = 0 To UBound(Id_Used)
            If flexi_change(Change_position_order(A_Position_order)) = -1 Then
                A_Position = Id_position(A_Position_order, 1)
                P_ID = Id_Used(A_Position_order)
                If Id_position(A_Position_order, 0) = 1 Then
                    Call Family_Editor_Load_Grid(Adult_list, B_flexi, A_Position, 2)
                Else
                    Call Family_Editor_Load_Grid(Child_list, B_flexi, A_Position, 2)
                End If
                Call OpenSE("SELECT * FROM [tbl_flexi] WHERE [person_id]=" & P_ID & ";")
                ' The deletion is committed before any rows are added, so the rewrite here takes
                ' two saves.
                Call DeleteAllRowsSE() : Call SaveSE()
                For flexi_id = 0 To B_flexi.Rows.Count - 1
                    Call AddRowSE()
                    Call RowDataSE("person_id", P_ID)
                    Call RowDataSE("flexi_field", B_flexi.Rows(flexi_id).Cells(2).Value)
                    ' A checked tag is stored as -1 and anything else as 0, the same convention as
                    ' the date grids.
                    If B_flexi.Rows(flexi_id).Cells(1).Value = True Then
                        Call RowDataSE("flexi_tagged", -1)
                    Else
                        Call RowDataSE("flexi_tagged", 0)
                    End If
                    Call RowDataSE("flexi_id", B_flexi.Rows(flexi_id).Cells(3).Value)
                    Call UpdateRowSE()
                Next
                Call SaveSE()
                ' Area 23 covers flexi fields.
                Cloud_Stamp = Individual_Groups_TimeStamp(P_ID, 23)
                If Cloud_Active = -1 Then
                    Try
                        Cloud_Area = "23"
                        FilePath = Cloud_File_Individual(P_ID)
                        Dim NewWriter As New IO.StreamWriter(FilePath)
                        Try
                            NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Cloud_Family_ID & "," & Cloud_Stamp & "," & P_ID)
                            For flexi_id = 0 To B_flexi.Rows.Count - 1
                                ' Commas in the field become $@#, so the text cannot split the
                                ' field,tag,id line.
                                w_flexi_field = CStr(B_flexi.Rows(flexi_id).Cells(2).Value)
                                If Len(w_flexi_field) > 0 Then
                                    x_flexi_field = (w_flexi_field.Replace(",", "$@#"))
                                Else
                                    x_flexi_field = ""
                                End If
                                NewWriter.WriteLine(x_flexi_field & "," & B_flexi.Rows(flexi_id).Cells(1).Value & "," & B_flexi.Rows(flexi_id).Cells(3).Value)
                            Next
                        Catch ex As Exception
                        End Try
                        ' Errors while writing flexi lines are caught with no message, and the
                        ' writer is still closed here.
                        NewWriter.Close()
                        NewWriter.Dispose()
                    Catch ex As Exception
                        Call Cloud_Error_Message()
                    End Try
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Family-level save keyed by surname_id rather than by a person. The family's groups are
    ''' rewritten in list order, with f_position counting from 1.
    ''' </summary>
    Public Sub Save_Family_Group(ByVal Family_Group_list As ListBox, ByVal surname_id As Integer)
        Dim c_Group_id As Integer
        Dim f_position As Integer
        Call OpenSE("SELECT * FROM [tbl_family_group] WHERE [Surname_ID]=" & surname_id & ";")
        Call DeleteAllRowsSE()
        f_position = 1
        Dim group_id As Integer
        Dim FilePath As String
        ' group_id is the loop index here, while the group id itself is c_Group_id.
        For group_id = 0 To Family_Group_list.Items.Count - 1
            Call AddRowSE()
            c_Group_id = CInt(ListItemD(Family_Group_list, group_id))
            Call RowDataSE("family_group_id", c_Group_id)
            Call RowDataSE("surname_id", surname_id)
            Call RowDataSE("f_position", f_position)
            Call UpdateRowSE()
            f_position = f_position + 1
        Next
        Call SaveSE()
        ' Family areas use Family_Groups_TimeStamp and the two-digit codes 04 to 09.
        Cloud_Stamp = Family_Groups_TimeStamp(surname_id, 4)
        If Cloud_Active = -1 Then
            Try
                Cloud_Area = "04"
                FilePath = Cloud_File_Family()
                Dim NewWriter As New IO.StreamWriter(FilePath)
                Try
                    ' The family header has only four fields, with surname_id in place of the
                    ' family and person ids.
                    NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & surname_id & "," & Cloud_Stamp)
                    For group_id = 0 To Family_Group_list.Items.Count - 1
                        NewWriter.WriteLine(ListItemD(Family_Group_list, group_id))
                    Next
                Catch ex As Exception
                    Call Cloud_Error_Message()
                End Try
                NewWriter.Close()
                NewWriter.Dispose()
            Catch ex As Exception
                Call Cloud_Error_Message()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same grid layout and XXXX-to-1800 rewrite as the individual dates, stored in tbl_family_date
    ''' under surname_id.
    ''' </summary>
    Public Sub Save_Family_Date(ByVal Family_date_list As DataGridView, ByVal Surname_Id As Integer)
        Dim hold_display_date As String
        Dim FilePath As String
        Call OpenSE("SELECT * FROM [tbl_family_date] WHERE [Surname_ID]=" & Surname_Id & ";")
        Call DeleteAllRowsSE()
        For d_Date = 0 To Family_date_list.Rows.Count - 1
            Call AddRowSE()
            ' Cell 2 holds the date text.
            hold_display_date = Family_date_list.Rows(d_Date).Cells(2).Value
            If InStr(1, hold_display_date, "XXXX") > 0 Then
                hold_display_date = Left1(hold_display_date, Len(hold_display_date) - 4) & "1800"
            End If
            Call RowDataSE("surname_id", Surname_Id)
            Call RowDataSE("family_date", hold_display_date)
            If Family_date_list.Rows(d_Date).Cells(1).Value = True Then
                Call RowDataSE("family_date_tagged", -1)
            Else
                Call RowDataSE("family_date_tagged", 0)
            End If
            ' The date id in cell 3 is stored unchanged.
            Call RowDataSE("family_date_id", Family_date_list.Rows(d_Date).Cells(3).Value)
            Call UpdateRowSE()
        Next
        Call SaveSE()
        Cloud_Stamp = Family_Groups_TimeStamp(Surname_Id, 5)
        If Cloud_Active = -1 Then
            Try
                Cloud_Area = "05"
                FilePath = Cloud_File_Family()
                Dim NewWriter As New IO.StreamWriter(FilePath)
                Try
                    NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Surname_Id & "," & Cloud_Stamp)
                    For d_Date = 0 To Family_date_list.Rows.Count - 1
                        ' The cloud line takes the date from cell 2 as displayed, followed by the
                        ' tag and the id.
                        NewWriter.WriteLine(Family_date_list.Rows(d_Date).Cells(2).Value & "," & Family_date_list.Rows(d_Date).Cells(1).Value & "," & Family_date_list.Rows(d_Date).Cells(3).Value)
                    Next
                Catch ex As Exception
                    Call Cloud_Error_Message()
                End Try
                NewWriter.Close()
                NewWriter.Dispose()
            Catch ex As Exception
                Call Cloud_Error_Message()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Rewrites tbl_events for the family. Only rows with a date or event text are saved, and
    ''' e_position counts saved rows only, so blank rows leave no gaps; rows A, blank, B get
    ''' positions 1 and 2.
    ''' </summary>
    Public Sub Save_Family_Event(ByVal family_event As DataGridView, ByVal surname_id As Integer)
        Dim hold_event_date As String = ""
        Dim FilePath As String
        Call OpenSE("SELECT * FROM [tbl_events] WHERE [Surname_ID]=" & surname_id & ";")
        Call DeleteAllRowsSE()
        Dim event_id As Integer = 1
        For d_event = 0 To family_event.Rows.Count - 1
            ' Len of an empty cell value is 0, so rows with both cells empty are skipped.
            If Len(family_event.Rows(d_event).Cells(0).Value) > 0 Or Len(family_event.Rows(d_event).Cells(1).Value) > 0 Then
                Call AddRowSE()
                hold_event_date = family_event.Rows(d_event).Cells(0).Value
                If InStr(1, hold_event_date, "XXXX") > 0 Then
                    hold_event_date = Left1(hold_event_date, Len(hold_event_date) - 4) & "1800"
                End If
                Call RowDataSE("surname_id", surname_id)
                Call RowDataSE("event_date", hold_event_date)
                Call RowDataSE("event", family_event.Rows(d_event).Cells(1).Value)
                ' event_id is the position counter, not a database id, and it advances only for
                ' saved rows.
                Call RowDataSE("e_position", event_id)
                event_id = event_id + 1
                Call UpdateRowSE()
            End If
        Next
        Call SaveSE()
        Cloud_Stamp = Family_Groups_TimeStamp(surname_id, 6)
        If Cloud_Active = -1 Then
            Try
                Cloud_Area = "06"
                Dim Q_Event As String = ""
                Dim Q_Event2 As String
                FilePath = Cloud_File_Family()
                Dim NewWriter As New IO.StreamWriter(FilePath)
                Try
                    NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & surname_id & "," & Cloud_Stamp)
                    For d_event = 0 To family_event.Rows.Count - 1
                        ' The cloud pass re-reads the grid and applies the same blank test and
                        ' XXXX rewrite, so it lists the same rows that were saved.
                        hold_event_date = family_event.Rows(d_event).Cells(0).Value
                        If Len(hold_event_date) > 0 Or Len(family_event.Rows(d_event).Cells(1).Value) > 0 Then
                            If InStr(1, hold_event_date, "XXXX") > 0 Then
                                hold_event_date = Left1(hold_event_date, Len(hold_event_date) - 4) & "1800"
                            End If
                            Q_Event2 = family_event.Rows(d_event).Cells(1).Value
                            If Len(Q_Event2) > 0 Then
                                ' Commas in the event text become $@#; the date is written as it
                                ' is.
                                Q_Event = (Q_Event2.Replace(",", "$@#"))
                            Else
                                Q_Event = ""
                            End If
                            NewWriter.WriteLine(hold_event_date & "," & Q_Event)
                        End If
                    Next
                Catch ex As Exception
                    Call Cloud_Error_Message()
                End Try
                NewWriter.Close()
                NewWriter.Dispose()
            Catch ex As Exception
                Call Cloud_Error_Message()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Rewrites tbl_other_contact for the family from rows that have contact or phone text; no
    ''' position column is kept.
    ''' </summary>
    Public Sub Save_Family_Other_contacts(ByVal Other_Contacts As DataGridView, ByVal Surname_Id As Integer)
        Dim x_Other_contact As String
        Dim f_contact As String
        Dim x_other_phone As String
        Dim f_phone As String
        Dim FilePath As String

        Call OpenSE("SELECT * FROM [tbl_other_contact] WHERE [Surname_ID]=" & Surname_Id & ";")
        Call DeleteAllRowsSE()
        For Contact_id = 0 To Other_Contacts.Rows.Count - 1
            If Len(Other_Contacts.Rows(Contact_id).Cells(0).Value) > 0 Or Len(Other_Contacts.Rows(Contact_id).Cells(1).Value) > 0 Then
                Call AddRowSE()
                Call RowDataSE("surname_id", Surname_Id)
                ' Cell 0 holds the contact name and cell 1 the phone.
                Call RowDataSE("contact", Other_Contacts.Rows(Contact_id).Cells(0).Value)
                Call RowDataSE("phone", Other_Contacts.Rows(Contact_id).Cells(1).Value)
                Call UpdateRowSE()
            End If
        Next
        Call SaveSE()
        Cloud_Stamp = Family_Groups_TimeStamp(Surname_Id, 7)
        If Cloud_Active = -1 Then
            Try
                Cloud_Area = "07"
                FilePath = Cloud_File_Family()
                Dim NewWriter As New IO.StreamWriter(FilePath)
                Try
                    NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Surname_Id & "," & Cloud_Stamp)
                    For Contact_id = 0 To Other_Contacts.Rows.Count - 1
                        ' The same blank test as the save is used, and both fields are
                        ' comma-escaped, giving one contact,phone line per saved row.
                        If Len(Other_Contacts.Rows(Contact_id).Cells(0).Value) > 0 Or Len(Other_Contacts.Rows(Contact_id).Cells(1).Value) > 0 Then
                            x_Other_contact = CStr(Other_Contacts.Rows(Contact_id).Cells(0).Value)
                            If Len(x_Other_contact) > 0 Then
                                f_contact = (x_Other_contact.Replace(",", "$@#"))
                            Else
                                f_contact = ""
                            End If
                            x_other_phone = CStr(Other_Contacts.Rows(Contact_id).Cells(1).Value)
                            If Len(x_other_phone) > 0 Then
                                f_phone = (x_other_phone.Replace(",", "$@#"))
                            Else
                                f_phone = ""
                            End If
                            NewWriter.WriteLine(f_contact & "," & f_phone)
                        End If
                    Next
                Catch ex As Exception
                    Call Cloud_Error_Message()
                End Try
                NewWriter.Close()
                NewWriter.Dispose()
            Catch ex As Exception
                Call Cloud_Error_Message()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' A target of 0 or less leaves the family with no target row, because the old row is deleted
    ''' first in every case.
    ''' </summary>
    Public Sub Save_Family_Visitation_target(ByVal target As Integer, ByVal Surname_Id As Integer)
        Call OpenSE("SELECT * FROM [tbl_visitation_target] WHERE [Surname_ID]=" & Surname_Id & ";")
        Call DeleteAllRowsSE()
        If target > 0 Then
            Call AddRowSE()
            Call RowDataSE("surname_id", Surname_Id)
            Call RowDataSE("target", target)
            Call UpdateRowSE()
        End If
        Call SaveSE()
        Cloud_Stamp = Family_Groups_TimeStamp(Surname_Id, 9)
        If Cloud_Active = -1 Then
            ' The target goes to the cloud as a single value under area 09, including 0 when the
            ' row was removed.
            Cloud_Data = target
            Cloud_Area = "09"
            Call Create_Cloud_Data_Family_File(Cloud_Stamp, Cloud_Data)
        End If
    End Sub
    ''' <summary>
    ''' Optionally appends a readable log of the visitation rows, then rewrites tbl_visitation and
    ''' writes the cloud record. Only cells 0, 1, 2, 5 and 6 are tested and saved.
    ''' </summary>
    Public Sub Save_Family_Visitation(ByVal visitation_list As DataGridView, ByVal Surname_Id As Integer)
        Dim Visitation_Header As Integer
        Dim Visitation_Test2 As Integer
        Dim visitation_date_hold As String
        Dim FilePath As String
        Try
            ' The log is written only when Visitation_Display.dat exists under local_setting_path;
            ' the file's contents are not read.
            If System.IO.File.Exists(local_setting_path & "Visitation_Display.dat") Then
                ' The True argument opens Visitation_Test.txt for appending, so each save adds to
                ' the log instead of replacing it.
                Dim Views_textWrite As New System.IO.StreamWriter(Church_Path & "Visitation_Test.txt", True)
                For vis_id = 0 To visitation_list.Rows.Count - 1
                    ' A row counts as non-blank when any of cells 0, 1, 2, 5 or 6 has text.
                    If Len(visitation_list.Rows(vis_id).Cells(0).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(1).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(2).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(5).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(6).Value) > 0 Then
                        ' The header with the time, Visitation_Test and the user is written once
                        ' per save, before the first non-blank row; a save with only blank rows
                        ' writes nothing.
                        If Visitation_Header = 0 Then
                            Views_textWrite.WriteLine(Now & "  " & Visitation_Test & "  User Making Change:" & Active_Username)
                            Views_textWrite.WriteLine("")
                            Visitation_Header = -1
                        End If
                        ' Date, requester and assigned visitor share one line; the two notes
                        ' follow on their own lines.
                        visitation_date_hold = "Date: " & visitation_list.Rows(vis_id).Cells(0).Value & "  "
                        visitation_date_hold = visitation_date_hold & "Requested By:" & visitation_list.Rows(vis_id).Cells(1).Value & "  "
                        visitation_date_hold = visitation_date_hold & "Visitation Assigned to:" & visitation_list.Rows(vis_id).Cells(2).Value
                        Views_textWrite.WriteLine(visitation_date_hold)
                        Views_textWrite.WriteLine("Pre Note: " & visitation_list.Rows(vis_id).Cells(5).Value)
                        Views_textWrite.WriteLine("Post Note: " & visitation_list.Rows(vis_id).Cells(6).Value)
                        Views_textWrite.WriteLine("-----------------------------------------------------------------------------------------------------------------------------------------------")
                        Visitation_Test2 = -1
                    End If
                Next
                ' The closing line of equals signs is added only when at least one row was logged.
                If Visitation_Test2 = -1 Then
                    Views_textWrite.WriteLine("===============================================================================================================================================")
                End If
                Views_textWrite.Close()
                Views_textWrite.Dispose()
            End If
        Catch ex As Exception
        End Try
        ' Any logging failure is swallowed by the Try above, so the database save still runs.
        Call OpenSE("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & Surname_Id & ";")
        Call DeleteAllRowsSE()
        For vis_id = 0 To visitation_list.Rows.Count - 1
            ' The same non-blank test as the log decides which rows are saved.
            If Len(visitation_list.Rows(vis_id).Cells(0).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(1).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(2).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(5).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(6).Value) > 0 Then
                Call AddRowSE()
                Call RowDataSE("surname_id", Surname_Id)
                Call RowDataSE("Date1", visitation_list.Rows(vis_id).Cells(0).Value)
                Call RowDataSE("Requested_by", visitation_list.Rows(vis_id).Cells(1).Value)
                Call RowDataSE("visitor", visitation_list.Rows(vis_id).Cells(2).Value)
                Call RowDataSE("pre_comments", visitation_list.Rows(vis_id).Cells(5).Value)
                Call RowDataSE("Comments", visitation_list.Rows(vis_id).Cells(6).Value)
                Call UpdateRowSE()
            End If
        Next
        Call SaveSE()
        ' Area 08 covers the visitation rows.
        Cloud_Stamp = Family_Groups_TimeStamp(Surname_Id, 8)
        If Cloud_Active = -1 Then
            Try
                Cloud_Area = "08"
                Dim re1 As String
                Dim re2 As String
                FilePath = Cloud_File_Family()
                Dim NewWriter As New IO.StreamWriter(FilePath)
                Try
                    NewWriter.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Surname_Id & "," & Cloud_Stamp)
                    For vis_id = 0 To visitation_list.Rows.Count - 1
                        If Len(visitation_list.Rows(vis_id).Cells(0).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(1).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(2).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(5).Value) > 0 Or Len(visitation_list.Rows(vis_id).Cells(6).Value) > 0 Then
                            ' Requester and visitor text have their commas escaped as $@#.
                            re1 = CStr(visitation_list.Rows(vis_id).Cells(1).Value)
                            If Len(re1) > 0 Then
                                re1 = (re1.Replace(",", "$@#"))
                            Else
                                re1 = ""
                            End If
                            re2 = CStr(visitation_list.Rows(vis_id).Cells(2).Value)
                            If Len(re2) > 0 Then
                                re2 = (re2.Replace(",", "$@#"))
                            Else
                                re2 = ""
                            End If
                            Dim pre1 As String
                            pre1 = CStr(visitation_list.Rows(vis_id).Cells(5).Value)
                            If Len(pre1) > 0 Then
                                ' The notes also have CRLF turned into !%#, so a multi-line note
                                ' stays on one line.
                                pre1 = (pre1.Replace(",", "$@#").Replace(vbCrLf, "!%#"))
                            Else
                                pre1 = ""
                            End If
                            Dim Post1 As String
                            Post1 = CStr(visitation_list.Rows(vis_id).Cells(6).Value)
                            If Len(Post1) > 0 Then
                                Post1 = (Post1.Replace(",", "$@#").Replace(vbCrLf, "!%#"))
                            Else
                                Post1 = ""
                            End If
                            ' The line layout is date, requester, visitor, pre note and post note;
                            ' the date in cell 0 is written without escaping.
                            NewWriter.WriteLine(visitation_list.Rows(vis_id).Cells(0).Value & "," & re1 & "," & re2 & "," & pre1 & "," & Post1)
                        End If
                    Next
                Catch ex As Exception
                    Call Cloud_Error_Message()
                End Try
                NewWriter.Close()
                NewWriter.Dispose()
            Catch ex As Exception
                Call Cloud_Error_Message()
            End Try
        End If

    End Sub

End Module
