' Deletes one person's care records: either all of them, or only those under a single compliance
' id. Stored document files are removed first, then the matching rows in each care table are
' deleted and saved. If cloud use is on, the same deletion is queued for the cloud.
Imports System.IO
Module ChildSafe_Module

    Sub delete_care_plus_records(ByVal current_person As Integer, ByVal id_to_do As Integer)
        ' Any error, such as a locked file or a failed query, is skipped and execution moves on,
        ' so a deletion can finish only in part.
        On Error Resume Next
        Dim file_name As String
        Dim SQLQuery1 As String
        ' An id_to_do of zero matches every record for the person; otherwise both ids must match,
        ' e.g. person 42 with id 7.
        If id_to_do = 0 Then
            SQLQuery1 = "SELECT * FROM tbl_careplus_store_document WHERE [person_id] =" & current_person & ";"
        Else
            SQLQuery1 = "SELECT * FROM tbl_careplus_store_document WHERE [compliance_id]=" & id_to_do & " AND [person_id] =" & current_person & ";"
        End If
        OpenSV(SQLQuery1)
        ' Files go before rows because their names are read from the document table, which the
        ' loop below empties at index 4.
        For z = 0 To MaxRowSV
            file_name = Startup_Shutdown.CarePlus_Path & ViewSV("file_name", z)
            If File.Exists(file_name) Then
                File.Delete(file_name)
            End If
        Next
        Dim TableName(16) As String
        TableName(0) = "Tbl_CarePlus_Store_status"
        TableName(1) = "Tbl_CarePlus_incident_records"
        TableName(2) = "Tbl_CarePlus_Store_reviews"
        TableName(3) = "Tbl_CarePlus_audit_incident"
        TableName(4) = "Tbl_CarePlus_store_document"
        TableName(5) = "Tbl_CarePlus_store_comment"
        TableName(6) = "Tbl_CarePlus_referee_records"
        TableName(7) = "Tbl_CarePlus_store_procedure"
        TableName(8) = "Tbl_CarePlus_audit_status"
        TableName(9) = "Tbl_CarePlus_store_event"
        TableName(10) = "Tbl_CarePlus_application_records"
        TableName(11) = "Tbl_CarePlus_audit_risk"
        TableName(12) = "Tbl_CarePlus_audit_review"
        TableName(13) = "Tbl_CarePlus_store_risk"
        TableName(14) = "tbl_careplus_store_active_people"
        TableName(15) = "tbl_careplus_store_notes"
        ' Each table is filtered the same way, its matched rows are deleted, and the change is
        ' saved before the next table.
        For z = 0 To 15
            If id_to_do = 0 Then
                SQLQuery1 = "SELECT * FROM " & TableName(z) & " WHERE [person_id] =" & current_person & ";"
            Else
                SQLQuery1 = "SELECT * FROM " & TableName(z) & " WHERE [compliance_id]=" & id_to_do & " AND [person_id] =" & current_person & ";"
            End If
            OpenSE(SQLQuery1)
            DeleteAllRowsSE()
            SaveSE()
        Next
        If Cloud_Active = True Then
            ' The update string joins the code 8, the person and the id with ☺ separators.
            Create_Cloud_CarePlus_Record_Update("8☺" & current_person & "☺" & id_to_do)
        End If
    End Sub

End Module
