''' <summary>
''' A small dialog asks for the name to save a roster or a setup under, and uses the shared pass1
''' both as its mode and as its result. The caller sets pass1 to 1 (roster) or 2 (setup) before
''' showing it, then reads pass1 afterwards: -1 means cancelled, and 0 means saved, with the trimmed
''' name in PassA.
''' </summary>
Public Class Pre_Flight_Roster_Setup_Save

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Setting -1 lets the caller tell a cancel from a save.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click

        ' The Trim makes a name of only spaces count as empty, so pass1 stays unchanged and the
        ' dialog stays open.
        If Len(Trim(save_name.Text)) = 0 Then
            If pass1 = 1 Then MsgBox("Please enter the name that you wish to save the Roster under first", vbInformation, Pc)
            If pass1 = 2 Then
                MsgBox("Please enter the name that you wish to save this Setup under first", vbInformation, Pc)
                Exit Sub
            End If
        Else
            pass1 = 0
            PassA = Trim(save_name.Text)
            Me.Close()
        End If

    End Sub

    Private Sub Format_Filters_Save_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '\\ Close and unload
        Me.Dispose()

    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Roster_Setup_Save_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If pass1 = 2 Then Me.Text = "Save Setup's"
    End Sub

    Private Sub save_name_KeyDown(sender As Object, e As KeyEventArgs) Handles save_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the name box acts like clicking Save.
            btn_Save_Click(sender, Dummy)
        End If

    End Sub

    Private Sub save_name_KeyPress(sender As Object, e As KeyPressEventArgs) Handles save_name.KeyPress
        '\\ Not required
    End Sub

    Private Sub save_name_TextChanged(sender As Object, e As EventArgs) Handles save_name.TextChanged
        '\\ Not required
    End Sub


End Class
