''' <summary>
''' The update check that the main menu's Update button opens: it runs the program's own check (Check_For_Update)
''' now, whatever the days since the last one, and closes.
''' </summary>
Public Class Update_Check
    Inherits Form

    Public Sub New()
        Text = "Checking for Updates"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(300, 60)
        Controls.Add(New Label With {.Text = "Checking for an update of " & Pc & "...", .Left = 12, .Top = 20, .Width = 276})
    End Sub

    Private Sub Update_Check_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        If IO.File.Exists(path & "Update_Last_Check.dat") Then IO.File.Delete(path & "Update_Last_Check.dat")
        Dim auto_memory As Integer = Updates_Auto
        Updates_Auto = 1
        Check_For_Update()
        Updates_Auto = auto_memory
        Close()
    End Sub
End Class
