Module Cloud_School_Year
    ''' <summary>
    ''' Built like the other area files; only the .SCH extension differs.
    ''' </summary>
    Public Function Cloud_File_School_Year_Update() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".SCH" ' us fixed file name for user
    End Function
End Module
