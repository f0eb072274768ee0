' Part of the Jet OLE DB stand-in (see OleDb.vb): Windows paths to this machine's files, and values between the
' .NET types Jet gives and what the SQLite files hold (dates as 'yyyy-MM-dd HH:mm:ss' text, Yes/No as -1 and 0).
Imports System.Globalization

Friend Module JetValues

    Friend Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

    ''' <summary>A Windows-style path on this machine: backslashes turned, and each part found whatever its case
    ''' (libsqlite3 opens the file itself, past MONO_IOMAP).</summary>
    Friend Function LocalPath(path As String) As String
        path = path.Trim().Trim(""""c).Replace("\"c, "/"c)
        Dim current As String = If(path.StartsWith("/"), "/", ".")
        For Each part As String In path.Split("/"c)
            If part = "" OrElse part = "." Then Continue For
            Dim found As String = part
            If part <> ".." AndAlso IO.Directory.Exists(current) Then
                For Each entry As String In IO.Directory.GetFileSystemEntries(current)
                    Dim name As String = IO.Path.GetFileName(entry)
                    If name = part Then
                        found = name
                        Exit For
                    End If
                    If String.Equals(name, part, StringComparison.OrdinalIgnoreCase) Then found = name
                Next
            End If
            current = IO.Path.Combine(current, found)
        Next
        Return current
    End Function

    ''' <summary>The .NET type Jet gives for a column of this declared type; a column with none (an expression)
    ''' keeps what SQLite reports, with 64-bit integers as Jet's Long (Integer).</summary>
    Friend Function FieldType(declared As String, sqliteType As Type) As Type
        Dim t As String = If(declared, "").ToUpperInvariant()
        Dim paren As Integer = t.IndexOf("("c)
        If paren >= 0 Then t = t.Substring(0, paren)
        t = t.Trim()
        Select Case t
            Case "DATETIME", "DATE", "TIME", "TIMESTAMP", "SMALLDATE"
                Return GetType(Date)
            Case "BIT", "YESNO", "BOOL", "BOOLEAN", "LOGICAL"
                Return GetType(Boolean)
            Case "COUNTER", "AUTOINCREMENT", "INTEGER", "INT", "LONG", "IDENTITY"
                Return GetType(Integer)
            Case "SMALLINT", "SHORT", "INTEGER2"
                Return GetType(Short)
            Case "BYTE", "TINYINT"
                Return GetType(Byte)
            Case "DOUBLE", "FLOAT", "NUMBER"
                Return GetType(Double)
            Case "REAL", "SINGLE"
                Return GetType(Single)
            Case "CURRENCY", "MONEY", "DECIMAL", "NUMERIC"
                Return GetType(Decimal)
            Case "BLOB", "OLEOBJECT", "BINARY", "VARBINARY", "IMAGE", "LONGBINARY", "GENERAL"
                Return GetType(Byte())
            Case ""
                If sqliteType Is GetType(Long) Then Return GetType(Integer)
                Return If(sqliteType, GetType(Object))
            Case Else
                Return GetType(String)
        End Select
    End Function

    ''' <summary>A value read from SQLite, in the type of its column.</summary>
    Friend Function FromSqlite(raw As Object, target As Type) As Object
        If raw Is Nothing OrElse TypeOf raw Is DBNull Then Return DBNull.Value
        If target Is GetType(Object) Then
            If TypeOf raw Is Long AndAlso CLng(raw) >= Integer.MinValue AndAlso CLng(raw) <= Integer.MaxValue Then Return CInt(raw)
            Return raw
        End If
        If target.IsInstanceOfType(raw) Then Return raw
        If target Is GetType(Date) Then Return ToDate(raw)
        If target Is GetType(Boolean) Then
            If TypeOf raw Is String Then
                Dim n As Double
                If Double.TryParse(CStr(raw), NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return n <> 0
                Return Boolean.Parse(CStr(raw))
            End If
            Return Convert.ToDouble(raw, CultureInfo.InvariantCulture) <> 0
        End If
        If target Is GetType(String) AndAlso TypeOf raw Is Date Then Return CDate(raw).ToString(DateFormat, CultureInfo.InvariantCulture)
        If target Is GetType(Byte()) Then Return raw
        Return Convert.ChangeType(raw, target, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A value to bind: dates as the files' text, Yes/No as Jet's -1 and 0.</summary>
    Friend Function ToSqlite(value As Object) As Object
        If value Is Nothing Then Return DBNull.Value
        If TypeOf value Is Date Then Return CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
        If TypeOf value Is Boolean Then Return If(CBool(value), -1L, 0L)
        If TypeOf value Is Decimal Then Return CDbl(value)
        If TypeOf value Is Char Then Return CStr(value)
        If TypeOf value Is [Enum] Then Return Convert.ToInt64(value, CultureInfo.InvariantCulture)
        Return value
    End Function

    ''' <summary>A date from the files' text, a Jet #literal# (month first, as Jet reads it) or this machine's format.</summary>
    Friend Function ToDate(value As Object) As Date
        If TypeOf value Is Date Then Return CDate(value)
        If TypeOf value Is Double OrElse TypeOf value Is Long Then Return Date.FromOADate(Convert.ToDouble(value, CultureInfo.InvariantCulture))
        Dim d As Date
        If TryDate(CStr(value), d) Then Return d
        Throw New FormatException("'" & CStr(value) & "' is not a date.")
    End Function

    Friend Function TryDate(text As String, ByRef d As Date) As Boolean
        text = text.Trim()
        Return Date.TryParseExact(text, {DateFormat, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) OrElse
            Date.TryParse(text, CultureInfo.GetCultureInfo("en-US"), DateTimeStyles.AllowWhiteSpaces, d) OrElse
            Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d)
    End Function

End Module
