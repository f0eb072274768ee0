''' <summary>
''' Lists report files found in Data_path and displays the selected one in Viewer1. Loading fills
''' the list and trims the viewer toolbar. Once the form is shown, the first entry is selected, and
''' each selection change rebuilds the file path and loads that document. Printing runs through the
''' form's own button.
''' </summary>
Public Class View_Reports
    Private Sub Export_Add_report_view_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Export_Add_report_view_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Icon = Main_Menu.Icon
            Load_File_Names(available_reports, Data_path, "*.rdf")
            ' The viewer's built-in print, refresh and cancel buttons and a separator are removed
            ' by key, which leaves T_print for printing.
            Me.Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbPrint")
            Me.Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsSep1")
            Me.Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("cancelButton")
            Me.Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbRefresh")

        Catch ex As Exception
            err("Report Viewer Loading", ex, "", 0)

        End Try
    End Sub

    Private Sub T_Close_Click(sender As Object, e As EventArgs) Handles T_Close.Click
        Me.Close()
    End Sub

    Private Sub T_print_Click(sender As Object, e As EventArgs) Handles T_print.Click
        Try
            Viewer1.Print(True, False, False)

        Catch ex As Exception
            err("Report Viewer Printing", ex, "", 0)

        End Try
    End Sub

    Private Sub View_Reports_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Lets pending window messages run before the first report loads.
        Application.DoEvents()
        If available_reports.Items.Count > 0 Then
            ' Setting the index raises SelectedIndexChanged, which loads the first report; an
            ' empty list loads nothing.
            available_reports.SelectedIndex = 0
        End If
        CursorFree()

    End Sub

    Private Sub available_reports_SelectedIndexChanged(sender As Object, e As EventArgs) Handles available_reports.SelectedIndexChanged
        Try
            If available_reports.SelectedIndex > -1 Then


                ' The path is rebuilt from Data_path, the listed name and ".rdf"; a missing file
                ' is skipped without a message.
                Dim rdf_name As String = Data_path & available_reports.Items(available_reports.SelectedIndex).ToString & ".rdf"

                If System.IO.File.Exists(rdf_name) Then
                    Viewer1.LoadDocument(rdf_name)

                End If
            End If
        Catch ex As Exception
            MsgBox("Unable to load this report as it has a corruption in the file", vbInformation, Pc)
        End Try
    End Sub
End Class
