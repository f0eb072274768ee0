''' <summary>
''' Applies incident change files from Update_Unpack_Folder to the local incident tables through the
''' shared SE helpers and logs each file in Process_Records. The main routine reads a thirteen-line
''' header, then splits the rest of the file into three text sections at each marker line. Action 1
''' inserts a person/compliance pairing, a record and a details row. Action 2 edits the record and
''' details found through the incoming id. Whenever the file was read without error, an audit row is
''' added, whatever the action value. The delete routine maps one incoming id to a local id and
''' removes the matching incident records.
''' </summary>
Module ChildSafe_Incident
    Public Sub Check_CarePlus_Incident(User_Name As String, File_Name As String)

        Dim Local_February_id As Integer
        Dim Action_Required As Integer

        Dim Header_Read As Integer
        Dim Local_Compliance_id As Integer
        Dim Careplus_Quality_Step As Integer
        Dim Local_Unique_ID As Integer

        Dim Local_Incident_Main_id As Integer

        Dim My_Investigated As String = ""
        Dim My_Reported As String = ""
        Dim My_People As String = ""
        Dim My_Conclusion As String = ""
        Dim My_Detail As String = ""
        Dim Local_Transfer_Details As String = ""
        Dim Local_Security_Top As String = ""
        Dim Local_User_Name As String = ""

        Dim Local_Incident_Date As Date
        Dim Local_Recorded_date As Date
        Dim Local_Audit_Date As Date

        Dim Transfer_mode = 0
        Dim sInput As String
        Dim Read_Failed As Boolean

        'Read the header file to see what we are doing
        Try
            Dim SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            Try
                Do While SR.Peek <> -1
                    If Header_Read = 0 Then
                        Header_Read = -1
                        ' Header order is action, incoming id, person id, compliance setup id,
                        ' incident date, recorded date, incident time text, recorded time text,
                        ' incident status id, recorded-by text, investigated-by text, user name
                        ' and audit date. Only the person, compliance and status ids are mapped to
                        ' local ids.
                        Action_Required = Val(SR.ReadLine)
                        Local_February_id = Val(SR.ReadLine)
                        Local_Compliance_id = Get_Correct_Person_id(Val(SR.ReadLine))
                        Careplus_Quality_Step = Get_Careplus_Compliance_Setup_id(Val(SR.ReadLine))
                        Local_Incident_Date = Go_Fix_Date(SR.ReadLine)
                        Local_Recorded_date = Go_Fix_Date(SR.ReadLine)
                        Local_Security_Top = SR.ReadLine
                        My_Detail = SR.ReadLine
                        Local_Incident_Main_id = Get_Careplus_Incident_Field_Setup_id(Val(SR.ReadLine))
                        Local_Transfer_Details = SR.ReadLine
                        My_Investigated = SR.ReadLine
                        Local_User_Name = SR.ReadLine
                        Local_Audit_Date = Go_Fix_Date(SR.ReadLine)
                    Else

                        sInput = SR.ReadLine

                        ' A line equal to the marker is not stored; it only moves later lines into
                        ' the next section. For example, text, marker, text, marker, text fills
                        ' reported, people and conclusion in turn.
                        If sInput = "#@$!%3512YTR&" Then
                            Transfer_mode = Transfer_mode + 1
                        Else
                            ' From the third marker on, Transfer_mode is 3 or more, no case
                            ' matches and the remaining lines are dropped.
                            Select Case Transfer_mode
                                Case 0
                                    ' Each line is followed by a line break, so line breaks inside a
                                    ' section are kept.
                                    My_Reported = My_Reported & sInput & vbCrLf
                                Case 1
                                    My_People = My_People & sInput & vbCrLf
                                Case 2
                                    My_Conclusion = My_Conclusion & sInput & vbCrLf
                            End Select
                        End If

                    End If
60:
                Loop


                ' Each section that holds only one blank line (two characters including vbCr) is
                ' cleared, so the matching column is skipped on insert and blanked on edit.
                If Len(My_Reported) = 2 Then
                    If InStr(My_Reported, vbCr) > 0 Then
                        My_Reported = ""
                    End If
                End If

                If Len(My_People) = 2 Then
                    If InStr(My_People, vbCr) > 0 Then
                        My_People = ""
                    End If
                End If

                If Len(My_Conclusion) = 2 Then
                    If InStr(My_Conclusion, vbCr) > 0 Then
                        My_Conclusion = ""
                    End If
                End If
            Catch Ex As Exception
                Error_Record(118, Ex)
                ' Read_Failed, set by either catch, blocks every database write below, including
                ' the audit row; the log line at the end still runs.
                Read_Failed = True
            End Try

            SR.Close()
            SR.Dispose()
        Catch Ex As Exception
            Error_Record(119, Ex)
            Read_Failed = True
        End Try

        If Not Read_Failed Then
        Try
            If Action_Required = 1 Then

                OpenSE("SELECT * FROM tbl_careplus_store_active_people WHERE [compliance_id]=" & Careplus_Quality_Step & " AND [person_id] =" & Local_Compliance_id & ";")
                ' MaxRowSE of -1 is treated as an empty result, so the person/compliance pair is
                ' stored only once.
                If MaxRowSE = -1 Then
                    AddRowSE()
                    RowDataSE("person_id", Local_Compliance_id)
                    RowDataSE("compliance_id", Careplus_Quality_Step)
                    UpdateRowSE()
                    SaveSE()
                End If

                OpenSE("tbl_Careplus_incident_records")
                If get_unique_id(Local_Unique_ID, 44) = -1 Then
                    AddRowSE()
                    RowDataSE("incident_id_in", Local_Unique_ID)
                    RowDataSE("person_id", Local_Compliance_id)
                    RowDataSE("compliance_id", Careplus_Quality_Step)
                    RowDataSE("Incident_date", Local_Incident_Date)

                    UpdateRowSE()
                    SaveSE()

                    ' Pairs the new local id with the incoming id from the file; the edit branch
                    ' and Check_CarePlus_Incident_Deleted find the row by passing that incoming id
                    ' to Get_Correct_Careplus_Incident_Setup_id.
                    Update_Careplus_Incident_Setup_two_id(Local_Unique_ID, Local_February_id)
                End If

                ' The details row is added whenever the action is 1, keyed by Local_Unique_ID,
                ' whether or not the record branch above ran.
                OpenSE("tbl_Careplus_incident_details")
                AddRowSE()
                RowDataSE("incident_id_in", Local_Unique_ID)

                ' Text columns are filled only when non-empty; the recorded date and status are
                ' always written.
                If Len(Local_Security_Top) > 0 Then
                    RowDataSE("incident_time", Local_Security_Top)
                End If

                RowDataSE("Recorded_date", Local_Recorded_date)
                If Len(My_Detail) > 0 Then
                    RowDataSE("Recorded_time", My_Detail)
                End If

                RowDataSE("incident_status", Local_Incident_Main_id)

                If Len(Local_Transfer_Details) > 0 Then
                    RowDataSE("recorded_by", Local_Transfer_Details)
                End If

                If Len(My_Investigated) > 0 Then
                    RowDataSE("Investigated_by", My_Investigated)
                End If

                If Len(My_Reported) > 0 Then
                    RowDataSE("incident_reported", My_Reported)
                End If

                If Len(My_People) > 0 Then
                    RowDataSE("People_involved", My_People)
                End If

                If Len(My_Conclusion) > 0 Then
                    RowDataSE("Conclusion", My_Conclusion)
                End If

                UpdateRowSE()
                SaveSE()


            End If

            If Action_Required = 2 Then
                ' Only row 0 of the result is edited, and the id mapping is repeated for the
                ' details query below.
                OpenSE("SELECT * FROM [tbl_Careplus_incident_records] WHERE [incident_id_in]=" & Get_Correct_Careplus_Incident_Setup_id(Local_February_id) & ";")
                If MaxRowSE > -1 Then
                    EditSE("Incident_date", 0, Local_Incident_Date)
                    SaveSE()
                End If

                OpenSE("SELECT * FROM [tbl_Careplus_incident_details] WHERE [incident_id_in]=" & Get_Correct_Careplus_Incident_Setup_id(Local_February_id) & ";")
                If MaxRowSE > -1 Then
                    ' Every column is overwritten, including with empty strings, so an edit can
                    ' clear fields that the insert path would have left unset.
                    EditSE("incident_time", 0, Local_Security_Top)
                    EditSE("Recorded_date", 0, Local_Recorded_date)
                    EditSE("Recorded_time", 0, My_Detail)
                    EditSE("incident_status", 0, Local_Incident_Main_id)
                    EditSE("recorded_by", 0, Local_Transfer_Details)
                    EditSE("Investigated_by", 0, My_Investigated)
                    EditSE("incident_reported", 0, My_Reported)
                    EditSE("People_involved", 0, My_People)
                    EditSE("Conclusion", 0, My_Conclusion)
                End If

                ' Called whether or not a details row was found.
                SaveSE()
            End If

            ' This sits outside both action branches, so a readable file with any action value,
            ' even one that changed nothing, still adds an audit row. The row stores the time of
            ' processing from Now() in date1 and the audit date read from the file in
            ' Incident_date.
            If get_unique_id(Local_Unique_ID, 48) = -1 Then
                OpenSE("tbl_careplus_audit_incident")
                AddRowSE()
                RowDataSE("compliance_id", Careplus_Quality_Step)
                RowDataSE("person_id", Local_Compliance_id)
                RowDataSE("incident_id", Local_Incident_Main_id)
                RowDataSE("user_name", Local_User_Name)
                RowDataSE("audit_id", Local_Unique_ID)
                RowDataSE("date1", Now())
                RowDataSE("Incident_date", Local_Audit_Date)

                UpdateRowSE()
                SaveSE()
            End If

        Catch Ex As Exception
            Error_Record(120, Ex)
        End Try
        End If


        Process_Records(Process_postion) = "Child Safe Incident - Updated by " & User_Name
        Process_postion += 1
    End Sub
    Public Sub Check_CarePlus_Incident_Deleted(User_Name As String, File_Name As String)

        Dim Local_ID As Integer

        Try
            Dim SR As New IO.StreamReader(Update_Unpack_Folder & File_Name)

            Try
                ' The Finally closes the reader even when the read or the mapping throws.
                Local_ID = Get_Correct_Careplus_Incident_Setup_id(Val(SR.ReadLine))
            Finally
                SR.Close()
                SR.Dispose()
            End Try
        Catch Ex As Exception
            Error_Record(121, Ex)
            ' Leaving here skips both the delete and the log line, unlike the other delete
            ' routines, which still log.
            Exit Sub
        End Try

        Try
            ' Deletes every record row matching the mapped id, which may be none.
            OpenSE("SELECT * FROM [tbl_Careplus_incident_records] WHERE [incident_id_in]=" & Local_ID & ";")
            DeleteAllRowsSE()
            SaveSE()
        Catch Ex As Exception
            Error_Record(122, Ex)
        End Try

        Process_Records(Process_postion) = "Child Safe Incident Deleted - Updated by " & User_Name
        Process_postion += 1

    End Sub
End Module
