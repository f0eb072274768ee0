''' <summary>
''' Painted in its own transparency key, so nothing of it shows.
''' </summary>
Public Class Startup_Background

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
