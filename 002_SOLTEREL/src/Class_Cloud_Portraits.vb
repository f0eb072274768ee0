' Queues classroom portrait changes for the cloud and bundles them for upload. Add and delete
' calls each append a ☺-separated line to a .CPP record file in the guest edit folder and set
' Class_Room_Update_Cloud_Portraits to -1; an add also copies the image into that folder.
' Package_Up_Class_Portraits later zips the edit folder into the session folder under a numbered
' name and empties it, clearing the flag only once that has worked.
Imports System.IO

Module Class_Cloud_Portraits

    Public Function Test_If_Cloud_Class_Portraits_Are_Aloud() As Integer

        ' Portrait editing is blocked, returning -1, only when the cloud is on and portraits are
        ' off; otherwise 0 is returned.
        If Cloud_Active = -1 Then
            If Cloud_Portrait_Active = 0 Then
                MsgBox("Unable to Add/Edit Portraits." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Images enabled within its setup area." & Carriage_R_D & "To enable Images over the Cloud network request the church office to enable this option in the Cloud Host program.", vbInformation, Startup_Shutdown.Pc)
                Return -1
            End If
        End If

        Return 0

    End Function

    Public Sub Class_Room_Portrait_Delete(mode As Integer, id As Integer)

        Cloud_Data = mode & "☺" & "DELETE" & "☺" & id

        Create_Cloud_Class_Portrait(Cloud_Data)
        Class_Room_Update_Cloud_Portraits = -1

    End Sub

    Public Sub Class_Room_Portrait_Add(mode As Integer, Portrait_File As String, id As Integer)
        Dim New_Profile_Portrait = ""

        ' The name after the last backslash is kept: "C:\pics\a.jpg" gives "a.jpg". A path without
        ' a backslash leaves the name empty.
        For e = Len(Portrait_File) To 1 Step -1
            If Mid(Portrait_File, e, 1) = "\" Then
                New_Profile_Portrait = Mid(Portrait_File, e + 1, Len(Portrait_File) - e + 1)
                Exit For
            End If
        Next

        Cloud_Data = mode & "☺" & "ADD" & "☺" & id & "☺" & New_Profile_Portrait

        Create_Cloud_Class_Portrait(Cloud_Data)
        ' The record line is written before the image is copied, overwriting any file of the same
        ' name in the edit folder.
        File.Copy(Portrait_File, Drop_Box_Guest_Edit_File_Folder & New_Profile_Portrait, True)
        Class_Room_Update_Cloud_Portraits = -1

    End Sub

    Public Sub Create_Cloud_Class_Portrait(Cloud_Data As String)
        Dim FILE_NAME As String
        Dim id As Integer

        Try
            FILE_NAME = Cloud_File_Class_Portrait(id)
            ' Opened in append mode, so each call adds one line; any failure is routed to
            ' Cloud_Error_Message instead of propagating.
            Dim objWriter As New System.IO.StreamWriter(FILE_NAME, True)
            objWriter.WriteLine(Cloud_Data)
            objWriter.Close()
            objWriter.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub

    Public Function Cloud_File_Class_Portrait(id As Integer) As String
        Return Drop_Box_Guest_Edit_File_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Startup_Shutdown.Cloud_User_ID & ".CPP"
    End Function

    Public Sub Package_Up_Class_Portraits()

        If Cloud_Active = -1 Then
            If Class_Room_Update_Cloud_Portraits = -1 Then
                'Package portraits task
                CursorBusy()
                ' Starting at -1 means an empty edit folder counts as packaged, so the update flag
                ' is still cleared.
                Dim Packaged As Integer = -1
                If CountFiles(Drop_Box_Guest_Edit_File_Folder, "*.*") > 0 Then
                    Dim id_position As String = ""

                    ' The counter is advanced and formatted to five digits, so counter 7 gives an
                    ' archive name ending "_00007.CPP".
                    Find_Next_File_Number(id_position)
                    Dim File As String = Cloud_church_pos & "_" & Cloud_File_Id & "_" & Startup_Shutdown.Cloud_User_ID & "_" & id_position & ".CPP"
                    Dim Archive_File As String = Drop_Box_Guest_Session_Folder & File

                    Packaged = 0
                    ' The folder is zipped only when the zero-byte check returns 0; otherwise
                    ' Packaged stays 0 and nothing is removed.
                    If Test_folder_For_Zero_Byte_Files(Drop_Box_Guest_Edit_File_Folder) = 0 Then
                        If Zip_up_folder(Drop_Box_Guest_Edit_File_Folder, Archive_File) = 0 Then
                            MsgBox("Pastoral Care was unable to upload the new file to the Dropbox folder. Please make sure Dropbox is installed and working correctly", vbInformation, Startup_Shutdown.Pc)
                        Else
                            Packaged = -1
                        End If
                    End If

                    ' The edit folder is emptied only once the zip was made.
                    If Packaged = -1 Then
                        RemoveFiles(Drop_Box_Guest_Edit_File_Folder, "*.*")
                    End If

                End If
                CursorFree()
                ' When packaging fails, the flag stays -1, so the next call tries again with the
                ' same files.
                If Packaged = -1 Then
                    Class_Room_Update_Cloud_Portraits = 0
                End If
            End If
        End If

    End Sub

End Module
