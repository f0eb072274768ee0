''' <summary>
''' Brief wedding registry report (1204): Registry_Weddings_Full without the notes.
''' </summary>
Public Class Registry_Weddings_Brief
    Inherits Registry_Weddings_Full

    Public Sub New()
        MyBase.New()
        Show_Notes = False
    End Sub
End Class
