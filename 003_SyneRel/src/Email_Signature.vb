' Applies an email signature from an unpacked update file to a security record and logs the step
' in the process list.
Imports System.IO

Module Email_Signature
    Public Sub Check_Email_Signature(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim SR As New StreamReader(Update_Unpack_Folder & File_Name)
            Dim ID_Number As Integer = Val(SR.ReadLine)
            Dim Signature_Document As String = SR.ReadLine
            SR.Close()
            SR.Dispose()
            ' An ID of 0, which includes a blank or non-numeric first line, skips the database
            ' write but still logs the update.
            If ID_Number > 0 Then
                OpenSE("SELECT * FROM [tbl_security] WHERE [Dummy_Key] = " & ID_Number & ";")
                ' Only row 0 of the matching records is edited.
                If MaxRowSE > -1 Then
                    EditSE("Signature_Document", 0, Signature_Document)
                    SaveSE()
                End If
            End If
            Process_Records(Process_postion) = "Email Signature Attachment - Updated by " & User_Name
            Process_postion += 1
        Catch ex As Exception
            Error_Record(513, ex)
        End Try
    End Sub

End Module
