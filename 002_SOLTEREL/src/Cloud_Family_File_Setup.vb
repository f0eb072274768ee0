''' <summary>
''' Builds per-user .FMS and .MPS paths in the Dropbox guest session folder from church position,
''' file id and user id.
''' </summary>
Module Cloud_Family_File_Setup
    Public Function Cloud_Family_File_Area_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".FMS"
    End Function
    Public Function Cloud_Mapping_Area_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".MPS"
    End Function

End Module
