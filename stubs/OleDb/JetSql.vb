' Part of the Jet OLE DB stand-in (see OleDb.vb): the Jet SQL that the suite sends, in the form SQLite reads.
' #date# literals become the files' date text, True/False Jet's -1/0, "text" a 'text' literal, & the || operator,
' and the ? markers (bound by position) @p1, @p2...; the Jet functions that the SQL calls are in JetFunctions.vb.
Imports System.Text

Friend Module JetSql

    Friend Function Translate(sql As String) As String
        Dim sb As New StringBuilder(sql.Length + 16)
        Dim marker As Integer = 0
        Dim i As Integer = 0
        While i < sql.Length
            Dim ch As Char = sql(i)
            Select Case ch
                Case "'"c
                    Dim j As Integer = QuoteEnd(sql, i)
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                Case """"c
                    Dim j As Integer = QuoteEnd(sql, i)
                    Dim text As String = sql.Substring(i + 1, Math.Max(0, j - i - 1)).Replace("""""", """")
                    sb.Append("'").Append(text.Replace("'", "''")).Append("'")
                    i = j + 1
                Case "["c
                    Dim j As Integer = sql.IndexOf("]"c, i)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                Case "#"c
                    Dim j As Integer = sql.IndexOf("#"c, i + 1)
                    Dim d As Date
                    If j > i AndAlso JetValues.TryDate(sql.Substring(i + 1, j - i - 1), d) Then
                        sb.Append("'").Append(d.ToString(JetValues.DateFormat, Globalization.CultureInfo.InvariantCulture)).Append("'")
                        i = j + 1
                    Else
                        sb.Append(ch)
                        i += 1
                    End If
                Case "&"c
                    sb.Append("||")
                    i += 1
                Case "?"c
                    marker += 1
                    sb.Append("@p").Append(marker)
                    i += 1
                Case Else
                    If Char.IsLetter(ch) OrElse ch = "_"c OrElse ch = "@"c Then
                        Dim j As Integer = i + 1
                        While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                            j += 1
                        End While
                        Dim word As String = sql.Substring(i, j - i)
                        Dim afterDot As Boolean = sb.Length > 0 AndAlso sb(sb.Length - 1) = "."c
                        If ch = "@"c Then
                            ' A named marker: OLE DB binds it by position too.
                            marker += 1
                            sb.Append("@p").Append(marker)
                        ElseIf Not afterDot AndAlso String.Equals(word, "True", StringComparison.OrdinalIgnoreCase) Then
                            sb.Append("-1")
                        ElseIf Not afterDot AndAlso String.Equals(word, "False", StringComparison.OrdinalIgnoreCase) Then
                            sb.Append("0")
                        ElseIf String.Equals(word, "IsNull", StringComparison.OrdinalIgnoreCase) AndAlso sql.Substring(j).TrimStart().StartsWith("(") Then
                            ' ISNULL is an operator word in SQLite; Jet's IsNull() is registered under another name.
                            sb.Append("Jet_IsNull")
                        Else
                            sb.Append(word)
                        End If
                        i = j
                    Else
                        sb.Append(ch)
                        i += 1
                        ' Jet ends a number at a letter ("= 1AND ..."); SQLite refuses the two run together.
                        If Char.IsDigit(ch) AndAlso i < sql.Length AndAlso Char.IsLetter(sql(i)) Then sb.Append(" "c)
                    End If
            End Select
        End While
        Return sb.ToString()
    End Function

    ''' <summary>The index of the quote that closes the one at start (a doubled quote stays inside).</summary>
    Private Function QuoteEnd(sql As String, start As Integer) As Integer
        Dim q As Char = sql(start)
        Dim j As Integer = start + 1
        While j < sql.Length
            If sql(j) = q Then
                If j + 1 < sql.Length AndAlso sql(j + 1) = q Then
                    j += 2
                    Continue While
                End If
                Return j
            End If
            j += 1
        End While
        Return sql.Length - 1
    End Function

End Module
