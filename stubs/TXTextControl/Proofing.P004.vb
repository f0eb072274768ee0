' Stand-in for the TXTextControl spell checker (members 004 RalvoZo calls beyond 006's): the user-word event, the
' language, the options window, and the user dictionary's words as an array.
Namespace TXTextControl.Proofing

    Public Class UserDictionaryWordAddedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Word As String
        Public Sub New(word As String)
            Me.Word = word
        End Sub
    End Class

    Partial Public Class TXSpellChecker
        Public Event UserDictionaryWordAdded As EventHandler(Of UserDictionaryWordAddedEventArgs)
        Public Property Language As String = ""

        ''' <summary>Shows the dictionaries in use.</summary>
        Public Sub OptionsDialog()
            MsgBox("Dictionaries in use:" & vbCrLf & String.Join(vbCrLf, Dictionaries.Select(Function(d) d.Name)), MsgBoxStyle.Information, "Spelling")
        End Sub
    End Class

    Partial Public Class UserDictionary
        Public Function ToArray() As String()
            Return AllWords.ToArray()
        End Function
    End Class

End Namespace
