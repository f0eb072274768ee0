' Writes roster changes into the Dropbox guest session folder, under file names built from shared
' globals for church position, file id and user id. Record updates are appended line by line to
' one .RPU file, while edit notes go to a .RNT file per date that is rewritten each time. Any
' failure is reported through Cloud_Error_Message rather than thrown.
Imports System
Imports System.IO
Imports System.IO.File
Module Cloud_Roster

    Sub Create_Cloud_Roster_Record_Update(Data_To_Save As String)    ' call this from where the data is changed
        Try
            Dim Cloud_File_Name As String = Cloud_File_Roster_Update()
            ' True opens in append mode, so each call adds one line and creates the file if it is
            ' absent.
            Dim objWriter As New System.IO.StreamWriter(Cloud_File_Name, True)   ' append the record
            Try
                objWriter.WriteLine(Data_To_Save)
            Finally
                objWriter.Close()
                objWriter.Dispose()
            End Try
        Catch ex As Exception
            Call Cloud_Error_Message()
        End Try
    End Sub

    Function Cloud_File_Roster_Edit_Notes(Cloud_Date As String) As String
        ' With folder F\, position 3, file id 7, user 9 and date D, the name comes out as
        ' F\3_7_9_AD.RNT.
        Dim Cloud_File_Name As String = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & "_" & "A" & Cloud_Date & ".RNT"
        Return Cloud_File_Name
    End Function

    Function Cloud_File_Roster_Update() As String   ' Sets the Cloud File name for the send and pickup of data
        Dim Cloud_File_Name As String = Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" & Cloud_User_ID & ".RPU"
        Return Cloud_File_Name
    End Function

    Sub Create_Cloud_Roster_Edit_Notes(Cloud_Date_Notes As String, Cloud_Notes As String, prj As Integer)    ' call this from where the data is changed
        Try
            Dim Cloud_File_Name As String = Cloud_File_Roster_Edit_Notes(Cloud_Date_Notes)
            ' There is no append flag, so the file is overwritten and holds the prj number on its
            ' first line and the notes after it.
            Dim objWriter As New System.IO.StreamWriter(Cloud_File_Name)   ' write the file
            Try
                objWriter.WriteLine(prj)
                objWriter.WriteLine(Cloud_Notes)
            Catch ex As Exception
                Call Cloud_Error_Message()
            End Try
            objWriter.Close()
            objWriter.Dispose()
        Catch ex As Exception
            Call Cloud_Error_Message()
        End Try
    End Sub


End Module
