' Stand-in for the TX Text Control word-processing control: the members only 002 calls (page setup, view and
' edit modes, rulers, printing, font of the selection, load/save settings, image enumerator, spell-check options).
Imports System.Drawing.Printing
Imports System.IO

Namespace TXTextControl

    Public Enum ViewMode
        Normal = 0
        PageView = 1
        Draft = 2
        PrintLayout = 3
        WebView = 4
        NormalMultiPage = 5
    End Enum

    Public Enum EditMode
        Edit = 0
        ReadAndSelect = 1
        [ReadOnly] = 2
    End Enum

    Public Enum MeasuringUnit
        Twips = 0
        Inch = 1
        Centimeter = 2
        Point = 3
        Millimeter = 4
    End Enum

    ''' <summary>Border styles with the values of the Windows Forms ones, which the control takes.</summary>
    Public Enum BorderStyle
        None = 0
        FixedSingle = 1
        Fixed3D = 2
    End Enum

    ''' <summary>Page margins in the control's PageUnit.</summary>
    Public Class PageMargins
        Public Property Left As Double
        Public Property Right As Double
        Public Property Top As Double
        Public Property Bottom As Double
    End Class

    ''' <summary>Page size in the control's PageUnit.</summary>
    Public Class PageSize
        Public Property Width As Double
        Public Property Height As Double
    End Class

    ''' <summary>What a document keeps besides its text: its title and page setup.</summary>
    Public Class LoadSettings
        Public Property DocumentTitle As String = ""
        Public Property PageMargins As New PageMargins
        Public Property PageSize As New PageSize
    End Class

    Public Class SaveSettings
        Public Property DocumentTitle As String = ""
        Public Property ImageCompressionQuality As Integer = 100
        Public Property PageMargins As New PageMargins
        Public Property PageSize As New PageSize
    End Class

    Public Class TextFrameEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>A horizontal or vertical ruler drawn in tenths of its length.</summary>
    Public Class RulerBar
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim horizontal As Boolean = Width >= Height
            Dim length As Integer = If(horizontal, Width, Height)
            For i As Integer = 0 To 10
                Dim p As Integer = i * (length - 1) \ 10
                Dim tick As Integer = If(horizontal, Height, Width) \ 2
                If horizontal Then e.Graphics.DrawLine(SystemPens.ControlText, p, Height - tick, p, Height) Else e.Graphics.DrawLine(SystemPens.ControlText, Width - tick, p, Width, p)
            Next
        End Sub
    End Class

    Partial Public Class FrameBaseCollection
        ''' <summary>Steps through a control's images.</summary>
        Public Class FrameBaseEnumerator
            Implements IEnumerator(Of Image)

            Private ReadOnly _items As IList(Of Image)
            Private _pos As Integer = -1

            Friend Sub New(items As IList(Of Image))
                _items = items
            End Sub

            Public ReadOnly Property Current As Image Implements IEnumerator(Of Image).Current
                Get
                    Return If(_pos >= 0 AndAlso _pos < _items.Count, _items(_pos), Nothing)
                End Get
            End Property

            Private ReadOnly Property CurrentObject As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                _pos += 1
                Return _pos < _items.Count
            End Function

            Public Sub Reset() Implements IEnumerator.Reset
                _pos = -1
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Class

    Partial Public Class ImageCollection
        Public Shadows Function GetEnumerator() As FrameBaseCollection.FrameBaseEnumerator
            Return New FrameBaseCollection.FrameBaseEnumerator(Items)
        End Function
    End Class

    Partial Public Class Selection
        ''' <summary>Font size of the selection in twips (twentieths of a point).</summary>
        Public Property FontSize As Integer
            Get
                Dim f As Font = _tx.SelectionFont
                Return If(f Is Nothing, 0, CInt(Math.Round(f.SizeInPoints * 20)))
            End Get
            Set(value As Integer)
                If value <= 0 Then Return
                Dim f As Font = If(_tx.SelectionFont, _tx.Font)
                _tx.SelectionFont = New Font(f.FontFamily, value / 20.0F, f.Style, GraphicsUnit.Point)
            End Set
        End Property

        Public Property FontName As String
            Get
                Dim f As Font = _tx.SelectionFont
                Return If(f Is Nothing, "", f.FontFamily.Name)
            End Get
            Set(value As String)
                Dim f As Font = If(_tx.SelectionFont, _tx.Font)
                _tx.SelectionFont = New Font(value, f.SizeInPoints, f.Style, GraphicsUnit.Point)
            End Set
        End Property
    End Class

    Partial Public Class TextControl
        Public Event InputPositionChanged As EventHandler
        Public Event ImageClicked As ImageEventHandler
        Public Event ImageDeleted As ImageEventHandler
        Public Event ImageSized As ImageEventHandler
        Public Event TextFrameRightClicked(sender As Object, e As TextFrameEventArgs)

        Private _editMode As EditMode = EditMode.Edit

        Public Property PageMargins As New PageMargins With {.Left = 10, .Right = 10, .Top = 10, .Bottom = 10}
        Public Property PageSize As New PageSize With {.Width = 210, .Height = 297}
        Public Property PageUnit As MeasuringUnit = MeasuringUnit.Millimeter
        Public Property ViewMode As ViewMode = ViewMode.Normal
        Public Property DocumentTargetMarkers As Boolean
        Public Property RulerBar As RulerBar
        Public Property VerticalRulerBar As RulerBar

        Public Property AllowDrag As Boolean
            Get
                Return AllowDrop
            End Get
            Set(value As Boolean)
                AllowDrop = value
            End Set
        End Property

        ''' <summary>Read-only modes make the text box read-only.</summary>
        Public Property EditMode As EditMode
            Get
                Return _editMode
            End Get
            Set(value As EditMode)
                _editMode = value
                [ReadOnly] = value <> EditMode.Edit
            End Set
        End Property

        Public ReadOnly Property CanCopy As Boolean
            Get
                Return SelectionLength > 0
            End Get
        End Property

        Public Sub ResetContents()
            Clear()
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            MyBase.OnSelectionChanged(e)
            RaiseEvent InputPositionChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Loads a document and the title and page setup saved beside it (file.settings).</summary>
        Public Overloads Sub Load(path As String, type As StreamType, settings As LoadSettings)
            Load(path, type)
            Dim side As String = path & ".settings"
            If settings Is Nothing OrElse Not File.Exists(side) Then Return
            Dim v() As String = File.ReadAllLines(side)
            If v.Length < 7 Then Return
            settings.DocumentTitle = v(0)
            settings.PageSize = New PageSize With {.Width = Val(v(1)), .Height = Val(v(2))}
            settings.PageMargins = New PageMargins With {.Left = Val(v(3)), .Right = Val(v(4)), .Top = Val(v(5)), .Bottom = Val(v(6))}
        End Sub

        Public Overloads Sub Save(path As String, type As StreamType, settings As SaveSettings)
            Save(path, type)
            If settings Is Nothing Then Return
            Dim inv = Globalization.CultureInfo.InvariantCulture
            File.WriteAllLines(path & ".settings", {settings.DocumentTitle,
                settings.PageSize.Width.ToString(inv), settings.PageSize.Height.ToString(inv),
                settings.PageMargins.Left.ToString(inv), settings.PageMargins.Right.ToString(inv),
                settings.PageMargins.Top.ToString(inv), settings.PageMargins.Bottom.ToString(inv)})
        End Sub

        ''' <summary>Prints the text on the default printer, one page after another.</summary>
        Public Sub Print(documentName As String)
            Dim lines() As String = Lines
            Dim index As Integer = 0
            Using doc As New PrintDocument()
                doc.DocumentName = documentName
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim y As Single = e.MarginBounds.Top
                        Do While index < lines.Length AndAlso y + Font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(lines(index), Font, Brushes.Black, e.MarginBounds.Left, y)
                            y += Font.GetHeight(e.Graphics)
                            index += 1
                        Loop
                        e.HasMorePages = index < lines.Length
                    End Sub
                doc.Print()
            End Using
        End Sub
    End Class
End Namespace

Namespace TXTextControl.Proofing

    Public Class UserDictionaryWordAddedEventArgs
        Inherits EventArgs

        Public ReadOnly Property Word As String

        Public Sub New(word As String)
            Me.Word = word
        End Sub
    End Class

    Partial Public Class TXSpellChecker
        Public Event UserDictionaryWordAdded(sender As Object, e As UserDictionaryWordAddedEventArgs)

        Public Property Language As String = ""

        ''' <summary>Shows the checker's options: its dictionaries and the number of suggestions.</summary>
        Public Sub OptionsDialog()
            Dim names As String = String.Join(vbCrLf, Dictionaries.Select(Function(d) d.GetType().Name))
            MessageBox.Show("Dictionaries:" & vbCrLf & If(names = "", "(none)", names) & vbCrLf & vbCrLf & "Suggestions shown: " & MaxSuggestions, "Spelling options")
        End Sub
    End Class
End Namespace

Namespace TXTextControl
    Partial Public Class TextControl
        ''' <summary>True when the clipboard holds text or a picture that can be pasted.</summary>
        Public Shadows ReadOnly Property CanPaste As Boolean
            Get
                Return Not [ReadOnly] AndAlso (Clipboard.ContainsText() OrElse Clipboard.ContainsImage())
            End Get
        End Property

        ''' <summary>Asks for a text and selects its next occurrence after the input position, from the
        ''' start again when there is none after it.</summary>
        Public Overloads Sub Find()
            Dim what As String = InputBox("Find what:", "Find", SelectedText)
            If what = "" Then Return
            Dim at As Integer = Find(what, Math.Min(TextLength, SelectionStart + SelectionLength), RichTextBoxFinds.None)
            If at < 0 Then at = Find(what, 0, RichTextBoxFinds.None)
            If at < 0 Then MessageBox.Show("""" & what & """ was not found.", "Find")
        End Sub
    End Class
End Namespace
