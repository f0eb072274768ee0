' Stand-in for Xceed.Zip (the members the suite calls): a zip archive seen as a folder, with passwords.
' Reading and writing are handed on to SharpZipLib (ZipCrypto encryption for DefaultEncryptionPassword).
Imports ICSharpCode.SharpZipLib.Zip
Imports Xceed.FileSystem

Namespace Xceed.Zip

    ''' <summary>Stand-in for the library's licence key: only stored (the stand-in needs none).</summary>
    Public Class Licenser
        Public Shared Property LicenseKey As String
    End Class

    Public Class ZipEvents
        Inherits FileSystemEvents
    End Class

    Public Class InvalidDecryptionPasswordException
        Inherits IOException
        Public Sub New(item As String, inner As Exception)
            MyBase.New("Invalid decryption password for " & item, inner)
        End Sub
    End Class

    Public Class ZipArchive
        Inherits AbstractFolder
        Private ReadOnly m_file As AbstractFile

        Public Property DefaultEncryptionPassword As String = ""
        Public Property DefaultDecryptionPassword As String = ""
        ''' <summary>Kept for the callers; the stand-in never splits an archive.</summary>
        Public Property AllowSpanning As Boolean

        Public Sub New(zipFile As AbstractFile)
            m_file = zipFile
        End Sub

        Public ReadOnly Property ZipFile As AbstractFile
            Get
                Return m_file
            End Get
        End Property
        Public Overrides ReadOnly Property FullName As String
            Get
                Return "\"
            End Get
        End Property
        Public Overrides ReadOnly Property Exists As Boolean
            Get
                Return m_file.Exists
            End Get
        End Property
        Public Overrides ReadOnly Property RootFolder As AbstractFolder
            Get
                Return Me
            End Get
        End Property
        Public Overrides Sub Create()
            If Not m_file.Exists Then m_file.Create()
        End Sub

        Private ReadOnly Property HasEntries As Boolean
            Get
                Return m_file.Exists AndAlso m_file.Size > 0
            End Get
        End Property

        Friend Function Open() As ICSharpCode.SharpZipLib.Zip.ZipFile
            Return New ICSharpCode.SharpZipLib.Zip.ZipFile(m_file.FullName)
        End Function

        Public Overrides Function GetFile(name As String) As AbstractFile
            Return New ZippedFile(Me, name.TrimStart("\"c, "/"c).Replace("\"c, "/"c), 0)
        End Function

        Protected Friend Overrides Function ListFiles(recursive As Boolean) As List(Of KeyValuePair(Of String, AbstractFile))
            Dim list As New List(Of KeyValuePair(Of String, AbstractFile))
            If Not HasEntries Then Return list
            Using zf = Open()
                For Each entry As ZipEntry In zf
                    If Not entry.IsFile Then Continue For
                    Dim rel As String = entry.Name.Replace("/"c, "\"c)
                    If Not recursive AndAlso rel.Contains("\") Then Continue For
                    list.Add(New KeyValuePair(Of String, AbstractFile)(rel, New ZippedFile(Me, entry.Name, entry.Size)))
                Next
            End Using
            Return list
        End Function

        Protected Friend Overrides Sub WriteFiles(files As List(Of KeyValuePair(Of String, AbstractFile)), copy As CopyRun)
            Dim zf As ICSharpCode.SharpZipLib.Zip.ZipFile =
                If(HasEntries, Open(), ICSharpCode.SharpZipLib.Zip.ZipFile.Create(m_file.FullName))
            Using zf
                zf.BeginUpdate()
                If DefaultEncryptionPassword <> "" Then zf.Password = DefaultEncryptionPassword
                For Each f In files
                    Dim name As String = f.Key.Replace("\"c, "/"c)
                    If zf.FindEntry(name, True) >= 0 Then
                        If Not copy.Replace Then Continue For
                        zf.Delete(name)
                    End If
                    Dim data As New MemoryStream
                    If copy.Run_Item(f.Value, Sub()
                                                  data.SetLength(0)
                                                  Using src As Stream = f.Value.OpenRead()
                                                      copy.Copy(f.Value, src, data)
                                                  End Using
                                              End Sub) Then
                        data.Position = 0
                        zf.Add(New Bytes_Source(data), name)
                    End If
                Next
                zf.CommitUpdate()
            End Using
        End Sub

        Private Class Bytes_Source
            Implements IStaticDataSource
            Private ReadOnly m_data As Stream
            Public Sub New(data As Stream)
                m_data = data
            End Sub
            Public Function GetSource() As Stream Implements IStaticDataSource.GetSource
                Return m_data
            End Function
        End Class
    End Class

    Public Class ZippedFile
        Inherits AbstractFile
        Private ReadOnly m_archive As ZipArchive
        Private ReadOnly m_entry As String
        Private ReadOnly m_size As Long

        Friend Sub New(archive As ZipArchive, entryName As String, size As Long)
            m_archive = archive
            m_entry = entryName
            m_size = size
        End Sub
        Public Overrides ReadOnly Property FullName As String
            Get
                Return "\" & m_entry.Replace("/"c, "\"c)
            End Get
        End Property
        Public Overrides ReadOnly Property RootFolder As AbstractFolder
            Get
                Return m_archive
            End Get
        End Property
        Public Overrides ReadOnly Property Exists As Boolean
            Get
                If Not m_archive.Exists OrElse m_archive.ZipFile.Size = 0 Then Return False
                Using zf = m_archive.Open()
                    Return zf.FindEntry(m_entry, True) >= 0
                End Using
            End Get
        End Property
        Public Overrides ReadOnly Property Size As Long
            Get
                Return m_size
            End Get
        End Property
        Public Overrides Sub Create()
            Throw New NotSupportedException("Files are added to an archive by copying them in.")
        End Sub

        ''' <summary>The entry's bytes, decrypted with the archive's DefaultDecryptionPassword.</summary>
        Public Overrides Function OpenRead() As Stream
            Using zf = m_archive.Open()
                Dim entry As ZipEntry = zf.GetEntry(m_entry)
                If entry Is Nothing Then Throw New FileNotFoundException("Not in the archive", FullName)
                If m_archive.DefaultDecryptionPassword <> "" Then zf.Password = m_archive.DefaultDecryptionPassword
                Dim data As New MemoryStream
                Try
                    Using src As Stream = zf.GetInputStream(entry)
                        src.CopyTo(data)
                    End Using
                Catch ex As ZipException When entry.IsCrypted
                    Throw New InvalidDecryptionPasswordException(FullName, ex)
                End Try
                data.Position = 0
                Return data
            End Using
        End Function
    End Class

End Namespace
