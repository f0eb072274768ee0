''' <summary>
''' Builds the .TGG tagging file path in the guest session folder.
''' </summary>
Module Cloud_Tagging

    Public Function Cloud_File_Tagging_Update() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".TGG")


    End Function


End Module
