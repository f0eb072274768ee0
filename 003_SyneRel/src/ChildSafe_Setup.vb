' Applies setup changes for the Care Plus lists from an unpacked update file to the local
' database. Check_CarePlus_Application_Setup reads the file line by line and splits each line into
' the shared New_Data array. It then passes a numeric code to one of eight handlers, and each
' handler reads its fields straight from New_Data, so the array must be filled before the call.
' Each handler opens its table through OpenSE, then edits, deletes or adds one row through the SE
' helpers and saves. Compliance rows act as parents: every other handler limits its table to the
' local compliance id mapped from field 1.
Imports SyneRel.Startup_Shutdown
Module ChildSafe_Setup
#Region "Check for Unique Id's"
    '*************************************************************************************************************************************
    '* Care Plus Setup - gets local version and updates with server change
    '*************************************************************************************************************************************

    Public Sub Check_CarePlus_Application_Setup(User_Name As String, File_Name As String)
        ' Everything from opening the file to the progress entry shares this one handler. Errors
        ' inside a handler are logged by that handler and do not reach it; only failures in
        ' opening or reading the file, splitting or dispatching are logged as code 130.
        Try
            ' The file name is appended to Update_Unpack_Folder with plain concatenation, so that
            ' folder value must already end with a path separator for the result to name a file
            ' inside it.
            Dim Line_Reader As New IO.StreamReader(Update_Unpack_Folder & File_Name)
            Dim setup_type As Integer
            ' Peek returns -1 only at the end of the stream, so every line is read, including
            ' blank ones.
            Do While Line_Reader.Peek <> -1
                ' New_Data is not local: it is the state the handlers read, and it is overwritten
                ' on every line. Field 0 is always the setup code; the layout of the later fields
                ' depends on the handler.
                New_Data = Line_Reader.ReadLine.Split("☺")
                ' Val returns 0 for a blank or non-numeric first field. No Case matches 0 or
                ' anything above 24, so such lines are skipped silently. A blank line splits into
                ' one empty field, giving 0.
                setup_type = Val(New_Data(0))
                ' Codes come in triples per list: the first of each triple edits a row, the second
                ' deletes one, the third adds one. For example, code 5 falls in 4 to 6 and reaches
                ' Careplus_Risk_Setup(5), which runs its delete case.
                Select Case setup_type
                    '*************************************************************************************************************************************
                    '* Care Plus Compliance  Setup
                    '*************************************************************************************************************************************
                    Case 1, 2, 3
                        ' Compliance lines carry the incoming compliance id in field 1, the text
                        ' in field 2 and the position in field 3.
                        Careplus_Compliance_Setup(setup_type)
                        '*************************************************************************************************************************************
                        '* Care Plus Risk  Setup
                        '*************************************************************************************************************************************
                    Case 4, 5, 6
                        ' Every list after compliance uses a shared layout: incoming compliance id
                        ' in field 1, incoming item id in field 2, text in field 3, position in
                        ' field 4.
                        Careplus_Risk_Setup(setup_type)
                        '*************************************************************************************************************************************
                        '* Care Plus Status  Setup
                        '*************************************************************************************************************************************
                    Case 7, 8, 9
                        Careplus_Status_Setup(setup_type)
                        '*************************************************************************************************************************************
                        '* Care Plus Review Setup
                        '*************************************************************************************************************************************
                    Case 10, 11, 12
                        Careplus_Review_Setup(setup_type)
                        '*************************************************************************************************************************************
                        '* Care Plus Procedure Setup
                        '*************************************************************************************************************************************
                    Case 13, 14, 15
                        Careplus_Procedure_Setup(setup_type)
                        '*************************************************************************************************************************************
                        '* Care Plus Event Setup
                        '*************************************************************************************************************************************
                    Case 16, 17, 18
                        Careplus_Event_Setup(setup_type)
                        '*************************************************************************************************************************************
                        '* Care Plus Comment Setup
                        '*************************************************************************************************************************************
                    Case 19, 20, 21
                        Careplus_Comment_Setup(setup_type)
                        '*************************************************************************************************************************************
                        '* Care Plus Incident Setup
                        '*************************************************************************************************************************************
                    Case 22, 23, 24
                        Careplus_Incident_Setup(setup_type)
                End Select
            Loop
            ' The reader is closed only after the last line, once every handler call has returned.
            Line_Reader.Close()
            Line_Reader.Dispose()
            ' The progress entry is written at the current Process_postion, and the counter then
            ' moves on so the next step writes to the following slot. A failure logged as 130
            ' skips both lines, so no entry is made for this pass.
            Process_Records(Process_postion) = "Child Safe Setup - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(130, ex)
        End Try
    End Sub
#Region "Careplus Setup Updates"
    ''' <summary>
    ''' Handles codes 1 (edit), 2 (delete) and 3 (add) for compliance rows. It logs codes 131 to
    ''' 134, one per case plus one for the whole method.
    ''' </summary>
    Public Sub Careplus_Compliance_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            ' Compliance is the only list opened by table name without a filter, because its rows
            ' have no parent id.
            OpenSE("tbl_careplus_compliance")
            Select Case Current_Function
                Case 1
                    ' In VB the upper bound MaxRowSE is read once, when the loop starts. The scan
                    ' is linear and stops at the first matching row.
                    For i = 0 To MaxRowSE
                        Try
                            ' Field 1 holds the incoming id, which
                            ' Get_Careplus_Compliance_Setup_id maps to a local compliance_id. That
                            ' lookup runs again for every row compared, and a row matches only if
                            ' the two values are equal.
                            If ViewSE("compliance_id", i) = Get_Careplus_Compliance_Setup_id(Val(New_Data(1))) Then
                                EditSE("compliance", i, New_Data(2))
                                EditSE("Position1", i, Val(New_Data(3)))
                                ' Each change is saved at once, so an edit is kept even if a later
                                ' line in the file fails.
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            ' This catch sits inside the loop, so a failing row is logged as 131
                            ' and the scan goes on to the next row.
                            Error_Record(131, ex)
                        End Try
                    Next
                Case 2
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("compliance_id", i) = Get_Careplus_Compliance_Setup_id(Val(New_Data(1))) Then
                                ' After DeleteRowSE the later rows move down, but the loop bound
                                ' was fixed at the start. Exit For ends the scan before the index
                                ' can pass the new last row.
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(132, ex)
                        End Try
                    Next
                Case 3
                    Try
                        ' Setup_type is declared without a value and is next read as the new row's
                        ' id. The id stored is therefore whatever Setup_type holds after this
                        ' call. A row is added only when the call returns -1.
                        If get_unique_id(Setup_type, 33) = -1 Then
                            AddRowSE()
                            RowDataSE("compliance", New_Data(2))
                            RowDataSE("Position1", Val(New_Data(3)))
                            ' The id column gets Setup_type, not the incoming id from field 1.
                            RowDataSE("compliance_id", Setup_type)
                            UpdateRowSE()
                            ' Passes the new local id together with the incoming id from field 1.
                            ' This runs before SaveSE, so both are saved in the same step.
                            Update_Compliance_Setup_two_id(Setup_type, Val(New_Data(1)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        ' A failure while adding is logged as 133, and the whole add is skipped
                        ' from the point of failure.
                        Error_Record(133, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(134, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles codes 4 to 6 for risk rows, which belong to a compliance parent. It logs codes 135
    ''' to 138.
    ''' </summary>
    Public Sub Careplus_Risk_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            Dim Compliance_type As Integer
            ' The parent id is mapped once, before the query. A missing field 1 fails here and is
            ' logged as 138 without opening anything.
            Compliance_type = Get_Careplus_Compliance_Setup_id(Val(New_Data(1)))
            ' Only the risk rows under this compliance parent are loaded, so the row scans below
            ' never touch rows of another parent. Compliance_type is an Integer, so the text
            ' joined into the query is a plain number.
            OpenSE("SELECT * FROM [tbl_careplus_risk] WHERE [compliance_id]=" & Compliance_type & ";")
            Select Case Current_Function
                Case 4
                    For i = 0 To MaxRowSE
                        Try
                            ' Field 2 is the incoming risk id. It is mapped to a local risk_id and
                            ' compared against each loaded row.
                            If ViewSE("risk_id", i) = Get_Careplus_Risk_Setup_id(Val(New_Data(2))) Then
                                EditSE("Risk", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(135, ex)
                        End Try
                    Next
                Case 5
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("risk_id", i) = Get_Careplus_Risk_Setup_id(Val(New_Data(2))) Then
                                ' Rows shift down after the delete, and the loop bound stays
                                ' fixed. The Exit For below is what keeps the scan inside the
                                ' remaining rows.
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(136, ex)
                        End Try
                    Next
                Case 6
                    Try
                        ' Each add case passes its own second argument to get_unique_id, running
                        ' 33 to 40 in handler order, so the eight lists call it differently.
                        If get_unique_id(Setup_type, 34) = -1 Then
                            AddRowSE()
                            RowDataSE("Risk", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("Risk_id", Setup_type)
                            ' Setting compliance_id ties the new row to the same parent the query
                            ' filtered on, so later edits and deletes for this parent can find it.
                            RowDataSE("compliance_id", Compliance_type)
                            UpdateRowSE()
                            ' The new local risk id is passed with the incoming risk id from field
                            ' 2. For compliance rows, the incoming id comes from field 1 instead.
                            Update_Risk_Setup_two_id(Setup_type, Val(New_Data(2)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(137, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(138, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles codes 7 to 9 for status rows under one compliance parent. It follows the risk
    ''' pattern and logs codes 139 to 142.
    ''' </summary>
    Public Sub Careplus_Status_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            Dim Compliance_type As Integer
            Compliance_type = Get_Careplus_Compliance_Setup_id(Val(New_Data(1)))
            OpenSE("SELECT * FROM [tbl_careplus_status] WHERE [compliance_id]=" & Compliance_type & ";")
            Select Case Current_Function
                Case 7
                    For i = 0 To MaxRowSE
                        Try
                            ' Field 2 is mapped through the status lookup, not the risk one.
                            ' Mixing up the lookups would compare ids from different lists.
                            If ViewSE("status_id", i) = Get_Careplus_Status_Setup_id(Val(New_Data(2))) Then
                                EditSE("status", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(139, ex)
                        End Try
                    Next
                Case 8
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("status_id", i) = Get_Careplus_Status_Setup_id(Val(New_Data(2))) Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(140, ex)
                        End Try
                    Next
                Case 9
                    Try
                        ' The add path runs only when get_unique_id(Setup_type, 35) returns -1.
                        ' The id stored in status_id is whatever value that call leaves in
                        ' Setup_type.
                        If get_unique_id(Setup_type, 35) = -1 Then
                            AddRowSE()
                            RowDataSE("status", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("status_id", Setup_type)
                            RowDataSE("compliance_id", Compliance_type)
                            UpdateRowSE()
                            Update_Status_Setup_two_id(Setup_type, Val(New_Data(2)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(141, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(142, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles codes 10 to 12 for review rows under one compliance parent. It logs codes 143 to
    ''' 146. The columns are named reviews and reviews_id.
    ''' </summary>
    Public Sub Careplus_Review_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            Dim Compliance_type As Integer
            Compliance_type = Get_Careplus_Compliance_Setup_id(Val(New_Data(1)))
            OpenSE("SELECT * FROM [tbl_careplus_reviews] WHERE [compliance_id]=" & Compliance_type & ";")
            Select Case Current_Function
                Case 10
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("reviews_id", i) = Get_Careplus_Review_Setup_id(Val(New_Data(2))) Then
                                EditSE("reviews", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(143, ex)
                        End Try
                    Next
                Case 11
                    For i = 0 To MaxRowSE
                        Try
                            ' A delete needs a match in the reviews_id column under the current
                            ' parent; if nothing matches, the loop ends without a change.
                            If ViewSE("reviews_id", i) = Get_Careplus_Review_Setup_id(Val(New_Data(2))) Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(144, ex)
                        End Try
                    Next
                Case 12
                    Try
                        If get_unique_id(Setup_type, 36) = -1 Then
                            AddRowSE()
                            RowDataSE("reviews", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("reviews_id", Setup_type)
                            RowDataSE("compliance_id", Compliance_type)
                            UpdateRowSE()
                            ' The link is written before SaveSE, so the new review row and its id
                            ' pairing are saved together.
                            Update_Review_Setup_two_id(Setup_type, Val(New_Data(2)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(145, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(146, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles codes 13 to 15 for procedure rows under one compliance parent. It logs codes 147 to
    ''' 150. The text column is procedure1, not procedure.
    ''' </summary>
    Public Sub Careplus_Procedure_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            Dim Compliance_type As Integer
            Compliance_type = Get_Careplus_Compliance_Setup_id(Val(New_Data(1)))
            OpenSE("SELECT * FROM [tbl_careplus_procedure] WHERE [compliance_id]=" & Compliance_type & ";")
            Select Case Current_Function
                Case 13
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("procedure_id", i) = Get_Careplus_Procedure_Setup_id(Val(New_Data(2))) Then
                                ' Only the text and position are changed; the row's procedure_id
                                ' and compliance_id stay as they were.
                                EditSE("procedure1", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(147, ex)
                        End Try
                    Next
                Case 14
                    For i = 0 To MaxRowSE
                        Try
                            ' Matching uses the local procedure_id mapped from field 2. Only the
                            ' first matching row is deleted, because of the Exit For below.
                            If ViewSE("procedure_id", i) = Get_Careplus_Procedure_Setup_id(Val(New_Data(2))) Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(148, ex)
                        End Try
                    Next
                Case 15
                    Try
                        If get_unique_id(Setup_type, 37) = -1 Then
                            AddRowSE()
                            RowDataSE("procedure1", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("procedure_id", Setup_type)
                            RowDataSE("compliance_id", Compliance_type)
                            UpdateRowSE()
                            Update_Procedure_Setup_two_id(Setup_type, Val(New_Data(2)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(149, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(150, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles codes 16 to 18 for event rows under one compliance parent. It logs codes 151 to 154.
    ''' </summary>
    Public Sub Careplus_Event_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            Dim Compliance_type As Integer
            Compliance_type = Get_Careplus_Compliance_Setup_id(Val(New_Data(1)))
            OpenSE("SELECT * FROM [tbl_careplus_event] WHERE [compliance_id]=" & Compliance_type & ";")
            Select Case Current_Function
                Case 16
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("event_id", i) = Get_Careplus_Event_Setup_id(Val(New_Data(2))) Then
                                EditSE("event", i, New_Data(3))
                                ' Val turns a non-numeric position into 0, so such a row takes
                                ' position 0 rather than failing.
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(151, ex)
                        End Try
                    Next
                Case 17
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("event_id", i) = Get_Careplus_Event_Setup_id(Val(New_Data(2))) Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(152, ex)
                        End Try
                    Next
                Case 18
                    Try
                        ' The add is skipped when get_unique_id(Setup_type, 38) returns anything
                        ' but -1. Nothing is logged in that case.
                        If get_unique_id(Setup_type, 38) = -1 Then
                            AddRowSE()
                            RowDataSE("event", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("event_id", Setup_type)
                            RowDataSE("compliance_id", Compliance_type)
                            UpdateRowSE()
                            Update_Event_Setup_two_id(Setup_type, Val(New_Data(2)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(153, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(154, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles codes 19 to 21 for comment rows under one compliance parent. It logs codes 155 to
    ''' 158.
    ''' </summary>
    Public Sub Careplus_Comment_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            Dim Compliance_type As Integer
            Compliance_type = Get_Careplus_Compliance_Setup_id(Val(New_Data(1)))
            OpenSE("SELECT * FROM [tbl_careplus_comment] WHERE [compliance_id]=" & Compliance_type & ";")
            Select Case Current_Function
                Case 19
                    For i = 0 To MaxRowSE
                        Try
                            ' Field 2 is mapped to a local comment_id, which is compared with each
                            ' comment row loaded for this parent.
                            If ViewSE("comment_id", i) = Get_Careplus_Comment_Setup_id(Val(New_Data(2))) Then
                                EditSE("comment", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(155, ex)
                        End Try
                    Next
                Case 20
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("comment_id", i) = Get_Careplus_Comment_Setup_id(Val(New_Data(2))) Then
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(156, ex)
                        End Try
                    Next
                Case 21
                    Try
                        ' As in the other add cases, the new id comes from the value Setup_type
                        ' holds after get_unique_id(Setup_type, 39) returns -1.
                        If get_unique_id(Setup_type, 39) = -1 Then
                            AddRowSE()
                            RowDataSE("comment", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("comment_id", Setup_type)
                            RowDataSE("compliance_id", Compliance_type)
                            UpdateRowSE()
                            Update_Comment_Setup_two_id(Setup_type, Val(New_Data(2)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(157, ex)
                    End Try
            End Select
        Catch ex As Exception
            Error_Record(158, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Handles codes 22 to 24 for incident rows under one compliance parent. It uses the
    ''' Incident_Field lookup and update routines, and logs codes 159 to 162.
    ''' </summary>
    Public Sub Careplus_Incident_Setup(Current_Function As Integer)
        Try
            Dim Setup_type As Integer
            Dim Compliance_type As Integer
            Compliance_type = Get_Careplus_Compliance_Setup_id(Val(New_Data(1)))
            OpenSE("SELECT * FROM [tbl_careplus_Incident] WHERE [compliance_id]=" & Compliance_type & ";")
            Select Case Current_Function
                Case 22
                    For i = 0 To MaxRowSE
                        Try
                            ' Field 2 is mapped through Get_Careplus_Incident_Field_Setup_id. For
                            ' example, a line with fields 22, 7, 12, text and 4 edits the incident
                            ' row under the parent mapped from 7 whose id is mapped from 12.
                            If ViewSE("Incident_id", i) = Get_Careplus_Incident_Field_Setup_id(Val(New_Data(2))) Then
                                EditSE("Incident", i, New_Data(3))
                                EditSE("Position1", i, Val(New_Data(4)))
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(159, ex)
                        End Try
                    Next
                Case 23
                    For i = 0 To MaxRowSE
                        Try
                            If ViewSE("Incident_Id", i) = Get_Careplus_Incident_Field_Setup_id(Val(New_Data(2))) Then
                                ' As in every delete case, the Exit For below keeps the fixed loop
                                ' bound from running past the rows that remain.
                                DeleteRowSE(i)
                                SaveSE()
                                Exit For
                            End If
                        Catch ex As Exception
                            Error_Record(160, ex)
                        End Try
                    Next
                Case 24
                    Try
                        If get_unique_id(Setup_type, 40) = -1 Then
                            AddRowSE()
                            RowDataSE("Incident", New_Data(3))
                            RowDataSE("Position1", Val(New_Data(4)))
                            RowDataSE("Incident_id", Setup_type)
                            RowDataSE("compliance_id", Compliance_type)
                            UpdateRowSE()
                            ' The new local incident id is passed with the incoming id from field
                            ' 2 through the Incident_Field routine, before SaveSE commits the row.
                            Update_Incident_Field_Setup_two_id(Setup_type, Val(New_Data(2)))
                            SaveSE()
                        End If
                    Catch ex As Exception
                        Error_Record(161, ex)
                    End Try
            End Select
        Catch ex As Exception
            ' Failures outside the per-case handlers, such as mapping the parent id or opening the
            ' query, are logged as 162.
            Error_Record(162, ex)
        End Try
    End Sub
#End Region
#End Region
End Module
