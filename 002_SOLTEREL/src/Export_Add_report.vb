' Lists the saved report definition files (*.rdf) in the setup directory and opens the chosen one
' in the report viewer form. The selected name becomes a full path stored in the shared PassA,
' which Export_Add_report_view reads when it loads, so PassA must be set before that dialog is
' shown. The Open button is enabled only while a list item is selected, and help requests go
' through the shared help routines using the form's Tag.
Imports System.IO

Public Class Export_Add_report

    ''' <summary>
    ''' Set to -1 once the form has been shown, and checked by Load to skip repeating its setup.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Export_Add_report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Export_Add_report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
        ' Once Shown has run, setup returns early so the list is not filled a second time.
        If loaded = -1 Then
            Exit Sub
        End If
        LoadHelp(Me)
        Change_To_Arial_10_Font(saved_reports)

        LoadHelp(Me)
        Load_File_Names(saved_reports, Directory_Setup, "*.rdf")
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Open.Click
        ' The path is rebuilt from the item text plus the extension: an item "Sales" gives
        ' Directory_Setup followed by "Sales.rdf".
        PassA = Directory_Setup + saved_reports.Items(saved_reports.SelectedIndex).ToString + ".rdf"
        If saved_reports.SelectedIndex > -1 Then
            If File.Exists(PassA) = False Then
                MsgBox("This report no longer exists on your system", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' ShowDialog is modal, so this handler waits here until the viewer is closed.
            Export_Add_report_view.ShowDialog()
        Else
            MsgBox("Please select a report to load first", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    Private Sub saved_reports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saved_reports.SelectedIndexChanged
        If saved_reports.SelectedIndex > -1 Then Btn_Open.Enabled = True Else Btn_Open.Enabled = False
    End Sub

    Private Sub Export_Add_report_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

End Class
