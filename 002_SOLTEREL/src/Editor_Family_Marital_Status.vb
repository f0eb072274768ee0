''' <summary>
''' Edits two status codes (0 to 15) held in shared variables: PassA and PassB supply label text,
''' and pass1 and pass2 supply the current codes. On load, each code checks the matching radio
''' button in the Primary or Secondary group; on close, the checked buttons are read back into pass1
''' and pass2. The Secondary group is disabled when PassB is empty. For example, if pass1 is 3,
''' Primary3 starts checked; if the user then picks Primary7 and closes, pass1 becomes 7.
''' </summary>
Public Class Editor_Family_Marital_Status
    Private Sub Editor_Family_Makeup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Later lines overwrite earlier ones, so if several Primary buttons were checked, the
        ' highest number would win. If none is checked, pass1 keeps the value it had on load.
        If Primary0.Checked Then pass1 = 0
        If Primary1.Checked Then pass1 = 1
        If Primary2.Checked Then pass1 = 2
        If Primary3.Checked Then pass1 = 3
        If Primary4.Checked Then pass1 = 4
        If Primary5.Checked Then pass1 = 5
        If Primary6.Checked Then pass1 = 6
        If Primary7.Checked Then pass1 = 7
        If Primary8.Checked Then pass1 = 8
        If Primary9.Checked Then pass1 = 9
        If Primary10.Checked Then pass1 = 10
        If Primary11.Checked Then pass1 = 11
        If Primary12.Checked Then pass1 = 12
        If Primary13.Checked Then pass1 = 13
        If Primary14.Checked Then pass1 = 14
        If Primary15.Checked Then pass1 = 15

        ' When the Secondary panel was disabled, the user cannot change these buttons, so pass2
        ' ends up as whatever was set on load, or stays unchanged if nothing is checked.
        If Secondary0.Checked Then pass2 = 0
        If Secondary1.Checked Then pass2 = 1
        If Secondary2.Checked Then pass2 = 2
        If Secondary3.Checked Then pass2 = 3
        If Secondary4.Checked Then pass2 = 4
        If Secondary5.Checked Then pass2 = 5
        If Secondary6.Checked Then pass2 = 6
        If Secondary7.Checked Then pass2 = 7
        If Secondary8.Checked Then pass2 = 8
        If Secondary9.Checked Then pass2 = 9
        If Secondary10.Checked Then pass2 = 10
        If Secondary11.Checked Then pass2 = 11
        If Secondary12.Checked Then pass2 = 12
        If Secondary13.Checked Then pass2 = 13
        If Secondary14.Checked Then pass2 = 14
        If Secondary15.Checked Then pass2 = 15

        ' Runs only after both codes are captured, because the radio buttons must be read before
        ' the form is disposed.
        MyBase.Dispose()

    End Sub
    Private Sub Editor_Family_Makeup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Primary_l.Text = PassA

        ' An empty PassB means there is no secondary entry, so its panel and labels are disabled
        ' and pass2 is not shown.
        If Len(PassB) = 0 Then
            Panel2.Enabled = False
            Secondary_l.Text = ""
            Secondary_l.Enabled = False
            Label2.Enabled = False
        Else
            Secondary_l.Text = PassB

            ' A pass2 value outside 0 to 15 matches no case, so no Secondary button is checked by
            ' this step.
            Select Case pass2
                Case 0 : Secondary0.Checked = True
                Case 1 : Secondary1.Checked = True
                Case 2 : Secondary2.Checked = True
                Case 3 : Secondary3.Checked = True
                Case 4 : Secondary4.Checked = True
                Case 5 : Secondary5.Checked = True
                Case 6 : Secondary6.Checked = True
                Case 7 : Secondary7.Checked = True
                Case 8 : Secondary8.Checked = True
                Case 9 : Secondary9.Checked = True
                Case 10 : Secondary10.Checked = True
                Case 11 : Secondary11.Checked = True
                Case 12 : Secondary12.Checked = True
                Case 13 : Secondary13.Checked = True
                Case 14 : Secondary14.Checked = True
                Case 15 : Secondary15.Checked = True

            End Select
        End If

        ' A pass1 value outside 0 to 15 checks no Primary button.
        Select Case pass1
            Case 0 : Primary0.Checked = True
            Case 1 : Primary1.Checked = True
            Case 2 : Primary2.Checked = True
            Case 3 : Primary3.Checked = True
            Case 4 : Primary4.Checked = True
            Case 5 : Primary5.Checked = True
            Case 6 : Primary6.Checked = True
            Case 7 : Primary7.Checked = True
            Case 8 : Primary8.Checked = True
            Case 9 : Primary9.Checked = True
            Case 10 : Primary10.Checked = True
            Case 11 : Primary11.Checked = True
            Case 12 : Primary12.Checked = True
            Case 13 : Primary13.Checked = True
            Case 14 : Primary14.Checked = True
            Case 15 : Primary15.Checked = True
        End Select

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        ' Closing raises FormClosing, which saves the selections.
        Me.Close()
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        ' The form's Tag is what gets passed to the help loader.
        Call LoadHelpButton(Me.Tag)
    End Sub
End Class
