Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form

    Private Sub Btn_Bride_Sms_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Bride_Sms.Click
        ' Trim$ makes a name of only spaces count as empty. Surname is checked before Given name,
        ' so only one message shows at a time.
        If Len(Trim$(Bride_Surname.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Len(Trim$(Bride_Given.Text)) = 0 Then
            MsgBox("Please enter a Given name before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        ' The mode is set before the modal dialog opens, so each button passes its own value to
        ' the shared SMS dialog.
        Sms_Mode = 14
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    Private Sub Btn_Groom_SMS_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Groom_SMS.Click
        If Len(Trim$(Groom_Surname.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Len(Trim$(Groom_Given.Text)) = 0 Then
            MsgBox("Please enter a Given name before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        Sms_Mode = 13
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    Private Sub Btn_Funeral_Sms_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_Sms.Click
        If Len(Trim$(Funeral_Surname.Text)) = 0 Then
            MsgBox("Please enter a Surname before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        If Len(Trim$(funeral_Given.Text)) = 0 Then
            MsgBox("Please enter a Given name before attempting to send an SMS", MsgBoxStyle.Information, Pc)
            Return
        End If
        Sms_Mode = 15
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    Private Sub Btn_Birthdate_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Birthdate.Click
        ' The picker's result replaces the text, and focus then goes back to the field that was
        ' edited.
        Com_Birthdate.Text = Activate_Date_Picker(Com_Birthdate, Me)
        Com_Birthdate.Focus()
    End Sub

    Private Sub Btn_Commit_Date_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Commit_Date.Click
        Commitment_date.Text = Activate_Date_Picker(Commitment_date, Me)
        Commitment_date.Focus()
    End Sub

    Private Sub btn_Groom_Date_Click(sender As System.Object, e As System.EventArgs) Handles btn_Groom_Date.Click
        Groom_Birthdate.Text = Activate_Date_Picker(Groom_Birthdate, Me)
        Groom_Birthdate.Focus()
    End Sub

    Private Sub Btn_Bride_birth_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Bride_birth.Click
        Bride_Birthdate.Text = Activate_Date_Picker(Bride_Birthdate, Me)
        Bride_Birthdate.Focus()
    End Sub

    Private Sub Btn_Funeral_Birthdate_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_Birthdate.Click
        Funeral_Birthdate.Text = Activate_Date_Picker(Funeral_Birthdate, Me)
        Funeral_Birthdate.Focus()
    End Sub

    Private Sub Btn_Funeral_Passed_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_Passed.Click
        Funeral_PasseAway_date.Text = Activate_Date_Picker(Funeral_PasseAway_date, Me)
        Funeral_PasseAway_date.Focus()
    End Sub

    Private Sub Btn_Funeral_date_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_date.Click
        Funeral_Date.Text = Activate_Date_Picker(Funeral_Date, Me)
        Funeral_Date.Focus()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Both location values are set before the help call.
        Tutor_Location(0) = 11
        Tutor_Location(1) = 0
        ToolBox_Help(Me.Tag, 7)
    End Sub

    Private Sub Comm_title_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Comm_title.SelectedIndexChanged

    End Sub

    Private Sub Report_tree_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Report_tree.KeyDown
        If e.KeyCode <> Keys.Enter Then
            Return
        End If
        ' Enter takes the same path as a double-click, so both ways of opening a report stay the
        ' same.
        Report_tree_DoubleClick(sender, Dummy)
    End Sub

    Private Sub Report_tree_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Report_tree.KeyPress
        ' Chr(Keys.Enter) is the carriage return, character 13, which KeyPress reports for the
        ' Enter key.
        If Char.ToUpper(e.KeyChar) <> Chr(Keys.Enter) Then
            Return
        End If
        ' Enter raises KeyDown before KeyPress, so the report opened by KeyDown comes first and
        ' this toggle runs after it on the same key press.
        If Report_tree.SelectedNode.IsExpanded Then
            Report_tree.SelectedNode.Collapse()
        Else
            ' Collapsing a parent of the selected node can move the selection up to that parent.
            ' Keeping the node and selecting it again after CollapseAll means the node the user
            ' chose is the one that expands.
            Dim So As Object = Report_tree.SelectedNode
            Report_tree.CollapseAll()
            Report_tree.SelectedNode = So
            Report_tree.SelectedNode.Expand()
        End If
    End Sub

End Class
