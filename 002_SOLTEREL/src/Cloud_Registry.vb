''' <summary>
''' Queues registry changes for cloud pickup by writing small text files into the guest-session
''' folder, with one naming function for each record kind and action. The update routines write a
''' data line and a notes line into a newly named file, and a random suffix keeps successive saves
''' apart. The delete and new-item routines append one line per call to a single fixed per-user
''' file, so entries build up there. Each write routine catches any exception and calls
''' Cloud_Error_Message instead of rethrowing.
''' </summary>
Module Cloud_Registry
    ''' <summary>
    ''' Opens the options file without the append flag, so any earlier content is replaced and the
    ''' file holds only this Data_To_Save followed by a line break.
    ''' </summary>
    Public Sub Create_Cloud_Registry_Options_Setup_Update(ByVal Data_To_Save As String)

        Try

            Dim File_To_Save = Cloud_File_Registry_Options()

            Dim writer As New System.IO.StreamWriter(File_To_Save)

            writer.WriteLine(Data_To_Save)

            ' Close flushes the buffered text to disk, so the written lines may not appear in the
            ' file before this point.
            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try

    End Sub
    ''' <summary>
    ''' Stores one funeral record as two lines, Cloud_Data and then R_Notes; the record number only
    ''' chooses the file name and is not written.
    ''' </summary>
    Public Sub Create_Cloud_Registry_Funeral_Update(ByVal new_record As Integer, ByVal Cloud_Data As String, ByVal R_Notes As String)

        Try

            Dim File_To_Save As String

            ' A value of -1 marks a record not yet stored and gives a name like folder +
            ' pos_id_user_48213.RFN; any other value, including 0, gives the same pattern ending
            ' in .RFO.
            If new_record = -1 Then
                File_To_Save = Cloud_File_Registry_Funeral_New()
            Else
                File_To_Save = Cloud_File_Registry_Funeral_Old()
            End If

            Dim writer As New System.IO.StreamWriter(File_To_Save)

            writer.WriteLine(Cloud_Data)
            writer.WriteLine(R_Notes)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub

    ''' <summary>
    ''' Deletions are not applied here; the record number is added as a line to the per-user .RFD
    ''' file, so repeated deletions build up one per line in call order.
    ''' </summary>
    Public Sub Create_Cloud_Registry_Funeral_Delete(ByVal Current_Funeral_Record As Integer)

        Try

            Dim File_To_Save As String = Cloud_File_Registry_funeral_Delete()

            ' Passing True opens the file in append mode and creates it if it does not exist, so
            ' earlier lines survive.
            Dim writer As New System.IO.StreamWriter(File_To_Save, True)

            writer.WriteLine(Current_Funeral_Record)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub

    ''' <summary>
    ''' Same two-line layout as the funeral update, with -1 choosing the .RMN name and any other
    ''' value choosing .RMO.
    ''' </summary>
    Public Sub Create_Cloud_Registry_Marriage_Update(ByVal new_record As Integer, ByVal Cloud_Data As String, ByVal R_Notes As String)

        Try

            Dim File_To_Save As String

            If new_record = -1 Then
                File_To_Save = Cloud_File_Registry_Marriage_New()
            Else
                File_To_Save = Cloud_File_Registry_Marriage_Old()
            End If

            Dim writer As New System.IO.StreamWriter(File_To_Save)

            writer.WriteLine(Cloud_Data)
            writer.WriteLine(R_Notes)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub

    ''' <summary>
    ''' Adds the marriage record number as one more line of the fixed .RMD file for this user.
    ''' </summary>
    Public Sub Create_Cloud_Registry_Marriage_Delete(ByVal Current_Marriage_Record As Integer)

        Try

            Dim File_To_Save As String = Cloud_File_Registry_Marriage_Delete()

            Dim writer As New System.IO.StreamWriter(File_To_Save, True)

            writer.WriteLine(Current_Marriage_Record)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub

    ''' <summary>
    ''' Unlike the delete routines, this takes a string and adds it as a line to the fixed .RNI
    ''' file.
    ''' </summary>
    Public Sub Create_Cloud_Registry_New_Item(ByVal Current_Commitment_Record As String)

        Try

            Dim File_To_Save As String = Cloud_File_Registry_New_Item()

            Dim writer As New System.IO.StreamWriter(File_To_Save, True)

            writer.WriteLine(Current_Commitment_Record)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub

    ''' <summary>
    ''' Commitment records follow the same rule: -1 writes a .RCN file and any other number writes a
    ''' .RCO file, each holding Cloud_Data and then R_Notes.
    ''' </summary>
    Public Sub Create_Cloud_Registry_Commitment_Update(ByVal new_record As Integer, ByVal Cloud_Data As String, ByVal R_Notes As String)

        Try

            Dim File_To_Save As String

            If new_record = -1 Then
                File_To_Save = Cloud_File_Registry_Commitment_New()
            Else
                File_To_Save = Cloud_File_Registry_Commitment_Old()
            End If

            Dim writer As New System.IO.StreamWriter(File_To_Save)

            writer.WriteLine(Cloud_Data)
            writer.WriteLine(R_Notes)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub

    ''' <summary>
    ''' Adds the commitment record number as a line to the fixed .RCD file, alongside any numbers
    ''' already there.
    ''' </summary>
    Public Sub Create_Cloud_Registry_Commitment_Delete(ByVal Current_Commitment_Record As Integer)

        Try

            Dim File_To_Save As String = Cloud_File_Registry_Commitment_Delete()

            Dim writer As New System.IO.StreamWriter(File_To_Save, True)

            writer.WriteLine(Current_Commitment_Record)

            writer.Close()
            writer.Dispose()

        Catch ex As Exception
            Cloud_Error_Message()
        End Try


    End Sub

    ''' <summary>
    ''' Every name is the folder, then Cloud_church_pos, Cloud_File_Id and Cloud_User_ID joined by
    ''' underscores, then a three-letter extension for the kind and action.
    ''' </summary>
    Public Function Cloud_File_Registry_Options() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".RSO"
    End Function
    Public Function Cloud_File_Registry_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".RSP"
    End Function
    Public Function Cloud_File_Asset_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".AST"
    End Function
    Public Function Cloud_File_Class_Setup() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".CST"
    End Function
    ''' <summary>
    ''' Fixed names contain no random part, so every call with the same session values returns the
    ''' same path, and the append routines can build up one file.
    ''' </summary>
    Public Function Cloud_File_Registry_funeral_Delete() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".RFD"
    End Function
    Public Function Cloud_File_Registry_Funeral_Old() As String
        ' Random.Next excludes its upper bound, so the suffix runs from 1 to 199999998. Each call
        ' draws a new number, so two calls for one save would give two different paths.
        Dim Work_Number As Integer = Random_Object.Next(1, 199999999)
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + "_" & Work_Number & ".RFO"
    End Function
    Public Function Cloud_File_Registry_Funeral_New() As String
        Dim Work_Number As Integer = Random_Object.Next(1, 199999999)
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + "_" & Work_Number & ".RFN"
    End Function
    Public Function Cloud_File_Registry_Marriage_Delete() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".RMD"
    End Function
    Public Function Cloud_File_Registry_Marriage_Old() As String
        Dim Work_Number As Integer = Random_Object.Next(1, 199999999)
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + "_" & Work_Number & ".RMO"
    End Function
    Public Function Cloud_File_Registry_Marriage_New() As String
        Dim Work_Number As Integer = Random_Object.Next(1, 199999999)
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + "_" & Work_Number & ".RMN"
    End Function
    Public Function Cloud_File_Registry_New_Item() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".RNI"
    End Function
    Public Function Cloud_File_Registry_Commitment_Delete() As String
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + ".RCD"
    End Function
    Public Function Cloud_File_Registry_Commitment_New() As String
        Dim Work_Number As Integer = Random_Object.Next(1, 199999999)
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + "_" & Work_Number & ".RCN"
    End Function
    Public Function Cloud_File_Registry_Commitment_Old() As String
        Dim Work_Number As Integer = Random_Object.Next(1, 199999999)
        Return Drop_Box_Guest_Session_Folder & Cloud_church_pos & "_" & Cloud_File_Id & "_" + Cloud_User_ID + "_" & Work_Number & ".RCO"
    End Function
End Module
