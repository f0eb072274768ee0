Public Class Editor_Transfer_to_other_DB

    Private Sub Editor_Transfer_to_other_DB_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Editor_Transfer_to_other_DB_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Pass1 = 0
        ' Church numbers run 1 to 7 and Church_Names is zero-based; the open church is left out,
        ' so with church 3 open the list holds 1, 2, 4, 5, 6, 7.
        For i = 1 To 7 'load the names of existing church databases...
            If current_loaded_church <> i Then
                Call ListBuild(Church_Load, Church_Names(i - 1), i)
            End If
        Next
        Church_Load.SelectedIndex = 0 'Set default selected to the first church in list

    End Sub

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_cancel.Click
        ' -1 tells the caller the transfer was cancelled.
        Pass1 = -1
        Me.Close()
    End Sub

    Private Sub btn_Load_Click(sender As System.Object, e As System.EventArgs) Handles btn_Load.Click
        If Church_Load.SelectedIndex = -1 Then
            MsgBox("Please select a church data base to transfer to first", MsgBoxStyle.Information, Pc)
            Exit Sub
        Else
            ' Pass1 gets the church number stored with the item, not its list position.
            Pass1 = CInt(ListItemD(Church_Load, -1))
        End If
        Pass2 = CInt(Remove_file.Checked) 'Set it to -1 / ot Not 0 mod 29/2/20

        PassB = ListDesc(Church_Load, -1) 'kill this for later in case we nnever klose this form
        Me.Close()
    End Sub

    Private Sub Church_Load_DoubleClick(sender As Object, e As System.EventArgs) Handles Church_Load.DoubleClick
        ' A double-click goes through the same selection check as the Transfer button.
        btn_Load.PerformClick()
    End Sub

    Private Sub Church_Load_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Church_Load.SelectedIndexChanged

    End Sub
End Class
