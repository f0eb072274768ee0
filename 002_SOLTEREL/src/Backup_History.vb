''' <summary>
''' Shows the history of backup archives in a read-only grid, newest first. On load, rows read
''' through Load_DV("Tbl_backup_archive") and sorted by Sort_DV on backup_date descending are copied
''' into DataGridView1, with the date formatted by Date_Long_Time and the location in the second
''' column. The grid's automatic current-row selection is then cleared and an Arial 10 font is
''' applied. Closing the form disposes it.
''' </summary>
Public Class Backup_History
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Backup_Restore_History_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call Me.Dispose()
    End Sub

    Private Sub Backup_Restore_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        Dim kp As Integer
        Dim kp2 As Integer
        Call Load_DV("Tbl_backup_archive")
        Call Sort_DV("backup_date Desc")
        For kp = 0 To MaxRowDVSV
            kp2 = DataGridView1.Rows.Add
            DataGridView1.Rows(kp2).Cells(0).Value = Date_Long_Time(CStr(DVE1("backup_date", kp)))
            DataGridView1.Rows(kp2).Cells(1).Value = DVE1("backup_where", kp)
        Next
        If DataGridView1.Rows.Count > 0 Then
            If DataGridView1.CurrentRow.Index > -1 Then DataGridView1.Rows(DataGridView1.CurrentRow.Index).Selected = False
        End If
10:
        Call Change_To_Arial_10_Font(Me.DataGridView1)
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If DataGridView1.SelectedCells.Count > 0 Then
            DataGridView1.ClearSelection()
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
