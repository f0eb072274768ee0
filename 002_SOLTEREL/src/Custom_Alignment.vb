''' <summary>
''' Offers alignment and sizing actions for the object held in memory_object, and each list entry
''' carries a numeric code from 0 (Cancel) to 4. Height is left out for HLINE tags and width for
''' VLINE tags. Clicking an entry puts its code in pass1 and closes the form.
''' </summary>
Public Class Custom_Alignment

    Private Sub Directory_Lock_Load(sender As Object, e As EventArgs) Handles Me.Load
        ListBuild(Alignment, "Top align to next object clicked on", 1)
        ListBuild(Alignment, "Left align to next object clicked on", 2)
        If memory_object.Tag.ToString <> "HLINE" Then ListBuild(Alignment, "Set height to next object clicked on", 3)
        If memory_object.Tag.ToString <> "VLINE" Then ListBuild(Alignment, "Set width to next object clicked on", 4)
        ListBuild(Alignment, "Cancel", 0)
        ' Preselects the first entry, top align.
        Alignment.SelectedIndex = 0
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Alignment_Click(sender As Object, e As EventArgs) Handles Alignment.Click
        ' pass1 gets the value stored with the clicked entry. The picker then closes itself at
        ' once.
        pass1 = ListItemD(Alignment, Alignment.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub Alignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alignment.SelectedIndexChanged

    End Sub

End Class
