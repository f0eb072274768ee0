' Cloud-update helpers: extract a password-protected zip archive, check that a database file opens
' and yields one Tbl_Startup value, and overwrite one byte of a file. The checks repoint the
' global DB_name_path and use the shared SE reader.
Imports System.Data.OleDb
Imports Xceed.FileSystem
Imports Xceed.Zip

Module Update_Cloud_Module
    Private WithEvents m_zipEvents As New Xceed.Zip.ZipEvents

    ''' <summary>
    ''' Pumps the message loop on each progress event so the UI keeps responding during long
    ''' extractions.
    ''' </summary>
    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns -1 after copying every entry matching "*.*" into Zip_Destination, or 0 if any
    ''' exception occurs.
    ''' </summary>
    Function Unzip_Dropbox_files(ByVal Zip_file As String, ByVal Zip_Destination As String) As Integer

        Dim archiveFile As New DiskFile(Zip_file)
        Dim archive As New ZipArchive(archiveFile)
        archive.DefaultDecryptionPassword = "<ZIP_PASSWORD>"
        Dim DestFold As New DiskFolder(Zip_Destination)
        Dim Filt As Object = "*.*"

        Try
            archive.CopyFilesTo(m_zipEvents, "Extracting", DestFold, True, True, Filt)
            Unzip_Dropbox_files = -1
            Exit Function
        Catch ex As Exception
            Return 0
        End Try

    End Function

    Public Function Test_Update_Master_DB(ByVal fl As String)
        Try
            DB_name_path = fl
            Dim rw As Integer = 77
            Open_Database(rw)
            ' A value of -1 left in rw by Open_Database signals failure; the starting value 77
            ' only needs to differ from -1.
            If rw = -1 Then
                Return False
            End If

            OpenSE("Tbl_Startup")
            ' The read value is discarded. The check passes only if row 0 and this column can be
            ' read without an exception. DB_name_path stays set to fl afterwards.
            rw = ViewSE("compact_count", 0)

            Close_Database()
            Return True

        Catch ex As Exception
            Close_Database()
            Return False
        End Try

    End Function

    Public Function Test_Update_Global_DB(ByVal fl As String)
        Try
            DB_name_path = fl
            Dim rw As Integer = 77
            Open_Database(rw)
            If rw = -1 Then
                Return False
            End If

            OpenSE("Tbl_Startup")
            ' Same check as Test_Update_Master_DB, but reading compacting_Total instead.
            rw = ViewSE("compacting_Total", 0)

            Close_Database()
            Return True

        Catch ex As Exception
            Close_Database()
            Return False
        End Try

    End Function

    Public Sub Reset_Time_Stamps(ByVal fl As String, ByVal typ As Integer)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens the file in Binary mode and writes "M" at byte position 3, counted from 1, in place.
    ''' On Error Resume Next makes any failure silent.
    ''' </summary>
    Public Sub Crypt_Zip_file(ByVal fl As String)
        On Error Resume Next
        Application.DoEvents()
        Dim mts As String = ""

        FileOpen(2, fl, OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
        mts = "M"
        FilePut(2, mts, 3)
        FileClose(2)
    End Sub

End Module
