' Stand-in for the TXTextControl spell checker (members 004 RalvoZo calls beyond 006's and 002's): the user
' dictionary's words as an array.
Namespace TXTextControl.Proofing

    Partial Public Class UserDictionary
        Public Function ToArray() As String()
            Return AllWords.ToArray()
        End Function
    End Class

End Namespace
