''' <summary>
''' Helpers for a DataGridView: scrolling to and highlighting a row, writing a cell as plain text or
''' as a Common_ListItem.ItemData that pairs text with an Integer, reading either part back, and
''' moving the current row one place up or down. GridBuild and the two readers share one convention.
''' A cell written with vl holds an ItemData whose ToString gives its text, so GridDesc reads the
''' text of any cell, while GridItemD needs an ItemData cell. The readers use the grid's current
''' cell when no position is given.
''' </summary>
Module Common_DataGrid
    ''' <summary>
    ''' Scrolls row pos to the top of the visible area, makes column 1 of that row the current cell
    ''' and marks the row selected. pos must be a valid row index, and the grid needs at least two
    ''' columns for Cells(1).
    ''' </summary>
    Sub set_Row(ByVal grid As DataGridView, ByVal pos As Integer)
        '****************************************************************
        ' Sets the position of the grid and highlights that row 
        '****************************************************************
        grid.FirstDisplayedScrollingRowIndex = grid.Rows(pos).Index
        grid.Refresh()
        grid.CurrentCell = grid.Rows(pos).Cells(1)
        grid.Rows(pos).Selected = True
        grid.Refresh()
    End Sub
    ''' <summary>
    ''' vl = -1 signals text only, so passing -1 as a real value also stores plain text. Example:
    ''' GridBuild(g, 0, 2, "Red", 5) stores an ItemData that shows "Red", and GridItemD(g, 0, 2)
    ''' returns 5.
    ''' </summary>
    Sub GridBuild(ByVal Data_Grid As DataGridView, ByVal Row As Integer, ByVal Column As Integer, ByVal display_Data As String, Optional ByVal vl As Object = -1)
        '****************************************************************
        ' Builds a Data_Grid with a Display data and a integer value 
        ' If vl is not specified only the Display data field is 
        ' Populated 
        '****************************************************************
        If vl = -1 Then
            Data_Grid.Rows(Row).Cells(Column).Value = display_Data
        Else
            Data_Grid.Rows(Row).Cells(Column).Value = New Common_ListItem.ItemData(display_Data, vl)
        End If
    End Sub

    ''' <summary>
    ''' With row left at -1 the current cell is read and column is ignored; when row is given,
    ''' column must be given too. An empty cell yields Nothing through ?.ToString, and an ItemData
    ''' cell yields its Description.
    ''' </summary>
    Function GridDesc(ByVal Data_Grid As DataGridView, Optional ByVal row As Integer = -1, Optional ByVal column As Integer = -1) As String
        '****************************************************************
        ' Returns the display data from the Current selected position 
        ' Of the grid 
        '****************************************************************
        If row = -1 Then
            ' With no current cell, as in an empty grid, the result is Nothing.
            If Data_Grid.CurrentCell IsNot Nothing AndAlso Data_Grid.CurrentCell.RowIndex > -1 AndAlso Data_Grid.CurrentCell.ColumnIndex > -1 Then
                GridDesc = Data_Grid.Rows(Data_Grid.CurrentCell.RowIndex).Cells(Data_Grid.CurrentCell.ColumnIndex).Value?.ToString
            Else
                GridDesc = Nothing
            End If
        Else
            GridDesc = Data_Grid.Rows(row).Cells(column).Value?.ToString
        End If
    End Function
    Function GridItemD(ByVal Data_Grid As DataGridView, Optional ByVal row As Integer = -1, Optional ByVal column As Integer = -1) As Object
        '****************************************************************
        ' Returns the item data value from the Current selected position
        ' Of the grid 
        '****************************************************************
        If row = -1 Then
            ' The cell must hold an ItemData, as GridBuild stores when vl is given; a plain-text
            ' cell fails the DirectCast.
            If Data_Grid.CurrentCell.RowIndex > -1 And Data_Grid.CurrentCell.ColumnIndex > -1 Then
                GridItemD = DirectCast(Data_Grid.Rows(Data_Grid.CurrentCell.RowIndex).Cells(Data_Grid.CurrentCell.ColumnIndex).Value, Common_ListItem.ItemData).Value1
            Else
                GridItemD = Nothing
            End If
        Else
            GridItemD = DirectCast(Data_Grid.Rows(row).Cells(column).Value, Common_ListItem.ItemData).Value1
        End If
    End Function
    ''' <summary>
    ''' Returns 0 when nothing moves and -1 after a move, because the function is typed Integer and
    ''' VB converts True to -1. Example: rows A, B, C with B current. B is removed, leaving A, C,
    ''' and is then inserted at 0, giving B, A, C, and column 0 of row 0 becomes current.
    ''' </summary>
    Function GridMoveRowUp(ByVal tbl As DataGridView) As Integer
        If tbl.Rows.GetRowCount(DataGridViewElementStates.Selected) = 0 Then
            MsgBox("Please select a row first before attempting to move it", vbInformation, Startup_Shutdown.Pc)
            Return False
        ElseIf tbl.CurrentRow.Index = 0 Then
            MsgBox("This is the highest position the row can be moved to", vbInformation, Startup_Shutdown.Pc)
            Return False
        End If
        If tbl.SelectedCells.Count > 0 Then
            ' Moving the current cell to column 0 first fixes ColIndex at 0, so the moved row
            ' always ends with its first cell current.
            tbl.CurrentCell = tbl.Rows(tbl.CurrentRow.Index).Cells(0)
            Dim RowIndex As Integer = tbl.CurrentCell.RowIndex
            Dim ColIndex As Integer = tbl.CurrentCell.ColumnIndex
            Dim selectedRow As DataGridViewRow = tbl.CurrentRow
            ' The row must leave the collection before it can be inserted again. The removal
            ' shifts only later rows, so RowIndex - 1 is still the slot above the row's old place.
            tbl.Rows.Remove(selectedRow)
            tbl.Rows.Insert(RowIndex - 1, selectedRow)
            tbl.CurrentCell = tbl(ColIndex, RowIndex - 1)
            Return True
        End If
        Return False
    End Function
    Function GridMoveRowDown(ByVal tbl As DataGridView) As Integer
        If tbl.Rows.GetRowCount(DataGridViewElementStates.Selected) = 0 Then
            MsgBox("Please select a row first before attempting to move it", vbInformation, Startup_Shutdown.Pc)
            Return False
        ElseIf tbl.CurrentRow.Index = tbl.Rows.Count - 1 OrElse tbl.Rows(tbl.CurrentRow.Index + 1).IsNewRow Then
            MsgBox("This is the lowest position the row can be moved to", vbInformation, Startup_Shutdown.Pc)
            Return False
        End If
        If tbl.SelectedCells.Count > 0 Then
            tbl.CurrentCell = tbl.Rows(tbl.CurrentRow.Index).Cells(0)
            Dim RowIndex As Integer = tbl.CurrentCell.RowIndex
            Dim ColIndex As Integer = tbl.CurrentCell.ColumnIndex
            Dim selectedRow As DataGridViewRow = tbl.CurrentRow
            tbl.Rows.Remove(selectedRow)
            ' After the removal the row that followed now sits at RowIndex, so inserting at
            ' RowIndex + 1 puts the moved row just after it: A, B, C with B current becomes A, C,
            ' B.
            tbl.Rows.Insert(RowIndex + 1, selectedRow)
            tbl.CurrentCell = tbl(ColIndex, RowIndex + 1)
            Return True
        End If
        Return False
    End Function
End Module
