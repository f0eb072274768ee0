' Stand-in for the TXTextControl control (members 005 SOLTEREL Directory calls beyond the others'): the page unit and
' margins that the notice window sets before it shows its A4 page.
Namespace TXTextControl

    Public Enum MeasuringUnit
        Millimeter = 1
    End Enum

    ''' <summary>The page margins, in PageUnit.</summary>
    Public Class PageMargins
        Public Property Left As Single
        Public Property Right As Single
        Public Property Top As Single
        Public Property Bottom As Single
    End Class

    Partial Public Class TextControl
        Public Property PageUnit As MeasuringUnit
        Public ReadOnly Property PageMargins As New PageMargins
    End Class

End Namespace
