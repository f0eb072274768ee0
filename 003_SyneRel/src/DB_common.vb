''' <summary>
''' Shared helpers: MNS turns DBNull into an empty string, and LRow filters the first table of
''' Dtset_S_V.
''' </summary>
Module DB_common
    Public Function MNS(ByVal s As Object) As String
        '  input as object returns as string
        If IsDBNull(s) Then
            MNS = String.Empty
        Else
            MNS = s
        End If
    End Function
    Public Function LRow(ByVal sql As String)
        LRow = Dtset_S_V.Tables(0).Select(sql)
    End Function

End Module
