' Stand-in for DAO.DBEngine (the Jet engine's DAO object) as the suite calls it: CompactDatabase of a database file
' into a new one, over the Jet OLE DB stand-in (stubs/OleDb), whose databases are SQLite files.
Namespace DAO

    Public Class DBEngine

        ''' <summary>Writes a compacted copy of SrcName to DstName, which must not exist yet (as in DAO). The locale,
        ''' options and ";Pwd=" password arguments are taken and left unused: the stand-in's files hold no
        ''' encryption.</summary>
        Public Sub CompactDatabase(SrcName As String, DstName As String, Optional DstLocale As Object = Nothing, Optional Options As Object = Nothing, Optional SrcLocale As Object = Nothing)
            Dim target As String = DstName.Replace("\"c, "/"c)
            If IO.File.Exists(target) Then Throw New IO.IOException("Database '" & DstName & "' already exists.")
            Using source As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SrcName)
                source.Open()
                Using command As New OleDb.OleDbCommand("VACUUM INTO ?", source)
                    command.Parameters.AddWithValue("target", IO.Path.GetFullPath(target))
                    command.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace
