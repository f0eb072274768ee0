''' <summary>
''' Holds one string field; Dim at class level makes it private to this class.
''' </summary>
Public Class Class1
    Dim AA As String

    Sub storedata()


    End Sub
End Class
