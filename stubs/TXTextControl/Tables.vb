' Stand-in for the TX Text Control word-processing control: tables, held in the text as rows of tab-separated cells.
Namespace TXTextControl

    ''' <summary>The tables of a control. A table is a range of the text: one line a row, cells split by tabs.</summary>
    Public Class TableCollection
        Inherits System.Collections.ObjectModel.Collection(Of Table)
        Private ReadOnly _tx As TextControl
        Public Property GridLines As Boolean = True

        Friend Sub New(tx As TextControl)
            _tx = tx
        End Sub

        Public ReadOnly Property CanAdd As Boolean
            Get
                Return GetItem() Is Nothing
            End Get
        End Property

        ''' <summary>The table at the input position, or Nothing.</summary>
        Public Function GetItem() As Table
            Dim pos = _tx.SelectionStart
            For Each t In Me
                If pos >= t.StartIndex AndAlso pos <= t.StartIndex + t.TextLength Then Return t
            Next
            Return Nothing
        End Function

        ''' <summary>Inserts an empty table at the input position.</summary>
        Public Overloads Function Add(rows As Integer, columns As Integer, Optional id As Integer = 0) As Boolean
            If rows < 1 OrElse columns < 1 OrElse Not CanAdd Then Return False
            Dim t As New Table(_tx) With {.ID = id, .StartIndex = _tx.SelectionStart}
            Dim cells As New List(Of List(Of String))
            For r = 1 To rows
                cells.Add(Enumerable.Repeat("", columns).ToList())
            Next
            MyBase.Add(t)
            t.Write(cells, 0)
            Return True
        End Function

        ''' <summary>Removes the table at the input position with its text.</summary>
        Public Overloads Function Remove() As Boolean
            Dim t = GetItem()
            If t Is Nothing Then Return False
            MyBase.Remove(t)
            _tx.ReplaceRange(t.StartIndex, t.TextLength, "")
            Return True
        End Function

        Friend Sub Shift(position As Integer, delta As Integer)
            For Each t In Me
                If t.Writing Then Continue For
                If t.StartIndex >= position Then
                    t.StartIndex += delta
                ElseIf t.StartIndex + t.TextLength >= position Then
                    t.TextLength = Math.Max(0, t.TextLength + delta)
                End If
            Next
        End Sub
    End Class

    Public Class Table
        Private ReadOnly _tx As TextControl
        Public Property ID As Integer
        Friend StartIndex As Integer
        Friend TextLength As Integer
        Friend Writing As Boolean

        Friend Sub New(tx As TextControl)
            _tx = tx
        End Sub

        Public ReadOnly Property Rows As New TableRowCollection(Me)
        Public ReadOnly Property Columns As New TableColumnCollection(Me)
        Public ReadOnly Property Cells As New TableCellCollection(Me)

        Public ReadOnly Property CanSplit As Boolean
            Get
                Return Read().Count > 1 AndAlso CurrentRow() > 0
            End Get
        End Property

        Friend Function Read() As List(Of List(Of String))
            Dim text = _tx.Text.Substring(StartIndex, Math.Min(TextLength, _tx.Text.Length - StartIndex)).TrimEnd(ControlChars.Lf)
            Return text.Split(ControlChars.Lf).Select(Function(l) l.Split(ControlChars.Tab).ToList()).ToList()
        End Function

        ''' <summary>Writes the cells back over the table's range and puts the input position in the given row.</summary>
        Friend Sub Write(cells As List(Of List(Of String)), caretRow As Integer)
            Dim text = String.Join(vbLf, cells.Select(Function(r) String.Join(vbTab, r))) & vbLf
            Writing = True
            Try
                _tx.ReplaceRange(StartIndex, TextLength, text)
            Finally
                Writing = False
            End Try
            TextLength = text.Length
            Dim pos = StartIndex
            For r = 0 To Math.Min(caretRow, cells.Count - 1) - 1
                pos += String.Join(vbTab, cells(r)).Length + 1
            Next
            _tx.SelectionStart = pos
            _tx.SelectionLength = 0
        End Sub

        Friend Function CurrentRow() As Integer
            Dim before = _tx.Text.Substring(StartIndex, Math.Max(0, Math.Min(_tx.SelectionStart - StartIndex, TextLength)))
            Return before.Count(Function(c) c = ControlChars.Lf)
        End Function

        Friend Function CurrentColumn() As Integer
            Dim before = _tx.Text.Substring(StartIndex, Math.Max(0, Math.Min(_tx.SelectionStart - StartIndex, TextLength)))
            Dim line = before.Substring(before.LastIndexOf(ControlChars.Lf) + 1)
            Return line.Count(Function(c) c = ControlChars.Tab)
        End Function

        Friend Sub SelectRange(start As Integer, length As Integer)
            _tx.SelectionStart = StartIndex + start
            _tx.SelectionLength = length
        End Sub

        Public Sub [Select]()
            SelectRange(0, TextLength)
        End Sub

        ''' <summary>Splits the table above or below the current row into two tables.</summary>
        Public Function Split(position As TableAddPosition) As Boolean
            Dim cells = Read()
            Dim at = CurrentRow() + If(position = TableAddPosition.After, 1, 0)
            If at <= 0 OrElse at >= cells.Count Then Return False
            Dim first = cells.Take(at).ToList()
            Dim second = cells.Skip(at).ToList()
            Write(first, 0)
            _tx.ReplaceRange(StartIndex + TextLength, 0, vbLf)
            Dim t As New Table(_tx) With {.StartIndex = StartIndex + TextLength + 1}
            _tx.Tables.Add(t)
            t.Write(second, 0)
            Return True
        End Function

        ''' <summary>Joins the selected cells of the current row into one.</summary>
        Public Function MergeCells() As Boolean
            Dim cells = Read()
            Dim r = CurrentRow()
            If cells(r).Count < 2 Then Return False
            Dim c = CurrentColumn()
            If c >= cells(r).Count - 1 Then c -= 1
            cells(r)(c) = (cells(r)(c) & " " & cells(r)(c + 1)).Trim()
            cells(r).RemoveAt(c + 1)
            Write(cells, r)
            Return True
        End Function

        ''' <summary>Splits the current cell into two.</summary>
        Public Function SplitCells() As Boolean
            Dim cells = Read()
            Dim r = CurrentRow()
            cells(r).Insert(CurrentColumn() + 1, "")
            Write(cells, r)
            Return True
        End Function
    End Class

    Public Class TableRow
        Friend Table As Table
        Public Property Row As Integer

        Public Sub [Select]()
            Dim cells = Table.Read()
            Dim start = cells.Take(Row - 1).Sum(Function(r) String.Join(vbTab, r).Length + 1)
            Table.SelectRange(start, String.Join(vbTab, cells(Row - 1)).Length)
        End Sub
    End Class

    Public Class TableColumn
        Friend Table As Table
        Public Property Column As Integer

        ''' <summary>Selects from the column's first cell to its last.</summary>
        Public Sub [Select]()
            Dim cells = Table.Read()
            Dim start = String.Join(vbTab, cells(0).Take(Column - 1)).Length + If(Column > 1, 1, 0)
            Table.SelectRange(start, Table.TextLength - start)
        End Sub
    End Class

    Public Class TableCell
        Friend Table As Table
        Public Property Row As Integer
        Public Property Column As Integer

        Public Property Text As String
            Get
                Return Table.Read()(Row - 1)(Column - 1)
            End Get
            Set(value As String)
                Dim cells = Table.Read()
                cells(Row - 1)(Column - 1) = value
                Table.Write(cells, Row - 1)
            End Set
        End Property

        Public Sub [Select]()
            Dim cells = Table.Read()
            Dim start = cells.Take(Row - 1).Sum(Function(r) String.Join(vbTab, r).Length + 1) + String.Join(vbTab, cells(Row - 1).Take(Column - 1)).Length + If(Column > 1, 1, 0)
            Table.SelectRange(start, cells(Row - 1)(Column - 1).Length)
        End Sub
    End Class

    Public Class TableRowCollection
        Private ReadOnly _table As Table
        Friend Sub New(t As Table)
            _table = t
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _table.Read().Count
            End Get
        End Property

        Public ReadOnly Property CanAdd As Boolean = True

        Public ReadOnly Property CanRemove As Boolean
            Get
                Return Count > 1
            End Get
        End Property

        Public Function GetItem() As TableRow
            Return New TableRow With {.Table = _table, .Row = _table.CurrentRow() + 1}
        End Function

        Public Function Add(position As TableAddPosition, count As Integer) As Boolean
            Dim cells = _table.Read()
            Dim at = _table.CurrentRow() + If(position = TableAddPosition.After, 1, 0)
            For i = 1 To count
                cells.Insert(at, Enumerable.Repeat("", cells(0).Count).ToList())
            Next
            _table.Write(cells, at)
            Return True
        End Function

        Public Function Remove() As Boolean
            Dim cells = _table.Read()
            If cells.Count < 2 Then Return False
            Dim r = _table.CurrentRow()
            cells.RemoveAt(r)
            _table.Write(cells, Math.Min(r, cells.Count - 1))
            Return True
        End Function
    End Class

    Public Class TableColumnCollection
        Private ReadOnly _table As Table
        Friend Sub New(t As Table)
            _table = t
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _table.Read().Max(Function(r) r.Count)
            End Get
        End Property

        Public ReadOnly Property CanAdd As Boolean = True

        Public ReadOnly Property CanRemove As Boolean
            Get
                Return Count > 1
            End Get
        End Property

        Public Function GetItem() As TableColumn
            Return New TableColumn With {.Table = _table, .Column = _table.CurrentColumn() + 1}
        End Function

        Public Function Add(position As TableAddPosition) As Boolean
            Dim cells = _table.Read()
            Dim at = _table.CurrentColumn() + If(position = TableAddPosition.After, 1, 0)
            Dim r = _table.CurrentRow()
            For Each row In cells
                row.Insert(Math.Min(at, row.Count), "")
            Next
            _table.Write(cells, r)
            Return True
        End Function

        Public Function Remove() As Boolean
            Dim cells = _table.Read()
            Dim c = _table.CurrentColumn()
            Dim r = _table.CurrentRow()
            If Count < 2 Then Return False
            For Each row In cells
                If c < row.Count AndAlso row.Count > 1 Then row.RemoveAt(c)
            Next
            _table.Write(cells, r)
            Return True
        End Function
    End Class

    Public Class TableCellCollection
        Private ReadOnly _table As Table
        Friend Sub New(t As Table)
            _table = t
        End Sub

        Public ReadOnly Property CanRemove As Boolean
            Get
                Return _table.Read()(_table.CurrentRow()).Count > 1
            End Get
        End Property

        Public Function GetItem() As TableCell
            Return New TableCell With {.Table = _table, .Row = _table.CurrentRow() + 1, .Column = _table.CurrentColumn() + 1}
        End Function

        ''' <summary>Removes the current cell; the cells right of it move left.</summary>
        Public Function Remove() As Boolean
            Dim cells = _table.Read()
            Dim r = _table.CurrentRow()
            If cells(r).Count < 2 Then Return False
            cells(r).RemoveAt(_table.CurrentColumn())
            _table.Write(cells, r)
            Return True
        End Function
    End Class

End Namespace
