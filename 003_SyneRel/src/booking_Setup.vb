''' <summary>
''' Applies update files for the venue booking setup tables. It reads each file line by line and
''' splits each line on the ☺ character into New_Data. Check_Venue_Booking_Setup stores the line's
''' action code in the module field Current_Function and dispatches on the item type to one of four
''' Update_ subs, so those subs must only run after New_Data and Current_Function are set for the
''' same line. The Update_ subs edit, delete or add a row in the venue, room, event or administrator
''' setup table, and on add they link the new local id to the incoming id. Check_Venue_Booking_Item
''' instead adds room, event or administrator names that are not yet present, finding the target
''' table through Booking_Item_Table. Both entry points log failures through Error_Record and append
''' a line to Process_Records once the file has been read.
''' </summary>
Module booking_Setup
    ''' <summary>
    ''' Action code from field 0 of the current line: 1 edits, 2 deletes and 3 adds, and any other
    ''' value makes the Update_ subs do nothing after their id lookup. It is a module field so the
    ''' Update_ subs, which take no parameters, can read it.
    ''' </summary>
    Dim Current_Function As Integer

    ''' <summary>
    ''' Fields per line are 0 action code, 1 item type (0 venue, 1 room, 2 event, 3 administrator)
    ''' and 2 incoming id, followed by item-specific values read by the Update_ subs. For example, a
    ''' line starting 1☺2☺ sets Current_Function to 1 and calls Update_Event, which edits an event
    ''' row. Item types outside 0 to 3 are skipped without any log.
    ''' </summary>
    Public Sub Check_Venue_Booking_Setup(User_Name As String, File_Name As String)
        Dim Current_data As System.IO.StreamReader
        Try
            ' If the file cannot be opened, the outer handler logs 370 and no entry is added to
            ' Process_Records.
            Current_data = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            While (Current_data.Peek <> -1)
                ' Because the Try is per line, a malformed line, such as one with too few fields,
                ' logs 369 and reading continues with the next line.
                Try
                    New_Data = Current_data.ReadLine.Split("☺"c)

                    Current_Function = Val(New_Data(0))

                    Select Case CInt(Val(New_Data(1)))

                        Case 0
                            Update_Venue_Project()
                        Case 1
                            Update_Venue_Room()
                        Case 2
                            Update_Event()
                        Case 3
                            Update_Administrator()
                    End Select
                Catch ex As Exception
                    Error_Record(369, ex)
                End Try
            End While
            Current_data.Close()
            Current_data.Dispose()
            ' Written once per file after all lines, even if some lines logged errors;
            ' Process_postion then moves to the next slot.
            Process_Records(Process_postion) = "Venue Booking Setup - Updated by " + User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(370, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Field layout depends on the action: edit reads 3 name, 4 position and 5 incoming venue id;
    ''' delete reads 3 as the incoming venue id; add reads the same fields as edit.
    ''' </summary>
    Public Sub Update_Administrator()
        Dim Admin_id As Integer
        Dim New_Admin_id As Integer

        Try
            ' The incoming id in field 2 is converted to the local administrator id before the
            ' action is chosen; add does not use it and takes a fresh id from get_unique_id
            ' instead.
            New_Admin_id = Get_Booking_Admin_Match_id(Val(New_Data(2)))
            Select Case Current_Function
                Case 1
                    ' Only administrators of the matching venue are loaded, so the name and
                    ' position go to the first row of that venue whose Administrator_Id matches,
                    ' and Exit For stops after it.
                    OpenSE("SELECT * FROM [tbl_Venue_Administrator_Setup] WHERE [Venue_project_id]=" & Get_Booking_Venue_Match_id(Val(New_Data(5))) & ";")
                    For i = 0 To MaxRowSE
                        Try
                            ' A row whose comparison or edit throws logs 371, and the loop carries
                            ' on with the next row.
                            If ViewSE("Administrator_Id", i) = New_Admin_id Then
                                EditSE("Administrator_Name", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(371, ex)
                        End Try
                    Next
                Case 2
                    OpenSE("SELECT * FROM [tbl_Venue_Administrator_Setup] WHERE [Venue_project_id]=" & Get_Booking_Venue_Match_id(Val(New_Data(3))) & ";")
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Administrator_Id", i) = New_Admin_id Then
                                ' Delete removes at most one row, the first match, because Exit
                                ' For follows the save.
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(372, ex)
                        End Try
                    Next
                Case 3
                    Try
                        OpenSE("tbl_Venue_Administrator_Setup")
                        ' When get_unique_id returns True, Admin_id holds the new key used below;
                        ' when it returns False, nothing is added and no link is recorded.
                        If get_unique_id(Admin_id, 79) = True Then
                            AddRowSE()
                            RowDataSE("Administrator_Name", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("Administrator_Id", Admin_id)
                            RowDataSE("Venue_Project_Id", Get_Booking_Venue_Match_id(Val(New_Data(5))))
                            UpdateRowSE()
                            SaveSE()
                            ' Links the new local id with the incoming id from field 2, the same
                            ' value that edit and delete later pass to Get_Booking_Admin_Match_id.
                            ' If SaveSE throws, the catch logs 373 and this link is skipped.
                            Update_Booking_Admin_two_id(Admin_id, Val(New_Data(2)))
                        End If
                    Catch ex As Exception
                        Error_Record(373, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(374, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same field layout and action handling as Update_Administrator, applied to
    ''' tbl_Venue_Event_Setup keyed by Event_Id, with errors 375 to 378.
    ''' </summary>
    Public Sub Update_Event()
        Dim Event_id As Integer
        Dim New_Event_id As Integer
        Try
            New_Event_id = Get_Booking_Event_Match_id(Val(New_Data(2)))
            Select Case Current_Function
                Case 1
                    OpenSE("SELECT * FROM [tbl_Venue_Event_Setup] WHERE [Venue_project_id]=" & Get_Booking_Venue_Match_id(Val(New_Data(5))) & ";")
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Event_Id", i) = New_Event_id Then
                                EditSE("Event_Name", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(375, ex)
                        End Try
                    Next
                Case 2
                    OpenSE("SELECT * FROM [tbl_Venue_Event_Setup] WHERE [Venue_project_id]=" & Get_Booking_Venue_Match_id(Val(New_Data(3))) & ";")
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Event_Id", i) = New_Event_id Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(376, ex)
                        End Try
                    Next
                Case 3
                    Try
                        OpenSE("tbl_Venue_Event_Setup")
                        If get_unique_id(Event_id, 78) = True Then
                            AddRowSE()
                            RowDataSE("Event_Name", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("Event_Id", Event_id)
                            RowDataSE("Venue_Project_Id", Get_Booking_Venue_Match_id(Val(New_Data(5))))
                            UpdateRowSE()
                            SaveSE()
                            Update_Booking_Event_two_id(Event_id, Val(New_Data(2)))
                        End If
                    Catch ex As Exception
                        Error_Record(377, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(378, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same field layout and action handling as Update_Administrator, applied to
    ''' tbl_Venue_Room_Setup keyed by Room_Id, with errors 379 to 382.
    ''' </summary>
    Public Sub Update_Venue_Room()
        Dim Room_id As Integer
        Dim New_Room_id As Integer
        Try
            New_Room_id = Get_Booking_Room_Match_id(Val(New_Data(2)))
            Select Case Current_Function
                Case 1
                    OpenSE("SELECT * FROM [tbl_Venue_Room_Setup] WHERE [Venue_project_id]=" & Get_Booking_Venue_Match_id(Val(New_Data(5))) & ";")
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Room_Id", i) = New_Room_id Then
                                EditSE("Room_Name", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(379, ex)
                        End Try
                    Next
                Case 2
                    OpenSE("SELECT * FROM [tbl_Venue_Room_Setup] WHERE [Venue_project_id]=" & Get_Booking_Venue_Match_id(Val(New_Data(3))) & ";")
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Room_Id", i) = New_Room_id Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(380, ex)
                        End Try
                    Next
                Case 3
                    Try
                        OpenSE("tbl_Venue_Room_Setup")
                        If get_unique_id(Room_id, 77) = True Then
                            AddRowSE()
                            RowDataSE("Room_Name", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("Room_Id", Room_id)
                            RowDataSE("Venue_Project_Id", Get_Booking_Venue_Match_id(Val(New_Data(5))))
                            UpdateRowSE()
                            SaveSE()
                            Update_Booking_Room_two_id(Room_id, Val(New_Data(2)))
                        End If
                    Catch ex As Exception
                        Error_Record(381, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(382, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Venues have no parent filter, so field 5 is unused and delete identifies the venue only by
    ''' field 2, while fields 3 and 4 hold name and position for edit and add.
    ''' </summary>
    Public Sub Update_Venue_Project()
        Dim Venue_project_id As Integer
        Dim Venue_project_macth_id As Integer

        Try
            ' The whole venue table is opened once before the Select, so edit, delete and add all
            ' work on the same row set.
            Venue_project_macth_id = Get_Booking_Venue_Match_id(Val(New_Data(2)))

            'Loads Booking table and gets to id of current Venue
            OpenSE("tbl_venue_project_Setup")

            Select Case Current_Function
                Case 1
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Venue_project_id", i) = Venue_project_macth_id Then
                                EditSE("Venue_project_Name", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(383, ex)
                        End Try
                    Next
                Case 2
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Venue_project_id", i) = Venue_project_macth_id Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(384, ex)
                        End Try
                    Next
                Case 3
                    Try
                        ' On add, the new venue gets its own id and is linked to incoming id field
                        ' 2 only after saving.
                        If get_unique_id(Venue_project_id, 76) = True Then
                            AddRowSE()
                            RowDataSE("Venue_project_Name", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("Venue_project_id", Venue_project_id)
                            UpdateRowSE()
                            SaveSE()
                            Update_Booking_Venue_two_id(Venue_project_id, Val(New_Data(2)))
                        End If
                    Catch ex As Exception
                        Error_Record(385, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(386, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each line names its own columns: 0 item type (1 room, 2 event, 3 administrator), 2 id column
    ''' name, 3 name column name, 4 key passed to get_unique_id, 5 name value, 6 incoming id, 7
    ''' incoming venue id. For example, a line of type 2 with Event_Id, Event_Name and Gala searches
    ''' that venue's event table for a row named Gala.
    ''' </summary>
    Public Sub Check_Venue_Booking_Item(User_Name As String, File_Name As String)
        Dim Current_data As System.IO.StreamReader
        Dim match_id As Integer
        Dim found As Integer
        Dim New_id As Integer
        Try
            Current_data = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            ' This Try wraps the whole loop, so the first failing line logs 387 and the remaining
            ' lines are not read, but the reader is still closed and the process entry still
            ' written.
            Try
                While (Current_data.Peek <> -1)
                    New_Data = Current_data.ReadLine.Split("☺"c)
                    ' found uses 0 for not found and -1 for found, and it is reset per line so a
                    ' match from an earlier line is not reused.
                    found = 0

                    Dim Item_Table As String = Booking_Item_Table(CInt(Val(New_Data(0))))
                    ' Type 0 or any unknown type maps to an empty name and the line is skipped, so
                    ' venues are never created here.
                    If Item_Table = "" Then Continue While

                    OpenSE("SELECT * FROM [" & Item_Table & "] WHERE [Venue_project_id]=" & Get_Booking_Venue_Match_id(Val(New_Data(7))) & ";")
                    For Search = 0 To MaxRowSE
                        ' Names are compared case-insensitively, so Gala and GALA count as the
                        ' same item. The loop does not exit on a match, so if several rows match,
                        ' the id of the last one is used.
                        If UCase(New_Data(5)) = UCase(ViewSE(New_Data(3), Search)) Then
                            match_id = CInt(ViewSE(New_Data(2), Search))
                            found = -1
                        End If
                    Next
                    If found = 0 Then
                        ' A new row is added only when no row matched. If get_unique_id returns
                        ' False, found stays 0 and the line is skipped below.
                        If get_unique_id(New_id, Val(New_Data(4))) = True Then
                            AddRowSE()
                            RowDataSE(New_Data(3), New_Data(5))
                            RowDataSE(New_Data(2), New_id)
                            ' The new row's position is MaxRowSE + 2, evaluated after AddRowSE has
                            ' run.
                            RowDataSE("position1", MaxRowSE + 2)
                            RowDataSE("Venue_Project_id", Get_Booking_Venue_Match_id(Val(New_Data(7))))
                            UpdateRowSE()
                            SaveSE()
                            match_id = New_id
                            found = -1
                        End If
                    End If
                    If found = 0 Then Continue While

                    ' Whether matched or newly added, the local id is linked to incoming id field
                    ' 6 by the linker for the item type, the same linkers the add branches of the
                    ' Update_ subs use.
                    Select Case Val(New_Data(0))
                        Case 1
                            Update_Booking_Room_two_id(match_id, Val(New_Data(6)))
                        Case 2
                            Update_Booking_Event_two_id(match_id, Val(New_Data(6)))
                        Case 3
                            Update_Booking_Admin_two_id(match_id, Val(New_Data(6)))
                    End Select

                End While
            Catch ex As Exception
                Error_Record(387, ex)
            End Try
            Current_data.Close()
            Current_data.Dispose()
            Process_Records(Process_postion) = "Venue Booking New Items Added to Setup Area - Updated by " + User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(388, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps item types 1, 2 and 3 to the room, event and administrator setup tables; any other
    ''' value returns an empty string, which the caller treats as a line to skip.
    ''' </summary>
    Private Function Booking_Item_Table(Item_Type As Integer) As String
        Select Case Item_Type
            Case 1
                Return "tbl_Venue_Room_Setup"
            Case 2
                Return "tbl_Venue_Event_Setup"
            Case 3
                Return "tbl_Venue_Administrator_Setup"
            Case Else
                Return ""
        End Select
    End Function
End Module
