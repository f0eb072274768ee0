''' <summary>
''' Displays a saved report file in a viewer control and prints it through the form's own print
''' button. The file path comes from the shared PassA, which the report list form sets before
''' showing this one. Load and print errors are passed to err with a label naming the step that
''' failed.
''' </summary>
Public Class Export_Add_report_view

    Private Sub Export_Add_report_view_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means the next ShowDialog uses a new form instance, which loads PassA
        ' again.
        Me.Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Export_Add_report_view_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = MainMenu.Icon
            ' The viewer's built-in print, cancel and refresh buttons are removed, which leaves
            ' T_print as the way to print.
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbPrint")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsSep1")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("cancelButton")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbRefresh")
            Try
                ' When no printer is flagged, the printer name is cleared, and any failure here is
                ' ignored so the document still loads.
                If No_printer_installed = -1 Then
                    Viewer1.Document.Printer.PrinterName = ""
                End If
            Catch ex As Exception

            End Try
            Viewer1.LoadDocument(PassA)
        Catch ex As Exception
            err("Report Viewer Loading", ex, "", 0)
        End Try
    End Sub

    Private Sub T_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Close.Click
        Me.Close()
    End Sub

    Private Sub T_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_print.Click
        Try
            Viewer1.Print(True, False, False)
        Catch ex As Exception
            err("Report Viewer Printing", ex, "", 0)
        End Try
    End Sub

End Class
