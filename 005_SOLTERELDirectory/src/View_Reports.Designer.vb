<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class View_Reports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(View_Reports))
        Me.Viewer1 = New GrapeCity.ActiveReports.Viewer.Win.Viewer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.T_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.T_print = New System.Windows.Forms.ToolStripButton()
        Me.available_reports = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Viewer1
        '
        Me.Viewer1.CurrentPage = 0
        Me.Viewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Viewer1.HyperlinkBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Viewer1.HyperlinkForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Viewer1.Location = New System.Drawing.Point(0, 54)
        Me.Viewer1.Name = "Viewer1"
        Me.Viewer1.PagesBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Viewer1.PreviewPages = 0
        Me.Viewer1.SearchResultsBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Viewer1.SearchResultsForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer))
        CType(Me.Viewer1.Sidebar.ParametersPanel, GrapeCity.ActiveReports.Viewer.Win.SidebarPanel).ContextMenu = Nothing
        CType(Me.Viewer1.Sidebar.ParametersPanel, GrapeCity.ActiveReports.Viewer.Win.SidebarPanel).Width = 180
        CType(Me.Viewer1.Sidebar.SearchPanel, GrapeCity.ActiveReports.Viewer.Win.SidebarPanel).ContextMenu = Nothing
        CType(Me.Viewer1.Sidebar.SearchPanel, GrapeCity.ActiveReports.Viewer.Win.SidebarPanel).Width = 180
        Me.Viewer1.Sidebar.SelectedIndex = 0
        CType(Me.Viewer1.Sidebar.ThumbnailsPanel, GrapeCity.ActiveReports.Viewer.Win.SidebarPanel).ContextMenu = Nothing
        CType(Me.Viewer1.Sidebar.ThumbnailsPanel, GrapeCity.ActiveReports.Viewer.Win.SidebarPanel).Width = 180
        Me.Viewer1.Sidebar.TocPanel.ContextMenu = Nothing
        CType(Me.Viewer1.Sidebar.TocPanel, GrapeCity.ActiveReports.Viewer.Win.SidebarPanel).Width = 180
        Me.Viewer1.Sidebar.Width = 180
        Me.Viewer1.Size = New System.Drawing.Size(925, 614)
        Me.Viewer1.SplitView = False
        Me.Viewer1.TabIndex = 1
        Me.Viewer1.ViewType = GrapeCity.Viewer.Common.Model.ViewType.Normal
        Me.Viewer1.Zoom = 1.0!
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.T_Close, Me.ToolStripSeparator4, Me.T_print})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(925, 54)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'T_Close
        '
        Me.T_Close.AutoSize = False
        Me.T_Close.Image = CType(resources.GetObject("T_Close.Image"), System.Drawing.Image)
        Me.T_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Close.Name = "T_Close"
        Me.T_Close.Size = New System.Drawing.Size(58, 51)
        Me.T_Close.Text = "&Close"
        Me.T_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'T_print
        '
        Me.T_print.AutoSize = False
        Me.T_print.Image = CType(resources.GetObject("T_print.Image"), System.Drawing.Image)
        Me.T_print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_print.Name = "T_print"
        Me.T_print.Size = New System.Drawing.Size(58, 51)
        Me.T_print.Text = "P&rint"
        Me.T_print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'available_reports
        '
        Me.available_reports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.available_reports.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.available_reports.FormattingEnabled = True
        Me.available_reports.Location = New System.Drawing.Point(514, 12)
        Me.available_reports.Name = "available_reports"
        Me.available_reports.Size = New System.Drawing.Size(399, 24)
        Me.available_reports.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(392, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 16)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Available Reports"
        '
        'View_Reports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 668)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.available_reports)
        Me.Controls.Add(Me.Viewer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MinimizeBox = False
        Me.Name = "View_Reports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Report"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Viewer1 As GrapeCity.ActiveReports.Viewer.Win.Viewer
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents T_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents T_print As ToolStripButton
    Friend WithEvents available_reports As ComboBox
    Friend WithEvents Label1 As Label
End Class
