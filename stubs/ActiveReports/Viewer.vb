' Stand-in for GrapeCity.ActiveReports.Viewer.Win.Viewer: a UserControl that shows the pages of a run document
' (drawn by Page.Draw) with a small toolbar to page, zoom and print, and loads a report or a saved document file.
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.Viewer.Common.Model

    Public Enum ViewType
        SinglePage
        Normal
        Continuous
        MultiPage
    End Enum

    Public Enum MouseMode
        Selection
        Pan
    End Enum

End Namespace

Namespace GrapeCity.ActiveReports.Viewer.Win

    Public Class SidebarPanel
        Inherits Panel
    End Class

    ''' <summary>The side panels of the viewer (kept hidden: the stand-in shows pages only).</summary>
    Public Class Sidebar
        Inherits Panel
        Public Property SelectedIndex As Integer
        Public ReadOnly Property ParametersPanel As New SidebarPanel()
        Public ReadOnly Property SearchPanel As New SidebarPanel()
        Public ReadOnly Property ThumbnailsPanel As New SidebarPanel()
        Public ReadOnly Property TocPanel As New SidebarPanel()
    End Class

    Public Class Toolbar
        Public ReadOnly Property ToolStrip As New ToolStrip()
    End Class

    Public Class Viewer
        Inherits UserControl

        Private _document As SectionDocument
        Private _currentPage As Integer
        Private ReadOnly _pages As New Panel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.DimGray}
        Private ReadOnly _canvas As New PictureBox() With {.Location = New Point(10, 10)}
        Private ReadOnly _pageLabel As New ToolStripLabel() With {.Name = "pageLabel"}

        Public ReadOnly Property Toolbar As New Toolbar()
        Public ReadOnly Property Sidebar As New Sidebar() With {.Visible = False}
        Public Property GalleyMode As Boolean
        Public Property HyperlinkBackColor As Color
        Public Property HyperlinkForeColor As Color
        Public Property PagesBackColor As Color
        Public Property PreviewPages As Integer
        Public Property SearchResultsBackColor As Color
        Public Property SearchResultsForeColor As Color
        Public Property SplitView As Boolean
        Public Property ViewType As GrapeCity.Viewer.Common.Model.ViewType
        Public Property MouseMode As GrapeCity.Viewer.Common.Model.MouseMode
        Private _zoom As Single = 1

        Public Sub New()
            Dim strip = Toolbar.ToolStrip
            strip.Items.Add(New ToolStripButton("Print") With {.Name = "tsbPrint"})
            AddHandler strip.Items("tsbPrint").Click, Sub() Print(True, False, False)
            strip.Items.Add(New ToolStripSeparator() With {.Name = "tsSep1"})
            strip.Items.Add(New ToolStripButton("<") With {.Name = "tsbPrev"})
            AddHandler strip.Items("tsbPrev").Click, Sub() CurrentPage -= 1
            strip.Items.Add(_pageLabel)
            strip.Items.Add(New ToolStripButton(">") With {.Name = "tsbNext"})
            AddHandler strip.Items("tsbNext").Click, Sub() CurrentPage += 1
            strip.Items.Add(New ToolStripSeparator() With {.Name = "tsSep2"})
            strip.Items.Add(New ToolStripButton("+") With {.Name = "tsbZoomIn"})
            AddHandler strip.Items("tsbZoomIn").Click, Sub() Zoom *= 1.25!
            strip.Items.Add(New ToolStripButton("-") With {.Name = "tsbZoomOut"})
            AddHandler strip.Items("tsbZoomOut").Click, Sub() Zoom /= 1.25!
            _pages.Controls.Add(_canvas)
            Controls.Add(_pages)
            Controls.Add(Sidebar)
            Controls.Add(strip)
            AddHandler _canvas.Paint, AddressOf PaintPage
        End Sub

        ''' <summary>The document shown.</summary>
        Public Property Document As SectionDocument
            Get
                If _document Is Nothing Then _document = New SectionDocument()
                Return _document
            End Get
            Set(value As SectionDocument)
                _document = value
                _currentPage = 0
                ShowPage()
            End Set
        End Property

        ''' <summary>The 1-based page shown.</summary>
        Public Property CurrentPage As Integer
            Get
                Return _currentPage + 1
            End Get
            Set(value As Integer)
                Dim count = If(_document Is Nothing, 0, _document.Pages.Count)
                _currentPage = Math.Max(0, Math.Min(value - 1, count - 1))
                ShowPage()
            End Set
        End Property

        Public Property Zoom As Single
            Get
                Return _zoom
            End Get
            Set(value As Single)
                _zoom = If(value > 0, value, 1)
                ShowPage()
            End Set
        End Property

        ''' <summary>Runs the report (unless it has run) and shows its document.</summary>
        Public Sub LoadDocument(report As SectionReport)
            If report.State <> SectionReport.ReportState.Completed Then report.Run()
            Document = report.Document
        End Sub

        ''' <summary>Shows a document file that SectionDocument.Save wrote.</summary>
        Public Sub LoadDocument(fileName As String)
            Dim doc As New SectionDocument()
            doc.Load(fileName)
            Document = doc
        End Sub

        Public Sub Print(showPrintDialog As Boolean, showPrintProgressDialog As Boolean, usePrintingThread As Boolean)
            If showPrintDialog Then
                Using dlg As New PrintDialog() With {.Document = Document.Printer}
                    If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                End Using
            End If
            Document.Print()
        End Sub

        Private Sub ShowPage()
            Dim count = If(_document Is Nothing, 0, _document.Pages.Count)
            _pageLabel.Text = If(count = 0, "", (_currentPage + 1) & " / " & count)
            If count > 0 Then
                Dim p = _document.Pages(_currentPage)
                _canvas.Size = New Size(CInt(p.WidthInches * 96 * _zoom), CInt(p.HeightInches * 96 * _zoom))
            Else
                _canvas.Size = Size.Empty
            End If
            _canvas.Invalidate()
        End Sub

        Private Sub PaintPage(sender As Object, e As PaintEventArgs)
            If _document Is Nothing OrElse _currentPage >= _document.Pages.Count Then Return
            _document.Pages(_currentPage).Draw(e.Graphics, New RectangleF(0, 0, _canvas.Width, _canvas.Height))
        End Sub
    End Class

End Namespace
