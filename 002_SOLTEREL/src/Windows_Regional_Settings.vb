''' <summary>
''' Form that opens the Windows Region control panel and tells the user how Windows currently pairs
''' country and date format. Which message it shows depends on pass1 when the form loads. Closing
''' the form disposes it.
''' </summary>
Public Class Windows_Regional_Settings

    Private Sub Btn_Set_Region_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Set_Region.Click
        Try
            ' The "international" argument makes control.exe open the Region panel, and the
            ' message follows at once without waiting for the panel.
            Process.Start("control.exe", "international")
            MsgBox("If you cant see the Windows Regional Window then close down Pastoral Care as the Window will be hiding behind Pastoral Care." & Carriage_R_D & "After making changes to the Regional settings please restart Pastoral Care so it can pick up the new settings.", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            ' Reached when the panel cannot be launched, so the user is given manual steps
            ' instead.
            MsgBox("Unable to open Windows Regional settings, to do this open manually windows Control Panel and then choose Region.", MsgBoxStyle.Information, Pc)
        End Try
    End Sub


    Private Sub Windows_Regional_Settings_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means this form instance cannot be shown again, so a new instance is
        ' needed each time.
        Me.Dispose()
    End Sub

    Private Sub Windows_Regional_Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A pass1 of 1 selects the Australian country with American dates, and any other value
        ' selects the reverse text.
        If pass1 = 1 Then
            Label2.Text = "Currently Windows has the Regional settings set so that the Country is Australian and the Date format is American."
        Else
            Label2.Text = "Currently Windows has the Regional settings set so that the Country is United States and the Date format is Australian."
        End If
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' Close raises FormClosing, which disposes the form.
        Me.Close()
    End Sub
End Class
