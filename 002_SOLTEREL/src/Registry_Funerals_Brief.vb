''' <summary>
''' Brief funerals registry report: Registry_Funerals_Full, whose rows are the brief sub reports, without the
''' records' notes.
''' </summary>
Public Class Registry_Funerals_Brief
    Inherits Registry_Funerals_Full

    Public Sub New()
        MyBase.New()
        AddHandler Sections("Detail1").Format, AddressOf Hide_Notes
    End Sub

    ''' <summary>Runs after Registry_Funerals_Full's own Detail1 format, which shows the notes.</summary>
    Private Sub Hide_Notes(sender As Object, e As EventArgs)
        Sections("Detail1").Controls("Notes_label").Visible = False
        Sections("Detail1").Controls("Label15").Visible = False
    End Sub
End Class
