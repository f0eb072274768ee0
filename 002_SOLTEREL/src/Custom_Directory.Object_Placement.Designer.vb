Partial Class Custom_Directory
    Inherits System.Windows.Forms.Form

    Public Structure Dimensions
        Public Height As Integer
        Public width As Integer
        Public Top As Integer
        Public Left As Integer

    End Structure


End Class
