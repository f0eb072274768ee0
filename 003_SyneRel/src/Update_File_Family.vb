' Applies incoming family update files from Update_Unpack_Folder to the local tables and to the
' family portrait and note-book folders. Except for the delete routine, each routine first calls
' Retrieve_Family_Data to fill the shared New_Data array and Surname_Id. When New_Data(3) equals
' Time_Stamp it calls Record_Memory; otherwise a conflict handler may stop it early. Next, if
' Test_Surname_Exists passes, it writes through the SE helpers (OpenSE, row edits, SaveSE) and
' stamps the family with Family_Groups_TimeStamp. It then deletes the update file with
' Delete_update_File and calls the cloud update routines. Inside the CSV text, "$@#" stands for a
' comma and "!%#" for a line break.
Imports System.IO

Module Update_File_Family
    ''' <summary>
    ''' Paths that Record_Family_Delete_File removes, rebuilt for each batch: first the portrait
    ''' files, then the note-book files. ReDim without Preserve clears the earlier batch.
    ''' </summary>
    Dim local_path_file() As String
    Dim Dest_path_file() As String

#Region "Review File Updates"

#Region "Family File"

#Region "Delete"
    ''' <summary>
    ''' Removes a whole family. It reads the person ids from the update, returns any loaned library
    ''' assets, and erases each person's care records. It then deletes the portrait and note files
    ''' and finally the surname row. Surname_Id must already be set before the call, because it is
    ''' tested before any update data is read.
    ''' </summary>
    Public Sub Record_Family_Delete_File(ByVal fl As String, ByVal Area As Integer)
        Dim criteria As String, i As Integer, Found_Match As Integer
        Dim Current_person As Integer, Pos As Integer

        Try


            ' This test runs before Retrieve_Family_Data, so it checks the Surname_Id left by
            ' earlier code. Zero means no family is selected, and nothing is touched.
            If Surname_Id = 0 Then Exit Sub
            ' The flag is raised before any delete happens, so it stays at -1 even if a later step
            ' fails into the Catch block.
            Family_File_Deleted = -1
            criteria = ""
            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                End If
            End If
            Get_Family_Names(family_deleted_details)

            ' need to get the details to delete earlier
            '' retrieve patch
            Dim care_patch As Integer = 0
            Dim k_Id() As Integer = New Integer() {}
            ' Every New_Data item from index 4 up is taken as a person id. For example, with
            ' UBound(New_Data) = 6, k_Id becomes {New_Data(4), New_Data(5), New_Data(6)} and
            ' care_patch ends at 3.
            For i = 4 To UBound(New_Data)
                ReDim Preserve k_Id(UBound(k_Id) + 1)
                k_Id(care_patch) = New_Data(i)
                care_patch = care_patch + 1
            Next
            ' With no person ids the routine stops here, before the criteria string is built. An
            ' empty list would otherwise give the clause "(  )", and the surname row and files
            ' stay untouched.
            If care_patch = 0 Then Exit Sub


            'do deletes where posible

            For i = 0 To UBound(k_Id)

                Current_person = k_Id(i)
                ' Found_Match starts at 0, the Integer default, so only the first id is written
                ' without the OR prefix. Ids 11, 12 and 13 give "( [person_id] = 11 OR [person_id]
                ' = 12 OR [person_id] = 13 )".
                If Found_Match = 0 Then
                    criteria = "[person_id] = " & Current_person
                    Found_Match = -1
                Else
                    criteria = criteria & " OR [person_id] = " & Current_person
                End If

            Next
            criteria = "( " & criteria & " )"

            ' Every loan held by these people is undone. Each loaned asset row gets status 1 and
            ' is saved one at a time, and then all the matching loan rows are removed together.
            ' Current_person is reused here to hold the asset_id, not a person.
            OpenSE("SELECT * FROM [tbl_library_loan] WHERE " & criteria & ";")
            If MaxRowSE > -1 Then
                For i = 0 To MaxRowSE
                    Current_person = ViewSE("asset_id", i)
                    OpenSE2("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & Current_person & ";")
                    ' Row 0 of the SE2 set is the single asset row selected by asset_id on the
                    ' line above.
                    EditSE2("status", 0, 1)
                    SaveSE2()
                Next
                DeleteAllRowsSE()
                SaveSE()
            End If

            For i = 0 To UBound(k_Id)
                Current_person = k_Id(i)
                'now the care plus details
                Pos = 0
                ' Only positive ids are passed on. Pos stays 0, which makes
                ' delete_care_plus_records drop every care row of the person instead of rows for
                ' one compliance_id.
                If k_Id(i) > 0 Then
                    'stays as it is so we can use later
                    Call delete_care_plus_records(k_Id(i), Pos)
                End If

            Next
            ' The upper bound is UBound(k_Id) + 3, which gives three family portraits (A, B, C)
            ' plus one slot per person. For example, 3 people give UBound 2, a bound of 5 and six
            ' slots, indexes 0 to 5.
            ReDim local_path_file(2 + UBound(k_Id) + 1)
            ReDim Dest_path_file(2 + UBound(k_Id) + 1)
            local_path_file(0) = Portrait_Path & "A" & Surname_Id & ".jpg"
            local_path_file(1) = Portrait_Path & "B" & Surname_Id & ".jpg"
            local_path_file(2) = Portrait_Path & "C" & Surname_Id & ".jpg"

            For i = 0 To UBound(k_Id)
                local_path_file(i + 3) = Portrait_Path & k_Id(i) & ".jpg"
            Next

            ' Missing files are skipped. If File.Delete throws, for example on a locked file,
            ' control jumps to the Catch block, and the note files and the surname row below are
            ' left in place.
            For i = 0 To UBound(local_path_file)
                If File.Exists(local_path_file(i)) = True Then
                    File.Delete(local_path_file(i))
                End If
            Next

            ' The upper bound is UBound(k_Id) + 2: the G and V family note books plus one per
            ' person. For 3 people the slots are indexes 0 to 4.
            ReDim local_path_file(1 + UBound(k_Id) + 1)
            ReDim Dest_path_file(1 + UBound(k_Id) + 1)
            local_path_file(0) = Note_Book_Path & "G" & Surname_Id & ".fll"
            local_path_file(1) = Note_Book_Path & "V" & Surname_Id & ".fll"

            For i = 0 To UBound(k_Id)
                local_path_file(i + 2) = Note_Book_Path & k_Id(i) & ".fll"
            Next

            For i = 0 To UBound(local_path_file)
                If File.Exists(local_path_file(i)) = True Then
                    File.Delete(local_path_file(i))
                End If
            Next

            ' The surname row is removed last, after everything that hangs off it. Surname_Id is
            ' then reset to 0, so a repeat call stops at the first test.
            OpenSE("SELECT * FROM [tbl_surname] WHERE [Surname_ID]=" & Surname_Id & ";")
            DeleteAllRowsSE()
            SaveSE()
            Surname_Id = 0
            Call Cloud_Main_Db_Update()

        Catch ex As Exception
            ' The error is always logged with code 37. The message is shown only when allow_Errors
            ' is -1, the same pattern every routine here uses with its own code.
            Call Error_Record(37, ex)
            If allow_Errors = -1 Then err("Family Delete", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes one person's care documents and the rows in sixteen care tables. When id_to_do is 0
    ''' it deletes all of the person's rows; otherwise it deletes only the rows with that
    ''' compliance_id. With On Error Resume Next, a failing file or table does not stop the
    ''' remaining deletes.
    ''' </summary>
    Public Sub delete_care_plus_records(ByVal current_person As Integer, ByVal id_to_do As Integer)
        On Error Resume Next
        Dim sql As String
        Dim full_docuemnt_path As String, j As Integer, k As Integer
        If id_to_do = 0 Then
            sql = "SELECT * FROM tbl_careplus_store_document WHERE [person_id] =" & current_person & ";"
        Else
            sql = "SELECT * FROM tbl_careplus_store_document WHERE [compliance_id]=" & id_to_do & " AND [person_id] =" & current_person & ";"
        End If
        ' The document files are deleted first because their names come from
        ' tbl_careplus_store_document, and that table's rows are removed in the loop below (its
        ' fifth entry). Each stored file_name is joined to CarePlus_Path.
        OpenSV(sql)
        For j = 0 To MaxRowSV
            full_docuemnt_path = CarePlus_Path & ViewSV("file_name", j)
            If File.Exists(full_docuemnt_path) = True Then File.Delete(full_docuemnt_path)
        Next
        Dim table_name() As String = {"Tbl_CarePlus_Store_status", "Tbl_CarePlus_incident_records", "Tbl_CarePlus_Store_reviews", "Tbl_CarePlus_audit_incident", "Tbl_CarePlus_store_document", "Tbl_CarePlus_store_comment", "Tbl_CarePlus_referee_records", "Tbl_CarePlus_store_procedure", "Tbl_CarePlus_audit_status", "Tbl_CarePlus_store_event", "Tbl_CarePlus_application_records", "Tbl_CarePlus_audit_risk", "Tbl_CarePlus_audit_review", "Tbl_CarePlus_store_risk", "tbl_careplus_store_active_people", "tbl_careplus_store_notes"}

        ' The bound 15 matches the sixteen names in table_name. Adding or removing a table means
        ' changing this bound as well.
        For k = 0 To 15
            If id_to_do = 0 Then
                sql = "SELECT * FROM " & table_name(k) & " WHERE [person_id] =" & current_person & ";"
            Else
                sql = "SELECT * FROM " & table_name(k) & " WHERE [compliance_id]=" & id_to_do & " AND [person_id] =" & current_person & ";"
            End If
            ' The same WHERE clause as the document query is used, so the person and compliance
            ' filter is the same for every table.
            OpenSE(sql)
            DeleteAllRowsSE()
            SaveSE()

        Next
    End Sub

#End Region

#Region "Edit"
    ''' <summary>
    ''' Applies an "Add" or "Delete" of family portrait A. New_Data(4) holds the action and
    ''' New_Data(5) holds the unpacked image name. When the timestamps differ and
    ''' Confirm_User_Not_In_Conflict returns -1, a -1 from Handle_Extra_Conflicts ends the routine
    ''' before anything is written. The update file then stays in place.
    ''' </summary>
    Public Sub Record_Family_Portrait_A(ByVal fl As String, ByVal Area As Integer)
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_Extra_Conflicts(fl, New_Data(5), Area) = -1 Then Exit Sub
                    End If
                End If
            End If

            If Test_Surname_Exists(Surname_Id) = -1 Then
                If New_Data(4) = "Add" Then
                    ' Unpack_File_Path returns Nothing for any name that does not resolve inside
                    ' the unpack folder, so Add copies only files from there. The True argument
                    ' overwrites an existing portrait.
                    Dim src_file As String = Unpack_File_Path(New_Data(5))
                    If src_file IsNot Nothing AndAlso File.Exists(src_file) = True Then
                        File.Copy(src_file, Portrait_Path & "A" & Surname_Id & ".jpg", True)
                    End If

                End If
                If New_Data(4) = "Delete" Then
                    If File.Exists(Portrait_Path & "A" & Surname_Id & ".jpg") = True Then
                        ' A failed delete of the old portrait is ignored, so the update is still
                        ' consumed and the cloud calls still run.
                        Try
                            File.Delete(Portrait_Path & "A" & Surname_Id & ".jpg")
                        Catch ex As Exception

                        End Try
                    End If
                End If
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            ' The update file and its unpacked image are removed even when Test_Surname_Exists
            ' fails. An update for a family that is not present is therefore dropped, not retried.
            Call Delete_update_File(fl)
            ' When Unpack_File_Path returns Nothing, File.Delete throws ArgumentNullException, and
            ' the empty Catch absorbs it.
            Try
                File.Delete(Unpack_File_Path(New_Data(5)))
            Catch ex As Exception

            End Try
            ' The portrait change is reported to the cloud before the main database update.
            Call Cloud_Portrait_Change_Update()
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(38, ex)
            If allow_Errors = -1 Then err("Family Portrait A", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Portrait B follows the same steps as portrait A, with a "B" file prefix and error code 39.
    ''' </summary>
    Public Sub Record_Family_Portrait_B(ByVal fl As String, ByVal Area As Integer)
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_Extra_Conflicts(fl, New_Data(5), Area) = -1 Then Exit Sub
                    End If
                End If
            End If

            If Test_Surname_Exists(Surname_Id) = -1 Then
                If New_Data(4) = "Add" Then
                    Dim src_file As String = Unpack_File_Path(New_Data(5))
                    If src_file IsNot Nothing AndAlso File.Exists(src_file) = True Then
                        File.Copy(src_file, Portrait_Path & "B" & Surname_Id & ".jpg", True)
                    End If

                End If
                If New_Data(4) = "Delete" Then
                    If File.Exists(Portrait_Path & "B" & Surname_Id & ".jpg") = True Then
                        Try
                            File.Delete(Portrait_Path & "B" & Surname_Id & ".jpg")
                        Catch ex As Exception

                        End Try
                    End If
                End If
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Try
                File.Delete(Unpack_File_Path(New_Data(5)))
            Catch ex As Exception

            End Try
            Call Cloud_Portrait_Change_Update()
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(39, ex)
            If allow_Errors = -1 Then err("Family Portrait B", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Portrait C follows the same steps as portrait A, with a "C" file prefix and error code 40.
    ''' </summary>
    Public Sub Record_Family_Portrait_C(ByVal fl As String, ByVal Area As Integer)
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_Extra_Conflicts(fl, New_Data(5), Area) = -1 Then Exit Sub
                    End If
                End If
            End If

            If Test_Surname_Exists(Surname_Id) = -1 Then
                If New_Data(4) = "Add" Then
                    Dim src_file As String = Unpack_File_Path(New_Data(5))
                    If src_file IsNot Nothing AndAlso File.Exists(src_file) = True Then
                        File.Copy(src_file, Portrait_Path & "C" & Surname_Id & ".jpg", True)
                    End If

                End If
                If New_Data(4) = "Delete" Then
                    If File.Exists(Portrait_Path & "C" & Surname_Id & ".jpg") = True Then
                        Try
                            File.Delete(Portrait_Path & "C" & Surname_Id & ".jpg")
                        Catch ex As Exception

                        End Try
                    End If
                End If
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Try
                File.Delete(Unpack_File_Path(New_Data(5)))
            Catch ex As Exception

            End Try
            Call Cloud_Portrait_Change_Update()
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(40, ex)
            If allow_Errors = -1 Then err("Family Portrait C", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Adds or deletes the family's visitation note book, stored as "V" &amp; Surname_Id &amp;
    ''' ".fll" in Note_Book_Path. It follows the portrait steps but reports through
    ''' Cloud_Notes_Change_Update.
    ''' </summary>
    Public Sub Record_Family_Visitation_Notes(ByVal fl As String, ByVal Area As Integer)
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_Extra_Conflicts(fl, New_Data(5), Area) = -1 Then Exit Sub
                    End If
                End If
            End If

            If Test_Surname_Exists(Surname_Id) = -1 Then
                If New_Data(4) = "Add" Then
                    Dim src_file As String = Unpack_File_Path(New_Data(5))
                    If src_file IsNot Nothing AndAlso File.Exists(src_file) = True Then
                        File.Copy(src_file, Note_Book_Path & "V" & Surname_Id & ".fll", True)
                    End If

                End If
                If New_Data(4) = "Delete" Then
                    If File.Exists(Note_Book_Path & "V" & Surname_Id & ".fll") = True Then
                        Try
                            File.Delete(Note_Book_Path & "V" & Surname_Id & ".fll")
                        Catch ex As Exception

                        End Try
                    End If
                End If
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Try
                File.Delete(Unpack_File_Path(New_Data(5)))
            Catch ex As Exception

            End Try
            Call Cloud_Notes_Change_Update()
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(41, ex)
            If allow_Errors = -1 Then err("Family Visitation Notes", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Adds or deletes the family's general note book, "G" &amp; Surname_Id &amp; ".fll", in the
    ''' same way as the visitation note book.
    ''' </summary>
    Public Sub Record_Family_General_Notes(ByVal fl As String, ByVal Area As Integer)
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_Extra_Conflicts(fl, New_Data(5), Area) = -1 Then Exit Sub
                    End If
                End If
            End If

            If Test_Surname_Exists(Surname_Id) = -1 Then
                If New_Data(4) = "Add" Then
                    Dim src_file As String = Unpack_File_Path(New_Data(5))
                    If src_file IsNot Nothing AndAlso File.Exists(src_file) = True Then
                        File.Copy(src_file, Note_Book_Path & "G" & Surname_Id & ".fll", True)
                    End If

                End If
                If New_Data(4) = "Delete" Then
                    If File.Exists(Note_Book_Path & "G" & Surname_Id & ".fll") = True Then
                        Try
                            File.Delete(Note_Book_Path & "G" & Surname_Id & ".fll")
                        Catch ex As Exception

                        End Try
                    End If
                End If
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Try
                File.Delete(Unpack_File_Path(New_Data(5)))
            Catch ex As Exception

            End Try
            Call Cloud_Notes_Change_Update()
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(42, ex)
            If allow_Errors = -1 Then err("Family General Notes", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the family's visitation target. No file comes with this update, so conflicts go to
    ''' Handle_DB_Conflicts, and a -1 from it ends the routine before any write.
    ''' </summary>
    Public Sub Record_Family_Visitation_Target(ByVal fl As String, ByVal Area As Integer)
        Dim i As Integer

        Try
            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If
            If Test_Surname_Exists(Surname_Id) = -1 Then


                ' Val turns the text into a number, and a non-numeric start gives 0. "12" stores a
                ' single row with target 12, while "0", "" or "-3" leave the family with no target
                ' row, because the old rows are always deleted first.
                i = Val(New_Data(4))
                OpenSE("SELECT * FROM [tbl_visitation_target] WHERE [Surname_ID]=" & Surname_Id & ";")
                DeleteAllRowsSE()
                If i > 0 Then
                    AddRowSE()
                    RowDataSE("surname_id", Surname_Id)
                    RowDataSE("target", i)
                    UpdateRowSE()
                End If
                SaveSE()
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(43, ex)
            If allow_Errors = -1 Then err("Family Visitation Targets", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Stores the family memo in tbl_file_memo. New_Data(5) holds the encoded text and New_Data(4)
    ''' the opening flag, where "1" stores 1 and anything else stores 0.
    ''' </summary>
    Public Sub Record_Family_Memo(ByVal fl As String, ByVal Area As Integer)
        Try
            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If
            If Test_Surname_Exists(Surname_Id) = -1 Then
                Dim s As String
                If Len(New_Data(5)) > 0 Then
                    ' The text is decoded before any test or write. "Call Ann$@# then Bob!%#Done"
                    ' becomes "Call Ann, then Bob", a line break, and "Done".
                    s = New_Data(5).Replace("$@#", ",")
                    New_Data(5) = s.Replace("!%#", vbCrLf)
                End If

                OpenSE("SELECT * FROM [tbl_file_memo] WHERE [surname_id]=" & Surname_Id & ";")
                ' With no existing row, a memo that is blank after Trim adds nothing. With an
                ' existing row, an empty memo deletes row 0; otherwise row 0 is edited in place,
                ' so only one memo row per family is kept.
                If MaxRowSE = -1 Then
                    If Len(Trim(New_Data(5))) > 0 Then
                        AddRowSE()
                        RowDataSE("surname_id", Surname_Id)
                        RowDataSE("memo_record", Trim(New_Data(5)))
                        If New_Data(4) = "1" Then
                            RowDataSE("memo_opening", 1)
                        Else
                            RowDataSE("memo_opening", 0)
                        End If
                        UpdateRowSE()
                    End If
                Else
                    If Len(New_Data(5)) = 0 Then
                        DeleteRowSE(0)
                    Else
                        EditSE("memo_record", 0, Trim(New_Data(5)))
                        If New_Data(4) = "1" Then
                            EditSE("memo_opening", 0, 1)
                        Else
                            EditSE("memo_opening", 0, 0)
                        End If
                    End If

                End If
                SaveSE()
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Call Cloud_Main_Db_Update()


        Catch ex As Exception
            Call Error_Record(44, ex)
            If allow_Errors = -1 Then err("Family Memo", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Loads visitation rows from the update CSV. The first line is skipped as a header. When
    ''' Append_Record is 0, the family's rows are replaced; otherwise a line is added only if no
    ''' existing row has the same five decoded fields.
    ''' </summary>
    Public Sub Record_Family_Visitation(ByVal fl As String, ByVal Area As Integer)
        Dim Temp As String, bline As Boolean
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If
            If Test_Surname_Exists(Surname_Id) = -1 Then
                OpenSE("SELECT * FROM [tbl_visitation] WHERE [surname_id]=" & Surname_Id & ";")

                If Append_Record = 0 Then
                    DeleteAllRowsSE()
                End If
                ' now adding the new rows of data
                Dim Found_Match As Integer
                Using FileReader As New System.IO.StreamReader(Update_Unpack_Folder & fl)

                Do While FileReader.Peek <> -1
                    Temp = FileReader.ReadLine()
                    If bline = False Then
                        bline = True
                    Else
                        ' The columns are date, requested_by, visitor, pre_comments and comments.
                        ' Real commas travel as "$@#", so splitting on "," gives exactly five
                        ' fields, and the two comment fields also turn "!%#" back into line
                        ' breaks.
                        Dim temp_line() As String = Temp.Split(","c)
                        Dim f1 As String = temp_line(1).Replace("$@#", ",")
                        Dim f2 As String = temp_line(2).Replace("$@#", ",")
                        Dim f3 As String = temp_line(3).Replace("$@#", ",")
                        Dim f4 As String = temp_line(4).Replace("$@#", ",")
                        Dim f3r As String = f3.Replace("!%#", vbCrLf)
                        Dim f4r As String = f4.Replace("!%#", vbCrLf)


                        If Append_Record = 0 Then

                            AddRowSE()
                            RowDataSE("surname_id", Surname_Id)
                            RowDataSE("Date1", temp_line(0))
                            RowDataSE("Requested_by", f1)
                            RowDataSE("visitor", f2)
                            RowDataSE("pre_comments", f3r)
                            RowDataSE("Comments", f4r)
                            UpdateRowSE()
                        Else
                            ' -1 means no matching row was found. The stored rows hold decoded
                            ' text, so the comparison uses the decoded values f1 to f4r and the
                            ' raw date.
                            Found_Match = -1
                            For j As Integer = 0 To MaxRowSE
                                If ViewSE("Date1", j) = temp_line(0) Then
                                    If ViewSE("Requested_by", j) = f1 Then
                                        If ViewSE("visitor", j) = f2 Then
                                            If ViewSE("pre_comments", j) = f3r Then
                                                If ViewSE("Comments", j) = f4r Then
                                                    Found_Match = 0
                                                    Exit For
                                                End If
                                            End If
                                        End If

                                    End If
                                End If
                            Next
                            If Found_Match = -1 Then
                                AddRowSE()
                                RowDataSE("surname_id", Surname_Id)
                                RowDataSE("Date1", temp_line(0))
                                RowDataSE("Requested_by", f1)
                                RowDataSE("visitor", f2)
                                RowDataSE("pre_comments", f3r)
                                RowDataSE("Comments", f4r)
                                UpdateRowSE()
                            End If


                        End If

                    End If

                Loop
                SaveSE()
                FileReader.Close()
                FileReader.Dispose()
                End Using
                Call Family_Groups_TimeStamp(Surname_Id, Area)

            End If

            Call Delete_update_File(fl)

            Call Cloud_Main_Db_Update()

        Catch ex As Exception
            Call Error_Record(45, ex)
            If allow_Errors = -1 Then err("Family Visitation", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Loads the other-contact list, with columns contact and phone, from the update CSV. It uses
    ''' the same header skip, replace-or-append rule and decoding as the visitation import.
    ''' </summary>
    Public Sub Record_Family_other_contact(ByVal fl As String, ByVal Area As Integer)
        Dim Temp As String, bline As Boolean, Csv_Data() As String
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If
            If Test_Surname_Exists(Surname_Id) = -1 Then
                OpenSE("SELECT * FROM [tbl_other_contact] WHERE [surname_id]=" & Surname_Id & ";")

                If Append_Record = 0 Then
                    DeleteAllRowsSE()
                End If
                ' now adding the new rows of data
                Dim Found_Match As Integer
                Using FileReader As New System.IO.StreamReader(Update_Unpack_Folder & fl)

                Do While FileReader.Peek <> -1
                    Temp = FileReader.ReadLine()
                    If bline = False Then
                        bline = True
                    Else
                        Csv_Data = Temp.Split(","c)
                        Dim f1 As String = Csv_Data(0).Replace("$@#", ",")
                        Dim f2 As String = Csv_Data(1).Replace("$@#", ",")

                        If Append_Record = 0 Then
                            AddRowSE()
                            RowDataSE("surname_id", Surname_Id)
                            RowDataSE("contact", f1)
                            RowDataSE("phone", f2)
                            UpdateRowSE()
                        Else
                            ' A contact counts as present only when both its decoded name and its
                            ' phone match an existing row.
                            Found_Match = -1
                            For j As Integer = 0 To MaxRowSE
                                If ViewSE("contact", j) = f1 Then
                                    If ViewSE("phone", j) = f2 Then
                                        Found_Match = 0
                                        Exit For
                                    End If
                                End If
                            Next
                            If Found_Match = -1 Then
                                AddRowSE()
                                RowDataSE("surname_id", Surname_Id)
                                RowDataSE("contact", f1)
                                RowDataSE("phone", f2)
                                UpdateRowSE()
                            End If

                        End If

                    End If

                Loop
                SaveSE()
                FileReader.Close()
                FileReader.Dispose()
                End Using
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Call Cloud_Main_Db_Update()

        Catch ex As Exception
            Call Error_Record(46, ex)
            If allow_Errors = -1 Then err("Family Other Contact", ex, "", 0)

        End Try
    End Sub
    ''' <summary>
    ''' Loads family events, with columns event_date and event, from the update CSV, using the
    ''' replace-or-append rule of the visitation import.
    ''' </summary>
    Public Sub Record_Family_Event(ByVal fl As String, ByVal Area As Integer)
        Dim Temp As String, e_pos As Integer, bline As Boolean, Found_Match As Integer, j As Integer, Csv_Data() As String, f1 As String
        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If
            If Test_Surname_Exists(Surname_Id) = -1 Then

                OpenSE("SELECT * FROM [tbl_events] WHERE [surname_id]=" & Surname_Id & ";")

                ' In both modes e_position is numbered from 1 for the rows added in this call. It
                ' rises only when a row is actually added, so skipped duplicates leave no gaps in
                ' the numbering.
                If Append_Record = 0 Then

                    DeleteAllRowsSE()
                End If
                ' now adding the new rows of data
                e_pos = 1
                Using FileReader As New System.IO.StreamReader(Update_Unpack_Folder & fl)

                Do While FileReader.Peek <> -1
                    Temp = FileReader.ReadLine()
                    If bline = False Then
                        bline = True
                    Else
                        Csv_Data = Temp.Split(","c)
                        f1 = Csv_Data(1).Replace("$@#", ",")

                        If Append_Record = 0 Then
                            AddRowSE()
                            RowDataSE("surname_id", Surname_Id)
                            RowDataSE("event_date", Csv_Data(0))
                            RowDataSE("event", f1)
                            RowDataSE("e_position", e_pos)
                            e_pos = e_pos + 1

                            UpdateRowSE()
                        Else
                            Found_Match = -1
                            For j = 0 To MaxRowSE
                                If ViewSE("event_date", j) = Csv_Data(0) Then
                                    If ViewSE("event", j) = f1 Then
                                        Found_Match = 0
                                        Exit For
                                    End If
                                End If
                            Next
                            If Found_Match = -1 Then
                                AddRowSE()
                                RowDataSE("surname_id", Surname_Id)
                                RowDataSE("event_date", Csv_Data(0))
                                RowDataSE("event", f1)
                                RowDataSE("e_position", e_pos)
                                e_pos = e_pos + 1

                                UpdateRowSE()
                            End If

                        End If

                    End If

                Loop
                SaveSE()
                FileReader.Close()
                FileReader.Dispose()
                End Using
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(47, ex)
            If allow_Errors = -1 Then err("Family Event", ex, "", 0)

        End Try
    End Sub
    ''' <summary>
    ''' Replaces the family's dates from the update CSV. Append_Record is not consulted here, so the
    ''' old rows are always deleted first.
    ''' </summary>
    Public Sub Record_Family_Date(ByVal fl As String, ByVal Area As Integer)
        Dim Temp As String, bline As Boolean, Csv_Data() As String

        Try

            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If


            If Test_Surname_Exists(Surname_Id) = -1 Then

                OpenSE("SELECT * FROM [tbl_family_date] WHERE [Surname_ID]=" & Surname_Id & ";")
                OpenSE2("SELECT * FROM [tbl_family_date_setup];")

                DeleteAllRowsSE()
                ' now adding the new rows of data
                Using FileReader As New System.IO.StreamReader(Update_Unpack_Folder & fl)
                Do While FileReader.Peek <> -1
                    Temp = FileReader.ReadLine

                    If bline = False Then
                        bline = True
                    Else

                        Csv_Data = Temp.Split(","c)
                        ' Column 2 is mapped to a local setup id by Get_Family_Date_Setup_id. A
                        ' line is kept only when that id appears in the setup rows queried through
                        ' Dtset_S_E2's "QRY_1" table. Lines whose date type is not set up are
                        ' dropped silently.
                        If Dtset_S_E2.Tables("QRY_1").Select("fam_date_id = " & Get_Family_Date_Setup_id(Val(Csv_Data(2)))).Length > 0 Then
                            AddRowSE()
                            RowDataSE("surname_id", Surname_Id)
                            Temp = Csv_Data(0)
                            ' A year marked "XXXX" is stored as 1800. Left1 is given the length
                            ' minus four, so "14/03/XXXX" becomes "14/03/1800" when the marker
                            ' ends the value.
                            If InStr(1, Temp, "XXXX") > 0 Then
                                Temp = Left1(Temp, Len(Temp) - 4) & "1800"
                            End If
                            RowDataSE("family_date", Temp)
                            ' Column 1 counts as tagged when it reads "-1" or "True". Any other
                            ' text stores 0.
                            If Csv_Data(1) = "-1" Or Csv_Data(1) = "True" Then

                                RowDataSE("family_date_tagged", -1)

                            Else

                                RowDataSE("family_date_tagged", 0)

                            End If
                            RowDataSE("family_date_id", Get_Family_Date_Setup_id(Val(Csv_Data(2))))

                            UpdateRowSE()
                        End If
                    End If
                Loop
                SaveSE()
                FileReader.Close()
                FileReader.Dispose()
                End Using
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Call Cloud_Main_Db_Update()

        Catch ex As Exception
            Call Error_Record(48, ex)
            If allow_Errors = -1 Then err("Family Date", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the family's group memberships. After the header, each line is a single group
    ''' number that is mapped to a local id, and the number is kept only when that id exists in the
    ''' setup rows.
    ''' </summary>
    Public Sub Record_Family_Group(ByVal fl As String, ByVal Area As Integer)
        Dim Temp As String, bline As Boolean, fam_group As Integer

        Try

            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If


            If Test_Surname_Exists(Surname_Id) = -1 Then

                OpenSE("SELECT * FROM [tbl_family_group] WHERE [Surname_ID]=" & Surname_Id & ";")
                OpenSE2("SELECT * FROM [tbl_family_group_setup];")

                DeleteAllRowsSE()
                ' now adding the new rows of data
                fam_group = 1
                ' This reader is not in a Using block. It is closed explicitly after SaveSE, so
                ' the file stays open until the loop and the save finish.
                Dim FileReader As New System.IO.StreamReader(Update_Unpack_Folder & fl)
                Do While FileReader.Peek <> -1
                    Temp = FileReader.ReadLine()

                    If bline = False Then
                        bline = True
                    Else

                        Dim k As Integer = Get_Family_Group_Setup_id(Val(Temp))
                        If Dtset_S_E2.Tables("QRY_1").Select("family_group_id = " & k).Length > 0 Then
                            AddRowSE()
                            RowDataSE("family_group_id", k)
                            RowDataSE("surname_id", Surname_Id)
                            RowDataSE("f_position", fam_group)
                            UpdateRowSE()
                            fam_group = fam_group + 1
                        End If
                    End If
                Loop
                SaveSE()
                FileReader.Close()
                FileReader.Dispose()
                Call Family_Groups_TimeStamp(Surname_Id, Area)
            End If
            Call Delete_update_File(fl)
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(49, ex)
            If allow_Errors = -1 Then err("Family Group", ex, "", 0)

        End Try
    End Sub
    ''' <summary>
    ''' Writes the family's address row and its two suburb rows from New_Data. Items 4 to 10 are
    ''' numeric hidden or flag fields and items 11 to 26 are text, followed by two suburb triplets:
    ''' 27 to 29 for type 1 and 30 to 32 for type 2.
    ''' </summary>
    Public Sub Record_Address(ByVal fl As String, ByVal Area As Integer)
        Dim i As Integer

        Try


            If Retrieve_Family_Data(fl, Area) = -1 Then
                If New_Data(3) = Time_Stamp Then
                    Record_Memory(Area)
                Else
                    If Confirm_User_Not_In_Conflict(Area) = -1 Then
                        If Handle_DB_Conflicts(fl, Area) = -1 Then Exit Sub
                    End If
                End If
            End If

            If Test_Surname_Exists(Surname_Id) = -1 Then

                Dim Postcode_on_2 As Integer
                Dim Suburb_on_2 As Integer
                ' Fix_Cloud_Comma is applied only to items 4 to 26. The postcode texts 29 and 32
                ' are converted where they are used, and items 27, 28, 30 and 31 are read through
                ' Val.
                For i = 4 To 26
                    New_Data(i) = Fix_Cloud_Comma(New_Data(i))
                Next
                OpenSE("SELECT * FROM [tbl_address] WHERE [surname_id]=" & Surname_Id & ";")
                ' Each family keeps one address row. It is created when missing and otherwise
                ' edited at row 0.
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("surname_id", Surname_Id)
                    RowDataSE("phone_hidden", Val(New_Data(4)))
                    RowDataSE("res_hidden", Val(New_Data(5)))
                    RowDataSE("post_hidden", Val(New_Data(6)))
                    RowDataSE("family_fax_hidden", Val(New_Data(7)))
                    RowDataSE("family_email_hidden", Val(New_Data(8)))
                    RowDataSE("family_mobile_hidden", Val(New_Data(9)))
                    RowDataSE("transfer_exists", Val(New_Data(10)))

                    RowDataSE("family_fax", New_Data(11))
                    RowDataSE("family_email", New_Data(12))
                    RowDataSE("family_email_description", New_Data(13))
                    RowDataSE("phone", New_Data(14))
                    RowDataSE("family_mobile", New_Data(15))
                    RowDataSE("res_street", New_Data(16))
                    RowDataSE("res_street2", New_Data(17))
                    RowDataSE("res_map", New_Data(18))
                    RowDataSE("res_ref", New_Data(19))
                    RowDataSE("res_state", New_Data(20))
                    RowDataSE("res_country", New_Data(21))
                    RowDataSE("post_street", New_Data(22))
                    RowDataSE("post_street2", New_Data(23))
                    RowDataSE("post_state", New_Data(24))
                    RowDataSE("post_country", New_Data(25))
                    RowDataSE("audio_note", New_Data(26))
                    UpdateRowSE()
                Else
                    EditSE("phone_hidden", 0, Val(New_Data(4)))
                    EditSE("res_hidden", 0, Val(New_Data(5)))
                    EditSE("post_hidden", 0, Val(New_Data(6)))
                    EditSE("family_fax_hidden", 0, Val(New_Data(7)))
                    EditSE("family_email_hidden", 0, Val(New_Data(8)))
                    EditSE("family_mobile_hidden", 0, Val(New_Data(9)))
                    EditSE("transfer_exists", 0, Val(New_Data(10)))

                    EditSE("family_fax", 0, New_Data(11))
                    EditSE("family_email", 0, New_Data(12))
                    EditSE("family_email_description", 0, New_Data(13))
                    EditSE("phone", 0, New_Data(14))
                    EditSE("family_mobile", 0, New_Data(15))
                    EditSE("res_street", 0, New_Data(16))
                    EditSE("res_street2", 0, New_Data(17))
                    EditSE("res_map", 0, New_Data(18))
                    EditSE("res_ref", 0, New_Data(19))
                    EditSE("res_state", 0, New_Data(20))
                    EditSE("res_country", 0, New_Data(21))
                    EditSE("post_street", 0, New_Data(22))
                    EditSE("post_street2", 0, New_Data(23))
                    EditSE("post_state", 0, New_Data(24))
                    EditSE("post_country", 0, New_Data(25))
                    EditSE("audio_note", 0, New_Data(26))
                End If

                SaveSE()

                Postcode_on_2 = 0
                Suburb_on_2 = 0

                ' Each suburb reference is checked first: it is mapped to a local suburb_id, which
                ' must exist in tbl_suburb_setup before a row pointing to it is written.
                OpenSE("SELECT * FROM [tbl_suburb_setup] WHERE [suburb_id]=" & Get_Suburb_Record_Setup_id(Val(New_Data(28))) & ";")
                If MaxRowSE > -1 Then
                    Postcode_on_2 = -1

                End If
                OpenSE("SELECT * FROM [tbl_suburb_setup] WHERE [suburb_id]=" & Get_Suburb_Record_Setup_id(Val(New_Data(31))) & ";")
                If MaxRowSE > -1 Then
                    Suburb_on_2 = -1
                End If

                ' The suburb rows are always cleared and then rebuilt. A row is added only when
                ' its flag (27 or 30) is above 0 and its suburb exists. For example, "1", a known
                ' suburb and "2000" give one type 1 row with postcode_var "2000".
                OpenSE("SELECT * FROM [tbl_suburb] WHERE [surname_id]=" & Surname_Id & ";")
                DeleteAllRowsSE()
                If Val(New_Data(27)) > 0 And Postcode_on_2 = -1 Then
                    AddRowSE()
                    RowDataSE("surname_id", Surname_Id)
                    RowDataSE("type", 1)
                    RowDataSE("suburb_id", Get_Suburb_Record_Setup_id(Val(New_Data(28))))
                    RowDataSE("postcode_var", Fix_Cloud_Comma(New_Data(29)))

                    UpdateRowSE()


                End If
                If Val(New_Data(30)) > 0 And Suburb_on_2 = -1 Then
                    AddRowSE()
                    RowDataSE("surname_id", Surname_Id)
                    RowDataSE("type", 2)

                    RowDataSE("suburb_id", Get_Suburb_Record_Setup_id(Val(New_Data(31))))

                    RowDataSE("postcode_var", Fix_Cloud_Comma(New_Data(32)))


                    UpdateRowSE()
                End If
                SaveSE()
            End If
            ' Unlike the other routines, the timestamp here is called outside the
            ' Test_Surname_Exists block, so it runs whichever way that test goes.
            Call Family_Groups_TimeStamp(Surname_Id, Area)
            Call Delete_update_File(fl)
            Call Cloud_Main_Db_Update()
        Catch ex As Exception
            Call Error_Record(50, ex)
            If allow_Errors = -1 Then err("Family Address", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Turns a file name from an update into a full path inside Update_Unpack_Folder. It returns
    ''' Nothing for an empty name, for a path that resolves outside that folder or onto the folder
    ''' itself, and for any name that makes path handling throw.
    ''' </summary>
    Private Function Unpack_File_Path(ByVal name As String) As String
        Try
            If String.IsNullOrEmpty(name) Then Return Nothing
            ' The folder is found by resolving a dummy child "x" and taking its parent, so the
            ' result is the same whether or not Update_Unpack_Folder ends with a separator. For
            ' example, "C:\Upd\" or "C:\Upd" gives the base "C:\Upd\".
            Dim base As String = IO.Path.GetDirectoryName(IO.Path.GetFullPath(Update_Unpack_Folder & "x"))
            If Not base.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then base &= IO.Path.DirectorySeparatorChar
            Dim full As String = IO.Path.GetFullPath(Update_Unpack_Folder & name)
            ' GetFullPath resolves ".." segments before the check. "a.jpg" gives "C:\Upd\a.jpg"
            ' and passes, while "..\a.jpg" gives "C:\a.jpg" and fails. The length test rejects a
            ' name that resolves to the base itself, and the comparison ignores case.
            If full.Length > base.Length AndAlso full.StartsWith(base, StringComparison.OrdinalIgnoreCase) Then Return full
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
#End Region
#End Region

#End Region

End Module
