''' <summary>
''' Displays the locked families read from Startup_Shutdown.locked_Listbox: on load, each entry's
''' description and item data go through CommonClass.ListBuild into the people list. The OK button
''' closes the form, and closing disposes it.
''' </summary>
Public Class Update_locked_Families

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Close()
    End Sub

    Private Sub Update_locked_Families_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Because the form disposes itself on close, callers must create a new instance to show it
        ' again.
        Me.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Update_locked_Families_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An empty locked list makes this loop run zero times, leaving people unfilled.
        For lp As Integer = 0 To Startup_Shutdown.locked_Listbox.Items.Count - 1
            CommonClass.ListBuild(people, CommonClass.ListDesc(Startup_Shutdown.locked_Listbox, lp), CommonClass.ListItemD(Startup_Shutdown.locked_Listbox, lp))
        Next
    End Sub
End Class
