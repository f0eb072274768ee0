''' <summary>
''' Records new suburb and occupation entries for cloud sync by appending each value as one line to
''' a .SUB or .OCC file in the guest session folder. Both files are named from church position, file
''' id and user id. Each writer catches any failure and calls Cloud_Error_Message.
''' </summary>
Module Cloud_Suburb_Occupation


    Public Sub Create_Cloud_Suburb_New_Item(S_Suburb As String)

        Try

            Dim Suburb_file As String = Cloud_File_Suburb_New_Item()

            'save 
            Dim objwriter As New System.IO.StreamWriter(Suburb_file, True)
            objwriter.WriteLine(S_Suburb)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Function Cloud_File_Suburb_New_Item() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".SUB")


    End Function

    Public Sub Create_Cloud_Occupation_New_Item(S_Suburb As String)

        Try

            Dim occupation_file As String = Cloud_File_Occupation_New_Item()

            'save 
            Dim objwriter As New System.IO.StreamWriter(occupation_file, True)
            ' Here S_Suburb carries the occupation value, which is written to the .OCC file.
            objwriter.WriteLine(S_Suburb)
            objwriter.Close()
            objwriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Function Cloud_File_Occupation_New_Item() As String

        Return (Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".OCC")

    End Function


End Module
