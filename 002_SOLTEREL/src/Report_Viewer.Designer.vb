<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report_Viewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Viewer))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip_People_Amount_label = New System.Windows.Forms.ToolStripLabel()
        Me.Viewer1 = New GrapeCity.ActiveReports.Viewer.Win.Viewer()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Cus_letter = New TXTextControl.TextControl()
        Me.T_Close = New System.Windows.Forms.ToolStripButton()
        Me.T_Cancel = New System.Windows.Forms.ToolStripButton()
        Me.Toolstrip_drop_down_print = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Toolstrip_Print_Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.Toolstrip_Print_Booklet = New System.Windows.Forms.ToolStripMenuItem()
        Me.MultiplePagesPerSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.T_save = New System.Windows.Forms.ToolStripButton()
        Me.T_load = New System.Windows.Forms.ToolStripButton()
        Me.T_Export = New System.Windows.Forms.ToolStripButton()
        Me.T_email = New System.Windows.Forms.ToolStripButton()
        Me.T_sms = New System.Windows.Forms.ToolStripButton()
        Me.T_Directory = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_preview = New System.Windows.Forms.ToolStripButton()
        Me.T_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.T_Close, Me.ToolStripSeparator4, Me.T_Cancel, Me.ToolStripSeparator5, Me.Toolstrip_drop_down_print, Me.T_save, Me.T_load, Me.T_Export, Me.ToolStripSeparator2, Me.T_email, Me.T_sms, Me.T_Directory, Me.ToolStripSeparator1, Me.ToolStripButton_preview, Me.ToolStripSeparator3, Me.T_Help, Me.ToolStripLabel1, Me.ToolStrip_People_Amount_label})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(925, 54)
        Me.ToolStrip1.TabIndex = 56
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(0, 51)
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'ToolStrip_People_Amount_label
        '
        Me.ToolStrip_People_Amount_label.AutoSize = False
        Me.ToolStrip_People_Amount_label.Name = "ToolStrip_People_Amount_label"
        Me.ToolStrip_People_Amount_label.Size = New System.Drawing.Size(230, 51)
        Me.ToolStrip_People_Amount_label.Text = "Amount of People = 0"
        Me.ToolStrip_People_Amount_label.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStrip_People_Amount_label.Visible = False
        '
        'Viewer1
        '
        Me.Viewer1.BackColor = System.Drawing.Color.Transparent
        Me.Viewer1.CurrentPage = 0
        Me.Viewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Viewer1.GalleyMode = False
        Me.Viewer1.Location = New System.Drawing.Point(0, 54)
        Me.Viewer1.Name = "Viewer1"
        Me.Viewer1.PreviewPages = 0
        Me.Viewer1.Sidebar.ParametersPanel.ContextMenu = Nothing
        Me.Viewer1.Sidebar.ParametersPanel.Width = 180
        Me.Viewer1.Sidebar.SearchPanel.ContextMenu = Nothing
        Me.Viewer1.Sidebar.SearchPanel.Width = 180
        Me.Viewer1.Sidebar.ThumbnailsPanel.ContextMenu = Nothing
        Me.Viewer1.Sidebar.ThumbnailsPanel.Width = 180
        Me.Viewer1.Sidebar.TocPanel.ContextMenu = Nothing
        Me.Viewer1.Sidebar.TocPanel.Width = 180
        Me.Viewer1.Sidebar.Width = 180
        Me.Viewer1.Size = New System.Drawing.Size(925, 617)
        Me.Viewer1.TabIndex = 57
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(682, 13)
        Me.ProgressBar2.MarqueeAnimationSpeed = 50
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(231, 14)
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar2.TabIndex = 60
        Me.ProgressBar2.Visible = False
        '
        'Cus_letter
        '
        Me.Cus_letter.AllowDrag = True
        Me.Cus_letter.AllowDrop = True
        Me.Cus_letter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cus_letter.DocumentTargetMarkers = True
        Me.Cus_letter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cus_letter.Location = New System.Drawing.Point(0, 700)
        Me.Cus_letter.Margin = New System.Windows.Forms.Padding(0)
        Me.Cus_letter.Name = "Cus_letter"
        Me.Cus_letter.Padding = New System.Windows.Forms.Padding(3)
        Me.Cus_letter.PageMargins.Bottom = 10.0R
        Me.Cus_letter.PageMargins.Left = 10.0R
        Me.Cus_letter.PageMargins.Right = 10.0R
        Me.Cus_letter.PageMargins.Top = 10.0R
        Me.Cus_letter.PageSize.Height = 1100.0R
        Me.Cus_letter.PageSize.Width = 800.0R
        Me.Cus_letter.Size = New System.Drawing.Size(925, 440)
        Me.Cus_letter.TabIndex = 78
        '
        'T_Close
        '
        Me.T_Close.AutoSize = False
        Me.T_Close.Enabled = False
        Me.T_Close.Image = CType(resources.GetObject("T_Close.Image"), System.Drawing.Image)
        Me.T_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Close.Name = "T_Close"
        Me.T_Close.Size = New System.Drawing.Size(58, 51)
        Me.T_Close.Text = "&Close"
        Me.T_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'T_Cancel
        '
        Me.T_Cancel.AutoSize = False
        Me.T_Cancel.Image = CType(resources.GetObject("T_Cancel.Image"), System.Drawing.Image)
        Me.T_Cancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Cancel.Name = "T_Cancel"
        Me.T_Cancel.Size = New System.Drawing.Size(58, 51)
        Me.T_Cancel.Text = "C&ancel"
        Me.T_Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Toolstrip_drop_down_print
        '
        Me.Toolstrip_drop_down_print.AutoSize = False
        Me.Toolstrip_drop_down_print.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Toolstrip_Print_Report, Me.Toolstrip_Print_Booklet, Me.MultiplePagesPerSheetToolStripMenuItem})
        Me.Toolstrip_drop_down_print.Enabled = False
        Me.Toolstrip_drop_down_print.Image = CType(resources.GetObject("Toolstrip_drop_down_print.Image"), System.Drawing.Image)
        Me.Toolstrip_drop_down_print.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Toolstrip_drop_down_print.Name = "Toolstrip_drop_down_print"
        Me.Toolstrip_drop_down_print.ShowDropDownArrow = False
        Me.Toolstrip_drop_down_print.Size = New System.Drawing.Size(58, 51)
        Me.Toolstrip_drop_down_print.Text = "P&rint"
        Me.Toolstrip_drop_down_print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Toolstrip_Print_Report
        '
        Me.Toolstrip_Print_Report.Image = CType(resources.GetObject("Toolstrip_Print_Report.Image"), System.Drawing.Image)
        Me.Toolstrip_Print_Report.Name = "Toolstrip_Print_Report"
        Me.Toolstrip_Print_Report.Size = New System.Drawing.Size(220, 38)
        Me.Toolstrip_Print_Report.Text = "Report"
        '
        'Toolstrip_Print_Booklet
        '
        Me.Toolstrip_Print_Booklet.Image = CType(resources.GetObject("Toolstrip_Print_Booklet.Image"), System.Drawing.Image)
        Me.Toolstrip_Print_Booklet.Name = "Toolstrip_Print_Booklet"
        Me.Toolstrip_Print_Booklet.Size = New System.Drawing.Size(220, 38)
        Me.Toolstrip_Print_Booklet.Text = "Booklet"
        '
        'MultiplePagesPerSheetToolStripMenuItem
        '
        Me.MultiplePagesPerSheetToolStripMenuItem.Image = CType(resources.GetObject("MultiplePagesPerSheetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MultiplePagesPerSheetToolStripMenuItem.Name = "MultiplePagesPerSheetToolStripMenuItem"
        Me.MultiplePagesPerSheetToolStripMenuItem.Size = New System.Drawing.Size(220, 38)
        Me.MultiplePagesPerSheetToolStripMenuItem.Text = "Multiple Pages Per Sheet"
        '
        'T_save
        '
        Me.T_save.AutoSize = False
        Me.T_save.Enabled = False
        Me.T_save.Image = CType(resources.GetObject("T_save.Image"), System.Drawing.Image)
        Me.T_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_save.Name = "T_save"
        Me.T_save.Size = New System.Drawing.Size(58, 51)
        Me.T_save.Text = "Sa&ve"
        Me.T_save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'T_load
        '
        Me.T_load.AutoSize = False
        Me.T_load.Enabled = False
        Me.T_load.Image = CType(resources.GetObject("T_load.Image"), System.Drawing.Image)
        Me.T_load.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_load.Name = "T_load"
        Me.T_load.Size = New System.Drawing.Size(58, 51)
        Me.T_load.Text = "&Load"
        Me.T_load.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'T_Export
        '
        Me.T_Export.AutoSize = False
        Me.T_Export.Enabled = False
        Me.T_Export.Image = CType(resources.GetObject("T_Export.Image"), System.Drawing.Image)
        Me.T_Export.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Export.Name = "T_Export"
        Me.T_Export.Size = New System.Drawing.Size(58, 51)
        Me.T_Export.Text = "E&xport"
        Me.T_Export.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'T_email
        '
        Me.T_email.AutoSize = False
        Me.T_email.Enabled = False
        Me.T_email.Image = CType(resources.GetObject("T_email.Image"), System.Drawing.Image)
        Me.T_email.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_email.Name = "T_email"
        Me.T_email.Size = New System.Drawing.Size(58, 51)
        Me.T_email.Text = "&Email"
        Me.T_email.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'T_sms
        '
        Me.T_sms.AutoSize = False
        Me.T_sms.Enabled = False
        Me.T_sms.Image = CType(resources.GetObject("T_sms.Image"), System.Drawing.Image)
        Me.T_sms.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_sms.Name = "T_sms"
        Me.T_sms.Size = New System.Drawing.Size(58, 51)
        Me.T_sms.Text = "&SMS"
        Me.T_sms.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'T_Directory
        '
        Me.T_Directory.AutoSize = False
        Me.T_Directory.Enabled = False
        Me.T_Directory.Image = CType(resources.GetObject("T_Directory.Image"), System.Drawing.Image)
        Me.T_Directory.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Directory.Name = "T_Directory"
        Me.T_Directory.Size = New System.Drawing.Size(58, 51)
        Me.T_Directory.Text = "&Directory"
        Me.T_Directory.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_preview
        '
        Me.ToolStripButton_preview.AutoSize = False
        Me.ToolStripButton_preview.Enabled = False
        Me.ToolStripButton_preview.Image = CType(resources.GetObject("ToolStripButton_preview.Image"), System.Drawing.Image)
        Me.ToolStripButton_preview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_preview.Name = "ToolStripButton_preview"
        Me.ToolStripButton_preview.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_preview.Text = "&Preview"
        Me.ToolStripButton_preview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'T_Help
        '
        Me.T_Help.AutoSize = False
        Me.T_Help.Image = CType(resources.GetObject("T_Help.Image"), System.Drawing.Image)
        Me.T_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Help.Name = "T_Help"
        Me.T_Help.Size = New System.Drawing.Size(58, 51)
        Me.T_Help.Text = "&Help"
        Me.T_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Report_Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 671)
        Me.Controls.Add(Me.Cus_letter)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.Viewer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Report_Viewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "63"
        Me.Text = "Report Viewer"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents T_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents T_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents Viewer1 As GrapeCity.ActiveReports.Viewer.Win.Viewer
    Friend WithEvents T_Cancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_load As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_save As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_email As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_sms As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents T_Export As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_Directory As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolStripButton_preview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Toolstrip_drop_down_print As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Toolstrip_Print_Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Toolstrip_Print_Booklet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultiplePagesPerSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Cus_letter As TXTextControl.TextControl
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip_People_Amount_label As System.Windows.Forms.ToolStripLabel
End Class
