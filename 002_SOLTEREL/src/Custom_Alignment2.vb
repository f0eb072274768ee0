''' <summary>
''' Runs a dialog that offers alignment actions in two lists and hands the chosen entry back to the
''' caller through the shared pass1 variable before closing. The Load handler fills Alignment with
''' actions for the current object and Extra with actions over whole groups of lines or objects,
''' each added with a number from 1 to 12. Focusing either list clears the other's selection. OK and
''' both double-click handlers read whichever list still has a selection, checking Alignment first,
''' while Cancel leaves pass1 at 0.
''' </summary>
Public Class Custom_Alignment2

    Private Sub Alignment_Click(sender As Object, e As EventArgs) Handles Alignment.Click

    End Sub
    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls exist and Scale_Mode_Rescale_Set
        ' after them, so keep both calls around InitializeComponent.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Directory_Lock2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ListBuild(Alignment, "Top align", 1)
        ListBuild(Alignment, "Left align", 2)
        ' memory_object.Tag must be set, or ToString fails here; for an HLINE tag the height entry
        ' is skipped, so Alignment holds entries 1, 2, 4 at indexes 0, 1, 2, which is why the
        ' handlers pass the index through ListItemD instead of using it as the code.
        If memory_object.Tag.ToString <> "HLINE" Then
            ListBuild(Alignment, "Set Height the same", 3)
        End If
        If memory_object.Tag.ToString <> "VLINE" Then
            ListBuild(Alignment, "Set Width the same", 4)
        End If
        ListBuild(Extra, "All Vertical lines = Same Top position", 5)
        ListBuild(Extra, "All Vertical lines = Same Height", 6)
        ListBuild(Extra, "All Horizontal lines = Same Left position", 7)
        ListBuild(Extra, "All Horizontal lines = Same Width", 8)
        ListBuild(Extra, "All Objects = Same Top position", 9)
        ListBuild(Extra, "All Objects = Same Left position", 10)
        ListBuild(Extra, "All Objects = Same Height", 11)
        ListBuild(Extra, "All Objects = Same Width", 12)

        ' Preselecting the first entry means OK pressed without any click returns the first
        ' Alignment entry.
        Alignment.SelectedIndex = 0
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' 0 tells the caller that nothing was chosen.
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Alignment_DoubleClick(sender As Object, e As EventArgs) Handles Alignment.DoubleClick

        If Alignment.SelectedIndex > -1 Then
            pass1 = ListItemD(Alignment, Alignment.SelectedIndex)
        Else
            pass1 = ListItemD(Extra, Extra.SelectedIndex)
        End If
        Me.Close()
    End Sub

    Private Sub Alignment_GotFocus(sender As Object, e As EventArgs) Handles Alignment.GotFocus
        ' Clearing Extra makes Alignment the list the OK and double-click handlers read.
        Extra.SelectedIndex = -1
    End Sub

    Private Sub Alignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Alignment.SelectedIndexChanged

    End Sub

    Private Sub Extra_DoubleClick(sender As Object, e As EventArgs) Handles Extra.DoubleClick
        If Alignment.SelectedIndex > -1 Then
            pass1 = ListItemD(Alignment, Alignment.SelectedIndex)
        Else
            pass1 = ListItemD(Extra, Extra.SelectedIndex)
        End If
        Me.Close()
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        If Alignment.SelectedIndex > -1 Then
            pass1 = ListItemD(Alignment, Alignment.SelectedIndex)
        Else
            pass1 = ListItemD(Extra, Extra.SelectedIndex)
        End If
        Me.Close()
    End Sub

    Private Sub Extra_GotFocus(sender As Object, e As EventArgs) Handles Extra.GotFocus
        ' Clearing Alignment makes the handlers fall through to the Extra branch.
        Alignment.SelectedIndex = -1
    End Sub

    Private Sub Extra_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Extra.SelectedIndexChanged

    End Sub
    Private Sub Custom_Alignment2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
