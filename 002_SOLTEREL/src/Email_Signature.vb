''' <summary>
''' Saves an email signature for the cloud by writing the security id and the signature text to a
''' per-user .ESG file whose name also carries that id.
''' </summary>
Module Email_Signature
    Public Sub Create_Cloud_Signature_Setup(ByVal security_id As Integer, ByVal sig As String)

        Try

            Dim File As String = Cloud_File_Email_Sig(security_id)

            Dim FILE_NAME As System.IO.StreamWriter = New System.IO.StreamWriter(File)
            Try
                FILE_NAME.WriteLine(security_id) ' Current Security Id
                FILE_NAME.WriteLine(sig)

            Catch ex As Exception
                Cloud_Error_Message() ' Will advise client of error.
            End Try
            FILE_NAME.Close()
            FILE_NAME.Dispose()

        Catch ex As Exception
            Cloud_Error_Message() ' Will advise client of error.
        End Try

    End Sub
    Public Function Cloud_File_Email_Sig(ByVal security_id As Integer) As String
        ' The security id follows "A_" rather than the "_A" used by dated files, so id 5 for user
        ' 12 gives a name ending 12A_5.ESG.
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "A_" & security_id & ".ESG"
    End Function
End Module
