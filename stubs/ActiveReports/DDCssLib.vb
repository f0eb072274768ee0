' Stand-in for DDCssLib, the style-sheet rules a report's Designer adds: the named rules and their CSS text, held.
Namespace DDCssLib

    Public Class StyleSheetRule
        Public Property Css As String
        Public Property Name As String
        Public Property BaseName As String

        Public Sub New(css As String, name As String)
            Me.New(css, name, "")
        End Sub

        Public Sub New(css As String, name As String, baseName As String)
            Me.Css = css : Me.Name = name : Me.BaseName = baseName
        End Sub
    End Class

    Public Class StyleSheet
        Inherits List(Of StyleSheetRule)
    End Class

End Namespace
