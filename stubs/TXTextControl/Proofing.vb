' Stand-in for the TX Text Control word-processing control: spell checking (TXSpellChecker, dictionaries, misspelled words).
Namespace TXTextControl.Proofing

    ''' <summary>A word list. Words are compared without regard to case.</summary>
    Public MustInherit Class Dictionary
        Protected ReadOnly Words As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Public Property Name As String = ""

        Public Function Contains(word As String) As Boolean
            Return Words.Contains(word)
        End Function

        Friend ReadOnly Property AllWords As IEnumerable(Of String)
            Get
                Return Words
            End Get
        End Property
    End Class

    ''' <summary>A Hunspell/OpenOffice .dic file: a count line, then one word a line with "/flags" after it. Found as given, beside the program or in /usr/share/hunspell.</summary>
    Public Class OpenOfficeDictionary
        Inherits Dictionary

        Public Sub New(fileName As String)
            Name = fileName
            For Each p In {fileName, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName), IO.Path.Combine("/usr/share/hunspell", IO.Path.GetFileName(fileName))}
                If IO.File.Exists(p) Then
                    For Each line In IO.File.ReadLines(p).Skip(1)
                        Dim w = line.Split("/"c)(0).Trim()
                        If w <> "" Then Words.Add(w)
                    Next
                    Exit For
                End If
            Next
        End Sub
    End Class

    ''' <summary>An editable word list, read from and saved to a text file of one word a line.</summary>
    Public Class UserDictionary
        Inherits Dictionary

        Public Sub New()
        End Sub

        Public Sub New(fileName As String)
            Name = fileName
            If IO.File.Exists(fileName) Then
                For Each line In IO.File.ReadLines(fileName)
                    If line.Trim() <> "" Then Words.Add(line.Trim())
                Next
            End If
        End Sub

        Public Function AddWord(word As String) As Boolean
            Return Words.Add(word)
        End Function

        Public Function RemoveWord(word As String) As Boolean
            Return Words.Remove(word)
        End Function

        Public Sub Save(fileName As String)
            IO.File.WriteAllLines(fileName, Words)
        End Sub

        Public Function ToArray() As String()
            Return AllWords.ToArray()
        End Function
    End Class

    Public Class DictionaryCollection
        Inherits System.Collections.ObjectModel.Collection(Of Dictionary)
    End Class

    Public Class Suggestion
        Public Property Text As String
        Public Sub New(text As String)
            Me.Text = text
        End Sub
    End Class

    Public Class SuggestionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Suggestion)
    End Class

    Public Class UserDictionaryWordAddedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Word As String

        Public Sub New(word As String)
            Me.Word = word
        End Sub
    End Class

    ''' <summary>Checks words against its dictionaries and suggests the nearest dictionary words (edit distance up to 2).</summary>
    Public Class TXSpellChecker
        Inherits System.ComponentModel.Component

        Public ReadOnly Property Dictionaries As New DictionaryCollection
        Public ReadOnly Property Suggestions As New SuggestionCollection
        Public Property MaxSuggestions As Integer = 10
        Public Property Language As String = ""

        Public Event UserDictionaryWordAdded(sender As Object, e As UserDictionaryWordAddedEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>A word is misspelled when some dictionary holds words and none holds it. Numbers are never misspelled.</summary>
        Public Function IsMisspelled(word As String) As Boolean
            If word = "" OrElse word.Any(Function(c) Char.IsDigit(c)) Then Return False
            If Not Dictionaries.Any(Function(d) d.AllWords.Any()) Then Return False
            Return Not Dictionaries.Any(Function(d) d.Contains(word))
        End Function

        Public Sub CreateSuggestions(word As String)
            Suggestions.Clear()
            Dim found = Dictionaries.SelectMany(Function(d) d.AllWords).Distinct(StringComparer.OrdinalIgnoreCase).
                Where(Function(w) Math.Abs(w.Length - word.Length) <= 2).
                Select(Function(w) New With {.w = w, .d = Distance(LCase(word), LCase(w))}).
                Where(Function(x) x.d <= 2).OrderBy(Function(x) x.d).ThenBy(Function(x) x.w).Take(MaxSuggestions)
            For Each x In found
                Suggestions.Add(New Suggestion(x.w))
            Next
        End Sub

        ''' <summary>Shows the checker's options: its dictionaries and the number of suggestions.</summary>
        Public Sub OptionsDialog()
            Dim names As String = String.Join(vbCrLf, Dictionaries.Select(Function(d) d.GetType().Name))
            MessageBox.Show("Dictionaries:" & vbCrLf & If(names = "", "(none)", names) & vbCrLf & vbCrLf & "Suggestions shown: " & MaxSuggestions, "Spelling options")
        End Sub

        Private Shared Function Distance(a As String, b As String) As Integer
            Dim d(a.Length, b.Length) As Integer
            For i = 0 To a.Length : d(i, 0) = i : Next
            For j = 0 To b.Length : d(0, j) = j : Next
            For i = 1 To a.Length
                For j = 1 To b.Length
                    d(i, j) = Math.Min(Math.Min(d(i - 1, j) + 1, d(i, j - 1) + 1), d(i - 1, j - 1) + If(a(i - 1) = b(j - 1), 0, 1))
                Next
            Next
            Return d(a.Length, b.Length)
        End Function
    End Class

End Namespace

Namespace TXTextControl

    Public Class MisspelledWord
        Public Property Text As String
        Public Property Start As Integer
        Public Property Length As Integer
    End Class

    ''' <summary>The misspelled words of a control, found through its SpellChecker while IsSpellCheckingEnabled.</summary>
    Public Class MisspelledWordCollection
        Private ReadOnly _tx As TextControl

        Friend Sub New(tx As TextControl)
            _tx = tx
        End Sub

        ''' <summary>The misspelled word at a point given in twips (1/1440 inch), or Nothing.</summary>
        Public Function GetItem(twips As Point) As MisspelledWord
            If Not _tx.IsSpellCheckingEnabled OrElse _tx.SpellChecker Is Nothing Then Return Nothing
            Dim dpi As Single
            Using g = _tx.CreateGraphics()
                dpi = g.DpiX
            End Using
            Dim pt As New Point(CInt(twips.X * dpi / 1440), CInt(twips.Y * dpi / 1440))
            Dim index = _tx.GetCharIndexFromPosition(pt)
            Dim t = _tx.Text
            If index < 0 OrElse index >= t.Length OrElse Not Char.IsLetter(t(index)) Then Return Nothing
            Dim s = index
            Do While s > 0 AndAlso (Char.IsLetter(t(s - 1)) OrElse t(s - 1) = "'"c)
                s -= 1
            Loop
            Dim e = index
            Do While e < t.Length AndAlso (Char.IsLetter(t(e)) OrElse t(e) = "'"c)
                e += 1
            Loop
            Dim word = t.Substring(s, e - s).Trim("'"c)
            If Not _tx.SpellChecker.IsMisspelled(word) Then Return Nothing
            Return New MisspelledWord With {.Text = word, .Start = s + 1, .Length = word.Length}
        End Function

        ''' <summary>Replaces the misspelled word with the given text.</summary>
        Public Function Remove(word As MisspelledWord, replacement As String) As Boolean
            If word Is Nothing Then Return False
            _tx.ReplaceRange(word.Start - 1, word.Length, replacement)
            Return True
        End Function
    End Class

End Namespace
