' Stand-in for Xceed.FileSystem (the members the suite calls): files and folders on disk or in a zip archive,
' copied with progress and per-item error events. The zip work is handed on to SharpZipLib (see Zip.vb).
Namespace Xceed.FileSystem

    Public Enum ItemExceptionAction
        ThrowException
        Abort
        Retry
        Ignore
    End Enum

    Public Class ByteProgressionInfo
        Public Property Processed As Long
        Public Property Total As Long
        Public ReadOnly Property Percent As Integer
            Get
                If Total <= 0 Then Return 100
                Return CInt(Math.Min(100L, Processed * 100L \ Total))
            End Get
        End Property
    End Class

    Public Class ByteProgressionEventArgs
        Inherits EventArgs
        Public Property UserParams As Object
        Public Property CurrentItem As FileSystemItem
        Public Property CurrentFileBytes As New ByteProgressionInfo
        Public Property AllFilesBytes As New ByteProgressionInfo
    End Class

    Public Class ItemExceptionEventArgs
        Inherits EventArgs
        Public Property UserParams As Object
        Public Property CurrentItem As FileSystemItem
        Public Property TargetItem As FileSystemItem
        Public Property Exception As Exception
        Public Property Action As ItemExceptionAction = ItemExceptionAction.ThrowException
    End Class

    ''' <summary>Progress and error events of a copy; handed to CopyFilesTo.</summary>
    Public Class FileSystemEvents
        Public Event ByteProgression(sender As Object, e As ByteProgressionEventArgs)
        Public Event ItemException(sender As Object, e As ItemExceptionEventArgs)

        Friend Sub OnByteProgression(e As ByteProgressionEventArgs)
            RaiseEvent ByteProgression(Me, e)
        End Sub

        Friend Function OnItemException(e As ItemExceptionEventArgs) As ItemExceptionAction
            RaiseEvent ItemException(Me, e)
            Return e.Action
        End Function
    End Class

    Public MustInherit Class FileSystemItem
        ''' <summary>Path of the item: a disk path, or "\dir\name" inside an archive.</summary>
        Public MustOverride ReadOnly Property FullName As String
        Public MustOverride ReadOnly Property Exists As Boolean
        Public MustOverride Sub Create()
        Public Overridable ReadOnly Property RootFolder As AbstractFolder
            Get
                Return Nothing
            End Get
        End Property
        Public ReadOnly Property Name As String
            Get
                Dim n As String = FullName.TrimEnd("\"c, "/"c)
                Return n.Substring(n.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            End Get
        End Property
        Public Overrides Function ToString() As String
            Return FullName
        End Function
    End Class

    Public MustInherit Class AbstractFile
        Inherits FileSystemItem
        Public MustOverride ReadOnly Property Size As Long
        ''' <summary>The file's bytes (decrypted for a zipped file).</summary>
        Public MustOverride Function OpenRead() As Stream

        ''' <summary>Copies this file into the folder under its own name.</summary>
        Public Sub CopyTo(destinationFolder As AbstractFolder, replaceExisting As Boolean)
            destinationFolder.Receive(New List(Of KeyValuePair(Of String, AbstractFile)) From {
                New KeyValuePair(Of String, AbstractFile)(Name, Me)}, Nothing, Nothing, replaceExisting)
        End Sub
    End Class

    Public MustInherit Class AbstractFolder
        Inherits FileSystemItem

        ''' <summary>Every file under this folder with its path relative to it ("a.txt", "sub\b.txt").</summary>
        Protected Friend MustOverride Function ListFiles(recursive As Boolean) As List(Of KeyValuePair(Of String, AbstractFile))

        ''' <summary>Writes the given files (relative path, source) into this folder.</summary>
        Protected Friend MustOverride Sub WriteFiles(files As List(Of KeyValuePair(Of String, AbstractFile)), copy As CopyRun)

        Public MustOverride Function GetFile(name As String) As AbstractFile

        Public Overridable Function GetFolder(name As String) As AbstractFolder
            Throw New NotSupportedException("No subfolders here.")
        End Function

        Public Function GetFiles(recursive As Boolean, ParamArray filters() As Object) As AbstractFile()
            Return Select_Files(recursive, filters).ConvertAll(Function(p) p.Value).ToArray()
        End Function

        Public Sub CopyFilesTo(events As FileSystemEvents, userParams As Object, destinationFolder As AbstractFolder,
                               recursive As Boolean, replaceExistingFiles As Boolean, ParamArray filters() As Object)
            destinationFolder.Receive(Select_Files(recursive, filters), events, userParams, replaceExistingFiles)
        End Sub

        Public Sub CopyFilesTo(destinationFolder As AbstractFolder, recursive As Boolean, replaceExistingFiles As Boolean, ParamArray filters() As Object)
            CopyFilesTo(Nothing, Nothing, destinationFolder, recursive, replaceExistingFiles, filters)
        End Sub

        Friend Sub Receive(files As List(Of KeyValuePair(Of String, AbstractFile)), events As FileSystemEvents, userParams As Object, replace As Boolean)
            Dim run As New CopyRun With {.Events = events, .UserParams = userParams, .Replace = replace}
            For Each f In files
                run.Progress.AllFilesBytes.Total += f.Value.Size
            Next
            WriteFiles(files, run)
        End Sub

        Private Function Select_Files(recursive As Boolean, filters() As Object) As List(Of KeyValuePair(Of String, AbstractFile))
            Dim masks As New List(Of String)
            If filters IsNot Nothing Then
                For Each f In filters
                    If TypeOf f Is String AndAlso CStr(f) <> "" Then masks.Add(LCase(CStr(f)))
                Next
            End If
            Return ListFiles(recursive).FindAll(Function(p) masks.Count = 0 OrElse masks.Exists(
                Function(m) m = "*.*" OrElse m = "*" OrElse LCase(p.Value.Name) Like m))
        End Function
    End Class

    ''' <summary>One CopyFilesTo: its events, progress and the per-item error loop.</summary>
    Public Class CopyRun
        Public Events As FileSystemEvents
        Public UserParams As Object
        Public Replace As Boolean
        Public Aborted As Boolean
        Public Progress As New ByteProgressionEventArgs

        ''' <summary>Runs work for one item; on an error asks the ItemException handlers what to do.
        ''' Returns False when the item is skipped or the copy aborted.</summary>
        Public Function Run_Item(item As AbstractFile, work As Action) As Boolean
            If Aborted Then Return False
            Do
                Try
                    work()
                    Return True
                Catch ex As Exception
                    Dim action As ItemExceptionAction = ItemExceptionAction.ThrowException
                    If Events IsNot Nothing Then
                        action = Events.OnItemException(New ItemExceptionEventArgs With {
                            .CurrentItem = item, .Exception = ex, .UserParams = UserParams})
                    End If
                    Select Case action
                        Case ItemExceptionAction.Retry
                        Case ItemExceptionAction.Ignore
                            Return False
                        Case ItemExceptionAction.Abort
                            Aborted = True
                            Return False
                        Case Else
                            Throw
                    End Select
                End Try
            Loop
        End Function

        ''' <summary>Copies a stream, raising ByteProgression as the bytes go.</summary>
        Public Sub Copy(item As AbstractFile, source As Stream, target As Stream)
            Dim buffer(65535) As Byte
            Progress.UserParams = UserParams
            Progress.CurrentItem = item
            Progress.CurrentFileBytes = New ByteProgressionInfo With {.Total = item.Size}
            Do
                Dim n As Integer = source.Read(buffer, 0, buffer.Length)
                If n <= 0 Then Exit Do
                target.Write(buffer, 0, n)
                Progress.CurrentFileBytes.Processed += n
                Progress.AllFilesBytes.Processed += n
                If Events IsNot Nothing Then Events.OnByteProgression(Progress)
            Loop
        End Sub
    End Class

    Public Class DiskFile
        Inherits AbstractFile
        Private ReadOnly m_path As String

        Public Sub New(fullName As String)
            m_path = Path.GetFullPath(fullName)
        End Sub
        Public Overrides ReadOnly Property FullName As String
            Get
                Return m_path
            End Get
        End Property
        Public Overrides ReadOnly Property Exists As Boolean
            Get
                Return File.Exists(m_path)
            End Get
        End Property
        Public Overrides ReadOnly Property Size As Long
            Get
                Return If(Exists, New FileInfo(m_path).Length, 0L)
            End Get
        End Property
        Public Overrides Sub Create()
            Directory.CreateDirectory(Path.GetDirectoryName(m_path))
            File.Create(m_path).Dispose()
        End Sub
        Public Overrides Function OpenRead() As Stream
            Return New FileStream(m_path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        End Function
    End Class

    Public Class DiskFolder
        Inherits AbstractFolder
        Private ReadOnly m_path As String

        Public Sub New(fullName As String)
            m_path = Path.GetFullPath(fullName)
        End Sub
        Public Overrides ReadOnly Property FullName As String
            Get
                Return m_path
            End Get
        End Property
        Public Overrides ReadOnly Property Exists As Boolean
            Get
                Return Directory.Exists(m_path)
            End Get
        End Property
        Public Overrides Sub Create()
            Directory.CreateDirectory(m_path)
        End Sub
        Public Overrides Function GetFile(name As String) As AbstractFile
            Return New DiskFile(Path.Combine(m_path, name))
        End Function
        Public Overrides Function GetFolder(name As String) As AbstractFolder
            Return New DiskFolder(Path.Combine(m_path, name))
        End Function

        Protected Friend Overrides Function ListFiles(recursive As Boolean) As List(Of KeyValuePair(Of String, AbstractFile))
            Dim list As New List(Of KeyValuePair(Of String, AbstractFile))
            If Not Exists Then Return list
            Dim root As String = m_path.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            For Each f In Directory.GetFiles(m_path, "*", If(recursive, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly))
                list.Add(New KeyValuePair(Of String, AbstractFile)(f.Substring(root.Length).Replace(Path.DirectorySeparatorChar, "\"c), New DiskFile(f)))
            Next
            Return list
        End Function

        Protected Friend Overrides Sub WriteFiles(files As List(Of KeyValuePair(Of String, AbstractFile)), copy As CopyRun)
            For Each f In files
                Dim target As String = Path.Combine(m_path, f.Key.Replace("\"c, Path.DirectorySeparatorChar))
                If File.Exists(target) AndAlso Not copy.Replace Then Continue For
                copy.Run_Item(f.Value, Sub()
                                           Using src As Stream = f.Value.OpenRead()
                                               Directory.CreateDirectory(Path.GetDirectoryName(target))
                                               Using dst As New FileStream(target, FileMode.Create)
                                                   copy.Copy(f.Value, src, dst)
                                               End Using
                                           End Using
                                       End Sub)
            Next
        End Sub
    End Class

End Namespace
