''' <summary>
''' Shows a report saved as a report document (*.rdf, as Report_Viewer saves them) and lets it be printed or
''' exported. Report_Export and Directory_Export read the shown document through Viewer1 when pass2 is not 0.
''' </summary>
Public Class View_Saved_Reports
    Inherits System.Windows.Forms.Form

    Friend WithEvents Viewer1 As New GrapeCity.ActiveReports.Viewer.Win.Viewer With {.Dock = DockStyle.Fill}
    Friend WithEvents Tool_Bar As New ToolStrip
    Friend WithEvents T_Open As New ToolStripButton With {.Text = "&Open"}
    Friend WithEvents T_Print As New ToolStripButton With {.Text = "&Print"}
    Friend WithEvents T_Export As New ToolStripButton With {.Text = "&Export"}
    Friend WithEvents T_Directory As New ToolStripButton With {.Text = "Export &Directory"}
    Friend WithEvents T_Close As New ToolStripButton With {.Text = "&Close"}

    Public Sub New()
        Text = "View Saved Reports"
        ClientSize = New Size(900, 700)
        StartPosition = FormStartPosition.CenterScreen
        Tool_Bar.Items.AddRange({T_Open, T_Print, T_Export, T_Directory, T_Close})
        Controls.Add(Viewer1)
        Controls.Add(Tool_Bar)
        Enable_Document(False)
    End Sub

    Private Sub Enable_Document(shown As Boolean)
        T_Print.Enabled = shown
        T_Export.Enabled = shown
        T_Directory.Enabled = shown
    End Sub

    Private Sub View_Saved_Reports_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        T_Open.PerformClick()
    End Sub

    ''' <summary>Opens a saved report document from the RDFs folder beside the program folder.</summary>
    Private Sub T_Open_Click(sender As Object, e As EventArgs) Handles T_Open.Click
        Using dialog As New OpenFileDialog With {.Filter = "Report Document Files(*.rdf)|*.rdf",
                                                  .InitialDirectory = IO.Path.Combine(Application.StartupPath, "..", "RDFs")}
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                CursorBusy()
                Viewer1.LoadDocument(dialog.FileName)
                Text = "View Saved Reports - " & IO.Path.GetFileNameWithoutExtension(dialog.FileName)
                Enable_Document(True)
            Catch ex As Exception
                err("View Saved Reports open", ex)
            Finally
                CursorFree()
            End Try
        End Using
    End Sub

    Private Sub T_Print_Click(sender As Object, e As EventArgs) Handles T_Print.Click
        Viewer1.Print(True, True, False)
    End Sub

    Private Sub T_Export_Click(sender As Object, e As EventArgs) Handles T_Export.Click
        pass2 = 1
        Dim dialog2 As New Report_Export
        dialog2.ShowDialog(Me)
    End Sub

    Private Sub T_Directory_Click(sender As Object, e As EventArgs) Handles T_Directory.Click
        pass2 = 1
        Dim dialog2 As New Directory_Export
        dialog2.ShowDialog(Me)
    End Sub

    Private Sub T_Close_Click(sender As Object, e As EventArgs) Handles T_Close.Click
        Close()
    End Sub

    ''' <summary>Closing hands back to the main menu that opened it, as the other areas do.</summary>
    Private Sub View_Saved_Reports_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Return_To_Main_Menu(Me)
    End Sub
End Class
