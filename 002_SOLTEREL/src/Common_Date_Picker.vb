''' <summary>
''' Modal calendar that opens at the screen position given in pass1 and pass2. It hands the chosen
''' date back in PassA, formatted by Date_Short_Time, or an empty PassA when Button1 cancels; a
''' double click on a date confirms it the same way as Btn_Close.
''' </summary>
Public Class Common_Date_Picker

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        PassA = Date_Short_Time(MonthView1.SelectionRange.Start)
        Me.Close()
    End Sub

    Private Sub Common_Date_Picker_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Common_Date_Picker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The caller sets pass1 and pass2 before ShowDialog.
        Me.Left = pass1
        Me.Top = pass2
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        PassA = ""
        Me.Close()
    End Sub




    Private Sub MonthView1_DateChanged(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateChanged

    End Sub
    Private last_mouse_down As DateTime
    Private Sub MonthView1_DateSelected(sender As Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected

        last_mouse_down = DateTime.Now
    End Sub
    Private Sub MonthView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MonthView1.MouseDown

        ' DateSelected stamps the time, so a MouseDown within the system double-click interval
        ' after a selection counts as a double click.
        If (DateTime.Now - last_mouse_down).TotalMilliseconds <= SystemInformation.DoubleClickTime Then Btn_Close.PerformClick()
    End Sub
End Class
