' Stand-in for the TXTextControl control (members 004 RalvoZo calls beyond 006's): view and edit modes, page size,
' printing, find, clipboard state, the selection's font, and the image enumerator type.
Namespace TXTextControl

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

    ''' <summary>The page of the document; the callers set its width.</summary>
    Public Class PageSize
        Public Property Width As Single = 850
        Public Property Height As Single = 1100
    End Class

    Partial Public Class TextControl
        Public Property ViewMode As ViewMode
        Public ReadOnly Property PageSize As New PageSize
        Private _editMode As EditMode

        ''' <summary>Anything but Edit makes the text read-only.</summary>
        Public Property EditMode As EditMode
            Get
                Return _editMode
            End Get
            Set(value As EditMode)
                _editMode = value
                Me.ReadOnly = value <> EditMode.Edit
            End Set
        End Property

        Public ReadOnly Property CanCopy As Boolean
            Get
                Return SelectionLength > 0
            End Get
        End Property

        Public Overloads Function CanPaste() As Boolean
            Return Not Me.ReadOnly AndAlso Clipboard.ContainsText()
        End Function

        ''' <summary>Asks for a word and selects its next place in the text, from the start again when not found after the caret.</summary>
        Public Overloads Sub Find()
            Dim word = InputBox("Find what:", "Find")
            If word = "" Then Return
            If MyBase.Find(word, Math.Min(SelectionStart + SelectionLength, TextLength), RichTextBoxFinds.None) < 0 Then MyBase.Find(word, 0, RichTextBoxFinds.None)
        End Sub

        ''' <summary>Prints the plain text on the default printer, page after page.</summary>
        Public Sub Print(documentName As String)
            Dim rest As String = Text
            Using doc As New Printing.PrintDocument With {.DocumentName = documentName}
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim chars, lines As Integer
                                              e.Graphics.MeasureString(rest, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, chars, lines)
                                              e.Graphics.DrawString(rest, Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
                                              rest = rest.Substring(Math.Min(chars, rest.Length))
                                              e.HasMorePages = rest.Length > 0 AndAlso chars > 0
                                          End Sub
                doc.Print()
            End Using
        End Sub
    End Class

    Partial Public Class Selection
        Private Function CurrentFont() As Font
            Return If(_tx.SelectionFont, _tx.Font)
        End Function

        Public Property FontName As String
            Get
                Return CurrentFont().Name
            End Get
            Set(value As String)
                Dim f = CurrentFont()
                _tx.SelectionFont = New Font(value, f.Size, f.Style)
            End Set
        End Property

        ''' <summary>In twips (1/20 point), so 220 is 11 pt.</summary>
        Public Property FontSize As Integer
            Get
                Return CInt(CurrentFont().SizeInPoints * 20)
            End Get
            Set(value As Integer)
                Dim f = CurrentFont()
                _tx.SelectionFont = New Font(f.FontFamily, Math.Max(1, value) / 20.0F, f.Style)
            End Set
        End Property
    End Class

    Public Class FrameBaseCollection
        ''' <summary>Walks a copy of the images, so that removing one while walking is safe.</summary>
        Public Class FrameBaseEnumerator
            Implements IEnumerator
            Private ReadOnly _items As List(Of Object)
            Private _index As Integer = -1
            Friend Sub New(items As IEnumerable)
                _items = items.Cast(Of Object).ToList()
            End Sub
            Public ReadOnly Property Current As Object Implements IEnumerator.Current
                Get
                    Return _items(_index)
                End Get
            End Property
            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                _index += 1
                Return _index < _items.Count
            End Function
            Public Sub Reset() Implements IEnumerator.Reset
                _index = -1
            End Sub
        End Class
    End Class

    Partial Public Class ImageCollection
        Public Shadows Function GetEnumerator() As FrameBaseCollection.FrameBaseEnumerator
            Return New FrameBaseCollection.FrameBaseEnumerator(Items)
        End Function
    End Class

End Namespace
