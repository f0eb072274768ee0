' Stand-in for the TXTextControl word-processing control (members 004 RalvoZo calls): the text is kept by a RichTextBox.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace TXTextControl

    Public Enum StringStreamType
        PlainText = 1
        RichTextFormat = 2
        HTMLFormat = 4
    End Enum

    Public Enum StreamType
        PlainText = 1
        RichTextFormat = 2
        HTMLFormat = 4
    End Enum

    Public Enum ImageSaveMode
        SaveAsFileReference = 0
        SaveAsData = 1
    End Enum

    Public Enum ViewMode
        Normal = 0
        Draft = 1
        PageView = 2
        NormalMultiPage = 512
    End Enum

    Public Enum EditMode
        Edit = 0
        [ReadOnly] = 1
        ReadAndSelect = 3
    End Enum

    Public Enum FontUnderlineStyle
        None = 0
        [Single] = 1
    End Enum

    Public Enum HorizontalAlignment
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum ImageInsertionMode
        AsCharacter = 1
        DisplaceText = 131072
    End Enum

    Public Enum TableAddPosition
        Before = 0
        After = 1
    End Enum

    Public Class ImageEventArgs
        Inherits EventArgs
        Public Property Image As Image
        Public Sub New(img As Image)
            Image = img
        End Sub
    End Class

    Public Class HypertextLinkEventArgs
        Inherits EventArgs
        Public Property HypertextLink As HypertextLink
        Public Sub New(link As HypertextLink)
            HypertextLink = link
        End Sub
    End Class

    ''' <summary>The page of the document; only its width is set by the callers.</summary>
    Public Class PageSize
        Public Property Width As Single = 850
        Public Property Height As Single = 1100
    End Class

    ''' <summary>A field in the text: a start (1-based) and a length.</summary>
    Public Class TextField
        Public Property Start As Integer
        Public Property Length As Integer
        Public Property Text As String = ""
    End Class

    Public Class HypertextLink
        Inherits TextField
        Public Property Target As String = ""
        Public Sub New()
        End Sub
        Public Sub New(text As String, target As String)
            Me.Text = text : Me.Target = target
        End Sub
    End Class

    Public Class DocumentLink
        Inherits TextField
    End Class

    ''' <summary>A list of fields of the text; GetItem gives the one at the caret, or Nothing.</summary>
    Public Class FieldCollection(Of T As TextField)
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of T)
        Private ReadOnly Owner As TextControl
        Friend Sub New(owner As TextControl)
            Me.Owner = owner
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
        Public Function Add(item As T) As Boolean
            item.Start = Owner.SelectionStart + 1
            item.Length = Len(item.Text)
            Owner.SelectedText = item.Text
            Items.Add(item)
            Return True
        End Function
        Public Function GetItem() As T
            Dim pos As Integer = Owner.SelectionStart + 1
            For Each f In Items
                If pos >= f.Start AndAlso pos <= f.Start + f.Length Then Return f
            Next
            Return Nothing
        End Function
        Public Sub Remove(item As T)
            Items.Remove(item)
        End Sub
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    ''' <summary>The text's selection, handed on to the RichTextBox's selection.</summary>
    Public Class Selection
        Private ReadOnly Tx As TextControl
        Friend Sub New(tx As TextControl)
            Me.Tx = tx
        End Sub
        Public Property Start As Integer
            Get
                Return Tx.SelectionStart
            End Get
            Set(value As Integer)
                Tx.SelectionStart = Math.Max(0, Math.Min(value, Tx.TextLength))
            End Set
        End Property
        Public Property Length As Integer
            Get
                Return Tx.SelectionLength
            End Get
            Set(value As Integer)
                Tx.SelectionLength = Math.Max(0, value)
            End Set
        End Property
        Public Property Text As String
            Get
                Return Tx.SelectedText
            End Get
            Set(value As String)
                Tx.SelectedText = value
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return Tx.SelectionColor
            End Get
            Set(value As Color)
                Tx.SelectionColor = value
            End Set
        End Property
        Public Property TextBackColor As Color
            Get
                Return Tx.SelectionBackColor
            End Get
            Set(value As Color)
                Tx.SelectionBackColor = value
            End Set
        End Property
        Private Function CurrentFont() As Font
            Return If(Tx.SelectionFont, Tx.Font)
        End Function
        Private Sub SetStyle(style As FontStyle, onOff As Boolean)
            Dim f = CurrentFont()
            Tx.SelectionFont = New Font(f, If(onOff, f.Style Or style, f.Style And Not style))
        End Sub
        Public Property FontName As String
            Get
                Return CurrentFont().Name
            End Get
            Set(value As String)
                Dim f = CurrentFont()
                Tx.SelectionFont = New Font(value, f.Size, f.Style)
            End Set
        End Property
        ''' <summary>In twips (1/20 point).</summary>
        Public Property FontSize As Integer
            Get
                Return CInt(CurrentFont().SizeInPoints * 20)
            End Get
            Set(value As Integer)
                Dim f = CurrentFont()
                Tx.SelectionFont = New Font(f.FontFamily, Math.Max(1, value / 20.0F), f.Style)
            End Set
        End Property
        Public Property Bold As Boolean
            Get
                Return CurrentFont().Bold
            End Get
            Set(value As Boolean)
                SetStyle(FontStyle.Bold, value)
            End Set
        End Property
        Public Property Italic As Boolean
            Get
                Return CurrentFont().Italic
            End Get
            Set(value As Boolean)
                SetStyle(FontStyle.Italic, value)
            End Set
        End Property
        Public Property Underline As FontUnderlineStyle
            Get
                Return If(CurrentFont().Underline, FontUnderlineStyle.Single, FontUnderlineStyle.None)
            End Get
            Set(value As FontUnderlineStyle)
                SetStyle(FontStyle.Underline, value <> FontUnderlineStyle.None)
            End Set
        End Property
    End Class

    Partial Public Class TextControl
        Inherits RichTextBox

        Public Event Changed As EventHandler
        Public Event HypertextLinkClicked As EventHandler(Of HypertextLinkEventArgs)
        Public Event ImageCreated As EventHandler(Of ImageEventArgs)
        Public Event ImageMoved As EventHandler(Of ImageEventArgs)

        Public Property ViewMode As ViewMode
        Public Property SpellChecker As Proofing.TXSpellChecker
        Public Property IsSpellCheckingEnabled As Boolean
        Public ReadOnly Property PageSize As New PageSize
        Public ReadOnly Property Selection As Selection
        Public ReadOnly Property HypertextLinks As FieldCollection(Of HypertextLink)
        Public ReadOnly Property DocumentLinks As FieldCollection(Of DocumentLink)
        Public ReadOnly Property Images As ImageCollection
        Public ReadOnly Property Tables As TableCollection
        Private m_EditMode As EditMode

        Public Sub New()
            Selection = New Selection(Me)
            HypertextLinks = New FieldCollection(Of HypertextLink)(Me)
            DocumentLinks = New FieldCollection(Of DocumentLink)(Me)
            Images = New ImageCollection(Me)
            Tables = New TableCollection(Me)
        End Sub

        Public Property EditMode As EditMode
            Get
                Return m_EditMode
            End Get
            Set(value As EditMode)
                m_EditMode = value
                Me.ReadOnly = value <> EditMode.Edit
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent Changed(Me, e)
        End Sub

        Friend Sub RaiseImageCreated(img As Image)
            RaiseEvent ImageCreated(Me, New ImageEventArgs(img))
        End Sub

        Public Function CanRedo() As Boolean
            Return MyBase.CanRedo
        End Function
        Public ReadOnly Property CanCopy As Boolean
            Get
                Return SelectionLength > 0
            End Get
        End Property
        Public ReadOnly Property CanPaste As Boolean
            Get
                Return Clipboard.ContainsText()
            End Get
        End Property

        ''' <summary>Writes the text into a string: plain, RTF, or HTML made from the plain text.</summary>
        Public Overloads Sub Save(ByRef target As String, type As StringStreamType)
            Select Case type
                Case StringStreamType.RichTextFormat
                    target = Rtf
                Case StringStreamType.HTMLFormat
                    target = ToHtml(Text)
                Case Else
                    target = Text
            End Select
        End Sub

        Public Overloads Sub Save(fileName As String, type As StreamType)
            Dim s As String = Nothing
            Save(s, CType(type, StringStreamType))
            File.WriteAllText(fileName, s)
        End Sub

        ''' <summary>Reads the text from a string: plain, RTF, or HTML (its tags dropped, line breaks kept).</summary>
        Public Overloads Sub Load(source As String, type As StringStreamType)
            If source Is Nothing Then source = ""
            Select Case type
                Case StringStreamType.RichTextFormat
                    If source.StartsWith("{\rtf") Then Rtf = source Else Text = source
                Case StringStreamType.HTMLFormat
                    Text = FromHtml(source)
                Case Else
                    Text = source
            End Select
        End Sub

        Public Overloads Sub Load(fileName As String, type As StreamType)
            Load(File.ReadAllText(fileName), CType(type, StringStreamType))
        End Sub

        Public Shared Function ToHtml(plain As String) As String
            Dim body = Net.WebUtility.HtmlEncode(If(plain, "")).Replace(vbCrLf, vbLf).Replace(vbLf, "<br>" & vbCrLf)
            Return "<html><body>" & body & "</body></html>"
        End Function

        Public Shared Function FromHtml(html As String) As String
            Dim s = Regex.Replace(html, "<br\s*/?>|</p>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<[^>]*>", "")
            s = Net.WebUtility.HtmlDecode(s).Replace(vbCrLf, vbLf)
            Return s.Trim(ChrW(13), ChrW(10)).Replace(vbLf, vbCrLf)
        End Function

        ''' <summary>Prints the text on the default printer.</summary>
        Public Overloads Sub Print(docName As String)
            Dim doc As New Printing.PrintDocument With {.DocumentName = docName}
            AddHandler doc.PrintPage, Sub(s, e) e.Graphics.DrawString(Text, Font, Brushes.Black, e.MarginBounds)
            doc.Print()
        End Sub

        ''' <summary>Asks for a word and selects its next place in the text.</summary>
        Public Overloads Sub Find()
            Dim word = InputBox("Find what:", "Find")
            If word = "" Then Return
            Dim at = MyBase.Find(word, Math.Min(SelectionStart + SelectionLength, TextLength), RichTextBoxFinds.None)
            If at < 0 Then at = MyBase.Find(word, 0, RichTextBoxFinds.None)
        End Sub

        Public Sub TableFormatDialog()
        End Sub
    End Class

    ''' <summary>An image placed in the text.</summary>
    Public Class Image
        Public Property FileName As String = ""
        Public Property ID As Integer
        Public Property Name As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property ExportFileName As String = ""
        Public Property ExportFilterIndex As Integer
        Public Property Sizeable As Boolean
        Public Property SaveMode As ImageSaveMode
        Public Property InsertionMode As ImageInsertionMode = ImageInsertionMode.DisplaceText
        Public Sub New()
        End Sub
        Public Sub New(fileName As String)
            Me.FileName = fileName
        End Sub
    End Class

    Public Class FrameBaseCollection
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of Object)
        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
        Public Function GetEnumerator() As FrameBaseEnumerator
            Return New FrameBaseEnumerator(Items)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function

        Public Class FrameBaseEnumerator
            Implements IEnumerator
            Private ReadOnly Items As List(Of Object)
            Private Index As Integer = -1
            Friend Sub New(items As List(Of Object))
                Me.Items = items
            End Sub
            Public ReadOnly Property Current As Object Implements IEnumerator.Current
                Get
                    Return Items(Index)
                End Get
            End Property
            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                Index += 1
                Return Index < Items.Count
            End Function
            Public Sub Reset() Implements IEnumerator.Reset
                Index = -1
            End Sub
        End Class
    End Class

    ''' <summary>The images of a text; an added image shows as its file name in brackets.</summary>
    Public Class ImageCollection
        Inherits FrameBaseCollection
        Private ReadOnly Owner As TextControl
        Friend Sub New(owner As TextControl)
            Me.Owner = owner
        End Sub
        Public Function Add(img As Image, align As HorizontalAlignment, textPosition As Integer, mode As ImageInsertionMode) As Boolean
            If img.FileName = "" Then
                Using dlg As New OpenFileDialog With {.Filter = "Images|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files|*.*"}
                    If dlg.ShowDialog() <> DialogResult.OK Then Return False
                    img.FileName = dlg.FileName
                End Using
            End If
            img.InsertionMode = mode
            Items.Add(img)
            img.ID = Items.Count
            Owner.SelectedText = "[" & IO.Path.GetFileName(img.FileName) & "]"
            Owner.RaiseImageCreated(img)
            Return True
        End Function
        Public Function Remove(img As Image) As Boolean
            Return Items.Remove(img)
        End Function
    End Class

    Public Class TableCell
        Public Property Text As String = ""
        Public Function [Select]() As Boolean
            Return True
        End Function
    End Class

    Public Class TableRow
        Public Property Row As Integer
        Public Function [Select]() As Boolean
            Return True
        End Function
    End Class

    Public Class TableColumn
        Public Property Column As Integer
        Public Function [Select]() As Boolean
            Return True
        End Function
    End Class

    Public Class TableCellCollection
        Friend Table As Table
        Public ReadOnly Property CanRemove As Boolean
            Get
                Return Table.RowCount > 0
            End Get
        End Property
        Public Function Remove() As Boolean
            Return CanRemove
        End Function
        Public Function GetItem() As TableCell
            Return If(CanRemove, New TableCell, Nothing)
        End Function
    End Class

    Public Class TableRowCollection
        Friend Table As Table
        Public ReadOnly Property CanAdd As Boolean = True
        Public ReadOnly Property CanRemove As Boolean
            Get
                Return Table.RowCount > 1
            End Get
        End Property
        Public Function Add(position As TableAddPosition, count As Integer) As Boolean
            Table.RowCount += count
            Return True
        End Function
        Public Function Remove() As Boolean
            If Table.RowCount > 0 Then Table.RowCount -= 1
            Return True
        End Function
        Public Function GetItem() As TableRow
            Return New TableRow With {.Row = 1}
        End Function
    End Class

    Public Class TableColumnCollection
        Friend Table As Table
        Public ReadOnly Property CanAdd As Boolean = True
        Public ReadOnly Property CanRemove As Boolean
            Get
                Return Table.ColumnCount > 1
            End Get
        End Property
        Public Function Add(position As TableAddPosition) As Boolean
            Table.ColumnCount += 1
            Return True
        End Function
        Public Function Remove() As Boolean
            If Table.ColumnCount > 0 Then Table.ColumnCount -= 1
            Return True
        End Function
        Public Function GetItem() As TableColumn
            Return New TableColumn With {.Column = 1}
        End Function
    End Class

    ''' <summary>A table of the text, kept as its row and column counts.</summary>
    Public Class Table
        Public Property ID As Integer
        Public Property RowCount As Integer
        Public Property ColumnCount As Integer
        Public ReadOnly Property Rows As New TableRowCollection
        Public ReadOnly Property Columns As New TableColumnCollection
        Public ReadOnly Property Cells As New TableCellCollection
        Public ReadOnly Property CanSplit As Boolean
            Get
                Return RowCount > 1
            End Get
        End Property
        Public Sub New()
            Rows.Table = Me : Columns.Table = Me : Cells.Table = Me
        End Sub
        Public Function Split(position As TableAddPosition) As Boolean
            Return CanSplit
        End Function
        Public Function MergeCells() As Boolean
            Return True
        End Function
        Public Function SplitCells() As Boolean
            Return True
        End Function
        Public Function [Select]() As Boolean
            Return True
        End Function
    End Class

    Public Class TableCollection
        Implements IEnumerable
        Private ReadOnly Owner As TextControl
        Private ReadOnly Items As New List(Of Table)
        Public Property GridLines As Boolean = True
        Friend Sub New(owner As TextControl)
            Me.Owner = owner
        End Sub
        Public Function CanAdd() As Boolean
            Return Not Owner.ReadOnly
        End Function
        Public Function Add(rows As Integer, columns As Integer) As Boolean
            Items.Add(New Table With {.RowCount = rows, .ColumnCount = columns, .ID = Items.Count + 1})
            Return True
        End Function
        Public Function Add(rows As Integer, columns As Integer, id As Integer) As Boolean
            Items.Add(New Table With {.RowCount = rows, .ColumnCount = columns, .ID = id})
            Return True
        End Function
        ''' <summary>The table at the caret: here the last one added.</summary>
        Public Function GetItem() As Table
            Return If(Items.Count > 0, Items(Items.Count - 1), Nothing)
        End Function
        Public Function Remove() As Boolean
            If Items.Count = 0 Then Return False
            Items.RemoveAt(Items.Count - 1)
            Return True
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.GetEnumerator()
        End Function
    End Class

    ''' <summary>The tool bar above a text control: a plain strip.</summary>
    Public Class ButtonBar
        Inherits ToolStrip
        Public Sub New()
            MyBase.New(New ToolStripItem() {})
        End Sub
    End Class

End Namespace
