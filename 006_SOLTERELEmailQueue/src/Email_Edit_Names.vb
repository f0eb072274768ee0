''' <summary>
''' Lets the user review and edit the To, Bcc and CC recipient lists of a queued email. Selecting an
''' entry in any list shows its address in Email_address, and focusing one list clears the selection
''' in the other two, so a removal normally acts on one list's choice. Removal, by button or
''' double-click, refuses to leave no recipients and asks for confirmation. Adding runs
''' Email_Edit_Names_Add modally and then reads back pass1, PassA and PassB. Any edit sets
''' Edit_Change to -1, and on closing that value is copied into pass1 for the code that opened this
''' form.
''' </summary>
Public Class Email_Edit_Names

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click

        ' Hidden and not disposed, as Hide left it; Close because under Mono hiding a dialog does not end ShowDialog.
        Me.Close()
    End Sub

    Private Sub Email_Edit_Names_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The edit flag goes back through the shared pass1, which Button1 and Button2 also
        ' overwrite, so the caller sees Edit_Change as it stands at close.
        pass1 = Edit_Change
    End Sub

    Private Sub Email_Edit_Names_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
    End Sub

    Public Sub New()
        ' The auto-scale setting runs before InitializeComponent builds the controls and the
        ' rescale runs after it, so this order must be kept.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Edit_Names_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        If Auto_Start_Send = 0 Then Me.TopMost = True
        ' Preselecting fires the matching SelectedIndexChanged, which fills Email_address; the CC
        ' list is never preselected here.
        If List_to.Items.Count > 0 Then
            List_to.SelectedIndex = 0
        ElseIf List_Bcc.Items.Count > 0 Then
            List_Bcc.SelectedIndex = 0
        End If

    End Sub

    Private Sub List_to_DoubleClick(sender As Object, e As EventArgs) Handles List_to.DoubleClick
        ' A double-click reuses the remove handler, which does not read its event argument.
        Call Button1_Click(sender, Dummy)
    End Sub

    Private Sub List_to_GotFocus(sender As Object, e As EventArgs) Handles List_to.GotFocus
        ' Clearing the other two lists normally leaves a selection in one list only, so Button1
        ' removes a single recipient.
        List_Bcc.SelectedIndex = -1
        List_CC.SelectedIndex = -1
    End Sub

    Private Sub List_to_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List_to.SelectedIndexChanged

        If List_to.SelectedIndex > -1 Then
            Email_address.Text = ListItemD9(List_to, List_to.SelectedIndex)
        End If

    End Sub

    Private Sub List_Bcc_DoubleClick(sender As Object, e As EventArgs) Handles List_Bcc.DoubleClick
        Call Button1_Click(sender, Dummy)
    End Sub

    Private Sub List_Bcc_GotFocus(sender As Object, e As EventArgs) Handles List_Bcc.GotFocus
        List_to.SelectedIndex = -1
        List_CC.SelectedIndex = -1
    End Sub

    Private Sub List_Bcc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List_Bcc.SelectedIndexChanged
        If List_Bcc.SelectedIndex > -1 Then
            Email_address.Text = ListItemD9(List_Bcc, List_Bcc.SelectedIndex)
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' The count covers all three lists, not only the selected one. With one To entry and
            ' nothing else, the total is 1 and nothing is removed; with two entries, either one
            ' may go.
            If List_to.Items.Count + List_Bcc.Items.Count + List_CC.Items.Count = 1 Then
                MsgBox("Unable to remove this email recipient as you must have at least one person receiving the email.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If List_to.SelectedIndex = -1 And List_Bcc.SelectedIndex = -1 And List_CC.SelectedIndex = -1 Then
                MsgBox("Please select which person you wish to remove", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If MsgBox("Please confirm that you wish to remove this recipient", vbYesNo + vbQuestion, Pc) = vbYes Then
                If List_to.SelectedIndex > -1 Then List_to.Items.Remove(List_to.SelectedItem)
                If List_Bcc.SelectedIndex > -1 Then List_Bcc.Items.Remove(List_Bcc.SelectedItem)
                If List_CC.SelectedIndex > -1 Then List_CC.Items.Remove(List_CC.SelectedItem)
                ' Both flags are set to -1 to mark the lists as changed, and FormClosing later
                ' copies Edit_Change into pass1.
                pass1 = -1 : Edit_Change = -1
            End If
        Catch ex As Exception
            err("Email Queue Edit Names Button 1 ", ex, "", 0)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Call CursorBusy()
            Email_Edit_Names_Add.ShowDialog()
            ' pass1 is read after the modal dialog returns and picks the list: 1 is To, 2 is Bcc
            ' and 3 is CC. Zero or below adds nothing.
            If pass1 > 0 Then
                Edit_Change = -1
                If pass1 = 1 Then ListBuild9(List_to, PassA, PassB)
                If pass1 = 2 Then ListBuild9(List_Bcc, PassA, PassB)
                If pass1 = 3 Then ListBuild9(List_CC, PassA, PassB)
                ' pass1 is reset to -1 after use, while Edit_Change stays -1 so the change is
                ' reported at close.
                pass1 = -1 : Edit_Change = -1
            End If
        Catch ex As Exception
            err("Email Queue Edit Names Button 2 ", ex, "", 0)
        End Try

    End Sub

    Private Sub Email_address_Click(sender As Object, e As EventArgs) Handles Email_address.Click

    End Sub

    Private Sub List_CC_DoubleClick(sender As Object, e As EventArgs) Handles List_CC.DoubleClick
        Call Button1_Click(sender, Dummy)
    End Sub

    Private Sub List_CC_GotFocus(sender As Object, e As EventArgs) Handles List_CC.GotFocus
        List_to.SelectedIndex = -1
        List_Bcc.SelectedIndex = -1
    End Sub

    Private Sub List_CC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List_CC.SelectedIndexChanged
        If List_CC.SelectedIndex > -1 Then
            Email_address.Text = ListItemD9(List_CC, List_CC.SelectedIndex)
        End If
    End Sub

End Class
