' Stand-in for the TX Text Control word-processing control: TextControl over a RichTextBox, loading and saving HTML, RTF and plain text.
Imports System.Text
Imports System.Text.RegularExpressions

Namespace TXTextControl

    ''' <summary>
    ''' The text lives in the RichTextBox. Links are kept as ranges of it and images as object characters
    ''' (U+FFFC), so that HTML loaded and saved again keeps its links and image references.
    ''' </summary>
    Partial Public Class TextControl
        Inherits RichTextBox

        Friend Const ObjectChar As Char = ChrW(&HFFFC)

        Public ReadOnly Property Selection As Selection
        Public ReadOnly Property HypertextLinks As New HypertextLinkCollection
        Public ReadOnly Property DocumentLinks As New DocumentLinkCollection
        Public ReadOnly Property Images As New ImageCollection
        Public ReadOnly Property Tables As TableCollection
        Public ReadOnly Property MisspelledWords As MisspelledWordCollection
        Public Property IsSpellCheckingEnabled As Boolean
        Public Property SpellChecker As Proofing.TXSpellChecker

        Public Event Changed As EventHandler
        Public Event HypertextLinkClicked As HypertextLinkEventHandler
        Public Event ImageCreated As ImageEventHandler
        Public Event ImageMoved As ImageEventHandler
        Public Event InputPositionChanged As EventHandler
        Public Event ImageClicked As ImageEventHandler
        Public Event ImageDeleted As ImageEventHandler
        Public Event ImageSized As ImageEventHandler
        Public Event TextFrameRightClicked(sender As Object, e As TextFrameEventArgs)

        Private _oldText As String = ""
        Private _loading As Boolean
        Private _buttonBar As ButtonBar
        Private _editMode As EditMode = EditMode.Edit

        Public Sub New()
            Selection = New Selection(Me)
            Tables = New TableCollection(Me)
            MisspelledWords = New MisspelledWordCollection(Me)
            HypertextLinks.Owner = Me
            DocumentLinks.Owner = Me
            Images.Owner = Me
            DetectUrls = False
            HideSelection = False
        End Sub

        ''' <summary>The formatting bar that acts on this control.</summary>
        Public Property ButtonBar As ButtonBar
            Get
                Return _buttonBar
            End Get
            Set(value As ButtonBar)
                _buttonBar = value
                If value IsNot Nothing Then value.TextControl = Me
            End Set
        End Property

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

        ''' <summary>True when the clipboard holds text or a picture that can be pasted.</summary>
        Public Shadows ReadOnly Property CanPaste As Boolean
            Get
                Return Not [ReadOnly] AndAlso (Clipboard.ContainsText() OrElse Clipboard.ContainsImage())
            End Get
        End Property

        Public Sub ResetContents()
            Clear()
        End Sub

        ''' <summary>Asks for a text and selects its next occurrence after the input position, from the
        ''' start again when there is none after it.</summary>
        Public Overloads Sub Find()
            Dim what As String = InputBox("Find what:", "Find", SelectedText)
            If what = "" Then Return
            Dim at As Integer = Find(what, Math.Min(TextLength, SelectionStart + SelectionLength), RichTextBoxFinds.None)
            If at < 0 Then at = Find(what, 0, RichTextBoxFinds.None)
            If at < 0 Then MessageBox.Show("""" & what & """ was not found.", "Find")
        End Sub

        Friend Sub OnImageCreated(e As ImageEventArgs)
            RaiseEvent ImageCreated(Me, e)
        End Sub

        Friend Sub ReplaceRange(start As Integer, length As Integer, text As String)
            Me.SelectionStart = start
            Me.SelectionLength = length
            Me.SelectedText = text
        End Sub

        ''' <summary>Keeps links and images in step with an edit: the changed region is what lies between the common start and end of the old and new text.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            Dim newText = Me.Text
            If Not _loading Then
                Dim p = 0
                Dim maxP = Math.Min(_oldText.Length, newText.Length)
                Do While p < maxP AndAlso _oldText(p) = newText(p)
                    p += 1
                Loop
                Dim s = 0
                Do While s < maxP - p AndAlso _oldText(_oldText.Length - 1 - s) = newText(newText.Length - 1 - s)
                    s += 1
                Loop
                Dim removed = _oldText.Substring(p, _oldText.Length - s - p)
                Dim firstImage = _oldText.Substring(0, p).Count(Function(c) c = ObjectChar)
                For i = 1 To removed.Count(Function(c) c = ObjectChar)
                    If firstImage < Images.Count Then Images.RemoveAt(firstImage)
                Next
                Dim delta = newText.Length - _oldText.Length
                HypertextLinks.Shift(p, delta)
                DocumentLinks.Shift(p, delta)
                Tables.Shift(p, delta)
            End If
            _oldText = newText
            MyBase.OnTextChanged(e)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If (ModifierKeys And Keys.Control) <> 0 Then
                Dim link = HypertextLinks.GetItem()
                If link IsNot Nothing Then RaiseEvent HypertextLinkClicked(Me, New HypertextLinkEventArgs(link))
            End If
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            MyBase.OnSelectionChanged(e)
            RaiseEvent InputPositionChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Loads a document file.</summary>
        Public Overloads Sub Load(path As String, type As StreamType)
            Select Case type
                Case StreamType.HTMLFormat
                    LoadHtml(IO.File.ReadAllText(path), IO.Path.GetDirectoryName(IO.Path.GetFullPath(path)))
                Case StreamType.RichTextFormat
                    ClearFields()
                    LoadFile(path, RichTextBoxStreamType.RichText)
                Case Else
                    ClearFields()
                    Me.Text = IO.File.ReadAllText(path)
            End Select
        End Sub

        ''' <summary>Loads a document from a string.</summary>
        Public Overloads Sub Load(text As String, type As StringStreamType)
            Select Case type
                Case StringStreamType.HTMLFormat
                    LoadHtml(text, Environment.CurrentDirectory)
                Case StringStreamType.RichTextFormat
                    ClearFields()
                    Me.Rtf = text
                Case Else
                    ClearFields()
                    Me.Text = text
            End Select
        End Sub

        ''' <summary>Saves the document to a file.</summary>
        Public Overloads Sub Save(path As String, type As StreamType)
            Select Case type
                Case StreamType.HTMLFormat
                    IO.File.WriteAllText(path, ToHtml())
                Case StreamType.RichTextFormat
                    SaveFile(path, RichTextBoxStreamType.RichText)
                Case Else
                    IO.File.WriteAllText(path, Me.Text.Replace(ObjectChar, ""))
            End Select
        End Sub

        ''' <summary>Saves the document to a string.</summary>
        Public Overloads Sub Save(ByRef text As String, type As StringStreamType)
            Select Case type
                Case StringStreamType.HTMLFormat
                    text = ToHtml()
                Case StringStreamType.RichTextFormat
                    text = Me.Rtf
                Case Else
                    text = Me.Text.Replace(ObjectChar, "")
            End Select
        End Sub

        Private Sub ClearFields()
            HypertextLinks.Clear()
            DocumentLinks.Clear()
            Images.Clear()
            Tables.Clear()
        End Sub

        Private Shared ReadOnly TokenPattern As New Regex("<!--.*?-->|<(?<close>/?)(?<tag>[a-zA-Z0-9]+)(?<attrs>[^>]*)>|(?<text>[^<]+)", RegexOptions.Singleline)

        Private Shared Function Attribute(attrs As String, name As String) As String
            Dim m = Regex.Match(attrs, "\b" & name & "\s*=\s*(?:""(?<v>[^""]*)""|'(?<v>[^']*)'|(?<v>[^\s>]+))", RegexOptions.IgnoreCase)
            Return If(m.Success, Net.WebUtility.HtmlDecode(m.Groups("v").Value), "")
        End Function

        ''' <summary>Reads HTML as text: block ends become line breaks, table cells tabs, links and images are kept.</summary>
        Private Sub LoadHtml(html As String, folder As String)
            ClearFields()
            html = Regex.Replace(html, "<(head|style|script|title)\b.*?</\1\s*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim sb As New StringBuilder
            Dim link As HypertextLink = Nothing
            Dim cellInRow = 0
            For Each m As Match In TokenPattern.Matches(html)
                If m.Groups("text").Success Then
                    Dim t = Regex.Replace(Net.WebUtility.HtmlDecode(m.Value.Replace(ChrW(160), " ")), "[\r\n\t ]+", " ")
                    If t = " " AndAlso (sb.Length = 0 OrElse sb(sb.Length - 1) = vbLf OrElse sb(sb.Length - 1) = " "c) Then Continue For
                    sb.Append(t.Replace("&nbsp;", " "))
                    Continue For
                End If
                If Not m.Groups("tag").Success Then Continue For
                Dim tag = m.Groups("tag").Value.ToLowerInvariant()
                Dim closing = m.Groups("close").Value = "/"
                Select Case tag
                    Case "br"
                        sb.Append(vbLf)
                    Case "p", "div", "li", "h1", "h2", "h3", "h4", "h5", "h6", "table"
                        If closing AndAlso sb.Length > 0 AndAlso sb(sb.Length - 1) <> vbLf Then sb.Append(vbLf)
                    Case "tr"
                        If closing Then sb.Append(vbLf) Else cellInRow = 0
                    Case "td", "th"
                        If Not closing Then
                            If cellInRow > 0 Then sb.Append(vbTab)
                            cellInRow += 1
                        End If
                    Case "a"
                        If Not closing Then
                            Dim href = Attribute(m.Groups("attrs").Value, "href")
                            If href <> "" Then link = New HypertextLink With {.Owner = Me, .Target = href, .Start = sb.Length + 1}
                        ElseIf link IsNot Nothing Then
                            link.Length = sb.Length + 1 - link.Start
                            If link.Length > 0 Then HypertextLinks.Add(link)
                            link = Nothing
                        End If
                    Case "img"
                        Dim src = Attribute(m.Groups("attrs").Value, "src")
                        Dim file = src
                        If Not Regex.IsMatch(src, "^[a-zA-Z][a-zA-Z0-9+.-]+:") AndAlso Not IO.Path.IsPathRooted(src) Then file = IO.Path.Combine(folder, src)
                        Images.Add(New Image With {.FileName = file, .Source = src})
                        sb.Append(ObjectChar)
                End Select
            Next
            _loading = True
            Try
                Me.Text = sb.ToString().TrimEnd(" "c, ControlChars.Lf)
            Finally
                _loading = False
            End Try
        End Sub

        ''' <summary>Writes the text as HTML, with its links and images.</summary>
        Private Function ToHtml() As String
            Dim t = Me.Text
            Dim starts As New Dictionary(Of Integer, List(Of HypertextLink))
            Dim ends As New Dictionary(Of Integer, Integer)
            For Each l In HypertextLinks
                If Not starts.ContainsKey(l.Start - 1) Then starts(l.Start - 1) = New List(Of HypertextLink)
                starts(l.Start - 1).Add(l)
                Dim e = l.Start - 1 + l.Length
                ends(e) = If(ends.ContainsKey(e), ends(e), 0) + 1
            Next
            Dim sb As New StringBuilder("<html><body>" & vbCrLf)
            Dim image = 0
            For i = 0 To t.Length
                If ends.ContainsKey(i) Then
                    For k = 1 To ends(i)
                        sb.Append("</a>")
                    Next
                End If
                If starts.ContainsKey(i) Then
                    For Each l In starts(i)
                        sb.Append("<a href=""" & Net.WebUtility.HtmlEncode(l.Target) & """>")
                    Next
                End If
                If i = t.Length Then Exit For
                Select Case t(i)
                    Case ObjectChar
                        If image < Images.Count Then
                            Dim img = Images(image)
                            sb.Append("<img src=""" & Net.WebUtility.HtmlEncode(If(img.Source <> "", img.Source, img.FileName)) & """>")
                        End If
                        image += 1
                    Case ControlChars.Lf
                        sb.Append("<br>" & vbCrLf)
                    Case ControlChars.Cr
                    Case Else
                        sb.Append(Net.WebUtility.HtmlEncode(t(i).ToString()))
                End Select
            Next
            sb.Append(vbCrLf & "</body></html>")
            Return sb.ToString()
        End Function

        ''' <summary>Shows the size of the table at the input position.</summary>
        Public Sub TableFormatDialog()
            Dim t = Tables.GetItem()
            If t Is Nothing Then Return
            MessageBox.Show(Me, "Table: " & t.Rows.Count & " rows, " & t.Columns.Count & " columns.", "Table")
        End Sub
    End Class

    ''' <summary>The selected text of a TextControl, or the input position when nothing is selected.</summary>
    Public Class Selection
        Private ReadOnly _tx As TextControl

        Friend Sub New(tx As TextControl)
            _tx = tx
        End Sub

        Public Property Start As Integer
            Get
                Return _tx.SelectionStart
            End Get
            Set(value As Integer)
                _tx.SelectionStart = Math.Max(0, value)
            End Set
        End Property

        Public Property Length As Integer
            Get
                Return _tx.SelectionLength
            End Get
            Set(value As Integer)
                _tx.SelectionLength = Math.Max(0, value)
            End Set
        End Property

        Public Property Text As String
            Get
                Return _tx.SelectedText
            End Get
            Set(value As String)
                _tx.SelectedText = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _tx.SelectionColor
            End Get
            Set(value As Color)
                _tx.SelectionColor = value
            End Set
        End Property

        Public Property TextBackColor As Color
            Get
                Return _tx.SelectionBackColor
            End Get
            Set(value As Color)
                _tx.SelectionBackColor = value
            End Set
        End Property

        Public Property Underline As FontUnderlineStyle
            Get
                Dim f = _tx.SelectionFont
                Return If(f IsNot Nothing AndAlso f.Underline, FontUnderlineStyle.Single, FontUnderlineStyle.None)
            End Get
            Set(value As FontUnderlineStyle)
                SetStyle(FontStyle.Underline, value <> FontUnderlineStyle.None)
            End Set
        End Property

        Public Property Bold As Boolean
            Get
                Dim f = _tx.SelectionFont
                Return f IsNot Nothing AndAlso f.Bold
            End Get
            Set(value As Boolean)
                SetStyle(FontStyle.Bold, value)
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Dim f = _tx.SelectionFont
                Return f IsNot Nothing AndAlso f.Italic
            End Get
            Set(value As Boolean)
                SetStyle(FontStyle.Italic, value)
            End Set
        End Property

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

        Private Sub SetStyle(style As FontStyle, enable As Boolean)
            Dim f = If(_tx.SelectionFont, _tx.Font)
            Dim s = If(enable, f.Style Or style, f.Style And Not style)
            _tx.SelectionFont = New Font(f, s)
        End Sub
    End Class

End Namespace
