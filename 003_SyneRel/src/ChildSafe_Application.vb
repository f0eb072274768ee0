''' <summary>
''' Applies an application-record change file from Update_Unpack_Folder to the local tables through
''' the shared SE helpers (OpenSE, AddRowSE, EditSE, SaveSE), then appends a line to
''' Process_Records. The delete routine reads one id, maps it to a local id and removes the matching
''' rows from tbl_Careplus_application_records. The main routine reads a fixed seven-line header
''' followed by free-text notes. Action 1 inserts a person/compliance pairing, a record and a
''' details row. Action 2 edits the existing record and details in place, and any other value writes
''' nothing.
''' </summary>
Module ChildSafe_Application
    Public Sub Check_CarePlus_Application_Deleted(User_Name As String, File_Name As String)

        Dim Local_ID As Integer
        Dim ID_Read As Boolean

        Try
            Using SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            ' Only the first line is used: Val turns it into a number, giving 0 for non-numeric
            ' text, before it is mapped to the local application id.
            Local_ID = Get_Correct_Careplus_Application_Setup_id(Val(SR.ReadLine))
            ' This is set only after the read and the mapping succeed, so an unreadable file skips
            ' the delete below instead of deleting by the default id of 0.
            ID_Read = True

            SR.Close()
            SR.Dispose()
            End Using
        Catch Ex As Exception
            Error_Record(113, Ex)
        End Try

        Try
            If ID_Read Then
            OpenSE("SELECT * FROM [tbl_Careplus_application_records] WHERE [Application_id]=" & Local_ID & ";")
            ' Removes every row the query matched, which may be none; SaveSE then writes the
            ' change.
            DeleteAllRowsSE()
            SaveSE()
            End If
        Catch Ex As Exception
            Error_Record(114, Ex)
        End Try

        ' This runs even when either step above logged an error, so every call adds a log line;
        ' Process_postion then moves to the next slot.
        Process_Records(Process_postion) = "Child Safe Application Deleted - Updated by " & User_Name
        Process_postion += 1

    End Sub
    Public Sub Check_CarePlus_Application(User_Name As String, File_Name As String)

        Dim MyDetail As String = ""
        Dim MyNotes As String = ""
        Dim Local_February_id As Integer
        Dim Action_Required As Integer

        Dim Header_Read As Integer
        Dim Local_Compliance_id As Integer
        Dim Careplus_Quality_Step As Integer
        Dim Local_Approval As Integer
        Dim Local_Application_Date As Date
        Dim Local_Unique_ID As Integer

        'Read the header file to see what we are doing
        Try
            Dim SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            Try
                Do While SR.Peek <> -1
                    ' The first pass reads the whole header at once, and each later pass adds one
                    ' line to the notes.
                    If Header_Read = 0 Then
                        Header_Read = -1
                        ' Header order is action, incoming id, person id, compliance setup id,
                        ' date, approver text and approval value. Person and compliance ids are
                        ' mapped to local ids, while the incoming id is kept as read.
                        Action_Required = Val(SR.ReadLine)
                        Local_February_id = Val(SR.ReadLine)
                        Local_Compliance_id = Get_Correct_Person_id(Val(SR.ReadLine))
                        Careplus_Quality_Step = Get_Careplus_Compliance_Setup_id(Val(SR.ReadLine))
                        Local_Application_Date = Go_Fix_Date(SR.ReadLine)
                        MyDetail = SR.ReadLine
                        Local_Approval = Val(SR.ReadLine)
                    Else
                        MyNotes = MyNotes & SR.ReadLine & Carriage_R
                    End If
                Loop

                ' A two-character result containing vbCr is treated as a lone blank line and
                ' cleared, so no Notes value is written below.
                If Len(MyNotes) = 2 Then
                    If InStr(MyNotes, vbCr) > 0 Then
                        MyNotes = ""
                    End If
                End If
            Catch Ex As Exception
                Error_Record(115, Ex)
                ' Forcing 0 makes both action branches below skip, so a partly read file writes
                ' nothing.
                Action_Required = 0
            End Try

            SR.Close()
            SR.Dispose()
        Catch Ex As Exception
            Error_Record(116, Ex)
        End Try

        Try
            If Action_Required = 1 Then
                ' MaxRowSE of -1 is treated as an empty result, so the pair is added only when it
                ' is not already stored and repeated files do not duplicate it.
                OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & Careplus_Quality_Step & " AND [person_id] =" & Local_Compliance_id & ";")
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("person_id", Local_Compliance_id)
                    RowDataSE("compliance_id", Careplus_Quality_Step)
                    UpdateRowSE()
                    SaveSE()
                End If

                OpenSE("tbl_Careplus_application_records")
                If get_unique_id(Local_Unique_ID, 42) = -1 Then
                    AddRowSE()
                    RowDataSE("application_id", Local_Unique_ID)
                    RowDataSE("person_id", Local_Compliance_id)
                    RowDataSE("compliance_id", Careplus_Quality_Step)
                    RowDataSE("Application_date", Local_Application_Date)

                    UpdateRowSE()
                    SaveSE()

                    ' Pairs the new local id with the incoming id from the file; the edit branch
                    ' and the delete routine look the row up by passing that incoming id to
                    ' Get_Correct_Careplus_Application_Setup_id.
                    Update_Careplus_Application_Setup_two_id(Local_Unique_ID, Local_February_id)
                End If

                ' This details row is added whenever the action is 1, outside the check above, and
                ' is keyed by whatever Local_Unique_ID holds.
                OpenSE("tbl_Careplus_application_details")
                AddRowSE()
                RowDataSE("application_id", Local_Unique_ID)
                RowDataSE("approval", Local_Approval)
                ' Optional text columns are set only when non-empty; otherwise they keep the
                ' table's default.
                If Len(MyDetail) > 0 Then
                    RowDataSE("approved_by", MyDetail)
                End If

                If Len(MyNotes) > 0 Then
                    RowDataSE("Notes", MyNotes)
                End If

                UpdateRowSE()
                SaveSE()
            End If

            If Action_Required = 2 Then

                ' Only row 0 of each result is edited, and the same id mapping is repeated for the
                ' details query.
                OpenSE("SELECT * FROM [tbl_Careplus_application_records] WHERE [Application_id]=" & Get_Correct_Careplus_Application_Setup_id(Local_February_id) & ";")
                If MaxRowSE > -1 Then
                    EditSE("Application_date", 0, Local_Application_Date)
                    SaveSE()
                End If

                OpenSE("SELECT * FROM [tbl_Careplus_application_details] WHERE [Application_id]=" & Get_Correct_Careplus_Application_Setup_id(Local_February_id) & ";")
                If MaxRowSE > -1 Then
                    EditSE("approval", 0, Local_Approval)
                    ' Unlike the insert path, empty strings are written here, so an edit can clear
                    ' the approver and the notes.
                    EditSE("approved_by", 0, MyDetail)
                    EditSE("Notes", 0, MyNotes)
                End If

                ' Called whether or not a details row was found.
                SaveSE()
            End If
        Catch Ex As Exception
            Error_Record(117, Ex)
        End Try

        Process_Records(Process_postion) = "Child Safe Application - Updated by " & User_Name
        Process_postion += 1

    End Sub
End Module
