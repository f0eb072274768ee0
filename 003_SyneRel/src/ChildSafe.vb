' Applies change records from an unpacked update file to the CarePlus store and audit tables, one
' record per line. Check_CarePlus_Records splits each line on ChrW(9786) and copies its fields
' into module-level variables according to the leading action number. It then calls the matching
' CarePlus_*_Update routine, which reads those variables rather than taking parameters, so the
' fields must be set before the update runs. Most updates replace the rows for one person and
' compliance pair by clearing them and re-adding the current set, and risk, status and review
' changes also append an audit row. Failures are logged through Error_Record with a code per
' routine rather than raised.
Imports System.IO

Module ChildSafe
    Private Current_Date As Date
    Private Person_id As Integer
    Private Risk_id As Integer
    Private C_User_Name As String
    Private PC_id_found As Integer
    Private Procedure_id As String
    Private event_catch_id As String
    Private event_catch_Date As String
    Private status_id As Integer
    Private review_id As Integer
    Private current_compliance As Integer
    ''' <summary>
    ''' Holds field 7 for actions 2 to 4. A value above zero re-adds the current row after the
    ''' clear, while zero or less leaves the person's row removed.
    ''' </summary>
    Private Active_Index As Integer
    ''' <summary>
    ''' Holds the ▒-separated comment ids and texts from an action 7 line, which
    ''' CarePlus_Comment_Update pairs by position.
    ''' </summary>
    Private Comment_catch_id As String
    Private Comment_Catch_D As String
    ''' <summary>
    ''' These are working arrays filled by splitting the catch strings. Check_CarePlus_Records
    ''' resets them to empty before each line so no values carry over from the previous record.
    ''' </summary>
    Private event_id(-1) As String
    Private event_Date(-1) As String
    Private Comment_id(-1) As String
    Private Comment_D(-1) As String
    Private Pro_id(-1) As String
    Private A_Data(-1) As String

    'Populated from program from server shut down or startup
    'Used to add changes from users
    Public Sub Check_CarePlus_Records(User_Name As String, File_Name As String)
        Try
            Dim Action As Integer
            Dim MyReader As StreamReader
            MyReader = New StreamReader(Update_Unpack_Folder & File_Name)
            Do Until MyReader.Peek = -1
                ReDim Pro_id(-1)

                ReDim event_id(-1)
                ReDim event_Date(-1)
                ReDim Comment_id(-1)
                ReDim Comment_D(-1)
                ReDim A_Data(-1)
                ' The inner Try keeps one bad line from stopping the file: its error is logged
                ' with code 100 and the loop continues with the next line.
                Try
                    ' New_Data is not declared here and is read again by CarePlus_Alert_Update for
                    ' action 9, so it must keep this line's fields until the dispatch below runs.
                    New_Data = MyReader.ReadLine.Split(ChrW(9786))
                    ' Val gives 0 for an empty or non-numeric first field. A value of 0, or any
                    ' number outside 1 to 9, matches no case in either Select, so that line is
                    ' skipped silently.
                    Action = Val(New_Data(0))
                    Select Case Action
                        Case 1
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                        ' Actions 2 to 4 share one layout: person, compliance, the source id for
                        ' the risk, status or review, user name, PC_id_found, a date passed
                        ' through Go_Fix_Date, and Active_Index. For example, fields
                        ' 2,17,4,9,user,3,date,1 set Person_id from 17, compliance from 4 and
                        ' Risk_id from 9, and the row is kept because Active_Index is 1.
                        Case 2
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                            Risk_id = Get_Careplus_Risk_Setup_id(Val(New_Data(3)))
                            C_User_Name = New_Data(4)
                            PC_id_found = Val(New_Data(5))
                            Current_Date = Go_Fix_Date(New_Data(6))
                            Active_Index = Val(New_Data(7))
                        Case 3
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                            status_id = Get_Careplus_Status_Setup_id(Val(New_Data(3)))
                            C_User_Name = New_Data(4)
                            PC_id_found = Val(New_Data(5))
                            Current_Date = Go_Fix_Date(New_Data(6))
                            Active_Index = Val(New_Data(7))

                        Case 4
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                            review_id = Get_Careplus_Review_Setup_id(Val(New_Data(3)))
                            C_User_Name = New_Data(4)
                            PC_id_found = Val(New_Data(5))
                            Current_Date = Go_Fix_Date(New_Data(6))
                            Active_Index = Val(New_Data(7))
                        Case 5
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                            ' Procedure ids stay as one comma-separated string here;
                            ' CarePlus_Procedure_Update splits and maps them.
                            Procedure_id = New_Data(3)
                        Case 6
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                            event_catch_id = New_Data(3)
                            event_catch_Date = New_Data(4)
                        Case 7
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                            Comment_catch_id = New_Data(3)
                            Comment_Catch_D = New_Data(4)
                        ' Action 8 needs only the person and compliance. A compliance that
                        ' resolves to 0 widens the delete to every compliance for that person.
                        Case 8
                            Person_id = Get_Correct_Person_id(Val(New_Data(1)))
                            current_compliance = Get_Careplus_Compliance_Setup_id(Val(New_Data(2)))
                        ' Action 9 carries alert records in fields 1 onward, which
                        ' CarePlus_Alert_Update reads straight from New_Data, so nothing is copied
                        ' into module fields here.
                        Case 9
                            Dim Table_Name As String = New_Data(1)

                    End Select
                    ' This dispatch runs only after all fields for the line are stored, because
                    ' each update routine reads the module fields set above.
                    Select Case Action
                        Case 1
                            CarePlus_Add_Person_Update()
                        Case 2
                            CarePlus_Risk_Update()
                        Case 3
                            CarePlus_Status_Update()
                        Case 4
                            CarePlus_Review_Update()
                        Case 5
                            CarePlus_Procedure_Update()
                        Case 6
                            CarePlus_Event_Update()
                        Case 7
                            CarePlus_Comment_Update()
                        Case 8
                            CarePlus_Delete_Update()
                        Case 9
                            CarePlus_Alert_Update()
                    End Select

                Catch ex As Exception
                    Error_Record(100, ex)
                End Try
            Loop
            MyReader.Close()
            MyReader.Dispose()
            ' One summary entry is logged per file, not per line. It is written even when some
            ' lines failed, since those errors are caught inside the loop.
            Process_Records(Process_postion) = "Child Safe Records Updated - Updated by " & User_Name
            Process_postion = Process_postion + 1

        Catch ex As Exception
            Error_Record(101, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the person and compliance pair to the active people table only when the query finds no
    ''' row (MaxRowSE = -1). Repeating an action 1 line therefore adds no duplicate.
    ''' </summary>
    Public Sub CarePlus_Add_Person_Update()
        Try
            OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("person_id", Person_id)
                RowDataSE("compliance_id", current_compliance)
                UpdateRowSE()
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(102, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the stored risk for the current person and compliance. Existing rows are cleared
    ''' and one row is re-added only when Active_Index is above zero. An audit row follows whatever
    ''' Active_Index was.
    ''' </summary>
    Public Sub CarePlus_Risk_Update()
        Dim Audit_id As Integer
        Try
            OpenSE("SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
            DeleteAllRowsSE()

            If Active_Index > 0 Then
                AddRowSE()
                RowDataSE("compliance_id", current_compliance)
                RowDataSE("person_id", Person_id)
                RowDataSE("risk_id", Risk_id)
                UpdateRowSE()
            End If
            SaveSE()

            ' The audit row is written only when get_unique_id with key 45 returns -1, and
            ' Audit_id as left by that call becomes the audit key. Any other return skips the
            ' audit, but the store change already saved stays.
            If get_unique_id(Audit_id, 45) = -1 Then
                ' The table is opened by name rather than by a SELECT, since a new row is only
                ' appended.
                OpenSE("tbl_careplus_audit_risk")

                AddRowSE()
                RowDataSE("compliance_id", current_compliance)
                RowDataSE("person_id", Person_id)
                RowDataSE("risk_id", Risk_id)
                RowDataSE("user_name", C_User_Name)
                RowDataSE("audit_id", Audit_id)
                RowDataSE("date1", Current_Date)
                UpdateRowSE()
                SaveSE()
            End If


            '1----------add person
            '2----------risk
            '3----------status
            '4----------review
            '5----------procedure
            '6----------events
            '7----------comment


        Catch ex As Exception
            Error_Record(103, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same clear, re-add and audit sequence as the risk update, using status_id, the
    ''' status store table and audit key 46.
    ''' </summary>
    Public Sub CarePlus_Status_Update()
        Dim Audit_id As Integer
        Try
            OpenSE("SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
            DeleteAllRowsSE()
            If Active_Index > 0 Then
                AddRowSE()
                RowDataSE("compliance_id", current_compliance)
                RowDataSE("person_id", Person_id)
                RowDataSE("status_id", status_id)
                UpdateRowSE()
            End If
            SaveSE()

            If get_unique_id(Audit_id, 46) = -1 Then
                OpenSE("tbl_careplus_audit_status")

                AddRowSE()
                RowDataSE("compliance_id", current_compliance)
                RowDataSE("person_id", Person_id)
                RowDataSE("Status_id", status_id)
                RowDataSE("user_name", C_User_Name)
                RowDataSE("audit_id", Audit_id)
                RowDataSE("date1", Current_Date)
                UpdateRowSE()
                SaveSE()
            End If

        Catch ex As Exception
            Error_Record(104, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same sequence for reviews with audit key 47. The store column is reviews_id,
    ''' while the audit column is review_id.
    ''' </summary>
    Public Sub CarePlus_Review_Update()
        Dim Audit_id As Integer
        Try
            OpenSE("SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
            DeleteAllRowsSE()

            If Active_Index > 0 Then
                AddRowSE()
                RowDataSE("compliance_id", current_compliance)
                RowDataSE("person_id", Person_id)
                RowDataSE("reviews_id", review_id)
                UpdateRowSE()
            End If
            SaveSE()

            If get_unique_id(Audit_id, 47) = -1 Then
                OpenSE("tbl_careplus_audit_review")

                AddRowSE()
                RowDataSE("compliance_id", current_compliance)
                RowDataSE("person_id", Person_id)
                RowDataSE("review_id", review_id)
                RowDataSE("user_name", C_User_Name)
                RowDataSE("audit_id", Audit_id)
                RowDataSE("date1", Current_Date)
                UpdateRowSE()
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(105, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the procedure rows for the pair from the comma-separated Procedure_id. Splitting an
    ''' empty string yields one empty element, which the length check turns into a clear with no
    ''' rows re-added. The string "3,7" gives two rows, with setup ids mapped from 3 and 7.
    ''' </summary>
    Public Sub CarePlus_Procedure_Update()
        Try
            Pro_id = Procedure_id.Split(",")
            OpenSE("SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
            DeleteAllRowsSE()
            If Len(Pro_id(0)) <> 0 Then
                For x1 As Integer = 0 To UBound(Pro_id)
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", Person_id)
                    ' Each raw id is mapped through Get_Careplus_Procedure_Setup_id. Val turns a
                    ' blank entry, such as the middle of "3,,7", into 0 before mapping.
                    RowDataSE("procedure_id", Get_Careplus_Procedure_Setup_id(Val(Pro_id(x1))))
                    UpdateRowSE()
                Next
            End If
            SaveSE()
        Catch ex As Exception
            Error_Record(106, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the event rows for the pair, matching the i-th id with the i-th date.
    ''' </summary>
    Public Sub CarePlus_Event_Update()
        Dim catch_event_id As Integer
        Try
            event_id = event_catch_id.Split(",")
            event_Date = event_catch_Date.Split(",")
            OpenSE("SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
            DeleteAllRowsSE()

            If Len(event_id(0)) <> 0 Then
                For i As Integer = 0 To UBound(event_id)
                    ' Current_Date is module-level, so this overwrites the value from earlier
                    ' records; actions 2 to 4 set it again from their own line. Each id needs a
                    ' date at the same position, or the index error is logged as 107 before SaveSE
                    ' is reached.
                    Current_Date = Go_Fix_Date(event_Date(i))
                    catch_event_id = Get_Careplus_Event_Setup_id(Val(event_id(i)))
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", Person_id)
                    RowDataSE("event_id", catch_event_id)
                    RowDataSE("event_date", Current_Date)
                    UpdateRowSE()
                Next
            End If
            SaveSE()
        Catch ex As Exception
            Error_Record(107, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Ids and texts are split on ▒, not comma, so a description may contain commas without being
    ''' cut.
    ''' </summary>
    Public Sub CarePlus_Comment_Update()
        Try
            Comment_id = Comment_catch_id.Split("▒")
            Comment_D = Comment_Catch_D.Split("▒")
            OpenSE("SELECT * FROM [tbl_careplus_store_comment] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
            DeleteAllRowsSE()
            If Len(Comment_id(0)) <> 0 Then
                For x1 As Integer = 0 To UBound(Comment_id)
                    AddRowSE()
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", Person_id)

                    RowDataSE("comment_id", Get_Careplus_Comment_Setup_id(Val(Comment_id(x1))))
                    ' The description is stored as sent. A text list shorter than the id list
                    ' raises an index error, logged as 108, before the save.
                    RowDataSE("description", Comment_D(x1))
                    UpdateRowSE()
                Next
            End If
            SaveSE()
        Catch ex As Exception
            Error_Record(108, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads a notes file whose first line is the person source id and whose second line is the
    ''' compliance source id. Every later line is joined into one note, each followed by Carriage_R,
    ''' and that note replaces the stored notes for the pair.
    ''' </summary>
    Public Sub Check_CarePlus_Notes(C_User_Name As String, File_Name As String)
        Dim Note As String = ""
        Dim Case_Number As Integer

        Try
            Dim MyReader As StreamReader
            MyReader = New StreamReader(Update_Unpack_Folder & File_Name)
            Do Until MyReader.Peek = -1
                ' Case_Number starts at 0 and is set to -1 on the first pass, so the two header
                ' lines are read exactly once.
                If Case_Number = 0 Then
                    Case_Number = -1
                    Person_id = Get_Correct_Person_id(Val(MyReader.ReadLine))
                    current_compliance = Get_Careplus_Compliance_Setup_id(Val(MyReader.ReadLine))
                Else
                    Note = Note & MyReader.ReadLine & Carriage_R
                End If
            Loop
            ' A note of length 2 that contains Chr(13) is treated as empty, so the delete below
            ' runs with no row re-added.
            If Len(Note) = 2 Then
                If InStr(Note, Chr(13)) > 0 Then
                    Note = ""
                End If
            End If
            ' This Try logs database failures as 109 and still lets the reader be closed below.
            Try
                OpenSE("SELECT * FROM [tbl_careplus_store_notes] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";")
                DeleteAllRowsSE()
                If Len(Note) > 0 Then
                    AddRowSE()
                    RowDataSE("Notes", Note)
                    RowDataSE("compliance_id", current_compliance)
                    RowDataSE("person_id", Person_id)
                    UpdateRowSE()
                End If
                SaveSE()
            Catch ex As Exception
                Error_Record(109, ex)
            End Try
            MyReader.Close()
            MyReader.Dispose()
        Catch ex As Exception
            Error_Record(110, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Removes a person's CarePlus data: first the stored document files on disk, then the matching
    ''' rows in sixteen tables. A current_compliance of 0 selects every row for the person, while
    ''' any other value limits both the file lookup and the table deletes to that compliance.
    ''' </summary>
    Public Sub CarePlus_Delete_Update()

        Dim SQL As String
        Dim Document As String

        Dim All_Delete As Integer = current_compliance

        Try
            If current_compliance = 0 Then
                SQL = "SELECT * FROM tbl_careplus_store_document WHERE [person_id] =" & Person_id & ";"
            Else
                SQL = "SELECT * FROM tbl_careplus_store_document WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";"
            End If
            ' The document rows are read before their table is cleared below, because their file
            ' names are needed to find the files under CarePlus_Path. A listed file that no longer
            ' exists is skipped.
            OpenSV(SQL)
            For i As Integer = 0 To MaxRowSV
                Document = CarePlus_Path & ViewSV("file_name", i)
                If System.IO.File.Exists(Document) = True Then
                    System.IO.File.Delete(Document)
                End If
            Next

            Dim Table_Name_CP() As String = {"Tbl_CarePlus_Store_status",
                "Tbl_CarePlus_incident_records",
                "Tbl_CarePlus_Store_reviews",
                "Tbl_CarePlus_audit_incident",
                "Tbl_CarePlus_store_document",
                "Tbl_CarePlus_store_comment",
                "Tbl_CarePlus_referee_records",
                "Tbl_CarePlus_store_procedure",
                "Tbl_CarePlus_audit_status",
                "Tbl_CarePlus_store_event",
                "Tbl_CarePlus_application_records",
                "Tbl_CarePlus_audit_risk",
                "Tbl_CarePlus_audit_review",
                "Tbl_CarePlus_store_risk",
                "tbl_careplus_store_active_people",
                "tbl_careplus_store_notes"}

            ' The bound 15 matches the sixteen names in Table_Name_CP, so a name added to the list
            ' needs this bound raised too.
            For i As Integer = 0 To 15
                If All_Delete = 0 Then
                    SQL = "SELECT * FROM " & Table_Name_CP(i) & " WHERE [person_id] =" & Person_id & ";"
                Else
                    SQL = "SELECT * FROM " & Table_Name_CP(i) & " WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & Person_id & ";"
                End If
                OpenSE(SQL)
                DeleteAllRowsSE()
                SaveSE()
            Next

        Catch ex As Exception
            Error_Record(111, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the whole alert table, not just one compliance, with the records from the current
    ''' action 9 line. Each field is a ▒-separated record of alert days, compliance source id, event
    ''' id and display flag. For "14▒3▒5▒x", Alert_Days is 14, Compliance_id is mapped from 3,
    ''' Events_Id is 5 unmapped, and Display_Alert comes from True_False("x").
    ''' </summary>
    Public Sub CarePlus_Alert_Update()
        Try
            OpenSE("Tbl_Alerts_Careplus")
            DeleteAllRowsSE()
            ' The loop starts at 1 to skip the action number. A line holding only the action
            ' leaves the table empty after the save.
            For x1 As Integer = 1 To UBound(New_Data)
                A_Data = New_Data(x1).Split("▒")
                AddRowSE()
                RowDataSE("Compliance_id", Get_Careplus_Compliance_Setup_id(Val(A_Data(1))))
                RowDataSE("Events_Id", Val(A_Data(2)))
                RowDataSE("Alert_Days", Val(A_Data(0)))
                RowDataSE("Display_Alert", True_False(A_Data(3)))
                UpdateRowSE()
            Next x1

            SaveSE()
        Catch ex As Exception
            Error_Record(112, ex)
        End Try
    End Sub


End Module
