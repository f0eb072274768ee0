''' <summary>
''' Applies library changes from unpacked update files to the database through the shared SE, SE2
''' and SV table helpers. Check_Library_Manager reads each line, splits it on ☺ into the shared
''' New_Data array and hands it to one handler chosen by the number in field 0. Each handler reads
''' its own field positions straight from New_Data, so New_Data must be filled before a handler
''' runs. Library_Asset_Delete reads its own file and treats every field as an asset to remove.
''' Failures are logged through Error_Record with a numeric code, and in most places work goes on
''' with the next step.
''' </summary>
Module Library_Manager

    ''' <summary>
    ''' Kept at module level and shared by the handlers; each handler sets the value it needs from
    ''' New_Data before using it.
    ''' </summary>
    Private loan_date As Object
    Private reserve_Date As Object
    Private Communication_date As Object

    ''' <summary>
    ''' Every field on every line is an asset number, not just field 0. Each asset's loan rows are
    ''' deleted before its asset row, so no loan row is left behind for an asset that is gone.
    ''' </summary>
    Public Sub Library_Asset_Delete(User_Name As String, File_Name As String)
        Dim Library_Asset_id As Integer
        Try
            Dim Sr As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Try
            ' Peek returns -1 only at end of stream, so the loop reads until the file is
            ' exhausted.
            Do While Sr.Peek <> -1
                New_Data = Sr.ReadLine.Split("☺")
                For X = 0 To UBound(New_Data)
                    ' Val returns 0 for empty or non-numeric text, so a trailing empty field after
                    ' a ☺ is looked up as asset 0.
                    Library_Asset_id = Get_Library_Asset_id(Val(New_Data(X)))
                    OpenSE("SELECT * FROM [tbl_library_loan] WHERE [asset_id] =" & Library_Asset_id & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(1036, ex)
                    End Try

                    OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & Library_Asset_id & ";")
                    DeleteAllRowsSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(1037, ex)
                    End Try
                Next
            Loop
            Finally
            Sr.Close()
            Sr.Dispose()
            End Try
            ' Reached only when every line was processed without an uncaught error.
            Process_Records(Process_postion) = "Library Asset Deleted - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(1038, ex)
        End Try
    End Sub

    ''' <summary>
    ''' For example, the line "4☺12☺37☺…" dispatches to Asset_Reserved, which reads person 12 and
    ''' asset 37. Codes outside 1 to 11, including a non-numeric field 0 that Val turns into 0,
    ''' match no Case and the line is skipped.
    ''' </summary>
    Public Sub Check_Library_Manager(User_Name As String, File_Name As String)
        Try
            Dim Sr As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Try
                Do While Sr.Peek <> -1
                    New_Data = Sr.ReadLine.Split("☺")
                    Select Case Val(New_Data(0))
                        Case 1
                            Add_Library_Asset()
                        Case 2
                            Edit_Library_Asset()
                        Case 3
                            Loan_Asset()
                        Case 4
                            Asset_Reserved()
                        Case 5
                            Return_Asset()
                        Case 6
                            Renew_Loan()
                        Case 7
                            Send_Library_SMS()
                        Case 8
                            Send_Library_Email()
                        Case 9
                            Send_Library_Phone()
                        Case 10
                            Remove_Library_History()
                        Case 11
                            Remove_Library_Reserve()
                    End Select
                Loop
            Catch ex As Exception
                Error_Record(200, ex)
            End Try
            ' Not in a Finally, so the reader is only closed after the inner Try has finished or
            ' caught.
            Sr.Close()
            Sr.Dispose()
            Process_Records(Process_postion) = "Library Changed - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(201, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Field 1 holds #-separated asset numbers and field 2 the person. For example, "11☺4#7☺9"
    ''' removes person 9's holds on assets 4 and 7.
    ''' </summary>
    Public Sub Remove_Library_Reserve()
        Dim Asset_id As Integer
        Dim Person_id As Integer

        Try
            Person_id = Get_Correct_Person_id(Val(New_Data(2)))
            New_Data2 = New_Data(1).Split("#")
            For A = 0 To UBound(New_Data2)
                Asset_id = Get_Library_Asset_id(Val(New_Data2(A)))
                OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id]=" & Asset_id & " AND [Person_id]= " & Person_id & ";")
                DeleteAllRowsSE()
                ' A failed save is logged per asset, and the loop moves on to the next asset.
                Try
                    SaveSE()
                Catch ex As Exception
                    Error_Record(202, ex)
                End Try
            Next
        Catch ex As Exception
            Error_Record(203, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Field 1 holds #-separated history numbers. Rows are matched on the dummy_key column using
    ''' the value from Get_Library_History_id, not on history_id.
    ''' </summary>
    Public Sub Remove_Library_History()
        Dim History_id As Integer
        Try
            New_Data2 = New_Data(1).Split("#")

            For A = 0 To UBound(New_Data2)
                History_id = Get_Library_History_id(Val(New_Data2(A)))
                OpenSE("SELECT * FROM [tbl_library_history] WHERE [dummy_key]=" & History_id & ";")
                DeleteAllRowsSE()
                Try
                    SaveSE()
                Catch ex As Exception
                    Error_Record(204, ex)
                End Try
            Next
        Catch ex As Exception
            Error_Record(205, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fields are 1 person, 2 asset and 3 date. Only the first matching hold row gets the date in
    ''' phone_call, and nothing is written when no hold exists.
    ''' </summary>
    Public Sub Send_Library_Phone()
        Dim Asset_id As Integer, Person_id As Integer

        Try
            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
            Asset_id = Get_Library_Asset_id(Val(New_Data(2)))
            Communication_date = Go_Fix_Date(New_Data(3))

            OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & Asset_id & " AND [Person_id]=" & Person_id & ";")
            If MaxRowSE > -1 Then
                EditSE("phone_call", 0, Communication_date)
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(206, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same field layout as Send_Library_Phone, but the date is written to email_sent.
    ''' </summary>
    Public Sub Send_Library_Email()
        Dim Asset_id As Integer, Person_id As Integer

        Try
            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
            Asset_id = Get_Library_Asset_id(Val(New_Data(2)))
            Communication_date = Go_Fix_Date(New_Data(3))

            OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & Asset_id & " AND [Person_id]=" & Person_id & ";")
            If MaxRowSE > -1 Then
                EditSE("email_sent", 0, Communication_date)
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(207, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same field layout as Send_Library_Phone, but the date is written to sms_sent.
    ''' </summary>
    Public Sub Send_Library_SMS()
        Dim Asset_id As Integer, Person_id As Integer

        Try
            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
            Asset_id = Get_Library_Asset_id(Val(New_Data(2)))
            Communication_date = Go_Fix_Date(New_Data(3))

            OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & Asset_id & " AND [Person_id]=" & Person_id & ";")
            If MaxRowSE > -1 Then
                EditSE("sms_sent", 0, Communication_date)
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(208, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The field order differs from the other handlers: 1 asset, 2 person, 3 renewal date, 4 loan
    ''' days, 5 incoming history number. These lookups sit outside any Try, so a short line throws
    ''' into Check_Library_Manager and ends that file's loop.
    ''' </summary>
    Public Sub Renew_Loan()
        Dim Asset_id As Integer, Person_id As Integer

        Person_id = Get_Correct_Person_id(Val(New_Data(2)))
        Asset_id = Get_Library_Asset_id(Val(New_Data(1)))
        loan_date = Go_Fix_Date(New_Data(3))

        Try
            ' Only the first matching loan row is changed; its date and day count are replaced,
            ' not extended.
            OpenSE("SELECT * FROM [Tbl_Library_loan] where ([asset_id] =" & Asset_id & " And [person_id]=" & Person_id & ");")
            If MaxRowSE > -1 Then
                EditSE("Loan_date", 0, loan_date)
                EditSE("loan_days", 0, Val(New_Data(4)))
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(209, ex)
        End Try

        Try
            ' Sorting by history_id descending puts the latest record for this person and asset in
            ' row 0. That record is closed at the renewal date before a new one is opened.
            OpenSE("SELECT * FROM [tbl_library_history] where [asset_id]= " & Asset_id & " AND [Person_id] =" & Person_id & " order by history_id Desc;")
            If MaxRowSE > -1 Then
                EditSE("Loan_return", 0, loan_date)
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(210, ex)
        End Try

        Try
            Dim history_ID As Integer
            OpenSE("SELECT * FROM [Tbl_Library_history] ;")
            ' The new row is added only when get_unique_id returns -1; otherwise no history is
            ' written for this renewal.
            If get_unique_id(history_ID, 58) = -1 Then
                AddRowSE()
                RowDataSE("person_id", Person_id)
                RowDataSE("asset_id", Asset_id)
                RowDataSE("history_id", history_ID)
                RowDataSE("Loan_date", loan_date)
                UpdateRowSE()
                SaveSE()

                ' Dummy_Key stays 0 if the saved row cannot be found again by its history_id. It
                ' is read back through the SV view so the SE set is left as it is.
                Dim Dummy_Key As Integer = 0
                OpenSV("SELECT * FROM [Tbl_Library_history] where [history_id] = " & history_ID & ";")
                If MaxRowSV > -1 Then Dummy_Key = ViewSV("Dummy_Key", 0)

                ' Pairs the stored row's Dummy_Key with the incoming number from field 5.
                Update_Library_History_two_id(Dummy_Key, Val(New_Data(5)))
            End If
        Catch ex As Exception
            Error_Record(211, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fields are 1 asset, 2 return flag and 3 return date. Each step has its own Try, so a failed
    ''' loan delete still lets the status and history updates run.
    ''' </summary>
    Public Sub Return_Asset()
        Dim Asset_id As Integer, Person_id As Integer

        Try
            Try
                Asset_id = Get_Library_Asset_id(Val(New_Data(1)))
                OpenSE("SELECT * FROM [tbl_library_loan] WHERE [asset_id] =" & Asset_id & ";")
                If MaxRowSE > -1 Then
                    ' The person is taken from the loan row before that row is deleted. With no
                    ' loan row, Person_id stays 0 and the history query below looks for person 0.
                    Person_id = ViewSE("person_id", 0)
                    DeleteAllRowsSE()
                    SaveSE()
                End If
            Catch ex As Exception
                Error_Record(212, ex)
            End Try

            Try
                OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & Asset_id & ";")
                If MaxRowSE > -1 Then
                    ' A flag of 0 sets Status to 1, and any other value sets it to 3. Loan_Asset
                    ' sets 2.
                    If Val(New_Data(2)) = 0 Then
                        EditSE("Status", 0, 1)
                    Else
                        EditSE("Status", 0, 3)
                    End If
                    SaveSE()
                End If
            Catch ex As Exception
                Error_Record(213, ex)
            End Try

            Try
                loan_date = Go_Fix_Date(New_Data(3))
                ' Row 0 of the descending sort is the latest history record, which is the one that
                ' gets its Loan_return date.
                OpenSE("SELECT * FROM [tbl_library_history] where [asset_id]= " & Asset_id & " AND [Person_id] =" & Person_id & " order by history_id Desc;")
                If MaxRowSE > -1 Then
                    EditSE("Loan_return", 0, Go_Fix_Date(New_Data(3)))
                    SaveSE()
                End If
            Catch ex As Exception
                Error_Record(214, ex)
            End Try
        Catch ex As Exception
            Error_Record(215, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fields are 1 person, 2 asset and 3 hold date. There is no check for an existing hold, so a
    ''' repeated record adds another row.
    ''' </summary>
    Public Sub Asset_Reserved()
        Dim Asset_id As Integer, Person_id As Integer

        Try
            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
            Asset_id = Get_Library_Asset_id(Val(New_Data(2)))
            reserve_Date = Go_Fix_Date(New_Data(3))
            OpenSE("tbl_library_on_hold")
            AddRowSE()
            RowDataSE("asset_id", Asset_id)
            RowDataSE("person_id", Person_id)
            RowDataSE("on_hold_date", reserve_Date)
            UpdateRowSE()
            SaveSE()
        Catch ex As Exception
            Error_Record(216, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fields are 1 person, 2 asset, 3 loan days, 4 loan date and 6 incoming history number; field
    ''' 5 is not read. The four steps each have their own Try, so a failure in one does not stop the
    ''' others.
    ''' </summary>
    Public Sub Loan_Asset()
        Dim Asset_id As Integer, Person_id As Integer, history_ID As Integer

        Try
            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
            Asset_id = Get_Library_Asset_id(Val(New_Data(2)))
            loan_date = Go_Fix_Date(New_Data(4))

            OpenSE("tbl_library_loan")
            AddRowSE()
            RowDataSE("Loan_date", loan_date)
            RowDataSE("loan_days", Val(New_Data(3)))
            RowDataSE("person_id", Person_id)
            RowDataSE("asset_id", Asset_id)
            UpdateRowSE()
            SaveSE()

        Catch ex As Exception
            Error_Record(217, ex)
        End Try

        Try
            OpenSE("Tbl_Library_history")
            ' History rows are added only when get_unique_id returns -1, as in Renew_Loan.
            If get_unique_id(history_ID, 58) = -1 Then
                AddRowSE()
                RowDataSE("person_id", Person_id)
                RowDataSE("asset_id", Asset_id)
                RowDataSE("history_id", history_ID)
                RowDataSE("Loan_date", loan_date)
                UpdateRowSE()
                SaveSE()
                Dim Dummy_Key As Integer = 0
                OpenSV("SELECT * FROM [Tbl_Library_history] where [history_id] = " & history_ID & ";")
                If MaxRowSV > -1 Then Dummy_Key = ViewSV("Dummy_Key", 0)

                ' Pairs the new row's Dummy_Key with the incoming number from field 6 (Renew_Loan
                ' uses field 5).
                Update_Library_History_two_id(Dummy_Key, Val(New_Data(6)))
            End If
        Catch ex As Exception
            Error_Record(218, ex)
        End Try

        Try
            ' Clears only this person's hold on the asset; other people's holds remain.
            OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & Asset_id & " AND [person_id]=" & Person_id & ";")
            DeleteAllRowsSE()
            SaveSE()
        Catch ex As Exception
            Error_Record(219, ex)
        End Try

        Try
            Dim ammount As Integer
            OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & Asset_id & ";")
            If MaxRowSE > -1 Then
                ' Add_Library_Asset starts the count at 0, so a third loan, for example, raises it
                ' from 2 to 3.
                ammount = ViewSE("borrowed_amount", 0) + 1
                EditSE("borrowed_amount", 0, ammount)
                EditSE("status", 0, 2)
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(220, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same field positions 1 to 11 and 13 as Add_Library_Asset. Field 12 (library) is not
    ''' changed here, and the duplicate master is read from field 15 instead of 14.
    ''' </summary>
    Public Sub Edit_Library_Asset()

        Dim Asset_id As Integer, Master_id As Integer

        Try
            Asset_id = Get_Library_Asset_id(Val(New_Data(1)))

            OpenSE("SELECT * FROM [Tbl_Library_asset] where asset_id = " & Asset_id & ";")
            If MaxRowSE > -1 Then
                EditSE("title", 0, New_Data(2))
                EditSE("ISBN", 0, New_Data(3))
                EditSE("author", 0, New_Data(4))
                EditSE("comment", 0, New_Data(5))
                EditSE("resource_id", 0, Get_Library_Resource_id(Val(New_Data(6))))
                EditSE("status", 0, Val(New_Data(7)))
                EditSE("loan_days", 0, New_Data(8))
                EditSE("Bar_code_print", 0, Val(New_Data(9)))
                EditSE("edition", 0, Val(New_Data(10)))

                ' Only when field 16 is 0 and field 17 is -1 are the duplicate links deleted. SE2
                ' is used for this, so the asset edits still pending in SE are not replaced before
                ' the SaveSE below.
                If Val(New_Data(16)) = 0 Then
                    If Val(New_Data(17)) = -1 Then
                        OpenSE2("SELECT * FROM [tbl_library_duplicate] WHERE [duplicate_asset_id]=" & Asset_id & ";")
                        DeleteAllRowsSE2()
                        SaveSE2()
                    End If
                End If
                EditSE("date1", 0, Go_Fix_Date(New_Data(11)))
                SaveSE()

                ' The asset's categories are replaced as a whole: all rows are deleted and then
                ' re-added, and both are saved together. An empty field 13 still splits into one
                ' empty element, so one row is added for "".
                New_Data2 = New_Data(13).Split("#")
                OpenSE("SELECT * FROM [tbl_library_asset_catagory] where asset_id = " & Asset_id & ";")
                DeleteAllRowsSE()
                For A = 0 To UBound(New_Data2)
                    AddRowSE()
                    RowDataSE("asset_id", Asset_id)
                    RowDataSE("catagory_id", Get_Library_Catagory_id(New_Data2(A)))
                    UpdateRowSE()
                Next
                SaveSE()
                ' With field 14 at -1, the asset's existing duplicate links are dropped before it
                ' is linked to the master from field 15.
                If Val(New_Data(14)) = -1 Then
                    OpenSE("SELECT * FROM [tbl_library_duplicate] WHERE duplicate_asset_id =" & Asset_id & ";")
                    DeleteAllRowsSE()
                    SaveSE()

                    Master_id = Get_Library_Asset_id(Val(New_Data(15)))
                    ' A lookup result of 0 or less leaves the asset with no master link.
                    If Master_id > 0 Then
                        OpenSE("SELECT * FROM [tbl_library_duplicate] WHERE [asset_id]=" & Master_id & " AND [duplicate_asset_id]=" & Asset_id & ";")
                        ' If the record exists no need to save another record
                        If MaxRowSE > -1 Then Exit Sub

                        AddRowSE()
                        RowDataSE("asset_id", Master_id)
                        RowDataSE("duplicate_asset_id", Asset_id)
                        UpdateRowSE()
                        SaveSE()
                    End If
                End If
            End If
        Catch ex As Exception
            Error_Record(221, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The new asset_id comes from get_unique_id, and the row is added only when that call returns
    ''' -1. Field 1 is the incoming asset number, which is paired with the new id after the save.
    ''' </summary>
    Public Sub Add_Library_Asset()
        Dim Master_id As Integer
        Dim asset_id As Integer

        Try
            OpenSE("Tbl_Library_asset")
            If get_unique_id(asset_id, 56) = -1 Then
                AddRowSE()
                RowDataSE("asset_id", asset_id)
                RowDataSE("title", New_Data(2))
                RowDataSE("ISBN", New_Data(3))
                RowDataSE("author", New_Data(4))
                RowDataSE("comment", New_Data(5))
                RowDataSE("resource_id", Get_Library_Resource_id(Val(New_Data(6))))
                RowDataSE("status", Val(New_Data(7)))
                RowDataSE("loan_days", New_Data(8))
                RowDataSE("Bar_code_print", Val(New_Data(9)))
                RowDataSE("edition", Val(New_Data(10)))
                RowDataSE("date1", Go_Fix_Date(New_Data(11)))
                RowDataSE("library_id", Get_Library_Project_id(Val(New_Data(12))))
                ' Starts at 0, and Loan_Asset adds one per loan.
                RowDataSE("Borrowed_Amount", 0)
                UpdateRowSE()
                SaveSE()
                Update_Library_Asset_two_id(asset_id, Val(New_Data(1)))

                New_Data2 = New_Data(13).Split("#")
                OpenSE("tbl_library_asset_catagory")
                For A = 0 To UBound(New_Data2)
                    AddRowSE()
                    RowDataSE("asset_id", asset_id)
                    RowDataSE("catagory_id", Get_Library_Catagory_id(New_Data2(A)))
                    UpdateRowSE()
                Next
                SaveSE()
                ' A failure here is logged as 222 without undoing the asset and category rows
                ' already saved.
                Try
                    Master_id = Get_Library_Asset_id(Val(New_Data(14)))
                    If Master_id > 0 Then
                        OpenSE("SELECT * FROM [tbl_library_duplicate] WHERE [asset_id]=" & Master_id & " AND [duplicate_asset_id]=" & asset_id & ";")
                        ' If the record exists no need to save another record
                        If MaxRowSE > -1 Then Exit Sub
                        AddRowSE()
                        RowDataSE("asset_id", Master_id)
                        RowDataSE("duplicate_asset_id", asset_id)
                        UpdateRowSE()
                        SaveSE()
                    End If
                Catch ex As Exception
                    Error_Record(222, ex)
                End Try
            End If
        Catch ex As Exception
            Error_Record(223, ex)
        End Try
    End Sub


End Module
