' Applies per-person update files from an unpacked update folder to the local database, with one
' public Record_ method for each kind of data: portrait, notes, custom fields, dates, list
' membership, relationships, medical notes, ministries, occupation, groups, status and personal
' details. Each Record_ method follows the same path. Update_Common.Retrieve_Individual_Data(fl,
' Area) is called, and a timestamp check of New_Data(3) against Time_Stamp decides whether
' conflict handling runs. The person id in New_Data(4) is then mapped and checked, and the
' person's rows are replaced or edited through the SE, SE2, SE3 and SE4 dataset helpers. Finally
' the update file is deleted and a cloud database update is triggered. Most methods also read the
' update file line by line and skip its first line, and group changes open and close rows in
' tbl_group_history.
Imports System.IO

''' <summary>
''' The module declares no fields of its own: every method works on state held elsewhere, such as
''' New_Data, Time_Stamp, Update_Unpack_Folder, Portrait_Path, Note_Book_Path and the SE dataset
''' helpers, so calls must not overlap on those shared sets.
''' </summary>
Module Update_File_Individual
    ''' <summary>
    ''' Resolves a file name from the update header to a full path and returns it only when the
    ''' result lies inside the unpack folder. Otherwise it returns Nothing, and it also returns
    ''' Nothing when any path call throws, for example on illegal characters.
    ''' </summary>
    Private Function Unpack_File_Path(name As String) As String
        Try
            ' Appending x and taking the directory yields the unpack folder itself as a full path.
            ' With Update_Unpack_Folder set to C:\U\, the call sees C:\U\x and returns C:\U.
            Dim base_dir As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(Update_Unpack_Folder & "x"))
            ' The trailing separator makes the prefix test exact, so a sibling path such as
            ' C:\U2\a.jpg is not taken as lying under C:\U.
            If Not base_dir.EndsWith(IO.Path.DirectorySeparatorChar) Then base_dir &= IO.Path.DirectorySeparatorChar
            ' GetFullPath collapses .. segments before the prefix test, so a name of ..\a.jpg
            ' becomes C:\a.jpg and fails the check. The comparison ignores case.
            Dim full As String = IO.Path.GetFullPath(Update_Unpack_Folder & name)
            If full.StartsWith(base_dir, StringComparison.OrdinalIgnoreCase) Then Return full
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Adds or removes the stored portrait image of one person, as told by the action word in
    ''' New_Data(5), using the image named in New_Data(6) from the unpack folder. It then removes
    ''' the update file and the unpacked image and triggers the portrait and main cloud updates.
    ''' </summary>
    Public Sub Record_Individual_Portrait(fl As String, Area As Integer)
        Try
            Dim out As Integer
            Dim p_id As Integer

            ' This is the conflict step that every Record_ method shares. When New_Data(3) differs
            ' from Time_Stamp and Confirm_User_Not_In_Conflict returns -1, a -1 from the conflict
            ' handler ends the method with the update file left in place. When the timestamps
            ' match, Record_Memory(Area) runs instead. If Retrieve_Individual_Data does not return
            ' -1, the whole block is skipped and the method carries on.
            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        ' Handle_Extra_Conflicts is also given the attached file name in
                        ' New_Data(6); the methods without an attached file call
                        ' Handle_DB_Conflicts with the update file only.
                        If Update_Common.Handle_Extra_Conflicts(fl, New_Data(6), Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            ' The sender's person id goes through Get_Correct_Person_id before it is used, and Val
            ' turns a non-numeric entry into 0.
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            ' Nothing is written unless Test_Person_Exists returns -1, but the update file and the
            ' unpacked image are still deleted below in either case.
            If Update_Common.Test_Person_Exists(p_id) = -1 Then

                ' The action word is compared exactly and with case, so only Add and Delete change
                ' the image. Any other value still refreshes the timestamp.
                If New_Data(5) = "Add" Then
                    Dim src As String = Unpack_File_Path(New_Data(6))
                    ' The copy overwrites any existing portrait named after the person id, so
                    ' person 42 gets Portrait_Path & 42.jpg. A name that fails the folder check,
                    ' or a file that is missing, is skipped without error.
                    If src IsNot Nothing AndAlso File.Exists(src) Then File.Copy(src, Portrait_Path & p_id & ".jpg", True)
                End If
                If New_Data(5) = "Delete" Then
                    If File.Exists(Portrait_Path & p_id & ".jpg") Then
                        ' A failed delete, such as on a locked file, is ignored so that the
                        ' timestamp and cloud steps still run.
                        Try
                            File.Delete(Portrait_Path & p_id & ".jpg")
                        Catch ex As Exception
                        End Try
                    End If
                End If
                ' Stamps the person's change for this Area after either action, or after none.
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            ' Removing the update file here means it will not be processed again. Only the
            ' conflict exit and an exception leave it in place.
            Update_Common.Delete_update_File(fl)
            Try
                ' Removes the unpacked image whether or not it was used. If Unpack_File_Path
                ' returned Nothing, File.Delete throws and the empty Catch absorbs it.
                File.Delete(Unpack_File_Path(New_Data(6)))
            Catch ex As Exception
            End Try
            ' The portrait cloud update runs before the main database update.
            Update_Common.Cloud_Portrait_Change_Update()
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            ' Logged under code 51. The error display path is taken only when allow_Errors is -1.
            Error_Record(51, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Portrait", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the portrait method, but for the person's notebook file, which is stored as
    ''' Note_Book_Path &amp; p_id &amp; .fll. The source is deleted right after a successful copy.
    ''' </summary>
    Public Sub Record_individual_Notes(fl As String, Area As Integer)
        Try
            Dim out As Integer
            Dim p_id As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_Extra_Conflicts(fl, New_Data(6), Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                If New_Data(5) = "Add" Then
                    Dim src As String = Unpack_File_Path(New_Data(6))
                    If src IsNot Nothing AndAlso File.Exists(src) Then
                        ' Overwrite is on, so a re-sent notebook replaces the stored one.
                        File.Copy(src, Note_Book_Path & p_id & ".fll", True)
                        Try
                            ' Deleting here and again after the update file is harmless, because
                            ' File.Delete does nothing when the file is already gone.
                            File.Delete(src)
                        Catch ex As Exception
                        End Try
                    End If
                End If
                If New_Data(5) = "Delete" Then
                    If File.Exists(Note_Book_Path & p_id & ".fll") Then
                        Try
                            File.Delete(Note_Book_Path & p_id & ".fll")
                        Catch ex As Exception
                        End Try
                    End If
                End If
                ' The timestamp is refreshed whenever the person exists, whatever the action word
                ' was.
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Try
                File.Delete(Unpack_File_Path(New_Data(6)))
            Catch ex As Exception
            End Try
            ' The notes cloud update runs first, then the main database update.
            Cloud_Notes_Change_Update()
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(52, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Notes", ex, "", 0)
        End Try
    End Sub
    'Flexi Field
    Public Sub Record_Flexi_Field(fl As String, Area As Integer)
        ' Replaces all custom field rows of one person with the rows in the update file. After the
        ' header line, each line is value,tagged,flexi_id, and $@# stands for a comma inside the
        ' value. For example, Blue$@#Green,True,4 stores flexi_field Blue,Green, flexi_tagged -1
        ' and flexi_id 4, provided setup id 4 exists.
        Try
            Dim out, i, p_id As Integer
            Dim a, Op1 As String
            Dim Cnt As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                ' The person's rows go into SE and the setup list into SE2. All existing rows are
                ' cleared before reading, so the file is the complete new set, and a file with
                ' only a header leaves the person with no rows once SaveSE runs.
                OpenSE("SELECT * FROM [tbl_flexi] WHERE [person_id]=" & p_id & ";")
                OpenSE2("SELECT * FROM [tbl_flexi_setup];")
                DeleteAllRowsSE()
                Using sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    a = sr.ReadLine
                    ' Cnt starts at 0, so the first line is skipped as a header and every later
                    ' line is a data row.
                    If Cnt = 0 Then
                        Cnt = -1
                    Else
                        Dim ar As String()
                        ar = a.Split(",")
                        ' Lines whose id has no matching row in Dtset_S_E2's QRY_1 table are
                        ' dropped rather than stored. A line with fewer than three comma parts
                        ' throws, and the outer Catch logs code 53 before anything is saved.
                        If Dtset_S_E2.Tables("QRY_1").Select("flexi_id = " & Val(ar(2))).Length > 0 Then
                            AddRowSE()
                            Op1 = ar(0).Replace("$@#", ",")
                            RowDataSE("person_id", p_id)
                            RowDataSE("flexi_field", Op1)
                            ' Both True and -1 count as tagged. Anything else, including 1, is
                            ' stored as 0.
                            If ar(1) = "True" Or ar(1) = "-1" Then
                                RowDataSE("flexi_tagged", -1)
                            Else
                                RowDataSE("flexi_tagged", 0)
                            End If
                            RowDataSE("flexi_id", Val(ar(2)))
                            UpdateRowSE()
                        End If
                    End If
                Loop
                ' The deletions and all added rows are saved in one SaveSE call after the loop, so
                ' a failure part way through leaves the stored rows unchanged.
                SaveSE()
                sr.Close()
                sr.Dispose()
                End Using
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(53, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Flexi", ex, "", 0)
        End Try
    End Sub

    'In Date
    Public Sub Record_In_Date(fl As String, Area As Integer)
        ' Replaces the person's individual date rows from the update file, whose data lines are
        ' date,tagged,setup id. The sent setup id is mapped through Get_In_date_Setup_id both for
        ' the validity check and for the stored in_date_id.
        Try
            Dim out, i, p_id As Integer
            Dim a, Op1, Dte As String
            Dim Cnt As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                OpenSE("SELECT * FROM [tbl_individual_date] WHERE [person_id]=" & p_id & ";")
                OpenSE2("SELECT * FROM [tbl_individual_date_setup];")
                DeleteAllRowsSE()
                Using sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    a = sr.ReadLine
                    ' The first line is skipped as a header, as in the custom field method.
                    If Cnt = 0 Then
                        Cnt = -1
                    Else

                        Dim ar As String()
                        ar = a.Split(",")
                        ' The mapped setup id is computed twice: once for this check and again for
                        ' the stored value.
                        If Dtset_S_E2.Tables("QRY_1").Select("in_date_id = " & Get_In_date_Setup_id(Val(ar(2)))).Length > 0 Then
                            AddRowSE()
                            RowDataSE("person_id", p_id)
                            Dte = ar(0)
                            ' A date whose year is the placeholder XXXX has its last four
                            ' characters replaced by 1800. For example, 12/05/XXXX has length 10,
                            ' Left1 is asked for 6 characters, and the result is 12/05/1800. The
                            ' test finds XXXX anywhere, but the replacement always takes the last
                            ' four characters.
                            If InStr(1, Dte, "XXXX") > 0 Then
                                Dte = Left1(Dte, Len(Dte) - 4) & "1800"
                            End If
                            RowDataSE("in_date", Dte)
                            ' The tag flag accepts -1 or True, as in the custom fields.
                            If ar(1) = "-1" Or ar(1) = "True" Then
                                RowDataSE("in_date_tagged", -1)
                            Else
                                RowDataSE("in_date_tagged", 0)
                            End If
                            RowDataSE("in_date_id", Get_In_date_Setup_id(Val(ar(2))))
                            UpdateRowSE()
                        End If
                    End If
                Loop
                ' A single save after the loop commits the cleared rows and the new ones together.
                SaveSE()
                sr.Close()
                sr.Dispose()
                End Using
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(54, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Date", ex, "", 0)
        End Try
    End Sub

    'Email
    Public Sub Record_Personal_Email(fl As String, Area As Integer)
        ' Makes the person's email list memberships (List_Type 1) match the list ids in the update
        ' file, one id per line after the header. Memberships missing from the file are deleted,
        ' and file ids not yet held are added if the list exists in tbl_list_name. For example,
        ' current lists 4 and 7 with file lists 7 and 9 delete 4, add 9 and leave 7.
        Try
            Dim out, p_id, Emd, list_count, List_id_n, Cnt, i, N_1, N_2 As Integer
            Dim add_group As Integer
            ' List_id starts empty with upper bound -1 and grows by one per data line, and
            ' list_count stays equal to its upper bound.
            Dim List_id(-1) As Integer
            Dim cur_id(0) As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then

                Cnt = 0
                list_count = -1
                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    ' Val is applied to each line, so a non-numeric data line becomes list id 0.
                    List_id_n = Val(sr.ReadLine)
                    If Cnt = 0 Then
                        Cnt = -1
                    Else
                        ReDim Preserve List_id(UBound(List_id) + 1)
                        List_id(UBound(List_id)) = List_id_n
                        list_count = list_count + 1
                    End If
                Loop
                sr.Close()
                sr.Dispose()

                ' SE4 holds the lists that exist. File ids that are not found there are ignored
                ' when adding.
                OpenSE4("SELECT * FROM [tbl_list_name] ;")
                OpenSE("SELECT * FROM [qry_lists_editor_load] WHERE [person_id]=" & p_id & " AND List_Type = 1;")
                ' cur_id is a snapshot of the current list ids. With no current rows MaxRowSE is
                ' -1, ReDim gives an empty array, and both loops over it skip.
                ReDim cur_id(MaxRowSE)
                For i = 0 To MaxRowSE
                    cur_id(i) = ViewSE("list_id", i)
                Next i

                ' The file ids are scanned linearly for each current id, and out becomes -1 when
                ' one is found, so only memberships absent from the file are removed.
                For i = 0 To MaxRowSE
                    N_1 = cur_id(i)
                    out = 0
                    For N_2 = 0 To list_count
                        If N_1 = List_id(N_2) Then
                            out = -1
                            Exit For
                        End If
                    Next

                    If out = 0 Then
                        ' Each removal reopens SE2 on that person's tbl_list_groups rows for that
                        ' list and saves at once, so earlier deletions are kept even if a later
                        ' step throws.
                        OpenSE2("SELECT * FROM [tbl_list_groups] WHERE [person_id]=" & p_id & " AND List_id =" & N_1 & ";")
                        If MaxRowSE2 > -1 Then
                            DeleteAllRowsSE2()
                            SaveSE2()
                        End If
                    End If
                Next i
                add_group = 0
                ' SE3 is opened on the whole tbl_list_groups table so that new memberships can be
                ' appended.
                OpenSE3("tbl_list_groups")
                For N_2 = 0 To list_count
                    N_1 = List_id(N_2)
                    ' A file id is added only if the list exists and is not among the snapshot
                    ' ids, and new rows get forced_list and forced_person 0. Because cur_id is not
                    ' updated while adding, an id repeated in the file gets one row per
                    ' occurrence.
                    If Dtset_S_E4.Tables("QRY_1").Select("list_id = " & N_1).Length > 0 Then
                        out = 0
                        For i = 0 To MaxRowSE
                            If N_1 = cur_id(i) Then
                                out = -1
                                Exit For
                            End If
                        Next i
                        If out = 0 Then
                            add_group = -1
                            AddRowSE3()
                            RowDataSE3("person_id", p_id)
                            RowDataSE3("list_id", N_1)
                            RowDataSE3("forced_list", 0)
                            RowDataSE3("forced_person", 0)
                            UpdateRowSE3()
                        End If
                    End If

                Next
                ' SaveSE3 runs only when at least one row was added.
                If add_group = -1 Then
                    SaveSE3()
                End If
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(55, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Email", ex, "", 0)
        End Try
    End Sub
    'SMS
    Public Sub Record_Personal_SMS(fl As String, Area As Integer)
        ' Same reconciliation as the email method, but for memberships with List_Type 2. Errors
        ' are logged as code 56.
        Try
            Dim out, p_id, Emd, list_count, List_id_n, Cnt, i, N_1, N_2 As Integer
            Dim add_group As Integer
            Dim List_id(-1) As Integer
            Dim cur_id(0) As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then

                Cnt = 0
                list_count = -1
                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    List_id_n = Val(sr.ReadLine)
                    If Cnt = 0 Then
                        Cnt = -1
                    Else
                        ReDim Preserve List_id(UBound(List_id) + 1)
                        List_id(UBound(List_id)) = List_id_n
                        list_count = list_count + 1
                    End If
                Loop
                sr.Close()
                sr.Dispose()

                OpenSE4("SELECT * FROM [tbl_list_name] ;")
                ' List_Type 2 selects the memberships compared and removed here. The add step
                ' still checks each id against tbl_list_name loaded into SE4 above.
                OpenSE("SELECT * FROM [qry_lists_editor_load] WHERE [person_id]=" & p_id & " AND List_Type = 2;")
                ReDim cur_id(MaxRowSE)
                For i = 0 To MaxRowSE
                    cur_id(i) = ViewSE("list_id", i)
                Next i

                For i = 0 To MaxRowSE
                    N_1 = cur_id(i)
                    out = 0
                    For N_2 = 0 To list_count
                        If N_1 = List_id(N_2) Then
                            out = -1
                            Exit For
                        End If
                    Next

                    If out = 0 Then
                        OpenSE2("SELECT * FROM [tbl_list_groups] WHERE [person_id]=" & p_id & " AND List_id =" & N_1 & ";")
                        If MaxRowSE2 > -1 Then
                            DeleteAllRowsSE2()
                            SaveSE2()
                        End If
                    End If
                Next i
                add_group = 0
                OpenSE3("tbl_list_groups")
                For N_2 = 0 To list_count
                    N_1 = List_id(N_2)
                    If Dtset_S_E4.Tables("QRY_1").Select("list_id = " & N_1).Length > 0 Then
                        out = 0
                        For i = 0 To MaxRowSE
                            If N_1 = cur_id(i) Then
                                out = -1
                                Exit For
                            End If
                        Next i
                        If out = 0 Then
                            add_group = -1
                            AddRowSE3()
                            RowDataSE3("person_id", p_id)
                            RowDataSE3("list_id", N_1)
                            RowDataSE3("forced_list", 0)
                            RowDataSE3("forced_person", 0)
                            UpdateRowSE3()
                        End If
                    End If

                Next
                ' As in the email method, the added rows are saved only if any were added, after
                ' the deletions were already saved one list at a time.
                If add_group = -1 Then
                    SaveSE3()
                End If
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(56, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual SMS", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the person's relationship rows from the update file, one relationship per data line
    ''' written as setupId,personId,personId and so on. For each line, the first value is mapped and
    ''' checked against the setup rows, and a new key comes from get_unique_id. One tbl_Relationship
    ''' row is written with a running R_position, plus one tbl_Relationship_People row for each
    ''' listed person found in tbl_people.
    ''' </summary>
    Public Sub Record_Personal_Relationship(fl As String, Area As Integer)
        Try
            Dim out, i, p_id, R_id, unique_Id, kn As Integer
            Dim a As String
            Dim Cnt As Integer
            Dim re_id() As String

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                OpenSE("SELECT * FROM [tbl_Relationship] WHERE [person_id]=" & p_id & ";")
                OpenSE2("SELECT * FROM [tbl_Relationship_setup];")
                ' tbl_people is loaded into SE4 only to check the connected person ids.
                OpenSE4("SELECT * FROM [tbl_people];")
                DeleteAllRowsSE()
                ' Cnt numbers positions from 1. Here kn, not Cnt, marks the skipped header line.
                Cnt = 1
                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    a = sr.ReadLine
                    If kn = 0 Then
                        kn = -1
                    Else
                        re_id = a.Split(",")
                        AddRowSE()
                        R_id = Get_Relationship_Setup_id(Val(re_id(0)))
                        If Dtset_S_E2.Tables("QRY_1").Select("relationship_id = " & R_id).Length > 0 Then

                            ' If no unique key can be obtained, neither the relationship row nor
                            ' its people are written for this line.
                            If get_unique_id(unique_Id, Uid.Relationship) = -1 Then
                                RowDataSE("relationship_id", R_id)
                                RowDataSE("person_id", p_id)
                                RowDataSE("Relationship_key_id", unique_Id)
                                RowDataSE("R_position", Cnt)
                                UpdateRowSE()
                                ' The position advances only for lines that were stored, so stored
                                ' positions stay consecutive.
                                Cnt = Cnt + 1

                                OpenSE3("tbl_Relationship_People")
                                Dim p_cont_id As Integer
                                ' A failure while adding connected people is logged as code 57,
                                ' and processing moves on to the next line instead of abandoning
                                ' the whole update.
                                Try
                                    For i = 1 To UBound(re_id)
                                        p_cont_id = Val(re_id(i))
                                        If Dtset_S_E4.Tables("QRY_1").Select("person_id = " & p_cont_id).Length > 0 Then
                                            AddRowSE3()
                                            RowDataSE3("Relationship_key_id", unique_Id)
                                            RowDataSE3("Person_connected_id", p_cont_id)
                                            UpdateRowSE3()
                                        End If
                                    Next
                                Catch ex As Exception
                                    Error_Record(57, ex)
                                End Try
                            End If
                            ' Both sets are saved for each line, so the people rows written under
                            ' this key are stored along with their relationship row.
                            SaveSE()
                            SaveSE3()
                        End If
                    End If
                Loop
                SaveSE()
                sr.Close()
                sr.Dispose()
                ' The timestamp is refreshed after the final save, even if some lines were
                ' skipped.
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(58, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Relationship", ex, "", 0)
        End Try
    End Sub
    'Individual Medical
    Public Sub Record_Personal_Medical(fl As String, Area As Integer)
        ' Rebuilds the person's medical rows from data lines of the form setupId,notes, where the
        ' notes encode commas as $@# and line breaks as !%#. Rows are numbered by M_position from
        ' 1, and only setup ids found in the setup table are stored.
        Try
            Dim s_Notes As String = ""
            Dim out, p_id, i, M As Integer
            Dim a As String
            Dim Cnt As Integer
            Dim m_id As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If

            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then

                OpenSE("SELECT * FROM [tbl_medical] WHERE [person_id]=" & p_id & ";")
                OpenSE2("SELECT * FROM [tbl_medical_setup];")
                DeleteAllRowsSE()
                Cnt = 1
                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    a = sr.ReadLine
                    ' i is used only as the header flag here, so the first line is skipped.
                    If i = 0 Then
                        i = -1
                    Else
                        For M = 1 To Len(a)
                            If Mid(a, M, 1) = "," Then
                                m_id = Get_Medical_Setup_id(Val(Left(a, M - 1)))
                                Try
                                    ' Right1 is asked for the Len - M characters after the comma.
                                    ' On a trailing comma that count is zero, and any exception
                                    ' leaves the notes empty.
                                    s_Notes = Right1(a, Len(a) - M)
                                Catch ex As Exception
                                    s_Notes = ""
                                End Try
                            End If
                        Next
                        If Dtset_S_E2.Tables("QRY_1").Select("medical_id = " & m_id).Length > 0 Then
                            AddRowSE()
                            ' Decoding happens after the split, so encoded commas inside the notes
                            ' never affect it.
                            Dim Mn As String = s_Notes.Replace("$@#", ",").Replace("!%#", vbCrLf)
                            RowDataSE("M_position", Cnt)
                            RowDataSE("medical_id", m_id)
                            RowDataSE("person_id", p_id)
                            RowDataSE("Medical_Notes", Mn)
                            UpdateRowSE()
                            Cnt = Cnt + 1
                        End If
                    End If
                Loop
                ' All rows are saved in one call after the loop, replacing the cleared ones.
                SaveSE()
                sr.Close()
                sr.Dispose()

                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(59, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Medical", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces only the person's tbl_ministry rows with Ministry_Type 2, using one ministry id per
    ''' data line. Rows of other types are left untouched because the query limits SE to type 2
    ''' before DeleteAllRowsSE.
    ''' </summary>
    Public Sub Record_Personal_Potential(fl As String, Area As Integer)
        Try
            Dim out, i, p_id, Cnt, m_id As Integer
            Dim a As String

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                OpenSE("SELECT * FROM [tbl_ministry] WHERE [person_id]=" & p_id & " And Ministry_Type=2;")
                OpenSE2("SELECT * FROM [tbl_ministry_setup];")
                DeleteAllRowsSE()
                Cnt = 1
                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    a = sr.ReadLine
                    If i = 0 Then
                        i = -1
                    Else
                        m_id = Get_Ministry_Setup_id(Val(a))
                        If Dtset_S_E2.Tables("QRY_1").Select("ministry_id = " & m_id).Length > 0 Then
                            AddRowSE()
                            RowDataSE("ministry_id", m_id)
                            RowDataSE("ministry_type", 2)
                            RowDataSE("person_id", p_id)
                            RowDataSE("m_position", Cnt)
                            UpdateRowSE()
                            Cnt = Cnt + 1
                        End If
                    End If
                Loop
                SaveSE()
                sr.Close()
                sr.Dispose()
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(60, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Potential Ministries", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the potential ministry method, but limited to Ministry_Type 1 and logged as code 61.
    ''' </summary>
    Public Sub Record_Personal_Active(fl As String, Area As Integer)
        Try
            Dim out, i, p_id, Cnt, m_id As Integer
            Dim a As String

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                ' Only type 1 rows are loaded, so the clear below cannot remove type 2 rows.
                OpenSE("SELECT * FROM [tbl_ministry] WHERE [person_id]=" & p_id & " And Ministry_Type=1;")
                OpenSE2("SELECT * FROM [tbl_ministry_setup];")
                DeleteAllRowsSE()
                Cnt = 1
                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    a = sr.ReadLine
                    If i = 0 Then
                        i = -1
                    Else
                        m_id = Get_Ministry_Setup_id(Val(a))
                        If Dtset_S_E2.Tables("QRY_1").Select("ministry_id = " & m_id).Length > 0 Then
                            AddRowSE()
                            RowDataSE("ministry_id", m_id)
                            RowDataSE("ministry_type", 1)
                            RowDataSE("person_id", p_id)
                            RowDataSE("m_position", Cnt)
                            UpdateRowSE()
                            Cnt = Cnt + 1
                        End If
                    End If
                Loop
                SaveSE()
                sr.Close()
                sr.Dispose()
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(61, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Active Ministries", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the person's single occupation from New_Data(5) without reading the file body. A value
    ''' of -1 removes the row, and any other value becomes the occupation_id of the existing row 0
    ''' or of a new row.
    ''' </summary>
    Public Sub Record_Personal_Occupation(fl As String, Area As Integer)
        Try
            Dim out, p_id, opt_id, Crnt_opt_id As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then

                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                OpenSE("SELECT * FROM [tbl_occupation] WHERE [person_id]=" & p_id & ";")
                ' The sent value is mapped through Get_Occupation_Record_Setup_id, and nothing
                ' changes unless that setup row exists.
                OpenSE2("SELECT * FROM [tbl_occupation_setup] where occupation_id =" & Get_Occupation_Record_Setup_id(Val(New_Data(5))) & ";")
                If MaxRowSE2 > -1 Then
                    ' The -1 removal test sits inside the setup check, so it runs only when the
                    ' mapped id for -1 has a setup row.
                    If Val(New_Data(5)) = -1 Then
                        If MaxRowSE <> -1 Then
                            DeleteAllRowsSE()
                        End If
                    Else
                        If MaxRowSE = -1 Then
                            AddRowSE()
                            RowDataSE("Person_id", p_id)
                            RowDataSE("occupation_id", Get_Occupation_Record_Setup_id(Val(New_Data(5))))
                            UpdateRowSE()
                        Else
                            ' Only row 0 is edited, and any further rows for the person stay as
                            ' they are.
                            EditSE("occupation_id", 0, Get_Occupation_Record_Setup_id(Val(New_Data(5))))
                        End If
                    End If

                    SaveSE()
                    ' Area 12 is passed instead of the Area argument, and the timestamp is
                    ' refreshed only when the setup row existed.
                    Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, 12)

                End If

            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(62, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Occupation", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Syncs the person's groups with the list of group ids in the file. Groups the person has left
    ''' get their open history rows closed, newly joined groups get a history row opened, and then
    ''' the person's tbl_group rows are rewritten in file order with g_position starting at 1.
    ''' </summary>
    Public Sub Record_Personal_Group(fl As String, Area As Integer)
        Try
            Dim a As String
            Dim out, i, p_id As Integer
            Dim Cnt As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                Dim f_ids(-1) As Integer


                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    ' Each line passes through Val twice: first into the string a, then again
                    ' before Get_Groups_Record_Setup_id maps it.
                    a = Val(sr.ReadLine)
                    If Cnt = 0 Then
                        Cnt = -1
                    Else
                        ReDim Preserve f_ids(UBound(f_ids) + 1)
                        f_ids(UBound(f_ids)) = Get_Groups_Record_Setup_id(Val(a))
                    End If
                Loop
                sr.Close()
                sr.Dispose()

                Dim g_id As Integer
                Dim add As Integer

                p_id = Get_Correct_Person_id(Val(New_Data(4)))
                OpenSE("SELECT * FROM [tbl_group] WHERE [person_id]=" & p_id & ";")
                OpenSE2("SELECT * FROM [tbl_group_setup];")
                ' First pass: any current group missing from f_ids is treated as left.
                For i = 0 To MaxRowSE
                    g_id = ViewSE("group_id", i)
                    add = 0
                    For N_2 = 0 To UBound(f_ids)
                        If g_id = f_ids(N_2) Then
                            add = -1
                            Exit For
                        End If
                    Next
                    If add = 0 Then
                        Remove_History_To_Group(g_id, p_id)
                    End If
                Next

                Dim p_g_id As Integer
                Dim g_i As Integer
                Dim g_Cnt As Integer


                ' Second pass: any file group missing from the current rows is treated as joined.
                ' This pass must run before DeleteAllRowsSE, because it reads the current rows
                ' through ViewSE.
                For g_i = 0 To UBound(f_ids)
                    p_g_id = f_ids(g_i)
                    add = 0
                    For i = 0 To MaxRowSE
                        g_id = ViewSE("group_id", i)
                        If g_id = p_g_id Then
                            add = -1
                            Exit For
                        End If
                    Next
                    If add = 0 Then
                        'Add Person to Group
                        Add_History_To_Group(p_g_id, p_id)
                    End If
                Next

                ' The current rows are cleared and rewritten from f_ids, so positions follow the
                ' file order, and an id repeated in the file gets two rows.
                DeleteAllRowsSE()

                g_Cnt = 1
                For g_i = 0 To UBound(f_ids)
                    AddRowSE()
                    p_g_id = f_ids(g_i)
                    RowDataSE("group_id", p_g_id)
                    RowDataSE("person_id", p_id)
                    RowDataSE("g_position", g_Cnt)
                    UpdateRowSE()
                    g_Cnt = g_Cnt + 1
                Next
                SaveSE()
                ' Area 15 is used for the timestamp instead of the Area argument.
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, 15)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(63, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Group", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Called by the group method for each group the person has left. Errors are logged as code 64.
    ''' </summary>
    Public Sub Remove_History_To_Group(group_id As Integer, person_id As Integer)
        Try

            ' This closes every open history row for this group and person, saving after each one.
            OpenSE4("SELECT * FROM [tbl_group_history] WHERE [group_id]=" & Trim(Str(group_id)) & " AND [Person_id]=" & Trim(Str(person_id)) & " AND [date_out] IS NULL;")
            Dim T As String
            For i = 0 To MaxRowSE4
                ' The time is taken for each row. Once date_out is set, the row no longer matches
                ' the null filter on later calls.
                T = Date_Short_Time(Date.Now)
                EditSE4("date_out", i, T)
                EditSE4("completed", i, 1)
                SaveSE4()
            Next
        Catch ex As Exception
            Error_Record(64, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Group History", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a history row for a person joining a group, with date_in set to now and a key from
    ''' get_unique_id. date_out is not set, so Remove_History_To_Group can close the row later. If
    ''' no key is obtained, nothing is written.
    ''' </summary>
    Public Sub Add_History_To_Group(group_id As Integer, person_id As Integer)
        Try
            Dim history_id As Integer
            ' SE4 is opened with a table name rather than a SELECT, as OpenSE3 is elsewhere, for
            ' appending.
            OpenSE4("[tbl_group_history]")
            If get_unique_id(history_id, Uid.Group_history) = -1 Then
                AddRowSE4()
                Dim T As String = Date_Short_Time(Date.Now)
                RowDataSE4("date_in", T)
                RowDataSE4("history_id", history_id)
                RowDataSE4("group_id", group_id)
                RowDataSE4("person_id", person_id)
                UpdateRowSE4()
                SaveSE4()
            End If
        Catch ex As Exception
            Error_Record(65, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Add Group History", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the person's status rows with one status id per data line. Each id is mapped
    ''' through Get_Status_Record_Setup_id, kept only if found in the setup table, and numbered by
    ''' S_position from 1.
    ''' </summary>
    Public Sub Record_Personal_Status(fl As String, Area As Integer)
        Try
            Dim out, i, p_id, Cnt, s_id As Integer
            Dim a As String
            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                OpenSE("SELECT * FROM [tbl_status] WHERE [person_id]=" & p_id & ";")
                OpenSE2("SELECT * FROM [tbl_status_setup];")
                DeleteAllRowsSE()
                Cnt = 1
                Dim sr As New StreamReader(Update_Unpack_Folder & fl)
                Do While sr.Peek <> -1
                    a = sr.ReadLine
                    ' i only flags the header line, which is skipped.
                    If i = 0 Then
                        i = -1
                    Else
                        s_id = Get_Status_Record_Setup_id(Val(a))
                        If Dtset_S_E2.Tables("QRY_1").Select("status_id = " & s_id).Length > 0 Then
                            AddRowSE()
                            RowDataSE("status_id", s_id)
                            RowDataSE("person_id", p_id)
                            RowDataSE("S_position", Cnt)
                            UpdateRowSE()
                            Cnt = Cnt + 1
                        End If
                    End If
                Loop
                ' One save after the loop commits the cleared rows and the new ones together.
                SaveSE()
                sr.Close()
                sr.Dispose()
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, Area)
            End If
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(66, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Status", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the person's single personal details row straight from header fields New_Data(5) to
    ''' New_Data(25). The row is inserted when the person has none, and row 0 is edited otherwise.
    ''' </summary>
    Public Sub Record_Personal_Details(fl As String, Area As Integer)
        Try
            Dim out As Integer
            Dim p_id As Integer

            If Update_Common.Retrieve_Individual_Data(fl, Area) = -1 Then
                If New_Data(3) <> Time_Stamp Then
                    If Update_Common.Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Update_Common.Handle_DB_Conflicts(fl, Area) = -1 Then
                            Exit Sub
                        End If
                    End If
                Else
                    Update_Common.Record_Memory(Area)
                End If
            End If
            If out = -1 Then Exit Sub
            p_id = Get_Correct_Person_id(Val(New_Data(4)))
            If Update_Common.Test_Person_Exists(p_id) = -1 Then
                ' Fix_Cloud_Comma is applied only to the text fields 5 to 15. Fields 16 to 25 are
                ' flags that Val turns into numbers.
                For i = 5 To 15
                    New_Data(i) = Fix_Cloud_Comma(New_Data(i))
                Next
                OpenSE("SELECT * FROM [tbl_personal_details] WHERE [person_id]=" & p_id & ";")
                ' Field order is 5 gender, 6 title, 7 middle name, 8 birthdate, 9 other surname,
                ' 10 to 14 phones and emails, 15 school year, and 16 to 25 hidden flags. The add
                ' and edit branches must keep the same mapping.
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Person_id", p_id)
                    RowDataSE("Gender", Val(New_Data(5)))
                    RowDataSE("Title", New_Data(6))
                    RowDataSE("middle_name", New_Data(7))
                    RowDataSE("Birthdate", New_Data(8))
                    RowDataSE("other_surname", New_Data(9))
                    RowDataSE("Mobile_phone", New_Data(10))
                    RowDataSE("Personal_email", New_Data(11))
                    RowDataSE("business_phone", New_Data(12))
                    RowDataSE("business_fax", New_Data(13))
                    RowDataSE("business_email", New_Data(14))
                    RowDataSE("School_Year", Val(New_Data(15)))
                    RowDataSE("Bussiness_hidden", Val(New_Data(16)))
                    RowDataSE("Title_hidden", Val(New_Data(17)))
                    RowDataSE("middle_hidden", Val(New_Data(18)))
                    RowDataSE("birthdate_hidden", Val(New_Data(19)))
                    RowDataSE("surname_hidden", Val(New_Data(20)))
                    RowDataSE("mobile_hidden", Val(New_Data(21)))
                    RowDataSE("email_hidden", Val(New_Data(22)))
                    RowDataSE("bussiness_phone_hidden", Val(New_Data(23)))
                    RowDataSE("Bussiness_fax_hidden", Val(New_Data(24)))
                    RowDataSE("bussiness_email_hidden", Val(New_Data(25)))
                    UpdateRowSE()
                Else
                    EditSE("Gender", 0, Val(New_Data(5)))
                    EditSE("Title", 0, New_Data(6))
                    EditSE("middle_name", 0, New_Data(7))
                    EditSE("Birthdate", 0, New_Data(8))
                    EditSE("other_surname", 0, New_Data(9))
                    EditSE("Mobile_phone", 0, New_Data(10))
                    EditSE("Personal_email", 0, New_Data(11))
                    EditSE("business_phone", 0, New_Data(12))
                    EditSE("business_fax", 0, New_Data(13))
                    EditSE("business_email", 0, New_Data(14))
                    EditSE("School_Year", 0, Val(New_Data(15)))
                    EditSE("Bussiness_hidden", 0, Val(New_Data(16)))
                    EditSE("Title_hidden", 0, Val(New_Data(17)))
                    EditSE("middle_hidden", 0, Val(New_Data(18)))
                    EditSE("birthdate_hidden", 0, Val(New_Data(19)))
                    EditSE("surname_hidden", 0, Val(New_Data(20)))
                    EditSE("mobile_hidden", 0, Val(New_Data(21)))
                    EditSE("email_hidden", 0, Val(New_Data(22)))
                    EditSE("bussiness_phone_hidden", 0, Val(New_Data(23)))
                    EditSE("Bussiness_fax_hidden", 0, Val(New_Data(24)))
                    EditSE("bussiness_email_hidden", 0, Val(New_Data(25)))
                End If
                SaveSE()

                ' Area 11 is passed for the timestamp instead of the Area argument.
                Update_Time_Stamp.Individual_Groups_TimeStamp(p_id, 11)
            End If
            ' As in every Record_ method, the update file is removed after saving, or when the
            ' person is missing. Only the conflict exit and an exception leave it in place.
            Update_Common.Delete_update_File(fl)
            Update_Common.Cloud_Main_Db_Update()
        Catch ex As Exception
            Error_Record(67, ex)
            If Startup_Shutdown.allow_Errors = -1 Then Error_Control.err("Individual Personal Details", ex, "", 0)
        End Try
    End Sub

End Module
