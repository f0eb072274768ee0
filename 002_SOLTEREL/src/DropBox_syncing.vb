''' <summary>
''' Shows a topmost countdown form that closes itself one minute after it appears, or earlier
''' through Button2. The Shown handler sets the stop time and enables the timer. Each tick formats
''' the remaining whole seconds with CommonFunction.Right1 and Left1 and labels the result seconds
''' when its leading part is 00, and minutes otherwise. A negative remainder is clamped to zero. At
''' zero the timer is disabled before the form closes, and closing disposes the form.
''' </summary>
Public Class DropBox_syncing
    Private m_StopTime As Date 'Timer stop time.
    Private Sub DropBox_syncing_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub DropBox_syncing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TopMost = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Set label to show remaining time.
        Dim tempstring As String
        Dim ts As TimeSpan = m_StopTime.Subtract(Now)
        ts = New TimeSpan(ts.Hours, ts.Minutes, ts.Seconds)
        If ts.TotalSeconds < 0 Then ts = TimeSpan.Zero
        tempstring = CommonFunction.Right1(ts.ToString, 5)
        If CommonFunction.Left1(tempstring, 2) = "00" Then
            Update_label.Text = tempstring & " seconds"
        Else
            Update_label.Text = tempstring & " minutes"
        End If

        If ts.TotalSeconds <= 0 Then 'We're at time's up.
            Timer1.Enabled = False 'Kill the timer so non-stop errors aren't thrown
            Me.Close()
        End If
    End Sub

    Private Sub DropBox_syncing_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        m_StopTime = Now.AddMinutes(1)
        Timer1.Enabled = True
    End Sub
End Class
