' Stand-in for GrapeCity.ActiveReports.SectionReport, the section-report engine (which can't be had). Run() goes
' through the report's event cycle: ReportStart, DataInitialize, then FetchData per record until its EOF (EOF starts
' True on each call; when the first call leaves it unset, or there is no FetchData handler, the Detail prints once
' with what its controls hold), with Format, BeforePrint and AfterPrint for every section it prints: report header
' (above the first page header), group headers before the first record, Detail per record (in columns where
' ColumnCount says so), group footers after the last, report footer, and PageStart, page header, page footer,
' PageEnd around every page (the page header formatted at the page's start, its BeforePrint and printing once the
' page's Details are done), breaking pages where the next section does not fit. A SubReport runs its own report
' each time its section prints. Each printed control's text and place is recorded in Document's pages; no drawing.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports

    ''' <summary>Paper size and margins of a report, in inches.</summary>
    Public Class PageSettings
        Public Property PaperWidth As Single = 8.5
        Public Property PaperHeight As Single = 11
        Private _paperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ''' <summary>The paper; a standard kind the reports choose sets PaperWidth and PaperHeight (upright, in inches, from its size in mm).</summary>
        Public Property PaperKind As System.Drawing.Printing.PaperKind
            Get
                Return _paperKind
            End Get
            Set(value As System.Drawing.Printing.PaperKind)
                _paperKind = value
                Dim size As SizeF
                Select Case value
                    Case System.Drawing.Printing.PaperKind.A3 : size = New SizeF(297, 420)
                    Case System.Drawing.Printing.PaperKind.A4 : size = New SizeF(210, 297)
                    Case System.Drawing.Printing.PaperKind.A5 : size = New SizeF(148, 210)
                    Case System.Drawing.Printing.PaperKind.Letter : size = New SizeF(215.9, 279.4)
                    Case System.Drawing.Printing.PaperKind.Legal : size = New SizeF(215.9, 355.6)
                    Case System.Drawing.Printing.PaperKind.DLEnvelope : size = New SizeF(110, 220)
                    Case Else : Return
                End Select
                PaperWidth = size.Width / 25.4! : PaperHeight = size.Height / 25.4!
            End Set
        End Property
        Public Property PaperSize As System.Drawing.Printing.PaperSize
        Public Property Orientation As PageOrientation
        Public Property MirrorMargins As Boolean
        Public Property Gutter As Single
        Public ReadOnly Property Margins As New Margins()
    End Class

    Public Class Margins
        Public Property Left As Single = 1
        Public Property Right As Single = 1
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
    End Class

    ''' <summary>Thrown when a report's data cannot be read.</summary>
    Public Class ReportDataException
        Inherits Exception
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class SectionReport
        Inherits Component
        Implements ISupportInitialize

        Public Enum ReportState
            Ready
            InProgress
            Completed
        End Enum

        Public Class FetchEventArgs
            Inherits EventArgs
            ''' <summary>True ends the run: no record is printed for this call.</summary>
            Public Property EOF As Boolean
                Get
                    Return _eof
                End Get
                Set(value As Boolean)
                    _eof = value
                    Given = True
                End Set
            End Property
            Private _eof As Boolean = True
            ''' <summary>Whether a handler set EOF (one that never does, as an empty one, leaves the Detail to print once).</summary>
            Friend Given As Boolean
        End Class

        Public Delegate Sub FetchEventHandler(sender As Object, eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event PageStart As EventHandler
        Public Event PageEnd As EventHandler
        Public Event ReportEnd As EventHandler

        Public Property Name As String = ""
        Public Property PrintWidth As Single = 6.5
        Public Property MasterReport As Boolean
        Public Property Script As String = ""
        Public Property ScriptLanguage As String = ""
        Public Property UserData As Object
        Public Property Watermark As Image
        Public Property WatermarkAlignment As PictureAlignment
        Public Property WatermarkSizeMode As SizeModes
        Public Property WatermarkPrintOnPages As String = ""
        Public ReadOnly Property Sections As New SectionCollection()
        Public ReadOnly Property PageSettings As New PageSettings()
        Public ReadOnly Property StyleSheet As New DDCssLib.StyleSheet()
        Public ReadOnly Property State As ReportState = ReportState.Ready
        Public ReadOnly Property PageNumber As Integer
        Public Property Document As New SectionDocument()

        Private _cancelled As Boolean
        Private _page As Page
        Private _y As Single
        Private _embedded As Boolean
        Private _printingPageFooter As Boolean

        ''' <summary>Runs the report into Document.</summary>
        Public Sub Run()
            Run(True)
        End Sub

        Public Sub Run(syncDocument As Boolean)
            _embedded = False
            RunCycle()
        End Sub

        ''' <summary>Stops a run after the record being printed.</summary>
        Public Sub Cancel()
            _cancelled = True
        End Sub

        Public Sub [Stop]()
            _cancelled = True
        End Sub

        ''' <summary>Clears the document so the next Run starts over.</summary>
        Public Sub Restart()
            _Document = New SectionDocument()
            _State = ReportState.Ready
        End Sub

        Private Sub RunCycle()
            _cancelled = False
            _Document = New SectionDocument() With {.Name = Name}
            _State = ReportState.InProgress
            _PageNumber = 0
            _page = Nothing
            _pageHeaders.Clear()
            Try
                RaiseEvent ReportStart(Me, EventArgs.Empty)
                RaiseEvent DataInitialize(Me, EventArgs.Empty)
                _inReportHeader = True
                StartPage()
                For Each s In Sections.OfType(Of ReportHeader)()
                    PrintSection(s)
                Next
                _inReportHeader = False
                PrintPageHeader()
                Dim details = Sections.OfType(Of Detail)().FirstOrDefault()
                Dim records = 0
                Do Until _cancelled
                    Dim e As New FetchEventArgs()
                    RaiseEvent FetchData(Me, e)
                    If e.EOF AndAlso (records > 0 OrElse e.Given) Then Exit Do
                    If records = 0 Then
                        For Each s In Sections.OfType(Of GroupHeader)()
                            PrintSection(s)
                        Next
                    End If
                    records += 1
                    If details IsNot Nothing Then PrintDetail(details)
                    If e.EOF Then Exit Do
                Loop
                If _column > 0 AndAlso details.ColumnDirection = ColumnDirection.AcrossDown Then _y += _lastDetailHeight
                _column = 0
                If records > 0 Then
                    For Each s In Sections.OfType(Of GroupFooter)()
                        PrintSection(s)
                    Next
                End If
                For Each s In Sections.OfType(Of ReportFooter)()
                    PrintSection(s)
                Next
                If Document.Pages.Count > 1 AndAlso _page.Items.Count = 0 AndAlso _y <= _topOfDetails Then ' a break after the last section leaves a page with nothing on it: it is not printed
                    Document.Pages.Remove(_page) : _PageNumber -= 1 : _page = Nothing
                End If
                EndPage()
                RaiseEvent ReportEnd(Me, EventArgs.Empty)
            Finally
                _State = ReportState.Completed
            End Try
        End Sub

        ''' <summary>Runs the report inside a parent's SubReport control and returns what it printed and its height.</summary>
        Friend Function RunEmbedded(width As Single) As Page
            _embedded = True
            PageSettings.Margins.Top = 0 : PageSettings.Margins.Bottom = 0 : PageSettings.Margins.Left = 0 : PageSettings.Margins.Right = 0
            RunCycle()
            Dim p = If(Document.Pages.Count > 0, Document.Pages(0), New Page())
            p.WidthInches = width
            p.HeightInches = _y
            Return p
        End Function

        Private ReadOnly Property Bottom As Single
            Get
                Dim footer = 0.0!
                If Not _printingPageFooter Then
                    For Each s In Sections.OfType(Of PageFooter)()
                        If s.Visible Then footer += s.Height
                    Next
                End If
                Return If(_embedded, Single.MaxValue / 4, PaperSize.Height) - PageSettings.Margins.Bottom - footer ' the page as it lies, landscape too
            End Get
        End Property

        Private ReadOnly Property PaperSize As SizeF
            Get
                If PageSettings.Orientation = PageOrientation.Landscape AndAlso PageSettings.PaperHeight > PageSettings.PaperWidth Then
                    Return New SizeF(PageSettings.PaperHeight, PageSettings.PaperWidth)
                End If
                Return New SizeF(PageSettings.PaperWidth, PageSettings.PaperHeight)
            End Get
        End Property

        Private _topOfDetails As Single
        Private _column As Integer
        Private _lastDetailHeight As Single
        Private _inReportHeader As Boolean
        Private _pageHeaderDone As Boolean
        Private ReadOnly _pageHeaders As New List(Of KeyValuePair(Of PageHeader, Single))
        Private _pageHeaderAt As Integer

        Private Sub StartPage()
            _PageNumber += 1
            Dim size = PaperSize
            _page = New Page() With {.WidthInches = size.Width, .HeightInches = size.Height}
            Document.Pages.Add(_page)
            _y = PageSettings.Margins.Top
            _pageHeaderDone = False
            _topOfDetails = _y
            RaiseEvent PageStart(Me, EventArgs.Empty)
            If Not _inReportHeader Then PrintPageHeader()
        End Sub

        ''' <summary>Formats the page header once per page and keeps its room: at the top, or on the first page below the
        ''' report header. Its BeforePrint and its controls' values come at the page's end (EndPage), after its Details.</summary>
        Private Sub PrintPageHeader()
            If _pageHeaderDone Then Return
            _pageHeaderDone = True
            If Not _embedded Then
                _pageHeaderAt = _page.Items.Count
                For Each s In Sections.OfType(Of PageHeader)()
                    s.OnFormat()
                    If Not s.Visible Then Continue For
                    _pageHeaders.Add(New KeyValuePair(Of PageHeader, Single)(s, _y))
                    Dim none As New Dictionary(Of SubReport, Page)
                    _y += SectionHeight(s, none, MovesDown(s, none))
                Next
            End If
            _topOfDetails = _y
        End Sub

        Private Sub EndPage()
            If _page Is Nothing Then Return
            If Not _embedded Then
                Dim y = _y, items = _page.Items
                _page.Items = New List(Of PageItem)
                For Each h In _pageHeaders
                    _y = h.Value
                    PrintSection(h.Key, formatted:=True)
                Next
                _pageHeaders.Clear()
                items.InsertRange(_pageHeaderAt, _page.Items)
                _page.Items = items
                _y = y
                Dim footers = Sections.OfType(Of PageFooter)().ToList()
                _printingPageFooter = True
                _y = Bottom - footers.Where(Function(s) s.Visible).Sum(Function(s) s.Height)
                For Each s In footers
                    PrintSection(s)
                Next
                _printingPageFooter = False
            End If
            RaiseEvent PageEnd(Me, EventArgs.Empty)
        End Sub

        Private Sub NewPage()
            EndPage()
            StartPage()
        End Sub

        ''' <summary>Prints the Detail of one record, across or down its columns.</summary>
        Private Sub PrintDetail(d As Detail)
            If d.ColumnCount <= 1 Then
                PrintSection(d)
                Return
            End If
            Dim colWidth = (PrintWidth - d.ColumnSpacing * (d.ColumnCount - 1)) / d.ColumnCount
            Dim x = _column * (colWidth + d.ColumnSpacing)
            Dim top = _y
            Dim h = PrintSection(d, x)
            If h < 0 Then Return
            _lastDetailHeight = h
            If d.ColumnDirection = ColumnDirection.AcrossDown Then
                _column += 1
                If _column < d.ColumnCount Then _y = top Else _column = 0
            ElseIf _y + h > Bottom Then
                _column += 1
                If _column < d.ColumnCount Then _y = _topOfDetails Else _column = 0 : NewPage()
            End If
        End Sub

        ''' <summary>Formats and prints one section at the current place, returning its height (-1 when hidden).</summary>
        Private Function PrintSection(s As Section, Optional x As Single = 0, Optional formatted As Boolean = False) As Single
            If Not formatted Then s.OnFormat()
            If Not s.Visible Then Return -1
            If (s.NewPage = SectionReportModel.NewPage.Before OrElse s.NewPage = SectionReportModel.NewPage.BeforeAfter) AndAlso _y > _topOfDetails Then NewPage()
            Dim subPages As New Dictionary(Of SubReport, Page)
            For Each c In s.Controls.OfType(Of SubReport)()
                If c.Visible AndAlso c.Report IsNot Nothing Then subPages(c) = c.Report.RunEmbedded(c.Width)
            Next
            Dim down = MovesDown(s, subPages)
            Dim h = SectionHeight(s, subPages, down)
            s.OnBeforePrint()
            Dim isPageBand = TypeOf s Is PageHeader OrElse TypeOf s Is PageFooter
            If Not isPageBand AndAlso _y + h > Bottom AndAlso _y > _topOfDetails AndAlso (_column = 0 OrElse Not TypeOf s Is Detail) Then
                NewPage()
            End If
            Dim left = PageSettings.Margins.Left + x
            Dim top = _y
            For Each c In s.Controls
                If c.Visible AndAlso Not TypeOf c Is PageBreak AndAlso Not (TypeOf c Is SubReport AndAlso subPages.ContainsKey(DirectCast(c, SubReport))) Then
                    _page.Items.Add(ItemOf(c, left, top + down(c)))
                End If
            Next
            ' A sub report's items go below one another; one that does not fit starts a new page, and the rest of
            ' the section moves down with it.
            Dim shift = 0.0!, moved = False, subBottom = 0.0!
            For Each pair In subPages.OrderBy(Function(kv) kv.Key.Top)
                Dim c = pair.Key
                For Each it In pair.Value.Items.OrderBy(Function(i) i.Top)
                    Dim y = top + shift + down(c) + c.Top + it.Top
                    If y + Math.Max(0, it.Height) > Bottom AndAlso y > _topOfDetails AndAlso Not isPageBand Then
                        NewPage()
                        shift += _y - y
                        y = _y
                        moved = True
                    End If
                    _page.Items.Add(New PageItem With {.Kind = it.Kind, .Name = it.Name, .Text = it.Text, .Left = left + c.Left + it.Left,
                                    .Top = y, .Width = it.Width, .Height = it.Height, .FontSize = it.FontSize, .Alignment = it.Alignment})
                Next
                subBottom = Math.Max(subBottom, down(c) + c.Top + pair.Value.HeightInches)
            Next
            _y = If(moved, top + shift + Math.Max(h, subBottom), top + h)
            s.OnAfterPrint()
            If (s.NewPage = SectionReportModel.NewPage.After OrElse s.NewPage = SectionReportModel.NewPage.BeforeAfter OrElse
                s.Controls.OfType(Of PageBreak)().Any(Function(b) b.Visible AndAlso b.Enabled)) AndAlso Not isPageBand Then NewPage()
            Return h
        End Function

        Private Shared Function ItemOf(c As ARControl, left As Single, top As Single) As PageItem
            Dim it As New PageItem With {.Kind = c.GetType().Name, .Name = c.Name, .Text = c.PrintedText, .Left = left + c.Left, .Top = top + c.Top,
                                         .Width = c.Width, .Height = GrownHeight(c)}
            Dim line = TryCast(c, SectionReportModel.Line)
            If line IsNot Nothing Then
                it.Left = left + line.X1 : it.Top = top + line.Y1 : it.Width = line.X2 - line.X1 : it.Height = line.Y2 - line.Y1
            End If
            Dim cross = TryCast(c, CrossSectionLine)
            If cross IsNot Nothing Then it.Height = Math.Max(0, cross.Bottom - cross.Top)
            Dim t = TryCast(c, TextualControl)
            If t IsNot Nothing Then it.FontSize = t.Font.SizeInPoints : it.Alignment = t.Alignment
            Return it
        End Function

        ''' <summary>The height a control takes once its text is laid out (for CanGrow/CanShrink text controls).</summary>
        Private Shared Function GrownHeight(c As ARControl) As Single
            Dim t = TryCast(c, TextualControl)
            Dim text As String = Nothing, size = 10.0!, canGrow = False, canShrink = False
            If t IsNot Nothing Then
                text = t.Text : size = t.Font.SizeInPoints : canGrow = t.CanGrow : canShrink = t.CanShrink
            ElseIf TypeOf c Is SectionReportModel.RichTextBox Then
                Dim r = DirectCast(c, SectionReportModel.RichTextBox)
                text = r.Text : If r.Font IsNot Nothing Then size = r.Font.SizeInPoints
                canGrow = r.CanGrow : canShrink = r.CanShrink
            Else
                Return c.Height
            End If
            Dim lineHeight = size * 1.2! / 72
            Dim charsPerLine = Math.Max(1, CInt(Math.Floor(c.Width / (size * 0.5! / 72))))
            Dim lines = 0
            For Each para In text.Replace(vbCrLf, vbLf).Split(ChrW(10))
                lines += Math.Max(1, CInt(Math.Ceiling(para.Length / charsPerLine)))
            Next
            If text = "" Then lines = 0
            Dim needed = lines * lineHeight
            If needed > c.Height AndAlso canGrow Then Return needed
            If needed < c.Height AndAlso canShrink Then Return needed
            Return c.Height
        End Function

        ''' <summary>The height a control prints at: a sub report's by what it printed, else GrownHeight.</summary>
        Private Shared Function PrintedHeight(c As ARControl, subPages As Dictionary(Of SubReport, Page)) As Single
            Dim page As Page = Nothing
            If TypeOf c Is SubReport AndAlso subPages.TryGetValue(DirectCast(c, SubReport), page) Then Return page.HeightInches
            Return GrownHeight(c)
        End Function

        ''' <summary>How far each control moves down: one wholly below a control that prints taller than designed
        ''' moves by that growth and by what moved that control, top to bottom.</summary>
        Private Shared Function MovesDown(s As Section, subPages As Dictionary(Of SubReport, Page)) As Dictionary(Of ARControl, Single)
            Dim down As New Dictionary(Of ARControl, Single), pushes As New Dictionary(Of ARControl, Single)
            For Each c In s.Controls.OrderBy(Function(k) k.Top)
                down(c) = pushes.Where(Function(a) a.Key.Top + a.Key.Height <= c.Top).Select(Function(a) a.Value).DefaultIfEmpty(0).Max()
                If c.Visible Then pushes(c) = down(c) + Math.Max(0, PrintedHeight(c, subPages) - c.Height)
            Next
            Return down
        End Function

        Private Shared Function SectionHeight(s As Section, subPages As Dictionary(Of SubReport, Page), down As Dictionary(Of ARControl, Single)) As Single
            Dim bottom = 0.0!
            For Each c In s.Controls
                If Not c.Visible Then Continue For
                Dim h = PrintedHeight(c, subPages)
                Dim line = TryCast(c, SectionReportModel.Line)
                If line IsNot Nothing Then h = Math.Max(line.Y1, line.Y2) - c.Top
                bottom = Math.Max(bottom, down(c) + c.Top + h)
            Next
            If bottom > s.Height AndAlso s.CanGrow Then Return bottom
            If bottom < s.Height AndAlso s.CanShrink Then Return bottom
            Return s.Height
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
