' Lets the user pick which church database to load. The list and form are sized to the number of
' churches, then the form is placed. The shared pass1 value carries both the mode and the result.
' When pass1 is -2 the form is centred, Cancel only closes it, and the current church cannot be
' reloaded. Otherwise the form sits relative to Splash and Cancel ends the program. Choosing Load
' writes the church's Value1 into pass1 and closes the form.
Imports System.Data.OleDb


Public Class X_DB_To_Load
    Private Sub DB_To_Load_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Public Sub New()

        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub DB_To_Load_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Counts of 2 to 7 get fixed list heights (3 items gives 89, and each further item adds
        ' 20, so 4 gives 109). Any other count keeps the designer height.
        Dim l As Integer = Church_Load.Items.Count
        If l = 2 Then Church_Load.Height = 79
        If l = 3 Then Church_Load.Height = 89
        If l = 4 Then Church_Load.Height = 109
        If l = 5 Then Church_Load.Height = 129
        If l = 6 Then Church_Load.Height = 149
        If l = 7 Then Church_Load.Height = 169

        ' Both buttons sit 6 pixels below the list, and the form ends 45 pixels below them.
        btn_cancel.Top = Church_Load.Top + Church_Load.Height + 6
        btn_Load.Top = Church_Load.Top + Church_Load.Height + 6
        Me.Height = btn_Load.Top + btn_Load.Height + 45

        Church_Load.SelectedIndex = 0

        If pass1 = -2 Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.Left = Splash.Left + 220
            Me.Top = Splash.Top + 275
            ' Pulls the form up so its bottom stays 20 pixels inside the primary screen.
            If Screen.PrimaryScreen.Bounds.Height < Me.Top + Me.Height Then Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 20
        End If

    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        If pass1 = -2 Then
            Close()
        Else
            End
        End If
    End Sub

    Private Sub btn_Load_Click(sender As Object, e As EventArgs) Handles btn_Load.Click
        If Church_Load.SelectedIndex = -1 Then
            MsgBox("Please choose a church to load first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If pass1 = -2 _
            AndAlso DirectCast(Church_Load.SelectedItem, Common_ListItem.ItemData).Value1 = current_loaded_church Then

            MsgBox("The church you have selected to load is the current loaded church", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If


        If Church_Load.SelectedIndex = -1 Then
            MsgBox("Please select which Church Database you wish to load", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        CursorBusy()
        ' The caller reads pass1 after Close, so this overwrite is the form's only output.
        pass1 = DirectCast(Church_Load.SelectedItem, Common_ListItem.ItemData).Value1 'Gives X_DB_To_Load data
        Close() '(Drops back to sub startup in startup_shutdown)

    End Sub

    Private Sub Church_Load_DoubleClick(sender As Object, e As EventArgs) Handles Church_Load.DoubleClick
        btn_Load_Click(sender, Dummy)
    End Sub

    Private Sub Church_Load_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Church_Load.KeyPress
        ' Only Enter triggers a load, just as a double-click does.
        If Not e.KeyChar = CChar(vbCr) Then Exit Sub
        btn_Load_Click(sender, Dummy)
    End Sub

    Private Sub Church_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Church_Load.SelectedIndexChanged

    End Sub
End Class
