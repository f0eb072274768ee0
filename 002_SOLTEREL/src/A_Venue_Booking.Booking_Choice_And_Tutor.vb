' Handles form events: choosing an entry in Booking_To_Load enables or disables the date controls
' and then reloads through the load button's handler, while two menu items run
' Venue_Booking_Activate or open help.
Imports TXTextControl
Imports System.Data.OleDb
Partial Public Class A_Venue_Booking
    Inherits System.Windows.Forms.Form

    Private Sub Booking_To_Load_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Booking_To_Load.SelectedIndexChanged
        ' While loaded is 0, selection changes return at once without touching the panels or
        ' reloading.
        If loaded = 0 Then
            Exit Sub
        End If
        ' Only the first entry leaves Date_Panel and Shade usable; any other selection disables
        ' both.
        If Booking_To_Load.SelectedIndex = 0 Then
            Date_Panel.Enabled = True
            Shade.Enabled = True
        Else
            Date_Panel.Enabled = False
            Shade.Enabled = False
        End If
        ' Dummy is passed as the event args, so the reload runs as if the load button were
        ' clicked.
        Call ToolStripButton_Load_Click(sender, Dummy)
    End Sub

    Private Sub All_Booking_Grid_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles All_Booking_Grid.CellContentClick

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Call Venue_Booking_Activate()

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before ToolBox_Help is called with the form's Tag
        ' and 7.
        Tutor_Location(0) = 12
        Tutor_Location(1) = 0
        Call ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
