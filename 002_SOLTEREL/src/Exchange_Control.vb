''' <summary>
''' Loads three shared settings into the form's controls and writes them back, with the month text
''' trimmed, only when the close button is clicked.
''' </summary>
Public Class Exchange_Control

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Exchange_Month_Report = Trim(Month_in.Text)
        Exchange_reports = Activate_Reports.Checked
        Exchange_Alt_Margins = Alt_Margins.Checked
        ' Closing the form any other way skips these writes, so edits are discarded.
        Me.Close()
    End Sub

    Private Sub Exchange_Control_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Activate_Reports.Checked = Exchange_reports
        Month_in.Text = Exchange_Month_Report
        Alt_Margins.Checked = Exchange_Alt_Margins
    End Sub
End Class
