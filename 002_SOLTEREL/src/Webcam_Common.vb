Module WebCam_Common
    Public Sub Close_Down_Webcam()
        ' Only touch the webcam when it was started, and stop capture before disposing it.
        If Webcam_active = True Then
            FenviVio_WebCam.CameraStop()
            FenviVio_WebCam.Dispose()
        End If
    End Sub
    Public Sub SOLTEREL_Delete_Cloud_Image_File(last_file As String)
        If Cloud_Active = True Then
            Dim Image_File_Name_in As String
            Dim Group_Delete As Integer
            Dim Target As Integer
            Image_File_Name_in = ""
            ' Walk back to the last backslash; a path without one leaves the name empty.
            For X = Len(last_file) To 1 Step -1
                'get just filename
                If Mid(last_file, X, 1) = "\" Then
                    'we have a image file to check if its not deleted already
                    Image_File_Name_in = Mid(last_file, X + 1, Len(last_file) - X + 1)
                    Exit For
                End If
            Next X
            'is group member passed
            'can check if group delete
            If Left1(Image_File_Name_in, 1) = "A" Then
                '"Elders", 24
                Group_Delete = -1
                Cloud_Area = "24"
            End If
            If Left1(Image_File_Name_in, 1) = "B" Then
                '"Preachers", 30
                Group_Delete = -1
                Cloud_Area = "30"
            End If
            If Left1(Image_File_Name_in, 1) = "C" Then
                Group_Delete = -1
                Cloud_Area = "31"
            End If
            'cloud check 2 methed by area or group member only (backup groups)
            If Group_Delete = -1 Then
                Cloud_Stamp = ""
                Cloud_Data = "Delete," + Image_File_Name_in
                'ok try new version now
                Cloud_Stamp = Family_Groups_TimeStamp(pass14, CInt(Val(Cloud_Area)))
                Cloud_Create_Records_Module.Create_Cloud_Data_Family_File(Cloud_Stamp, Cloud_Data)
            Else
                Cloud_Stamp = ""
                Cloud_Area = "25"
                Cloud_Data = "Delete," + Image_File_Name_in
                ' Val of the name less its last four characters gives the number, e.g. "1234.jpg"
                ' gives 1234.
                Target = Val(Left1(Image_File_Name_in, Len(Image_File_Name_in) - 4))
                'ok try new version now
                Cloud_Stamp = Individual_Groups_TimeStamp(Target, CInt(Val(Cloud_Area)))
                Cloud_Create_Records_Module.Create_Cloud_Data_Individual_File(Cloud_Stamp, Cloud_Data, Target)
            End If
            'tidy and make cloud and local delete
            If System.IO.File.Exists(Drop_Box_Guest_Edit_File_Folder + Image_File_Name_in) Then
                System.IO.File.Delete(Drop_Box_Guest_Edit_File_Folder + Image_File_Name_in)
            End If
            Update_Cloud_File = True
        End If
    End Sub
End Module
