Module Cloud_Asset
    ''' <summary>
    ''' Appends Cloud_Data as one line to this user's ".ANF" file, creating the file if needed. Any
    ''' failure is caught and reported through Cloud_Error_Message, and that line is not written.
    ''' </summary>
    Public Sub Create_Cloud_Asset(Cloud_Data As String)
        Dim filepath As String
        Dim asset_id As Integer
        Try
            Dim writeback As System.IO.StreamWriter
            filepath = Cloud_File_Asset(asset_id)
            ' create new StreamWriter instance and specify file to write to
            writeback = New System.IO.StreamWriter(filepath, True)
            writeback.WriteLine(Cloud_Data)    ' write statement
            writeback.Close()               ' close StreamWriter
            writeback.Dispose()             ' release resources used by StreamWriter
        Catch excpn As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    Public Function Cloud_File_Asset(ByVal Asset_id As Integer) As String
        ' The folder is joined without a separator, so it must end in one. For example, church 2,
        ' file id 5 and user 7 give the name "2_5_7.ANF". Putting the user id in the name keeps
        ' each user's entries in a separate file.
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".ANF")

    End Function

    ''' <summary>
    ''' Same pattern as above, for the ".ANA" file.
    ''' </summary>
    Public Sub Create_Cloud_Asset_New_Item(Cloud_Data As String)
        Try
            Dim filepath As String
            Dim writeback As System.IO.StreamWriter
            filepath = Cloud_File_Asset_New_Asset()
            ' create new StreamWriter instance and specify file to write to
            writeback = New System.IO.StreamWriter(filepath, True)
            writeback.WriteLine(Cloud_Data)    ' write statement
            writeback.Close()               ' close StreamWriter
            writeback.Dispose()             ' release resources used by StreamWriter
        Catch excpn As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    Public Function Cloud_File_Asset_New_Asset() As String
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".ANA")

    End Function

    ''' <summary>
    ''' Same pattern as above, for the ".ASK" stocktake file.
    ''' </summary>
    Public Sub Create_Cloud_Asset_Stocktake(Cloud_Data As String)
        Try
            Dim filepath As String
            Dim writeback As System.IO.StreamWriter
            filepath = Cloud_File_Asset_Stocktake()
            ' create new StreamWriter instance and specify file to write to
            writeback = New System.IO.StreamWriter(filepath, True)
            writeback.WriteLine(Cloud_Data)    ' write statement
            writeback.Close()               ' close StreamWriter
            writeback.Dispose()             ' release resources used by StreamWriter
        Catch excpn As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    Public Function Cloud_File_Asset_Stocktake() As String
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".ASK")

    End Function
    ''' <summary>
    ''' Same pattern as above, for the ".AIF" file.
    ''' </summary>
    Public Sub Create_Cloud_Asset_Items_Updated(Cloud_Data As String)
        Try
            Dim filepath As String
            Dim writeback As System.IO.StreamWriter
            filepath = Cloud_File_Asset_Items_Updated()
            ' create new StreamWriter instance and specify file to write to
            writeback = New System.IO.StreamWriter(filepath, True)
            writeback.WriteLine(Cloud_Data)    ' write statement
            writeback.Close()               ' close StreamWriter
            writeback.Dispose()             ' release resources used by StreamWriter
        Catch excpn As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    Public Function Cloud_File_Asset_Items_Updated() As String
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".AIF")

    End Function

    ''' <summary>
    ''' Same pattern as above, for the ".ALF" file, except that the file is rewritten: Cloud_Data is
    ''' the whole alert list, which replaces every alert in the cloud.
    ''' </summary>
    Public Sub Create_Cloud_Asset_Alerts(Cloud_Data As String)
        Try
            Dim filepath As String
            Dim writeback As System.IO.StreamWriter
            filepath = Cloud_File_Asset_Alerts()
            ' create new StreamWriter instance and specify file to write to
            writeback = New System.IO.StreamWriter(filepath, False)
            writeback.WriteLine(Cloud_Data)    ' write statement
            writeback.Close()               ' close StreamWriter
            writeback.Dispose()             ' release resources used by StreamWriter
        Catch excpn As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    Public Function Cloud_File_Asset_Alerts() As String
        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".ALF")

    End Function
End Module
