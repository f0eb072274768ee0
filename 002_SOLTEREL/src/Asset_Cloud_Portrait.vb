' Queues portrait image changes for cloud replication by appending one-line ADD or DELETE records,
' with fields separated by the ☺ character, to a per-church, per-file, per-user .APF log in the
' Dropbox guest edit folder; added images are copied into that same folder. Each change sets
' Update_Cloud_File, which Package_Up_Asset_Portraits checks before zipping the whole edit folder
' into a numbered .APF package in the guest session folder and then emptying the edit folder.
' Test_If_Cloud_Images_Are_Aloud reports when cloud image changes are not allowed.
Imports System.IO
Imports System.IO.Directory

Module Asset_Cloud_Portrait

    Public Sub Save_Asset_Cloud_Image_File_Delete(ByVal Portrait_id As Integer)

        ' A delete record holds only the keyword and the id; no file is copied.
        Cloud_Data = "DELETE☺" & Portrait_id
        Create_Cloud_Asset_Portrait(Cloud_Data)
        Update_Cloud_File = True

    End Sub

    Public Sub Save_Asset_Cloud_Image_File_Add(ByVal Portrait_file As String, ByVal Portrait_id As Integer)
        'This sub writes a copy the image to be uploaded to the guest edit folder
        'for upload to dropbox when we are done.
        Dim z As Integer
        Dim fini As String = ""
        Dim tlen As Integer = Len(Portrait_file)
        ' Scans backwards for the last backslash so fini gets only the file name, e.g.
        ' C:\pics\p7.jpg gives p7.jpg; Mid stops at the end of the string even though the
        ' requested length runs one past it.
        For z = tlen To 1 Step -1
            If Mid(Portrait_file, z, 1) = "\" Then
                fini = Mid(Portrait_file, z + 1, Len(Portrait_file) - z + 1)
                Exit For
            End If
        Next
        Cloud_Data = "ADD☺" & Portrait_id & "☺" & fini
        Create_Cloud_Asset_Portrait(Cloud_Data)
        ' Overwrite is allowed, so queuing the same file name again replaces the earlier copy.
        File.Copy(Portrait_file, Drop_Box_Guest_Edit_File_Folder & fini, True)
        Update_Cloud_File = True

    End Sub

    Public Sub Create_Cloud_Asset_Portrait(Cloud_Data As String)
        Try
            ' record this action here to replicate at the home office on reception

            Dim filename As String = Cloud_File_Asset_Portrait()
            ' Append mode keeps every earlier record, so the log grows until the edit folder is
            ' emptied after packaging.
            Dim writer As New StreamWriter(filename, True)
            writer.WriteLine(Cloud_Data)
            writer.Close()
            writer.Dispose()
        Catch ex As Exception
            Cloud_Error_Message()
        End Try
    End Sub

    Public Function Cloud_File_Asset_Portrait() As String
        ' The log lives in the folder that gets zipped, so it travels inside each package.
        Return Drop_Box_Guest_Edit_File_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".APF"
    End Function

    Public Sub Package_Up_Asset_Portraits()
        If Cloud_Active = True AndAlso Update_Cloud_File = True Then
            CursorBusy()
            'check to see if there is anything to send
            If CountFiles(Drop_Box_Guest_Edit_File_Folder, "*.*") > 0 Then
                'Zip up and move the images to the Drop box here
                Dim tint As Integer
                Dim xm1 As String = ".APF"
                Dim tins As String
                ' The package number persists in Cloud_Update_Id.Dat: a stored 41 becomes 42 and
                ' is formatted as 00042, and anything past 99998 wraps to 1. The new value is
                ' written back before zipping, so a failed zip still uses up a number.
                If File.Exists(local_setting_path & "Cloud_Update_Id.Dat") Then
                    Dim reader5 As New StreamReader(local_setting_path & "Cloud_Update_Id.Dat")
                    tint = CType(reader5.ReadLine(), Integer)
                    tint = tint + 1
                    If tint > 99998 Then tint = 1
                    reader5.Close()
                    reader5.Dispose()
                Else
                    tint = 1
                End If
                tins = String.Format("{0:00000}", tint)
                Dim filename5 As String = local_setting_path & "Cloud_Update_Id.Dat"
                Dim writer5 As New StreamWriter(filename5)
                writer5.Write(tint)
                writer5.Close()
                writer5.Dispose()
                Dim Cloud_Up_Name As String = Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & tins & xm1
                Dim Cloud_Up_Address As String = Drop_Box_Guest_Session_Folder & Cloud_Up_Name

                ' Zipping is skipped when the zero-byte test returns nonzero. The edit folder is
                ' emptied only after a successful zip, so queued files are kept for a later attempt.
                If Test_folder_For_Zero_Byte_Files(Drop_Box_Guest_Edit_File_Folder) = 0 Then
                    If Zip_up_folder(Drop_Box_Guest_Edit_File_Folder, Cloud_Up_Address) = 0 Then
                        MsgBox("Pastoral Care was unable to upload the new file to the Dropbox folder. Please make sure Dropbox is installed and working correctly", MsgBoxStyle.Information, Pc)
                    Else
                        RemoveFiles(Drop_Box_Guest_Edit_File_Folder, "*.*")
                    End If
                End If
            End If
            CursorFree()
            ' Cleared even when nothing was sent or zipping failed, so another change must set it
            ' before a new package is built.
            Update_Cloud_File = False
        End If

    End Sub

    Public Function Test_If_Cloud_Images_Are_Aloud() As Integer

        If Cloud_Active = True AndAlso Cloud_Portrait_Active = 0 Then
            MsgBox("Unable to Add / Delete Asset Images." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Images enabled within its setup area." & Carriage_R_D &
                   "To enable Images over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
            ' True converts to -1 in the Integer result, so callers get nonzero when images are
            ' blocked and 0 otherwise.
            Return True
        Else
            Return 0
        End If

    End Function



End Module
