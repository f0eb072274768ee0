''' <summary>
''' Applies unpacked update files to the local database: a delimited change file that adds, deletes
''' or edits links between people or families and setup records, a fixed-layout file of one group's
''' details, and a file of group entry and exit dates. For each change line,
''' Check_Group_Change_Details maps incoming ids to local ones and stores them in person_id,
''' Surname_id and Group_Id. It then calls one Change_ handler that reads those fields and the
''' shared New_Data array, so the fields must be set before each call. Handlers open rows with
''' OpenSE, treat MaxRowSE = -1 as no match, and log errors through Error_Record.
''' </summary>
Module Group_Individual_Details
    Private person_id As Integer
    Private Group_Id As Integer
    Private Surname_id As Integer
    ''' <summary>
    ''' Holds the person ids split from a '#'-separated list for relationship change type 3. It is
    ''' reset to empty before each such line, so ids from an earlier line are not added again.
    ''' </summary>
    Private Rel_id() As String = {}
    ''' <summary>
    ''' Each line is split on the delimiter into New_Data. Field 0 picks the record kind, field 1
    ''' the change type, fields 2 and 3 the incoming person or surname id and the setup id, and
    ''' later fields carry values. For example, a line with fields 2, 1, 57 and 4 is kind 2: person
    ''' 57 and group 4 are mapped to local ids, and Change_Update_Group deletes that membership.
    ''' </summary>
    Public Sub Check_Group_Change_Details(ByVal User_Name As String, ByVal File_Name As String)
        Dim TextLine As String
        Dim data1 As Double
        Try

            ' Create an instance of StreamReader to read from a file.
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)

            ' Read and display the lines from the file until the end of the file is reached.
            Do While sr.Peek <> -1
                Try
                    TextLine = sr.ReadLine()
                    New_Data = TextLine.Split("☺")
                    ' Val returns 0 for an empty or non-numeric field, and 0 matches no branch, so
                    ' such a line is skipped without error.
                    data1 = Val(New_Data(0))
                    If data1 = 1 Then
                        ' Every branch resolves the incoming ids and writes them to the module
                        ' fields first, because the Change_ method called next reads them from
                        ' there rather than taking parameters.
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Status_Record_Setup_id(CInt(Val(New_Data(3))))
                        Change_Update_Status()
                    ElseIf data1 = 2 Then
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Groups_Record_Setup_id(CInt(Val(New_Data(3))))
                        Change_Update_Group()
                    ElseIf data1 = 3 Or data1 = 4 Then
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Ministry_Setup_id(CInt(Val(New_Data(3))))
                        Change_Update_Ministry(CInt(Val(New_Data(4))))
                    ElseIf data1 = 5 Then
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Medical_Setup_id(CInt(Val(New_Data(3))))
                        Change_Update_Medical()
                    ElseIf data1 = 6 Then
                        ' Only relationship change types 1 and 2 need a person and relationship
                        ' id. Type 3 reads its own key from field 2 and a person list from field 3
                        ' inside Change_Update_Relations, so it does not use the ids left over
                        ' from the previous line.
                        If Val(New_Data(1)) < 3 Then
                            person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                            Group_Id = Get_Relationship_Setup_id(CInt(Val(New_Data(3))))
                        End If
                        Change_Update_Relations()
                    ElseIf data1 = 7 Then
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Occupation_Record_Setup_id(CInt(Val(New_Data(3))))
                        Change_Update_Occupation()
                    ElseIf data1 = 8 Then
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_In_date_Setup_id(CInt(Val(New_Data(3))))
                        change_In_date()
                    ElseIf data1 = 9 Then
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Flexi_Setup_id(CInt(Val(New_Data(3))))
                        change_Flexi_setup()
                    ElseIf data1 = 10 Or data1 = 11 Then
                        person_id = Get_Correct_Person_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_List_Setup_id(CInt(Val(New_Data(3))))
                        Change_Update_Lists()
                    ElseIf data1 = 12 Then
                        ' Family kinds 12 and 13 key on a surname rather than a person, so they
                        ' set Surname_id and leave person_id as it was.
                        Surname_id = Get_Correct_Surname_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Family_Group_Setup_id(CInt(Val(New_Data(3))))
                        Change_Update_Family_Group()
                    ElseIf data1 = 13 Then
                        Surname_id = Get_Correct_Surname_id(CInt(Val(New_Data(2))))
                        Group_Id = Get_Family_Date_Setup_id(CInt(Val(New_Data(3))))
                        Change_family_date()
                    End If

                Catch ex As Exception
                    ' A line with too few fields throws on the missing index. The error is logged
                    ' here and the loop moves on to the next line.
                    Error_Record(536, ex)
                End Try
            Loop
            Try
                ' The final save after the loop has its own handler, so a save error still lets
                ' the reader close and the process log entry be written.
                SaveSE()
            Catch ex As Exception
                Error_Record(537, ex)
            End Try
            sr.Close()
            sr.Dispose()
            ' Records the completed import in the shared process log and advances its position.
            Process_Records(Process_postion) = "Groups Added/Deleted from People - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(538, ex)
        End Try
    End Sub
    Public Sub Change_family_date()
        Try
            ' Change type 1 deletes the first matching row if there is one, 2 adds a row when none
            ' exists, and 3 writes to row 0. Any other value changes nothing.
            OpenSE("SELECT * FROM [Tbl_family_date] WHERE [family_date_ID]=" & Group_Id & " AND [Surname_ID]=" & Surname_id & ";")
            Dim Change_Type As Double = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("family_date_id", Group_Id)
                    RowDataSE("surname_id", Surname_id)
                    ' Field 4 is the tagged flag, converted with Val, and field 5 is the date
                    ' text, stored as received.
                    RowDataSE("Family_Date_tagged", Val(New_Data(4)))
                    RowDataSE("Family_date", New_Data(5))
                    UpdateRowSE()
                    SaveSE()
                Else
                    RowDataSE("Family_Date_tagged", Val(New_Data(4)))
                    RowDataSE("Family_date", New_Data(5))
                    SaveSE()
                End If
            ElseIf Change_Type = 3 Then
                EditSE("Family_Date_tagged", 0, Val(New_Data(4)))
                EditSE("Family_date", 0, New_Data(5))
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(539, ex)
        End Try
    End Sub
    Public Sub Change_Update_Family_Group()
        Try
            ' A family group link carries no data beyond its two keys, so only delete and add are
            ' handled, and add checks MaxRowSE = -1 so no duplicate link is created.
            OpenSE("SELECT * FROM [Tbl_family_group] WHERE [family_group_ID]=" & Group_Id & " AND [Surname_ID]=" & Surname_id & ";")
            Dim Change_Type As Double = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("family_group_id", Group_Id)
                    RowDataSE("surname_id", Surname_id)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
        Catch ex As Exception
            Error_Record(540, ex)
        End Try
    End Sub
    Public Sub Change_Update_Lists()
        Try
            ' Record kinds 10 and 11 both come here and are not told apart; both follow the same
            ' rule of deleting the first match or adding only if absent.
            OpenSE("SELECT * FROM [tbl_list_groups] WHERE [list_id]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
            Dim Change_Type As Double = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("list_id", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
        Catch ex As Exception
            Error_Record(541, ex)
        End Try
    End Sub
    Public Sub change_Flexi_setup()
        Try
            ' Uses the same three change types as family dates, with field 4 as the Flexi_tagged
            ' value and field 5 as the field text.
            OpenSE("SELECT * FROM [Tbl_flexi] WHERE [flexi_id]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
            Dim Change_Type As Double = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("flexi_id", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    RowDataSE("Flexi_tagged", Val(New_Data(4)))
                    RowDataSE("Flexi_Field", New_Data(5))
                    UpdateRowSE()
                    SaveSE()
                Else
                    RowDataSE("Flexi_tagged", Val(New_Data(4)))
                    RowDataSE("Flexi_Field", New_Data(5))
                    SaveSE()
                End If
            ElseIf Change_Type = 3 Then
                EditSE("Flexi_tagged", 0, Val(New_Data(4)))
                EditSE("Flexi_Field", 0, New_Data(5))
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(542, ex)
        End Try
    End Sub
    Public Sub change_In_date()
        Try
            ' Individual dates mirror family dates but key on person_id instead of Surname_id.
            OpenSE("SELECT * FROM [Tbl_individual_date] WHERE [in_date_id]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
            Dim Change_Type As Double = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("in_date_id", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    RowDataSE("In_Date_Tagged", Val(New_Data(4)))
                    RowDataSE("In_Date", New_Data(5))
                    UpdateRowSE()
                    SaveSE()
                Else
                    RowDataSE("In_Date_Tagged", Val(New_Data(4)))
                    RowDataSE("In_Date", New_Data(5))
                    SaveSE()
                End If
            ElseIf Change_Type = 3 Then
                EditSE("In_Date_Tagged", 0, Val(New_Data(4)))
                EditSE("In_Date", 0, New_Data(5))
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(543, ex)
        End Try
    End Sub
    Public Sub Change_Update_Occupation()
        Try
            ' Occupation links support only add and delete; any change type other than 1 or 2
            ' leaves the table unchanged.
            OpenSE("SELECT * FROM [tbl_occupation] WHERE [occupation_ID]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
            Dim Change_Type As Double = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Occupation_id", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
        Catch ex As Exception
            Error_Record(544, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Relationship changes work on two tables. Types 1 and 2 add or remove a person's
    ''' Tbl_relationship row, and type 3 rewrites the set of connected people in
    ''' Tbl_Relationship_People for one relationship key.
    ''' </summary>
    Public Sub Change_Update_Relations()
        Dim Change_Type As Double
        Dim iNextKey As Integer
        Dim Scrip_id As Integer
        Dim Person_id1 As Integer
        Try
            Change_Type = Val(New_Data(1))
            If Change_Type = 1 Then
                OpenSE("SELECT * FROM [Tbl_relationship] WHERE [Relationship_ID]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                OpenSE("SELECT * FROM [Tbl_relationship] WHERE [Relationship_ID]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
                If MaxRowSE = -1 Then
                    ' A row is added only when get_unique_id returns -1. The value in iNextKey
                    ' then becomes Relationship_Key_id, the key that Tbl_Relationship_People rows
                    ' use to refer to this relationship.
                    If get_unique_id(iNextKey, 62) = -1 Then
                        AddRowSE()
                        RowDataSE("Relationship_Key_id", iNextKey)
                        RowDataSE("Relationship_id", Group_Id)
                        RowDataSE("person_id", person_id)
                        UpdateRowSE()
                        SaveSE()
                        ' Runs only after the relationship row is saved, passing the new key
                        ' together with the incoming id from field 4.
                        Update_List_Relationship_Match_two_id(iNextKey, CInt(Val(New_Data(4))))
                    End If
                End If
            ElseIf Change_Type = 3 Then
                ' ReDim to -1 empties the array, so if field 3 is blank UBound is -1 and the loop
                ' below runs zero times.
                ReDim Rel_id(-1)
                Scrip_id = Get_Relationship_Match_id(CInt(Val(New_Data(2))))
                OpenSE("SELECT * FROM [Tbl_Relationship_People] WHERE [Relationship_Key_ID]=" & Scrip_id & ";")
                ' All existing connections for the key are removed first, so the list in field 3
                ' replaces the stored set rather than merging with it. For example, '12#15' leaves
                ' exactly two rows for the key.
                DeleteAllRowsSE()
                ' An empty list (the guest removed every linked person) adds no row, and the
                ' delete is saved on its own.
                If New_Data(3) > "" Then Rel_id = New_Data(3).Split("#") Else SaveSE()
                For I As Integer = 0 To UBound(Rel_id)
                    Person_id1 = Get_Correct_Person_id(CInt(Val(Rel_id(I))))
                    AddRowSE()
                    RowDataSE("Relationship_Key_ID", Scrip_id)
                    RowDataSE("Person_Connected_ID", Person_id1)
                    UpdateRowSE()
                    ' Each connected row is saved in its own handler, so a failing id is logged
                    ' and the remaining ids are still added.
                    Try
                        SaveSE()
                    Catch ex As Exception
                        Error_Record(545, ex)
                    End Try
                Next
            End If
        Catch ex As Exception
            Error_Record(546, ex)
        End Try
    End Sub
    Public Sub Change_Update_Medical()
        Try
            Dim Change_Type As Double
            ' Notes arrive with line breaks encoded as $@#, and these are restored to vbNewLine
            ' before storing. For example, 'a$@#b' becomes two lines.
            Dim A1 As String = New_Data(4).Replace("$@#", vbNewLine)
            ' An existing medical row has its notes overwritten under change type 2 as well as 3,
            ' so type 2 acts as add-or-update.
            OpenSE("SELECT * FROM [Tbl_medical] WHERE [Medical_ID]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
            Change_Type = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("medical_id", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    RowDataSE("Medical_Notes", A1)
                    UpdateRowSE()
                    SaveSE()
                Else
                    EditSE("Medical_Notes", 0, A1)
                    SaveSE()
                End If
            ElseIf Change_Type = 3 Then
                EditSE("Medical_Notes", 0, A1)
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(547, ex)
        End Try
    End Sub
    Public Sub Change_Update_Ministry(ByVal typ As Integer)
        Try
            Dim Change_Type As Double
            ' A typ of 1 queries ministry type 1 rows, and any other value queries type 2 rows.
            If typ = 1 Then
                OpenSE("SELECT * FROM [Tbl_ministry] WHERE [Ministry_ID]=" & Group_Id & " AND [Ministry_type]= 1 AND [Person_ID]=" & person_id & ";")
            Else
                OpenSE("SELECT * FROM [Tbl_ministry] WHERE [Ministry_ID]=" & Group_Id & " AND [Ministry_type]= 2 AND [Person_ID]=" & person_id & ";")
            End If
            Change_Type = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Ministry_ID", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    ' typ itself is stored as Ministry_type on the new row.
                    RowDataSE("Ministry_type", typ)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
        Catch ex As Exception
            Error_Record(548, ex)
        End Try
    End Sub
    Public Sub Change_Update_Group()
        Try
            Dim Change_Type As Double
            Dim a3 As String
            Change_Type = Val(New_Data(1))
            ' Type 1 removes only the membership row and leaves history rows unchanged.
            If Change_Type = 1 Then
                OpenSE("SELECT * FROM [Tbl_Group] WHERE [Group_ID]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                OpenSE("SELECT * FROM [Tbl_Group] WHERE [Group_ID]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("group_id", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    UpdateRowSE()
                    SaveSE()
                    ' Adding a membership also opens a history entry dated now. This runs after
                    ' SaveSE, so the group row is stored first.
                    Add_History_To_Group(Group_Id, person_id)
                End If

            ElseIf Change_Type = 3 Then
                ' Type 3 closes history rather than membership: every open history row (null
                ' date_out) for this person and group gets the current time as date_out and
                ' completed set to 1. With no open rows, MaxRowSE is -1 and the loop does not run.
                OpenSE("SELECT * FROM [tbl_group_history] WHERE [group_id]=" & Group_Id & " AND [Person_id]=" & person_id & " AND [date_out] IS NULL;")
                For I As Integer = 0 To MaxRowSE
                    a3 = Date_Short_Time(Now)
                    EditSE("date_out", I, a3)
                    EditSE("completed", I, 1)
                    SaveSE()
                Next
            End If
        Catch ex As Exception
            Error_Record(549, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the history table through the _NW2 helpers, which are separate from the SE ones, and
    ''' adds one row keyed by get_unique_id with date_in set to the current time. No row is added
    ''' unless get_unique_id returns -1.
    ''' </summary>
    Public Sub Add_History_To_Group(ByVal group_id As Integer, ByVal person_id As Integer)
        Dim ikey As Integer
        Try
            OpenSE_NW2("[tbl_group_history]")
            If get_unique_id(ikey, 22) = -1 Then
                AddRowSE_NW2()
                Dim a3 As String = Date_Short_Time(Now)
                RowDataSE_NW2("date_in", a3)
                RowDataSE_NW2("history_id", ikey)
                RowDataSE_NW2("group_id", group_id)
                RowDataSE_NW2("person_id", person_id)
                UpdateRowSE_NW2()
                SaveSE_NW2()
            End If
        Catch ex As Exception
            Error_Record(550, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Status links support only add and delete, keyed on Status_ID and the person.
    ''' </summary>
    Public Sub Change_Update_Status()
        Try
            OpenSE("SELECT * FROM [tbl_status] WHERE [Status_ID]=" & Group_Id & " AND [Person_ID]=" & person_id & ";")
            Dim Change_Type As Double = Val(New_Data(1))
            If Change_Type = 1 Then
                If MaxRowSE > -1 Then
                    DeleteRowSE(0)
                    SaveSE()
                End If
            ElseIf Change_Type = 2 Then
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("Status_id", Group_Id)
                    RowDataSE("Person_ID", person_id)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
        Catch ex As Exception
            Error_Record(551, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads twelve lines in a fixed order, the last being the group id, and writes them to the
    ''' tbl_group_details row for that group, adding the row if absent. The local Group_Id shadows
    ''' the module field, so this method leaves the module state unchanged.
    ''' </summary>
    Public Sub Check_Group_Details(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim SR As System.IO.StreamReader = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Dim leader As String = SR.ReadLine
            Dim assistant_leader As String = SR.ReadLine
            Dim host As String = SR.ReadLine
            Dim leader_phone As String = SR.ReadLine
            Dim assistant_leader_phone As String = SR.ReadLine
            Dim host_phone As String = SR.ReadLine
            Dim address As String = SR.ReadLine
            Dim day1 As String = SR.ReadLine
            Dim Time1 As String = SR.ReadLine
            Dim Frequency As String = SR.ReadLine
            Dim Comments As String = SR.ReadLine
            Dim Group_Id As Integer = CInt(Val(SR.ReadLine))
            ' The reader is closed before any database work, so the file is released even if a
            ' later step fails.
            SR.Close()
            SR.Dispose()
            ' If the file has fewer than twelve lines, ReadLine yields Nothing and this Replace
            ' throws. Nothing is written, and the outer handler logs the error.
            Dim a1 As String = Comments.Replace("$@#", vbNewLine)
            OpenSE("SELECT * FROM [tbl_group_details] WHERE [group_id]=" & Group_Id & ";")
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("leader", leader)
                RowDataSE("assistant_leader", assistant_leader)
                RowDataSE("host", host)
                RowDataSE("leader_phone", leader_phone)
                RowDataSE("assistant_leader_phone", assistant_leader_phone)
                RowDataSE("host_phone", host_phone)
                RowDataSE("Address", address)
                RowDataSE("Day1", day1)
                RowDataSE("Time1", Time1)
                RowDataSE("Frequency", Frequency)
                RowDataSE("Comments", a1)
                RowDataSE("Group_Id", Group_Id)
                UpdateRowSE()
                SaveSE()
            Else
                ' Group_Id is not edited on an existing row because it is the lookup key used to
                ' find that row.
                EditSE("leader", 0, leader)
                EditSE("assistant_leader", 0, assistant_leader)
                EditSE("host", 0, host)
                EditSE("leader_phone", 0, leader_phone)
                EditSE("assistant_leader_phone", 0, assistant_leader_phone)
                EditSE("host_phone", 0, host_phone)
                EditSE("Address", 0, address)
                EditSE("Day1", 0, day1)
                EditSE("Time1", 0, Time1)
                EditSE("Frequency", 0, Frequency)
                EditSE("Comments", 0, a1)
                SaveSE()

            End If
            ' An error writing the process log entry is caught and logged separately from the
            ' database work.
            Try
                Process_Records(Process_postion) = "Indiviudal Group Details - Updated by " & User_Name
                Process_postion = Process_postion + 1
            Catch ex As Exception
                Error_Record(552, ex)
            End Try

        Catch ex As Exception
            Error_Record(553, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each line holds an incoming person id, an edit type, an entry date and an exit date. Edit
    ''' type 1 sets date_in and 2 sets date_out on the first history row returned for that person,
    ''' and non-empty dates pass through Go_Fix_Date first.
    ''' </summary>
    Public Sub Check_Group_History_Setup(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim TextLine As String
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(Update_Unpack_Folder & File_Name)
            Dim edit_type As Integer
            Dim in_date As String
            Dim out_date As String
            Do While sr.Peek <> -1
                Try
                    TextLine = sr.ReadLine()
                    New_Data = TextLine.Split("☺")
                    ' person_id is the module field, so this import overwrites whatever value the
                    ' change-detail import left there.
                    person_id = Get_Correct_Person_id(CInt(Val(New_Data(0))))
                    edit_type = CInt(Val(New_Data(1)))
                    in_date = New_Data(2)
                    out_date = New_Data(3)
                    If Len(in_date) > 0 Then in_date = Go_Fix_Date(in_date)
                    If Len(out_date) > 0 Then out_date = Go_Fix_Date(out_date)
                    OpenSE("SELECT * FROM [tbl_group_history] WHERE [person_id] = " & person_id & ";")
                    ' A person with no history rows is skipped. Any edit type other than 1 or 2
                    ' still saves but changes nothing.
                    If MaxRowSE > -1 Then
                        If edit_type = 1 Then EditSE("date_in", 0, in_date)
                        If edit_type = 2 Then EditSE("date_out", 0, out_date)
                        SaveSE()
                    End If

                Catch ex As Exception
                    Error_Record(554, ex)
                End Try
            Loop
            Try
                ' The final save has its own handler, so the reader is still closed and the log
                ' entry still written if it fails.
                SaveSE()
            Catch ex As Exception
                Error_Record(555, ex)
            End Try
            sr.Close()
            sr.Dispose()
            Process_Records(Process_postion) = "Group Entry and Exit Dates Updated - Updated by " & User_Name
            Process_postion = Process_postion + 1
        Catch ex As Exception
            Error_Record(556, ex)
        End Try
    End Sub
End Module
