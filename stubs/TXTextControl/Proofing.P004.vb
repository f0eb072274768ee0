' Stand-in for the TXTextControl spell checker (members 004 RalvoZo calls): dictionaries are word lists, the user dictionary a text file.
Imports System.IO

Namespace TXTextControl.Proofing

    Public Class UserDictionaryWordAddedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Word As String
        Public Sub New(word As String)
            Me.Word = word
        End Sub
    End Class

    Public MustInherit Class Dictionary
        Public Property Name As String = ""
        Protected ReadOnly Words As New SortedSet(Of String)(StringComparer.OrdinalIgnoreCase)
    End Class

    ''' <summary>A word list read from a .dic file: one word a line, a "/flags" tail dropped, the first line (the count) skipped.</summary>
    Public Class OpenOfficeDictionary
        Inherits Dictionary
        Public Sub New(fileName As String)
            Name = IO.Path.GetFileName(fileName)
            If Not File.Exists(fileName) Then Return
            For Each line In File.ReadLines(fileName).Skip(1)
                Dim w = line.Split("/"c)(0).Trim()
                If w <> "" Then Words.Add(w)
            Next
        End Sub
    End Class

    ''' <summary>The user's own words, saved as a text file, one word a line.</summary>
    Public Class UserDictionary
        Inherits Dictionary
        Friend Event WordAdded(word As String)
        Public Sub New()
        End Sub
        Public Sub New(fileName As String)
            Name = IO.Path.GetFileName(fileName)
            For Each line In File.ReadAllLines(fileName)
                If line.Trim() <> "" Then Words.Add(line.Trim())
            Next
        End Sub
        Public Function AddWord(word As String) As Boolean
            If String.IsNullOrWhiteSpace(word) OrElse Not Words.Add(word.Trim()) Then Return False
            RaiseEvent WordAdded(word.Trim())
            Return True
        End Function
        Public Function RemoveWord(word As String) As Boolean
            Return Words.Remove(word)
        End Function
        Public Function ToArray() As String()
            Return Words.ToArray()
        End Function
        Public Sub Save(fileName As String)
            File.WriteAllLines(fileName, Words)
        End Sub
    End Class

    Public Class DictionaryCollection
        Inherits List(Of Dictionary)
        Friend Owner As TXSpellChecker
        Public Overloads Sub Add(d As Dictionary)
            MyBase.Add(d)
            Dim ud = TryCast(d, UserDictionary)
            If ud IsNot Nothing Then AddHandler ud.WordAdded, AddressOf Owner.OnWordAdded
        End Sub
    End Class

    ''' <summary>The spell checker component: holds the dictionaries and tells when a user word is added.</summary>
    Public Class TXSpellChecker
        Inherits System.ComponentModel.Component
        Public Event UserDictionaryWordAdded As EventHandler(Of UserDictionaryWordAddedEventArgs)
        Public Property Language As String = ""
        Public ReadOnly Property Dictionaries As New DictionaryCollection
        Public Sub New()
            Dictionaries.Owner = Me
        End Sub

        Friend Sub OnWordAdded(word As String)
            RaiseEvent UserDictionaryWordAdded(Me, New UserDictionaryWordAddedEventArgs(word))
        End Sub

        Public Sub OptionsDialog()
            MsgBox("Dictionaries: " & String.Join(", ", Dictionaries.Select(Function(d) d.Name)), MsgBoxStyle.Information, "Spelling")
        End Sub
    End Class

End Namespace
