''' <summary>
''' Applies venue-booking changes from an unpacked update file to the local database. Each line is
''' split on the ☺ character, and field 0 selects a command: create, edit, delete, add default
''' periods or times, clean up, or replace alerts. The module fields Venue_Booking_Existing_Id and
''' Venue_id are set by Check_Venue_Booking before it calls a helper, and the helpers read them, so
''' the lookups have to run first. Create and edit both finish in Manage_Extra_Data_To_Booking,
''' which rebuilds the room, administrator, details and exclusion rows for the booking. Field
''' positions match across helpers: 1 is the incoming booking id, 2 the venue, 3 the booking type, 4
''' to 18 the main row, 19 to 29 the extra data and 30 the edit timestamp.
''' </summary>
Module Booking
    Dim Venue_Booking_Existing_Id As Integer
    Dim Venue_id As Integer
    Dim Clean_Date As Date
    Sub Check_Venue_Booking(ByVal User_Name As String, ByVal File_Name As String)
        Try
            ' The folder value is joined directly to the file name, so it must already end with a
            ' path separator.
            Dim A As New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Do While A.Peek <> -1
                ' Each line has its own Try, so a bad line is logged and the loop moves on to the
                ' next line.
                Try
                    New_Data = A.ReadLine.Split("☺"c)
                    ' Val reads the leading number of field 0. For example, a line starting "2☺"
                    ' takes the edit branch, and a non-numeric field gives 0, which matches no
                    ' case.
                    Select Case Val(New_Data(0))
                        Case 1
                            ' Field 1 is mapped to the local booking id and field 2 to the local
                            ' venue id. Create_New_Booking then replaces the booking id with a
                            ' newly issued one.
                            Venue_Booking_Existing_Id = Get_Venue_Booked_Match_id(Val(New_Data(1)))
                            Venue_id = Get_Booking_Venue_Match_id(Val(New_Data(2)))
                            Create_New_Booking()
                        Case 2
                            Venue_Booking_Existing_Id = Get_Venue_Booked_Match_id(Val(New_Data(1)))
                            Venue_id = Get_Booking_Venue_Match_id(Val(New_Data(2)))
                            Guest_Time_Stamp = Get_Guest_Time_Stamp(New_Data(30))
                            DB_Time_Stamp = Get_Booking_Time_Stamp()
                            ' The edit is applied only when the incoming stamp is strictly later
                            ' than the stored one. Equal stamps leave the row unchanged.
                            If Guest_Time_Stamp > DB_Time_Stamp Then Edit_Venue_Booking()
                        Case 3
                            ' Only the booking id is resolved here, because Delete_booking keys on
                            ' Booking_Id alone.
                            Venue_Booking_Existing_Id = Get_Venue_Booked_Match_id(Val(New_Data(1)))
                            Delete_booking()
                        Case 4 'add to default period
                            Booking_Add_Period()
                        Case 5 'add to default Time
                            Booking_Add_time()
                        Case 6 'clean up
                            ' Cleanup reads its venue from field 2. Field 1 carries the cleanup
                            ' sub-code that Booking_Clean_Up switches on.
                            Venue_id = Get_Booking_Venue_Match_id(Val(New_Data(2)))
                            Booking_Clean_Up()
                        Case 7
                            Booking_Alerts()
                    End Select
                Catch ex As Exception
                    Error_Record(349, ex)
                End Try
            Loop
            A.Close()
            A.Dispose()
            ' The progress entry is written only when the whole file was read. A failure to open
            ' the file goes to the outer handler, which skips this entry.
            Process_Records(Process_postion) = "Venue Booking Changed - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(350, ex)
        End Try
    End Sub

    Sub Booking_Alerts()
        Try
            Dim X, XX As Integer
            ' The alert list is #-separated. The table is emptied first, so after this call it
            ' holds exactly the ids in this line.
            New_Data2 = New_Data(1).Split("#")
            DB_Family_Edit_Single.OpenSE("Tbl_Alert_Venue")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
            For X = 0 To UBound(New_Data2)
                XX = Val(New_Data2(X))
                DB_Family_Edit_Single.AddRowSE()
                ' Each value goes through Val, so a non-numeric entry is stored as 0.
                DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", XX)
                DB_Family_Edit_Single.UpdateRowSE()
                DB_Family_Edit_Single.SaveSE()
            Next
        Catch ex As Exception
            Error_Record(351, ex)
        End Try
    End Sub
    Sub Booking_Clean_Up()
        Try
            ' Stripping # lets the value sit between the # date delimiters in the SQL text below.
            Dim Clean_Date = New_Data(3).Replace("#", "")
            Dim ID As Integer
            ' Sub-code 1 removes type 1 bookings whose Booking1_Date_To is before the date.
            ' Sub-code 2 removes type 3 bookings whose Pattern2_Date_Finish is before the date.
            ' Sub-code 3 removes expired exclusion rows for every type 2 or 3 booking of the
            ' venue.
            Select Case Val(New_Data(1))
                Case 1 'single dates to be deleted
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Venue_id & " AND [Booking_Type] = 1 AND [Booking1_Date_To] < #" & Clean_Date & "#;")
                    ' The delete and save run only when MaxRowSE is above -1.
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 2 'all group in past have to be deleted
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Venue_id & " AND [Booking_Type] = 3 AND [Pattern2_Date_Finish] < #" & Clean_Date & "#;")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 3 'now we have to delete Exclusion dates group and regular
                    DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Venue_id & " AND ([Booking_Type] = 2 OR [Booking_Type] = 3);")
                    ' Each booking's exclusions are opened and saved on their own. The inner Try
                    ' on the save keeps one failure from stopping the remaining bookings.
                    For X = 0 To MaxRowSV
                        ID = DB_Family_View_Single.ViewSV("Booking_id", X)
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_Venue_Booking_Exclusion] WHERE [Booking_id] =" & ID & " AND [Finish_Date] < #" & Clean_Date & "#;")
                        If MaxRowSE > -1 Then
                            DB_Family_Edit_Single.DeleteAllRowsSE()
                            Try
                                DB_Family_Edit_Single.SaveSE()
                            Catch ex As Exception
                                Error_Record(352, ex)
                            End Try

                        End If
                    Next
            End Select
        Catch ex As Exception
            Error_Record(353, ex)
        End Try
    End Sub

    Sub Booking_Add_time()
        Try
            Dim X As Integer
            New_Data2 = New_Data(1).Split("#")
            For X = 0 To UBound(New_Data2)
                ' Single quotes are doubled to fit inside the SQL string literal. The value is
                ' inserted only when no existing row matches it.
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [TBl_Venue_Default_Time] WHERE [Time_List] = '" & New_Data2(X).Replace("'", "''") & "';")
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Time_List", New_Data2(X))
                    DB_Family_Edit_Single.UpdateRowSE()
                    ' Saving inside the loop means a value repeated later in the same line finds
                    ' the earlier saved row and is skipped. For example, "9:00#9:00" adds one row.
                    DB_Family_Edit_Single.SaveSE()
                End If
            Next
        Catch ex As Exception
            Error_Record(354, ex)
        End Try
    End Sub
    Sub Booking_Add_Period()
        Try
            Dim X As Integer
            New_Data2 = New_Data(1).Split("#")
            For X = 0 To UBound(New_Data2)
                ' Works like Booking_Add_time, but against the default period table.
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [TBl_Venue_Default_Period] WHERE [Period_List] = '" & New_Data2(X).Replace("'", "''") & "';")
                If MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Period_List", New_Data2(X))
                    DB_Family_Edit_Single.UpdateRowSE()
                    DB_Family_Edit_Single.SaveSE()
                End If
            Next
        Catch ex As Exception
            Error_Record(355, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Time_Stamp of the first booking row that matches both the venue and the booking
    ''' id. A missing row or any error gives a fixed date in 1900, so any later incoming stamp wins
    ''' the comparison in Check_Venue_Booking.
    ''' </summary>
    Function Get_Booking_Time_Stamp() As Date
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Venue_id & " AND [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then Return DB_Family_Edit_Single.ViewSE("Time_Stamp", 0)
        Catch ex As Exception
            Return New Date(1900, 1, 1, 0, 0, 1)
        End Try
        Return New Date(1900, 1, 1, 0, 0, 1)
    End Function
    Sub Create_New_Booking()
        Dim Unique_id As Integer
        DB_Family_Edit_Single.OpenSE("Tbl_Venue_Booking")
        ' The row is built only when get_unique_id returns non-zero. Otherwise the create line
        ' does nothing.
        If get_unique_id(Unique_id, 80) <> 0 Then
            ' The new id is stored in the shared field so that Manage_Extra_Data_To_Booking keys
            ' the child rows to this booking.
            Venue_Booking_Existing_Id = Unique_id
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("Booking_ID", Unique_id)
            ' The venue is looked up again from field 2. This gives the same value the dispatcher
            ' already placed in Venue_id.
            DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", Get_Booking_Venue_Match_id(Val(New_Data(2))))
            DB_Family_Edit_Single.RowDataSE("Booking_Type", Val(New_Data(3)))
            DB_Family_Edit_Single.RowDataSE("Booking_Start", Go_Fix_Date_Time(New_Data(4)))
            DB_Family_Edit_Single.RowDataSE("Booking_Finish", Go_Fix_Date_Time(New_Data(5)))
            DB_Family_Edit_Single.RowDataSE("Booking1_Date_To", Go_Fix_Date_Time(New_Data(6)))
            DB_Family_Edit_Single.RowDataSE("Booking1_Date_Finish", Go_Fix_Date_Time(New_Data(7)))
            ' Fields 8 to 12 arrive as text and Cld_TF stores them as 1 or 0.
            DB_Family_Edit_Single.RowDataSE("Pattern_1", Cld_TF(New_Data(8)))
            DB_Family_Edit_Single.RowDataSE("Pattern_2", Cld_TF(New_Data(9)))
            DB_Family_Edit_Single.RowDataSE("Pattern_3", Cld_TF(New_Data(10)))
            DB_Family_Edit_Single.RowDataSE("Pattern_4", Cld_TF(New_Data(11)))
            DB_Family_Edit_Single.RowDataSE("Pattern_5", Cld_TF(New_Data(12)))
            DB_Family_Edit_Single.RowDataSE("Pattern_Day", Val(New_Data(13)))
            DB_Family_Edit_Single.RowDataSE("Pattern2_Week", Val(New_Data(14)))
            DB_Family_Edit_Single.RowDataSE("Pattern2_Day", Val(New_Data(15)))
            DB_Family_Edit_Single.RowDataSE("Pattern2_Date_Start", Go_Fix_Date(New_Data(16)))
            DB_Family_Edit_Single.RowDataSE("Pattern2_Date_Finish", Go_Fix_Date(New_Data(17)))
            DB_Family_Edit_Single.RowDataSE("Alert_Reminder", Val(New_Data(18)))
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
            ' Pairs the new local id with the incoming field 1 value. Cases 2 and 3 pass that same
            ' value to Get_Venue_Booked_Match_id.
            Update_Venue_Booked_Match_two_id(Unique_id, Val(New_Data(1)))
            Manage_Extra_Data_To_Booking()
        End If
    End Sub
    Sub Edit_Venue_Booking()
        ' Only row 0 of the match is edited, and the Booking_ID and Venue_Project_Id columns are
        ' left as they were. When no row matches, the child data is not rebuilt either.
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Venue_Project_id] = " & Venue_id & " AND [Booking_ID] =" & Venue_Booking_Existing_Id & ";")
        If MaxRowSE > -1 Then
            DB_Family_Edit_Single.EditSE("Booking_Type", 0, Val(New_Data(3)))
            DB_Family_Edit_Single.EditSE("Booking_Start", 0, Go_Fix_Date_Time(New_Data(4)))
            DB_Family_Edit_Single.EditSE("Booking_Finish", 0, Go_Fix_Date_Time(New_Data(5)))
            DB_Family_Edit_Single.EditSE("Booking1_Date_To", 0, Go_Fix_Date_Time(New_Data(6)))
            DB_Family_Edit_Single.EditSE("Booking1_Date_Finish", 0, Go_Fix_Date_Time(New_Data(7)))
            DB_Family_Edit_Single.EditSE("Pattern_1", 0, Cld_TF(New_Data(8)))
            DB_Family_Edit_Single.EditSE("Pattern_2", 0, Cld_TF(New_Data(9)))
            DB_Family_Edit_Single.EditSE("Pattern_3", 0, Cld_TF(New_Data(10)))
            DB_Family_Edit_Single.EditSE("Pattern_4", 0, Cld_TF(New_Data(11)))
            DB_Family_Edit_Single.EditSE("Pattern_5", 0, Cld_TF(New_Data(12)))
            DB_Family_Edit_Single.EditSE("Pattern_Day", 0, Val(New_Data(13)))
            DB_Family_Edit_Single.EditSE("Pattern2_Week", 0, Val(New_Data(14)))
            DB_Family_Edit_Single.EditSE("Pattern2_Day", 0, Val(New_Data(15)))
            DB_Family_Edit_Single.EditSE("Pattern2_Date_Start", 0, Go_Fix_Date(New_Data(16)))
            DB_Family_Edit_Single.EditSE("Pattern2_Date_Finish", 0, Go_Fix_Date(New_Data(17)))
            DB_Family_Edit_Single.EditSE("Alert_Reminder", 0, Val(New_Data(18)))
            DB_Family_Edit_Single.SaveSE()
            Manage_Extra_Data_To_Booking()
        End If
    End Sub
    Function Cld_TF(ByVal w As String) As Integer
        ' The value is trimmed first, so " True " counts as 1. Any other text gives 0.
        If (Trim(w)) = "True" Then Return 1 Else Return 0
    End Function
    ''' <summary>
    ''' Each of the four sections has its own Try. A failure in one section, such as rooms, still
    ''' lets the administrator, details and exclusion sections run. Every section deletes the
    ''' existing rows for the booking and then inserts the new ones.
    ''' </summary>
    Sub Manage_Extra_Data_To_Booking()
        Try
            'now going to handle Rooms, admin, booking etc Data
            Dim X As Integer
            New_Data2 = New_Data(19).Split("#")
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Room] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(356, ex)
                End Try
            End If
            ' Splitting an empty field 19 gives a single empty element. The If then makes the loop
            ' run from 0 to -1, so no rows are added. "3#8" gives 0 to 1, which adds two room
            ' rows.
            For X = 0 To If(Len(New_Data2(0)) > 0, UBound(New_Data2), -1)
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
                DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", Venue_id)
                DB_Family_Edit_Single.RowDataSE("Room_ID", Get_Booking_Room_Match_id(New_Data2(X)))
                DB_Family_Edit_Single.UpdateRowSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(357, ex)
                End Try
            Next
        Catch ex As Exception
            Error_Record(358, ex)
        End Try
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Administrator] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(359, ex)
                End Try

            End If
            ' A value of -1 leaves the booking without an administrator row. An empty field reads
            ' as 0, which passes this test.
            If Val(New_Data(20)) > -1 Then
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
                DB_Family_Edit_Single.RowDataSE("Administrator_ID", Get_Booking_Admin_Match_id(New_Data(20)))
                DB_Family_Edit_Single.UpdateRowSE()
            End If
            Try
                ' This save runs even when no administrator row was added, so the earlier delete
                ' has already been committed either way.
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Error_Record(360, ex)
            End Try
        Catch ex As Exception
            Error_Record(361, ex)
        End Try
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Details] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(362, ex)
                End Try

            End If
            ' Exactly one details row is written on every create or edit, taken from fields 21 to
            ' 28.
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
            DB_Family_Edit_Single.RowDataSE("Event", New_Data(21))
            DB_Family_Edit_Single.RowDataSE("Created", Go_Fix_Date(New_Data(22)))
            DB_Family_Edit_Single.RowDataSE("Contact_Surname", New_Data(23))
            DB_Family_Edit_Single.RowDataSE("Contact_Given", New_Data(24))
            DB_Family_Edit_Single.RowDataSE("Contact_Phone", New_Data(25))
            DB_Family_Edit_Single.RowDataSE("Contact_Mobile", New_Data(26))
            DB_Family_Edit_Single.RowDataSE("Contact_Email", New_Data(27))
            Dim Bookings_Note As String
            ' Line breaks arrive encoded as "$@#" and are restored here. "Hall A$@#Stage" is
            ' stored as two lines.
            Bookings_Note = New_Data(28).Replace("$@#", vbCrLf)
            DB_Family_Edit_Single.RowDataSE("Notes", Bookings_Note)
            DB_Family_Edit_Single.UpdateRowSE()
            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Error_Record(363, ex)
            End Try

        Catch ex As Exception
            Error_Record(364, ex)
        End Try
        Try
            Dim X As Integer
            ' Exclusions are *-separated pairs, and each pair is split on # into a start and a
            ' finish. "a#b*c#d" gives two rows.
            New_Data2 = New_Data(29).Split("*")
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Error_Record(365, ex)
                End Try
            End If
            ' New exclusion rows are written only for booking types 2 and 3 and only when field 29
            ' is not empty. Existing rows are cleared before this check, so other types end up
            ' with no exclusions.
            If Len(New_Data2(0)) > 0 AndAlso (Val(New_Data(3)) = 2 Or New_Data(3) = 3) Then
                For X = 0 To UBound(New_Data2)
                    New_Data3 = New_Data2(X).Split("#")
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Venue_Project_Id", Venue_id)
                    DB_Family_Edit_Single.RowDataSE("Booking_ID", Venue_Booking_Existing_Id)
                    DB_Family_Edit_Single.RowDataSE("Start_Date", New_Data3(0))
                    DB_Family_Edit_Single.RowDataSE("Finish_Date", New_Data3(1))
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Error_Record(366, ex)
                    End Try
                Next
            End If
        Catch ex As Exception
            Error_Record(367, ex)
        End Try
    End Sub
    Sub Delete_booking()
        Try
            ' The delete matches Booking_Id alone, without the venue condition used by the edit
            ' and timestamp queries.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteAllRowsSE()
                DB_Family_Edit_Single.SaveSE()
            End If
        Catch ex As Exception
            Error_Record(368, ex)
        End Try
    End Sub
End Module
