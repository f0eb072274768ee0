''' <summary>
''' Dialog that collects the settings for a bulk change in asset values and returns them through the
''' shared pass variables instead of return values. On OK it checks that the percentage is between 1
''' and 100 and asks for confirmation, using pass3 as the item count. It then stores the percentage,
''' dollar amount, acquisition value, rounding flag and direction in pass2 to pass6, and sets pass1
''' to 0. Cancel, or an exception while reading the fields, sets pass1 to 1, so callers should test
''' pass1 before using the other values.
''' </summary>
Public Class Asset_Depreciate_Change

    ''' <summary>
    ''' The scaling calls surround InitializeComponent, so one runs before the controls exist and
    ''' the other runs after.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' The form is disposed as it closes, so a new instance is needed each time the dialog is
    ''' shown.
    ''' </summary>
    Private Sub Asset_Depreciate_Item_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Asset_Depreciate_Change_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Asset_Depreciate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Help_Setup.LoadHelp(Me)
    End Sub
    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        ' pass1 = 1 tells the caller the dialog was cancelled.
        pass1 = 1
        Me.Close()
    End Sub

    Private Sub btn_Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Ok.Click
        Dim answer As Integer

        Try
            ' Val reads only the leading number and gives 0 for blank text, so blank input fails
            ' here, and so does any fraction below 1 such as 0.5.
            If Val(Asset_percentage.Text) < 1 Then
                MsgBox("Please enter a percentage value greater than 0%", MsgBoxStyle.Information, Pc)
                Asset_percentage.Focus()
                Exit Sub
            End If
            If Val(Asset_percentage.Text) > 100 Then
                MsgBox("Please enter a percentage value less than 100%", MsgBoxStyle.Information, Pc)
                Asset_percentage.Focus()
                Exit Sub
            End If
            If O_D.Checked Then
                ' pass3 still holds the item count at this point and is overwritten with the
                ' dollar amount only after the user confirms.
                answer = MsgBox("Please confirm you wish to Depreciate " & pass3 & " Asset items", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc)
                If answer = vbNo Then Exit Sub
            Else
                answer = MsgBox("Please confirm you wish to Appreciate " & pass3 & " Asset items", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc)
                If answer = vbNo Then Exit Sub
            End If

            ' CInt rounds the Val result to the nearest integer, with ties going to the even
            ' number, so 12.5 becomes 12 and 12.6 becomes 13.
            pass2 = CInt(Val(Asset_percentage.Text))

            ' $ after
            pass3 = CInt(Val(Asset_Dollar.Text))

            ' aquisition
            pass4 = CInt(Asset_Aquisition.Text)

            ' Rounding
            pass5 = CheckBox1.Checked

            ' depreciate/appreciate

            pass6 = O_A.Checked

            ' pass1 is set to 0 last, after every value has been stored, so success is reported
            ' only when all the fields were read.
            pass1 = 0
            Me.Close()
        Catch ex As Exception
            ' An empty acquisition age makes CInt throw, which ends up here and closes the dialog
            ' as cancelled.
            Call err("Asset Depreciate", ex, "", 0)
            pass1 = 1
            Me.Close() : Exit Sub
        End Try
    End Sub

    Private Sub New_Item_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Asset_percentage.KeyPress
        Call CommonSub.Numbers_Only(e, -1)
    End Sub

    Private Sub New_Item_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Asset_percentage.TextChanged
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Asset_Dollar.TextChanged

    End Sub
    Private Sub btn_Ok_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles btn_Ok.KeyPress
        Call CommonSub.Numbers_Only(e, -1)
    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Asset_Aquisition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Asset_Aquisition.KeyPress
        Call CommonSub.Numbers_Only(e, -1)
    End Sub

    Private Sub Asset_Aquisition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Asset_Aquisition.TextChanged

    End Sub

    ''' <summary>
    ''' Choosing depreciation enables Panel1 and choosing appreciation disables it. Each handler
    ''' acts only on the button that became checked, so the button being unchecked changes nothing.
    ''' </summary>
    Private Sub O_D_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles O_D.CheckedChanged
        If O_D.Checked Then
            Input_Label.Text = "Reduce all tagged assets value by"
            Panel1.Enabled = True
        End If
    End Sub

    Private Sub O_A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles O_A.CheckedChanged
        If O_A.Checked Then
            Input_Label.Text = "Increase all tagged assets value by"
            Panel1.Enabled = False
        End If
    End Sub
End Class
