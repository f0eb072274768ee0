' Helpers that work on folders: they delete empty files, copy, remove and count files that match a
' wildcard, and list or count file names by a name prefix or an extension. The routines share no
' state. Find_Cloud_Syn_file_Count is the one exception, because it reads Cloud_church_pos from
' outside this module. Most of them catch exceptions for each file, so one locked or vanished file
' does not stop the loop. The copy and listing routines add "\" to the folder path themselves, so
' callers pass the folder without one.
Imports System.IO
Imports System.IO.Directory

Module Common_File


    Public Sub load_Drives()

        Dim Drives() As String = ListAllDrives()
        Dim count As Integer
        For count = 0 To Drives.Length - 1

        Next


    End Sub
    ''' <summary>
    ''' Deletes each zero-length file directly in the folder. Returns 0 if at least one non-empty
    ''' file was seen, and -1 otherwise, which includes an empty folder. For example, with a.txt at
    ''' 0 bytes and b.txt at 10 bytes, a.txt is deleted and the result is 0.
    ''' </summary>
    Public Function Test_folder_For_Zero_Byte_Files(fl As String) As Integer

        Dim N_Flag As Integer = 0


        Dim di As New IO.DirectoryInfo(fl)
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.*")
        Dim fi As IO.FileInfo

        For Each fi In aryFi

            Try
                If fi.Length = 0 Then

                    Try
                        System.IO.File.Delete(fi.FullName)

                    Catch ex As Exception

                    End Try
                Else
                    N_Flag = -1


                End If

            Catch ex As Exception


            End Try
        Next

        ' N_Flag is -1 exactly when a non-empty file was found, so the values are swapped here for
        ' the return.
        If N_Flag = -1 Then
            Test_folder_For_Zero_Byte_Files = 0
        Else
            Test_folder_For_Zero_Byte_Files = -1
        End If


    End Function
    ''' <summary>
    ''' Names are matched with the VB Like operator, so "#" and "[...]" act as pattern characters
    ''' too. File.Copy is called without overwrite, so a file that already exists in Destination
    ''' raises an exception and is skipped, and the old copy is left as it is.
    ''' </summary>
    Public Sub CopyFiles(ByVal from As String, ByVal Destination As String, ByVal Filter As String)

        'Copy Files to directory

        Dim di As New IO.DirectoryInfo(from & "\")
        Dim aryFi As IO.FileInfo() = Array.FindAll(di.GetFiles(), Function(f) LCase(f.Name) Like LCase(Filter)) ' the filter in any letter case, as Windows matches it (Mono's GetFiles(Filter) matches the case)
        Dim fi As IO.FileInfo

        For Each fi In aryFi

            Try
                'SOURCE, TARGET

                IO.File.Copy(from & "\" & fi.Name, Destination & "\" & fi.Name)
            Catch ex As Exception

            End Try

        Next

    End Sub
    ''' <summary>
    ''' Replaces matching files in three steps: copy to name.tmp, delete the old file, then rename
    ''' the .tmp file to the real name.
    ''' </summary>
    Public Sub CopyFiles_While_Delete_Old_Ones(ByVal from As String, ByVal Destination As String, ByVal Filter As String)

        'Copy Files to directory

        Dim di As New IO.DirectoryInfo(from & "\")
        Dim aryFi As IO.FileInfo() = Array.FindAll(di.GetFiles(), Function(f) LCase(f.Name) Like LCase(Filter)) ' the filter in any letter case, as Windows matches it (Mono's GetFiles(Filter) matches the case)
        Dim fi As IO.FileInfo

        For Each fi In aryFi

            Try
                'SOURCE, TARGET
                IO.File.Copy(from & "\" & fi.Name, Destination & "\" & fi.Name & ".tmp", True)
                If System.IO.File.Exists(Destination & "\" & fi.Name) Then
                    ' The new copy is made first, so if the copy fails the old copy stays in
                    ' the destination.
                    System.IO.File.Delete(Destination & "\" & fi.Name)
                End If
                ' A .tmp file left behind by an earlier run is replaced on the next run, because
                ' that copy passes True for overwrite.
                IO.File.Move(Destination & "\" & fi.Name & ".tmp", Destination & "\" & fi.Name)
            Catch ex As Exception

            End Try

        Next

    End Sub


    Public Sub RemoveFiles(ByVal path_r As String, ByVal filter_r As String)

        'Remove the files that match the filter
        Try
            ' Here the wildcard is matched by Directory.GetFiles itself, not by Like as in the
            ' copy routines. If the folder is missing, the outer Try ends the routine silently.
            Dim strFiles As String() = System.IO.Directory.GetFiles(path_r, filter_r)

            For Each item In strFiles
                Try
                    System.IO.File.Delete(item)
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Counts only the top-level files that match the filter. An unreadable or missing folder also
    ''' gives 0, so 0 does not tell an empty folder from a missing one.
    ''' </summary>
    Public Function CountFiles(ByVal FolderPath As String, filter_c As String) As Integer

        Try
            Dim MyFiles As Integer
            Dim dir As New DirectoryInfo(FolderPath)
            MyFiles = dir.GetFiles(filter_c, SearchOption.TopDirectoryOnly).Length
            Return MyFiles
        Catch
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Adds to Count the files of every subfolder at any depth, but not the files directly in
    ''' theDir, so the caller seeds Count. For example, if subfolder A holds 2 files and A\B holds
    ''' 3, Count grows by 5.
    ''' </summary>
    Public Sub RecursiveCount(ByVal theDir As DirectoryInfo, ByRef Count As Integer)
        Dim theSubDirs() As DirectoryInfo
        theSubDirs = theDir.GetDirectories()

        Dim i As Integer
        For i = 0 To theSubDirs.Length - 1

            Dim theFiles() As FileInfo
            theFiles = theSubDirs(i).GetFiles
            Count = Count + theFiles.Length

            RecursiveCount(theSubDirs(i), Count)
        Next

    End Sub

    Public Sub Load_File_Names(ByVal lstbox As ListBox, pth As String, filter As String)
        Dim xst As String
        Dim di As New IO.DirectoryInfo(pth & "\")
        Dim aryFi As IO.FileInfo() = di.GetFiles(filter)
        Dim fi As IO.FileInfo

        For Each fi In aryFi

            Try

                ' Drops the last four characters, so "notes.txt" becomes "notes". A name shorter
                ' than four characters makes Left throw, and that name is skipped.
                xst = Microsoft.VisualBasic.Left(fi.Name, Len(fi.Name) - 4)
                lstbox.Items.Add(xst)


            Catch ex As Exception

            End Try

        Next

    End Sub
    Public Function Find_Cloud_Syn_file_Count(pth As String, filter As String) As Integer
        Dim xst As String
        Dim xvb As Integer = 0
        Dim di As New IO.DirectoryInfo(pth & "\")
        Dim aryFi As IO.FileInfo() = di.GetFiles(filter)
        Dim fi As IO.FileInfo

        For Each fi In aryFi

            Try

                xst = Microsoft.VisualBasic.Left(fi.Name, 2)
                ' Compares the first two characters of the name, so a match is possible only when
                ' Cloud_church_pos is one character. For example, with "3", the file "3_x.dat"
                ' counts.
                If xst = Cloud_church_pos & "_" Then xvb = xvb + 1


            Catch ex As Exception

            End Try

        Next
        Return xvb
    End Function
    Public Function Find_Cloud_Syn_file_Count_Extra_Files(pth As String, filter As String) As Integer
        Dim xst As String
        Dim xvb As Integer = 0
        Dim di As New IO.DirectoryInfo(pth & "\")
        Dim aryFi As IO.FileInfo() = di.GetFiles(filter)
        Dim fi As IO.FileInfo

        For Each fi In aryFi

            Try

                ' The last three characters are upper-cased, so "a.csd" and "A.CSD" both count.
                xst = UCase(Microsoft.VisualBasic.Right(fi.Name, 3))
                Select Case xst
                    Case "CSD", "SDD", "CSR", "SRD", "CFR", "FRD", "CSL", "SLD", "ERC", "RCD", "ESO", "SOD", "SRC"
                        xvb = xvb + 1
                End Select

            Catch ex As Exception

            End Try

        Next
        Return xvb
    End Function


    ''' <summary>An image read from a file into memory, so that the file is not held open.</summary>
    Public Function Gdip_GetImageFromFile(ByVal path As String) As Image
        ' The Bitmap copy is made while the stream is still open, so the returned image does not
        ' depend on the stream once it is disposed.
        Using fs As New FileStream(path, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(fs)
            Return New Bitmap(img)
        End Using
    End Function

    ''' <summary>Removes a file left from an earlier run, so a new copy can take its place; a file that cannot
    ''' be removed stays.</summary>
    Public Sub flush_file(ByVal path As String)
        Try
            If File.Exists(path) Then File.Delete(path)
        Catch ex As Exception
        End Try
    End Sub
End Module
