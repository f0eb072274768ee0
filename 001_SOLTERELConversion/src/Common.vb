''' <summary>
''' Shared helpers for the rest of the program: random cloud identifiers, a seconds-of-day clock,
''' folder copy, delete and count routines, one-based substring helpers, and a DBNull-to-string
''' converter. The file helpers catch file errors themselves. They report trouble only through a
''' return value of 0, or not at all, instead of throwing to the caller.
''' </summary>
Module Common
    Public Function Cloud_Random() As Integer

        ' Random.Next excludes its upper bound, so the result lies between 1 and 199999998 and is
        ' never 0, the value the cloud upgrade treats as unassigned.
        Return Random_Object.Next(1, 199999999)

    End Function
    Public Function timer() As Long

        timer = CLng(DateTime.Now.TimeOfDay.TotalSeconds)

        ' Returns whole seconds since midnight, so 10:00:00 gives 36000, while 00:00:03 gives
        ' 86410 instead of 3.
        If timer < 5 Then timer = 86410
        ' REM So that timer difference does not equal the previous difference.

    End Function
    Public Function CopyFiles(from As String, Destination As String, Filter As String) As Integer

        ' The shared flag doubles as the return value: it stays 0 unless at least one file is
        ' copied, then becomes -1; an unreadable source folder exits through the Catch below with
        ' 0.
        extra_resources = 0

        Dim fls As System.IO.FileInfo
        Dim fs As System.IO.FileInfo()

        Try
            Dim nw_dir As New IO.DirectoryInfo(from & "\")

            fs = nw_dir.GetFiles(Filter)

        Catch ex As Exception

            Exit Function
        End Try

        Dim dir As New System.IO.DirectoryInfo(from & "\")

        fs = dir.GetFiles(Filter)
        For Each fls In fs
            Try

                Application.DoEvents()
                ' File.Copy does not overwrite, so a file already present at the destination
                ' throws, is skipped, and leaves the result as it was.
                IO.File.Copy(from & "\" & fls.Name, Destination & "\" & fls.Name)

                extra_resources = -1

            Catch ex As Exception

            End Try
        Next fls
        Return extra_resources
    End Function
    Public Sub RemoveFiles(path_r As String, filter_r As String)
        Try
            For Each foundFile_r As String In System.IO.Directory.GetFiles(path_r, filter_r)
                Try
                    System.IO.File.Delete(foundFile_r)

                Catch ex As Exception
                End Try
            Next

        Catch ex As Exception
        End Try
    End Sub
    Public Function CountFiles(FolderPath As String, filter_c As String) As Integer
        Try
            Dim di As New IO.DirectoryInfo(FolderPath)
            Dim aryFi As IO.FileInfo() = di.GetFiles(filter_c, IO.SearchOption.TopDirectoryOnly)
            Return aryFi.Length

        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Returns the first Length characters, or the whole string when it is shorter, so Left1("AB",
    ''' 5) gives "AB"; Right1 works the same from the end.
    ''' </summary>
    Public Function Left1(Value As String, Length As Integer) As String
        If Value.Length >= Length Then
            Return Value.Substring(0, Length)
        Else
            Return Value
        End If
    End Function
    Public Function Right1(Value As String, Length As Integer) As String

        If Value.Length >= Length Then
            Return Value.Substring(Value.Length - Length, Length)
        Else
            Return Value
        End If
    End Function
    ''' <summary>
    ''' start is one-based like VB Mid, so Mid1("ABCDE", 2, 3) gives "BCD", while a range past the
    ''' end, such as Mid1("ABC", 2, 5), returns the whole string unchanged.
    ''' </summary>
    Public Function Mid1(Value As String, start As Integer, length As Integer) As String
        If start + length - 1 <= Value.Length Then
            Return Value.Substring(start - 1, length)
        Else
            Return Value

        End If

    End Function
    Public Function MNS(s As Object) As String
        Return If(IsDBNull(s), String.Empty, CStr(s))


    End Function
End Module
