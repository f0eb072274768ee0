''' <summary>
''' Applies incoming marriage-registry update files from Update_Unpack_Folder to the local database
''' through the shared OpenSE, MaxRowSE, EditSE, RowDataSE, DeleteAllRowsSE and SaveSE calls. The
''' commit routine reads a ☺-delimited header line plus free-text note lines, inserts or updates one
''' row of Tbl_Registry_Marriage_Table, then keeps the Tbl_Registry_Family_Link rows at Marriage_pos
''' 1 and 2 in step with it. The delete routine reads one id per line and removes the matching
''' marriage, link and lock rows. Incoming ids are passed through B_Control_Centre_New_Id before
''' they are used in a query, and both routines report failures through Error_Record codes and log a
''' line in Process_Records.
''' </summary>
Module Registry_Marriage

    ''' <summary>
    ''' User_Name is used only in the Process_Records log line. File_Name is appended directly to
    ''' Update_Unpack_Folder, with no separator added.
    ''' </summary>
    Public Sub Check_Registry_Marriage_Commitment(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim objReader As IO.StreamReader
            Dim ourfilename As String
            Dim notesdata As String
            ' Flag stays 0 until the first line has been read, so only that one line becomes the
            ' header.
            Dim Flag As Integer
            Dim RowNum As Integer
            Dim DateHandle As Object
            Dim n As Integer
            Dim marriage_id As Integer

            notesdata = ""
            ourfilename = ""
            Flag = 0
            objReader = New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While objReader.Peek() <> -1

                ' The first line is the header and every later line is appended to notesdata with
                ' Carriage_R after it. For example, note lines "a" and "b" give "a" & Carriage_R &
                ' "b" & Carriage_R. A file holding only a header gives "" for the notes.
                If Flag = 0 Then
                    Flag = -1
                    ourfilename = objReader.ReadLine()
                Else
                    notesdata = notesdata & objReader.ReadLine() & Carriage_R
                End If
            Loop
            ' The reader is closed before parsing, so an index failure on New_Data below does not
            ' leave the file open.
            objReader.Close()
            objReader.Dispose()

            ' Indexes 0 to 58 of New_Data are read below. A header with fewer fields throws
            ' IndexOutOfRangeException. With 57 fields (0..56), the marriage row and the first
            ' link are written, and then New_Data(57) fails inside the link Try and is logged as
            ' 256. Any shorter header fails earlier and is logged as 257.
            New_Data = ourfilename.Split("☺"c)

            ' A leading -1 requests a brand new record, and the table is opened only so that a row
            ' can be added. Any other value, including an empty field, which Val reads as 0, means
            ' New_Data(1) holds the sender's id for an existing record.
            If Val(New_Data(0)) = -1 Then
                OpenSE("Tbl_Registry_Marriage_Table")
                RowNum = -1
            Else
                ' The sender's id is translated to the local id before querying. If no local row
                ' matches, the record is still inserted below.
                marriage_id = B_Control_Centre_New_Id.Get_Marriage_Record_Setup_id(Val(New_Data(1)))
                OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Table] WHERE [marriage_Record_id] = " & marriage_id & ";")

                ' Only row 0 is edited later, so extra matches beyond the first are left
                ' unchanged.
                If MaxRowSE > -1 Then
                    RowNum = 0

                Else
                    RowNum = -1

                End If
            End If

            ' This is reached for an explicit -1 request or when the translated id found no row.
            If RowNum = -1 Then
                'fix the update for a new record
                Dim uniqueId As Integer
                ' A row is added only when get_unique_id returns -1. Otherwise nothing is
                ' inserted, but SaveSE still runs and the links below use marriage_id. That value
                ' is 0 on the -1 path, because marriage_id is never assigned there, or the
                ' translated id on the not-found path.
                If get_unique_id(uniqueId, 74) = -1 Then
                    marriage_id = uniqueId
                    ' Storing the pairing of the new local id with the sender's id is what lets a
                    ' later update or delete file find this row through
                    ' Get_Marriage_Record_Setup_id.
                    B_Control_Centre_New_Id.Update_Marriage_Record_two_id(uniqueId, Val(New_Data(1)))
                    AddRowSE()
                    RowDataSE("Marriage_Record_id", marriage_id)
                    RowDataSE("Groom_Surname", New_Data(2))
                    RowDataSE("Groom_Given", New_Data(3))
                    RowDataSE("Bride_Surname", New_Data(4))
                    RowDataSE("Bride_Given", New_Data(5))
                    ' Location, officiating, suburb and occupation values arrive as the sender's
                    ' ids and are translated the same way before being stored.
                    RowDataSE("Location_id", B_Control_Centre_New_Id.Get_Location_Record_Setup_id(Val(New_Data(6))))
                    RowDataSE("Certificate_Number", New_Data(7))
                    RowDataSE("Officating_id", B_Control_Centre_New_Id.Get_Officiating_Record_Setup_id(Val(New_Data(8))))
                    ' Every date field follows this pattern: an empty field stores "" and anything
                    ' else goes through Go_Fix_Date. The same handling applies to fields 10, 17
                    ' and 38.
                    If Len(New_Data(9)) > 0 Then
                        DateHandle = Go_Fix_Date(New_Data(9))
                        RowDataSE("Marriage_Date", DateHandle)
                    Else
                        RowDataSE("Marriage_Date", "")
                    End If


                    If Len(New_Data(10)) > 0 Then
                        DateHandle = Go_Fix_Date(New_Data(10))
                        RowDataSE("Submission_Date", DateHandle)
                    Else
                        RowDataSE("Submission_Date", "")
                    End If
                    RowDataSE("Witness1", New_Data(11))
                    RowDataSE("Witness2", New_Data(12))
                    RowDataSE("Groom_Suburb_id", B_Control_Centre_New_Id.Get_Suburb_Record_Setup_id(Val(New_Data(13))))
                    RowDataSE("Groom_Preffered_Name", New_Data(14))
                    RowDataSE("Groom_Middle_Name", New_Data(15))
                    RowDataSE("Groom_Title", New_Data(16))
                    If Len(New_Data(17)) > 0 Then
                        DateHandle = Go_Fix_Date(New_Data(17))
                        RowDataSE("Groom_BirthDate", DateHandle)
                    Else
                        RowDataSE("Groom_BirthDate", "")
                    End If
                    RowDataSE("Groom_Place_Of_Birth", New_Data(18))
                    RowDataSE("Groom_Residancy_Period", New_Data(19))
                    RowDataSE("Groom_Occupation", B_Control_Centre_New_Id.Get_Occupation_Record_Setup_id(Val(New_Data(20))))
                    ' The conjugal and marriage-total fields are stored as numbers. Val turns
                    ' non-numeric text into 0 rather than failing.
                    RowDataSE("Groom_Conjugal", Val(New_Data(21)))
                    RowDataSE("Groom_Marriage_Total", Val(New_Data(22)))
                    RowDataSE("Groom_Street1", New_Data(23))
                    RowDataSE("Groom_Street2", New_Data(24))
                    RowDataSE("Groom_Post_Code", New_Data(25))
                    RowDataSE("Groom_State", New_Data(26))
                    RowDataSE("Groom_Phone", New_Data(27))
                    RowDataSE("Groom_Mobile", New_Data(28))
                    RowDataSE("Groom_Email", New_Data(29))
                    RowDataSE("Groom_Fathers_Name", New_Data(30))
                    RowDataSE("Groom_Fathers_Country", New_Data(31))
                    RowDataSE("Groom_Mothers_Name", New_Data(32))
                    RowDataSE("Groom_Mothers_Country", New_Data(33))
                    RowDataSE("Bride_Suburb_id", B_Control_Centre_New_Id.Get_Suburb_Record_Setup_id(Val(New_Data(34))))
                    RowDataSE("Bride_Preffered_Name", New_Data(35))
                    RowDataSE("Bride_Middle_Name", New_Data(36))
                    RowDataSE("Bride_Title", New_Data(37))
                    If Len(New_Data(38)) > 0 Then
                        DateHandle = Go_Fix_Date(New_Data(38))
                        RowDataSE("Bride_BirthDate", DateHandle)
                    Else
                        RowDataSE("Bride_BirthDate", "")
                    End If
                    RowDataSE("Bride_Place_Of_Birth", New_Data(39))
                    RowDataSE("Bride_Residancy_Period", New_Data(40))
                    RowDataSE("Bride_Occupation", B_Control_Centre_New_Id.Get_Occupation_Record_Setup_id(Val(New_Data(41))))
                    RowDataSE("Bride_Conjugal", Val(New_Data(42)))
                    RowDataSE("Bride_Marriage_Total", Val(New_Data(43)))
                    RowDataSE("Bride_Street1", New_Data(44))
                    RowDataSE("Bride_Street2", New_Data(45))
                    RowDataSE("Bride_Post_Code", New_Data(46))
                    RowDataSE("Bride_State", New_Data(47))
                    RowDataSE("Bride_Phone", New_Data(48))
                    RowDataSE("Bride_Mobile", New_Data(49))
                    RowDataSE("Bride_Email", New_Data(50))
                    RowDataSE("Bride_Fathers_Name", New_Data(51))
                    RowDataSE("Bride_Fathers_Country", New_Data(52))
                    RowDataSE("Bride_Mothers_Name", New_Data(53))
                    RowDataSE("Bride_Mothers_Country", New_Data(54))
                    'notes are in the text file 'notesdata'(from line 2 of text file).
                    RowDataSE("Marriage_Notes", notesdata)

                    ' UpdateRowSE finishes the added row. The write to the database happens at the
                    ' single SaveSE after both branches.
                    UpdateRowSE()
                End If
            Else
                'save the record
                EditSE("Groom_Surname", 0, New_Data(2))
                ' The existing row 0 is rewritten field by field with the same index map as the
                ' insert. Marriage_Record_id is not touched, so the row keeps its local id.
                EditSE("Groom_Given", 0, New_Data(3))
                EditSE("Bride_Surname", 0, New_Data(4))
                EditSE("Bride_Given", 0, New_Data(5))
                EditSE("Location_id", 0, B_Control_Centre_New_Id.Get_Location_Record_Setup_id(Val(New_Data(6))))
                EditSE("Certificate_Number", 0, New_Data(7))
                EditSE("Officating_id", 0, B_Control_Centre_New_Id.Get_Officiating_Record_Setup_id(Val(New_Data(8))))
                If Len(New_Data(9)) > 0 Then
                    DateHandle = Go_Fix_Date(New_Data(9))
                    EditSE("Marriage_Date", 0, DateHandle)
                Else
                    EditSE("Marriage_Date", 0, "")
                End If


                If Len(New_Data(10)) > 0 Then
                    DateHandle = Go_Fix_Date(New_Data(10))
                    EditSE("Submission_Date", 0, DateHandle)
                Else
                    EditSE("Submission_Date", 0, "")
                End If
                EditSE("Witness1", 0, New_Data(11))
                EditSE("Witness2", 0, New_Data(12))
                EditSE("Groom_Suburb_id", 0, B_Control_Centre_New_Id.Get_Suburb_Record_Setup_id(Val(New_Data(13))))
                EditSE("Groom_Preffered_Name", 0, New_Data(14))
                EditSE("Groom_Middle_Name", 0, New_Data(15))
                EditSE("Groom_Title", 0, New_Data(16))
                If Len(New_Data(17)) > 0 Then
                    DateHandle = Go_Fix_Date(New_Data(17))
                    EditSE("Groom_BirthDate", 0, DateHandle)
                Else
                    EditSE("Groom_BirthDate", 0, "")
                End If
                EditSE("Groom_Place_Of_Birth", 0, New_Data(18))
                EditSE("Groom_Residancy_Period", 0, New_Data(19))
                EditSE("Groom_Occupation", 0, B_Control_Centre_New_Id.Get_Occupation_Record_Setup_id(Val(New_Data(20))))
                EditSE("Groom_Conjugal", 0, Val(New_Data(21)))
                EditSE("Groom_Marriage_Total", 0, Val(New_Data(22)))
                EditSE("Groom_Street1", 0, New_Data(23))
                EditSE("Groom_Street2", 0, New_Data(24))
                EditSE("Groom_Post_Code", 0, New_Data(25))
                EditSE("Groom_State", 0, New_Data(26))
                EditSE("Groom_Phone", 0, New_Data(27))
                EditSE("Groom_Mobile", 0, New_Data(28))
                EditSE("Groom_Email", 0, New_Data(29))
                EditSE("Groom_Fathers_Name", 0, New_Data(30))
                EditSE("Groom_Fathers_Country", 0, New_Data(31))
                EditSE("Groom_Mothers_Name", 0, New_Data(32))
                EditSE("Groom_Mothers_Country", 0, New_Data(33))
                EditSE("Bride_Suburb_id", 0, B_Control_Centre_New_Id.Get_Suburb_Record_Setup_id(Val(New_Data(34))))
                EditSE("Bride_Preffered_Name", 0, New_Data(35))
                EditSE("Bride_Middle_Name", 0, New_Data(36))
                EditSE("Bride_Title", 0, New_Data(37))
                If Len(New_Data(38)) > 0 Then
                    DateHandle = Go_Fix_Date(New_Data(38))
                    EditSE("Bride_BirthDate", 0, DateHandle)
                Else
                    EditSE("Bride_BirthDate", 0, "")
                End If
                EditSE("Bride_Place_Of_Birth", 0, New_Data(39))
                EditSE("Bride_Residancy_Period", 0, New_Data(40))
                EditSE("Bride_Occupation", 0, B_Control_Centre_New_Id.Get_Occupation_Record_Setup_id(Val(New_Data(41))))
                EditSE("Bride_Conjugal", 0, Val(New_Data(42)))
                EditSE("Bride_Marriage_Total", 0, Val(New_Data(43)))
                EditSE("Bride_Street1", 0, New_Data(44))
                EditSE("Bride_Street2", 0, New_Data(45))
                EditSE("Bride_Post_Code", 0, New_Data(46))
                EditSE("Bride_State", 0, New_Data(47))
                EditSE("Bride_Phone", 0, New_Data(48))
                EditSE("Bride_Mobile", 0, New_Data(49))
                EditSE("Bride_Email", 0, New_Data(50))
                EditSE("Bride_Fathers_Name", 0, New_Data(51))
                EditSE("Bride_Fathers_Country", 0, New_Data(52))
                EditSE("Bride_Mothers_Name", 0, New_Data(53))
                EditSE("Bride_Mothers_Country", 0, New_Data(54))
                'notes are in the text file 'notesdata'(from line 2 of text file).
                EditSE("Marriage_Notes", 0, notesdata)

            End If

            ' This one save serves both the insert and the edit path.
            SaveSE()

            ' Add links
            Try

                ' Link position 1 takes its surname from field 55 and its person from field 56.
                OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [marriage_id] = " & marriage_id & " AND [Marriage_pos]=1;")
                ' A translated surname id of 0 or less means no link is wanted at this position.
                Dim lSurnameId As Integer = B_Control_Centre_New_Id.Get_Correct_Surname_id(Val(New_Data(55)))

                ' When a link row already exists, a positive surname rewrites row 0 and anything
                ' else deletes every row at this position. In either case n is set to -1 so that
                ' the change is saved.
                If MaxRowSE > -1 Then
                    If lSurnameId > 0 Then
                        EditSE("Surname_id", 0, lSurnameId)
                        EditSE("Marriage_id", 0, marriage_id)
                        EditSE("Marriage_Person_id", 0, B_Control_Centre_New_Id.Get_Correct_Person_id(Val(New_Data(56))))
                        ' Record_Date on the link copies the marriage date from field 9, using the
                        ' same empty-to-"" rule.
                        If Len(New_Data(9)) > 0 Then
                            DateHandle = Go_Fix_Date(New_Data(9))
                            EditSE("Record_Date", 0, DateHandle)
                        Else
                            EditSE("Record_Date", 0, "")
                        End If
                    Else
                        DeleteAllRowsSE()
                    End If
                    n = -1
                Else
                    ' When no row exists, one is added only if a surname is given. Marriage_pos is
                    ' set explicitly so that the position query finds the row next time.
                    If lSurnameId > 0 Then
                        AddRowSE()
                        RowDataSE("Surname_id", lSurnameId)
                        RowDataSE("Marriage_id", marriage_id)
                        RowDataSE("Marriage_Person_id", B_Control_Centre_New_Id.Get_Correct_Person_id(Val(New_Data(56))))
                        RowDataSE("Marriage_pos", 1)
                        If Len(New_Data(9)) > 0 Then
                            DateHandle = Go_Fix_Date(New_Data(9))
                            RowDataSE("Record_Date", DateHandle)
                        Else
                            RowDataSE("Record_Date", "")
                        End If
                        UpdateRowSE()
                        n = -1
                    End If
                End If
                ' n starts at 0, the Integer default, so nothing is saved when no row existed and
                ' no surname was given.
                If n = -1 Then
                    SaveSE()
                End If

                ' Position 2 uses fields 57 and 58. n is not reset, so once position 1 has set it,
                ' the save at 299 also runs.
                OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [marriage_id] = " & marriage_id & " AND [Marriage_pos]=2;")
                Dim lSurnameId1 As Integer = B_Control_Centre_New_Id.Get_Correct_Surname_id(Val(New_Data(57)))

                If MaxRowSE > -1 Then
                    If lSurnameId1 > 0 Then
                        EditSE("Surname_id", 0, lSurnameId1)
                        EditSE("Marriage_id", 0, marriage_id)
                        EditSE("Marriage_Person_id", 0, B_Control_Centre_New_Id.Get_Correct_Person_id(Val(New_Data(58))))
                        If Len(New_Data(9)) > 0 Then
                            DateHandle = Go_Fix_Date(New_Data(9))
                            EditSE("Record_Date", 0, DateHandle)
                        Else
                            EditSE("Record_Date", 0, "")
                        End If
                    Else
                        DeleteAllRowsSE()
                    End If
                    n = -1
                Else
                    If lSurnameId1 > 0 Then
                        AddRowSE()
                        RowDataSE("Surname_id", lSurnameId1)
                        RowDataSE("Marriage_id", marriage_id)
                        RowDataSE("Marriage_Person_id", B_Control_Centre_New_Id.Get_Correct_Person_id(Val(New_Data(58))))
                        RowDataSE("Marriage_pos", 2)
                        If Len(New_Data(9)) > 0 Then
                            DateHandle = Go_Fix_Date(New_Data(9))
                            RowDataSE("Record_Date", DateHandle)
                        Else
                            RowDataSE("Record_Date", "")
                        End If
                        UpdateRowSE()
                        n = -1
                    End If
                End If
                If n = -1 Then
                    SaveSE()
                End If
            Catch ex As Exception
                ' Link failures are logged here and do not stop the log line below. The marriage
                ' row has already been saved at 219.
                Error_Record(256, ex)
            End Try


            ' The log line is written only when no earlier step threw into the outer Catch.
            ' Process_postion is then advanced to the next free slot.
            Process_Records(Process_postion) = "Registry Marriage - Updated by " & User_Name
            Process_postion = Process_postion + 1

        Catch ex As Exception
            Error_Record(257, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Each line of the file names one marriage to remove, together with its family links and lock
    ''' rows.
    ''' </summary>
    Public Sub Check_Registry_Marriage_Delete(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim test As IO.StreamReader
            Dim RecordNo As Integer
            test = New IO.StreamReader(Update_Unpack_Folder & File_Name)
            ' If reading fails, the error is logged as 262 and the remaining lines are skipped,
            ' but execution still reaches the Close below.
            Try

                Do While test.Peek() <> -1
                    ' Each line of the delete file holds one id. Val turns a non-numeric line into
                    ' 0. The id is mapped to the local id with Get_Marriage_Record_Setup_id.
                    RecordNo = B_Control_Centre_New_Id.Get_Marriage_Record_Setup_id(Val(test.ReadLine()))

                    ' Each table is cleared in its own Try, so a failure on one table still lets
                    ' the other two be attempted for the same id.
                    Try
                        OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Table] WHERE [Marriage_Record_id] = " & RecordNo & ";")
                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If

                    Catch ex As Exception
                        Error_Record(259, ex)
                    End Try
                    Try
                        ' No Marriage_pos filter is used here, so links at both positions are
                        ' removed.
                        OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Marriage_id] = " & RecordNo & ";")
                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If

                    Catch ex As Exception
                        Error_Record(260, ex)
                    End Try
                    Try
                        ' Lock rows for the marriage are removed last. SaveSE runs only when a
                        ' query matched something.
                        OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & RecordNo & ";")
                        If MaxRowSE > -1 Then
                            DeleteAllRowsSE()
                            SaveSE()
                        End If

                    Catch ex As Exception
                        Error_Record(261, ex)
                    End Try
                Loop
            Catch ex As Exception
                Error_Record(262, ex)
            End Try
            test.Close()
            test.Dispose()

            ' As in the commit routine, the log line is skipped only if an exception reaches the
            ' outer Catch.
            Process_Records(Process_postion) = "Registry Marriage Deleted - Updated by " & User_Name
            Process_postion = Process_postion + 1

        Catch ex As Exception
            Error_Record(263, ex)
        End Try

    End Sub

End Module
