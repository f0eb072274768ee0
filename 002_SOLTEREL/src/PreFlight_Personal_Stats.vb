''' <summary>
''' Collects report options for personal stats and turns them into shared values: Cancel sets pass1
''' to -1, while Process sets pass2 from the combine box and PassA to a loan date filter clause or
''' an empty string. The date fields are only usable while the loan date box is checked.
''' </summary>
Public Class PreFlight_Personal_Stats
    Dim loaded As Integer
    Private Sub PreFlight_Library_Catalogue_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub PreFlight_Library_Catalogue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Shown sets loaded to -1, so any Load after the first showing skips the help setup.
            If loaded = -1 Then Exit Sub

            Help_Setup.LoadHelp(Me)
        Catch ex As Exception
            Dim asdf = ""
            Error_Control.err("Library Preflight Personal Stats Filters", ex, asdf, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Tag)
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        ' Close comes first, but the rest of the handler still runs and sets the filter values.
        Me.Close()

        Try
            ' The flag uses -1 for checked and 0 for unchecked, the same value Cancel gives pass1.
            If asset_stats_combine.Checked Then pass2 = -1 Else pass2 = 0

            If enabled_report_loan_date.Checked Then
                Dim first_date_selected As String = loan_from.Value
                Dim second_date_selected As String = loan_to.Value
                Common_Dates.Fix_actual_Dates(first_date_selected, second_date_selected)
                ' Both dates go through Fix_actual_Dates first. The # marks set them as date
                ' literals in a Loan_Date range that includes both ends.
                PassA = " Where ([Loan_Date] >=#" & first_date_selected & "# AND [Loan_Date] <= #" & second_date_selected & "#) "
            Else
                PassA = ""
            End If
        Catch ex As Exception
            Dim asdf = ""
            Error_Control.err("Library Preflight personal Stats Create Filters", ex, asdf, 0)
        End Try
    End Sub

    Private Sub PreFlight_Library_Catalogue_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

    Private Sub enabled_report_loan_date_CheckedChanged(sender As Object, e As EventArgs) Handles enabled_report_loan_date.CheckedChanged
        If enabled_report_loan_date.Checked = True Then
            ' The date pickers are usable only while the filter box is checked.
            Borrowed_panel.Enabled = True

        Else
            Borrowed_panel.Enabled = False
        End If
    End Sub
End Class
