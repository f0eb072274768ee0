' Writes a watch trigger file for the session and checks internet access. The .WCH name is built
' from the same shared globals as the roster files. Each write stores the user id and a new random
' id, so the file's content changes every time. Internet_Test caches a positive result in
' Internet_Active.
Imports System
Imports System.IO
Imports System.IO.File
Module Update_Watch

    Sub Create_Cloud_Update_Watch(Random_id As Integer)    ' This randomly changes the trigger wil always differ in the last four digits 
        Try
            Dim Cloud_File_Name As String = Cloud_File_Update_Watch()
            If File.Exists(Drop_Box_Guest_Session_Folder & Cloud_File_Name) Then File.Delete(Drop_Box_Guest_Session_Folder & Cloud_File_Name)
            ' This writer overwrites rather than appends, so the file only ever holds the latest
            ' two lines.
            Dim objWriter As New System.IO.StreamWriter(Cloud_File_Name)   ' write the file
            Try
                objWriter.WriteLine(Cloud_User_ID)
                objWriter.WriteLine(Random_id)
            Catch ex As Exception
                Call Cloud_Error_Message()
            End Try
            objWriter.Close()
            objWriter.Dispose()
        Catch ex As Exception
            Call Cloud_Error_Message()
        End Try

    End Sub

    Function Cloud_File_Update_Watch() As String   ' Sets the Cloud File name for the send and pickup of data
        Dim Cloud_File_Name As String = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".WCH"
        Return Cloud_File_Name
    End Function

    Function Internet_Test() As Integer

        ' Once a test succeeds, the flag stays -1 and later calls skip the network entirely; a 0
        ' result is tested again on each call.
        If Internet_Active = -1 Then Return -1

        Call CursorBusy()
        Try
            Using client = New Net.WebClient()

                Using stream = client.OpenRead("http://www.google.com")
                    Call CursorFree()
                    Internet_Active = -1
                    Return -1
                End Using
            End Using
        Catch
            ' The second address is tried only when the first request throws. Success on either
            ' one frees the cursor and returns -1.
            Try
                Using client = New Net.WebClient()

                    Using stream = client.OpenRead("http://www.connection-check.example")
                        Call CursorFree()
                        Internet_Active = -1
                        Return -1
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End Try
        Call CursorFree()
        Internet_Active = 0
        Return 0  ' Not connected
    End Function

End Module
