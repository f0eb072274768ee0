' Handles the search form's address actions and row tagging for three result grids,
' Commitment_find, Marriage_Find and Funeral_Find, chosen by the selected tab of Find_Tab. Tag and
' untag buttons tick or clear column 0 of every row in one grid, keep a per-grid tag count and
' turn the shared SMS and email buttons on or off to match. The SMS button reads those ticks for
' the current tab, sets Sms_Mode to the grid's kind and opens the SMS dialog. The map button hands
' the current row's value and record kind to the mapping dialog through shared pass variables and
' resets them afterwards.
Partial Public Class Registry_Find
    Inherits System.Windows.Forms.Form

    Private Sub btn_address_sms_Click(sender As Object, e As EventArgs) Handles btn_address_sms.Click
        ' Stays 0 unless a ticked row is found on the current tab; a tab index outside 0 to 2 also
        ' leaves it 0, so the message below is shown.
        Dim sent As Integer = 0
        Select Case Find_Tab.SelectedIndex
            Case 0  'Commitment
                ' Column 0 holds the tag checkbox; the loop stops at the first ticked row because
                ' one is enough to allow sending.
                For rowa As Integer = 0 To Commitment_find.Rows.Count - 1
                    If Commitment_find.Item(0, rowa).Value = True Then
                        sent = -1
                        Exit For
                    End If
                Next
                ' Sms_Mode is set even when nothing is ticked; 1, 2 and 3 follow the tab order
                ' Commitment, Marriage, Funeral.
                Sms_Mode = 1
            Case 1  'Marriage
                For rowa As Integer = 0 To Marriage_Find.Rows.Count - 1
                    If Marriage_Find.Item(0, rowa).Value = True Then
                        sent = -1
                        Exit For
                    End If
                Next
                Sms_Mode = 2
            Case 2  'funeral
                For rowa As Integer = 0 To Funeral_Find.Rows.Count - 1
                    If Funeral_Find.Item(0, rowa).Value = True Then
                        sent = -1
                        Exit For
                    End If
                Next
                Sms_Mode = 3
        End Select
        If sent = 0 Then
            MsgBox("No body has been tagged yet for sending a SMS to", MsgBoxStyle.Information, Pc)
        Else
            ' Opened modally with this form as its owner.
            C_Flexible_Sms_Control.ShowDialog(Me)
        End If
    End Sub
    Private Sub btn_address_map_Click(sender As Object, e As EventArgs) Handles btn_address_map.Click
        Select Case Find_Tab.SelectedIndex
            Case 0  'Commitment
                ' A row must be current; an empty grid has no CurrentRow, so the message is shown
                ' and no map dialog opens.
                If Commitment_find.CurrentRow IsNot Nothing AndAlso Commitment_find.CurrentRow.Index > -1 Then
                    ' Column 5 of the current row goes to pass1 (the Marriage grid uses column 6),
                    ' and pass2 records which grid it came from as 1, 2 or 3.
                    pass1 = Commitment_find.Item(5, Commitment_find.CurrentRow.Index).Value
                    pass2 = 1
                    pass10 = 213
                Else
                    MsgBox("Unable to view mapping until a Commitment record is selected", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

            Case 1  'Marriage
                If Marriage_Find.CurrentRow IsNot Nothing AndAlso Marriage_Find.CurrentRow.Index > -1 Then
                    pass1 = Marriage_Find.Item(6, Marriage_Find.CurrentRow.Index).Value
                    pass2 = 2
                    pass10 = 213
                    ' pass4 is cleared before the marriage map opens; if that dialog leaves it at
                    ' -1, the method leaves here, Mapping_Control is not opened and pass10 and
                    ' pass2 are not reset.
                    pass4 = 0
                    Registry_Marriage_Map.ShowDialog()

                    If pass4 = -1 Then Exit Sub
                Else
                    MsgBox("Unable to view mapping until a Wedding record is selected", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

            Case 2  'funeral
                If Funeral_Find.CurrentRow IsNot Nothing AndAlso Funeral_Find.CurrentRow.Index > -1 Then
                    pass1 = Funeral_Find.Item(5, Funeral_Find.CurrentRow.Index).Value
                    pass2 = 3
                    pass10 = 213
                Else
                    MsgBox("Unable to view mapping until a Funeral record is selected", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
        End Select
        Mapping_Control.ShowDialog()
        ' Reset only after the modal dialog returns, so the values set above stay in place for the
        ' whole time it is open.
        pass10 = 0
        pass2 = -1 ' the map's record kind is no record chosen to open when Find closes
    End Sub

    ''' <summary>
    ''' Typing in a search box re-enables that tab's Find Again button; the Marriage and Funeral
    ''' handlers below do the same for their tabs.
    ''' </summary>
    Private Sub Comm_Search_TextChanged(sender As Object, e As EventArgs) Handles Comm_Search.TextChanged
        btn_Commitment_findagain.Enabled = True
    End Sub

    Private Sub Marriage_Search_TextChanged(sender As Object, e As EventArgs) Handles Marriage_Search.TextChanged
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    Private Sub Funeral_Search_TextChanged(sender As Object, e As EventArgs) Handles Funeral_Search.TextChanged
        Btn_Funeral_Find_Again.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        ' Each row adds one, so the count ends equal to RowCount: 4 rows give 4 and both buttons
        ' on, while an empty grid gives 0 and both off.
        Commitment_tag = 0
        For row = 0 To Commitment_find.RowCount - 1
            Commitment_find.Item(0, row).Value = True
            Commitment_tag += 1
        Next
        If Commitment_tag > 0 Then
            ' The SMS and email buttons are shared by all three tabs, so tagging here turns them
            ' on whichever grid is shown afterwards.
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
        Else
            btn_address_sms.Enabled = False
            btn_address_email.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        ' Clears every tick in the Commitment grid, zeroes its count and turns both shared buttons
        ' off, whatever the Marriage and Funeral counts are.
        For row = 0 To Commitment_find.RowCount - 1
            Commitment_find.Item(0, row).Value = False
        Next
        Commitment_tag = 0
        btn_address_sms.Enabled = False
        btn_address_email.Enabled = False
    End Sub

    Private Sub Tab_Commitment_Click(sender As Object, e As EventArgs) Handles Tab_Commitment.Click

    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Marriage_tag = 0
        ' Works like the Commitment tag button, applied to the Marriage grid and Marriage_tag.
        For row = 0 To Marriage_Find.RowCount - 1
            Marriage_find.Item(0, row).Value = True
            Marriage_tag += 1
        Next
        If Marriage_tag > 0 Then
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
        Else
            btn_address_sms.Enabled = False
            btn_address_email.Enabled = False
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Funeral_tag = 0
        ' Works like the Commitment tag button, applied to the Funeral grid and Funeral_tag.
        For row = 0 To Funeral_Find.RowCount - 1
            Funeral_Find.Item(0, row).Value = True
            Funeral_tag += 1
        Next
        If Funeral_tag > 0 Then
            btn_address_sms.Enabled = True
            btn_address_email.Enabled = True
        Else
            btn_address_sms.Enabled = False
            btn_address_email.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Like the Commitment untag button, this also turns off the shared buttons regardless of
        ' the other grids' counts.
        For row = 0 To Marriage_Find.RowCount - 1
            Marriage_find.Item(0, row).Value = False
        Next
        Marriage_tag = 0
        btn_address_sms.Enabled = False
        btn_address_email.Enabled = False
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        For row = 0 To Funeral_Find.RowCount - 1
            Funeral_find.Item(0, row).Value = False
        Next
        Funeral_tag = 0
        btn_address_sms.Enabled = False
        btn_address_email.Enabled = False
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The filters and lists are filled by Load; once the form is on screen, changes are the
    ''' user's.
    ''' </summary>
    Private Sub Registry_Find_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

End Class
