''' <summary>
''' Applies portrait changes from unpacked update files to the local portrait folder.
''' Update_Class_Room_Portrait_Control reads each CPP file in the unpack folder line by line, splits
''' each line on the ☺ character, and uses the first field to hand it to the handler for a person, a
''' student or a parent portrait. Each handler maps the client id and returns early when the
''' matching local row is missing. Otherwise it either copies the new image over the portrait file
''' or deletes that file. Is_Inside_Unpack_Folder checks the file name taken from a line before any
''' copy.
''' </summary>
Module Properties_Portraits
    '============================================================================================  Update Class Room Portrait Control(s)  ==========
    'We are returning (1) portrait(s) with other information. 
    '(1)  Person in a class room
    '(2)  Student signing on line in a class room
    '(3)  Parent signing on line in a class room
    '  (P)CPP
    Public Sub Update_Class_Room_Portrait_Control(ByVal User_Name As String, ByVal File_Name As String)
        Try
            Dim Log_Name As String
            Dim Sr As IO.StreamReader
            '  Now the data
            Dim AA() As String
            ' Each matching file is read, its records are applied, and then it is closed and
            ' deleted so that it is removed once processed.
            AA = IO.Directory.GetFiles(Update_Unpack_Folder, "*" & "CPP.")
            For Each FFile As String In AA
                Log_Name = New IO.FileInfo(FFile).Name
                '=========================================================================   Open for adding new data =================
                Sr = New IO.StreamReader(Update_Unpack_Folder & Log_Name)
                While Sr.Peek <> -1
                    New_Data = Sr.ReadLine.Split("☺"c)
                    ' Lines whose first field is not 1, 2 or 3 are skipped. Field 1 is ADD or
                    ' anything else for delete, field 2 the client id, and field 3 the image file
                    ' name inside the unpack folder.
                    Select Case Val(New_Data(0))
                        Case 1 : Update_Class_Room_Portrait1(New_Data)
                        Case 2 : Update_Class_Room_Portrait2(New_Data)
                        Case 3 : Update_Class_Room_Portrait3(New_Data)
                    End Select
                End While
                Try
                    Sr.Close()
                    Sr.Dispose()
                    IO.File.Delete(Update_Unpack_Folder & Log_Name)
                Catch ex As Exception
                    '  Do Nothing
                End Try
            Next
            ' One log entry is written per call, even when no files matched. The position then
            ' advances and the cloud portrait update runs.
            Process_Records(Process_postion) = "Class Room Portrait(s) Updated - Updated by " & User_Name
            Process_postion += 1
            Cloud_Portrait_Change_Update()
        Catch ex As Exception
            Error_Record(1109, ex)
        End Try
    End Sub

    Public Sub Update_Class_Room_Portrait1(ByVal New_Data() As String)
        Try
            '=========================================================================   Get data from Update =============
            '  0  Process
            '  1  Add or Delete
            '  2  Client Tbl_People  Person_id
            '  3  File name
            '=================================================================================================================
            Dim Process As String = New_Data(1)
            ' Field 2 is mapped through Get_Correct_Person_id, and the portrait file is named by
            ' the plain id, so person 57 gives 57.jpg.
            Dim Adult_id As Integer = Get_Correct_Person_id(Val(New_Data(2)))
            Dim Portrait_File As String = CStr(Adult_id) & ".jpg"
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_People] Where [Person_Id]=" & Adult_id & ";")
            If MaxRowSV <= -1 Then ' No Person Change not needed
                Exit Sub
            End If
            '  Begin change
            If UCase(Process) = "ADD" Then
                Dim FN As String
                FN = New_Data(3)
                ' The name must resolve inside the unpack folder. A name such as ..\x.jpg would
                ' point outside it and ends the call with no change.
                If Not Is_Inside_Unpack_Folder(FN) Then Exit Sub
                ' Copy overwrites any existing portrait. When the source is missing nothing is
                ' copied, and the delete below fails quietly inside its Try.
                If IO.File.Exists(Update_Unpack_Folder & FN) = True Then IO.File.Copy(Update_Unpack_Folder & FN, Portrait_Path & Portrait_File, True)
                Try
                    IO.File.Delete(Update_Unpack_Folder & FN)
                Catch ex As Exception
                    '   Do nothing
                End Try
            Else
                If IO.File.Exists(Portrait_Path & Portrait_File) = True Then
                    Try
                        IO.File.Delete(Portrait_Path & Portrait_File)
                    Catch ex As Exception
                        '   Do nothing
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(1102, ex)
        End Try
    End Sub

    Public Sub Update_Class_Room_Portrait2(ByVal New_Data() As String)
        Try
            '=========================================================================   Get data from Update =============
            '  0  Process
            '  1  Add or Delete
            '  2  Client Tbl_Student_Online  Student_id
            '  3  File name
            '=================================================================================================================
            Dim Process As String = New_Data(1)
            Dim Student_id As Integer = Get_Class_Student_id(Val(New_Data(2)))
            ' Student portraits carry the SnS_ prefix, so student 8 gives SnS_8.jpg, the same name
            ' Sub_Delete_Class_Records2 removes.
            Dim Portrait_File As String = "SnS_" & Student_id & ".jpg"
            ' The mapped student must have a row in Tbl_Sign_Offline; otherwise the record is
            ' ignored.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Offline] Where [Student_id]=" & Student_id & ";")
            If MaxRowSV <= -1 Then ' No Person Change not needed
                Exit Sub
            End If
            '  Begin change
            If UCase(Process) = "ADD" Then
                Dim FN As String
                FN = New_Data(3)
                If Not Is_Inside_Unpack_Folder(FN) Then Exit Sub
                If IO.File.Exists(Update_Unpack_Folder & FN) = True Then IO.File.Copy(Update_Unpack_Folder & FN, Portrait_Path & Portrait_File, True)
                Try
                    IO.File.Delete(Update_Unpack_Folder & FN)
                Catch ex As Exception
                    '   Do nothing
                End Try
            Else
                If IO.File.Exists(Portrait_Path & Portrait_File) = True Then
                    Try
                        IO.File.Delete(Portrait_Path & Portrait_File)
                    Catch ex As Exception
                        '   Do nothing
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(1103, ex)
        End Try
    End Sub

    Public Sub Update_Class_Room_Portrait3(ByVal New_Data() As String)
        Try
            '=========================================================================   Get data from Update =============
            '  0  Process
            '  1  Add or Delete
            '  2  Client Tbl_Parent_Online  Adult_id
            '  3  File name
            '=================================================================================================================
            Dim Process As String = New_Data(1)
            ' The parent id is mapped with Get_Class_Student_id and looked up as Adult_id in
            ' Tbl_Sign_Parent_Offline; the file name is SnP_ plus that id.
            Dim Student_id As Integer = Get_Class_Student_id(Val(New_Data(2)))
            Dim Portrait_File As String = "SnP_" & Student_id & ".jpg"
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_id]=" & Student_id & ";")
            If MaxRowSV <= -1 Then ' No Parent Change not needed
                Exit Sub
            End If
            '  Begin change
            If UCase(Process) = "ADD" Then
                Dim FN As String
                FN = New_Data(3)
                If Not Is_Inside_Unpack_Folder(FN) Then Exit Sub
                If IO.File.Exists(Update_Unpack_Folder & FN) = True Then IO.File.Copy(Update_Unpack_Folder & FN, Portrait_Path & Portrait_File, True)
                Try
                    IO.File.Delete(Update_Unpack_Folder & FN)
                Catch ex As Exception
                    '   Do nothing
                End Try
            Else
                If IO.File.Exists(Portrait_Path & Portrait_File) = True Then
                    Try
                        IO.File.Delete(Portrait_Path & Portrait_File)
                    Catch ex As Exception
                        '   Do nothing
                    End Try
                End If
            End If
        Catch ex As Exception
            Error_Record(1104, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the base folder and the joined path to full paths, and accepts the name only when
    ''' the result lies strictly below the folder.
    ''' </summary>
    Private Function Is_Inside_Unpack_Folder(ByVal File_Name As String) As Boolean
        Try
            ' An empty folder setting falls back to the current directory as the base.
            Dim Base_Folder As String = IO.Path.GetFullPath(If(String.IsNullOrEmpty(Update_Unpack_Folder), ".", Update_Unpack_Folder))
            ' The trailing separator keeps a sibling such as C:\UnpackX from passing the prefix
            ' test against C:\Unpack.
            If Not Base_Folder.EndsWith(IO.Path.DirectorySeparatorChar) Then Base_Folder &= IO.Path.DirectorySeparatorChar
            Dim Target As String = IO.Path.GetFullPath(Update_Unpack_Folder & File_Name)
            ' The length test rejects an empty name, which resolves to the folder itself. For
            ' example, base C:\U\ with name a.jpg gives C:\U\a.jpg and passes.
            Return Target.StartsWith(Base_Folder, StringComparison.OrdinalIgnoreCase) AndAlso Target.Length > Base_Folder.Length
        Catch ex As Exception
            ' Any name that makes GetFullPath throw is rejected.
            Return False
        End Try
    End Function
End Module
