' Lists past backups. On load, it copies each entry from DVE1 into a two-column grid (formatted
' date and backup_where value), colours the columns and headers, and clears the initial selection.
' Closing the form disposes it.
Imports System.ComponentModel

Public Class Dashboard_Backup_History

    Private Sub Backup_Restore_History_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Public Sub New()

        ' One scaling call runs before the designer builds the controls and one runs after, so
        ' both calls must stay on either side of InitializeComponent.
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()


        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Backup_Restore_History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When Developer_Edition is 0, runtime errors in this handler are skipped, so a bad entry
        ' leaves partial data rather than raising an exception.
        If Developer_Edition = 0 Then On Error Resume Next

        ' The loop counts down, so the highest index is listed first: with MaxRowDVSV = 2, entries
        ' go 2, 1, 0. A negative value adds no rows.
        For i As Integer = MaxRowDVSV To 0 Step -1

            Dim index As Integer = DataGridView1.Rows.Add
            DataGridView1.Rows(index).Cells(0).Value = Date_Long_Time(DVE1("backup_date", i))
            DataGridView1.Rows(index).Cells(1).Value = DVE1("backup_where", i)

        Next

        DataGridView1.Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
        DataGridView1.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan

        ' Header colours only show because visual styles are turned off. An empty grid gets gray
        ' header text, and a filled grid gets aquamarine headers.
        If DataGridView1.Rows.Count = 0 Then
            DataGridView1.EnableHeadersVisualStyles = False   ' These two lines are to prevent blue text (ugly text)
            DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray ' when clicking a column even though
            DataGridView1.ClearSelection()
        Else
            DataGridView1.EnableHeadersVisualStyles = False
            DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
        End If

        ' The row count is checked first because an empty grid has no current row to deselect.
        If DataGridView1.Rows.Count > 0 Then
            If DataGridView1.CurrentRow.Index > -1 Then
                DataGridView1.Rows(DataGridView1.CurrentRow.Index).Selected = False
            End If
        End If

        Change_To_Arial_10_Font(DataGridView1)


    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Close()

    End Sub


    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs)
        If DataGridView1.SelectedCells.Count > 0 Then
            DataGridView1.ClearSelection()
        End If
    End Sub


    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class
