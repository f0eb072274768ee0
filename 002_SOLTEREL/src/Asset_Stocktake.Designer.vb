<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Stocktake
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Stocktake))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Record = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_View = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.temp_A = New System.Windows.Forms.TextBox()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Records_Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1_check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Record, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Record
        '
        Me.Record.AllowUserToAddRows = False
        Me.Record.AllowUserToDeleteRows = False
        Me.Record.AllowUserToResizeRows = False
        Me.Record.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Record.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Record.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Records_Column1, Me.Records_Column2, Me.Records_Column6, Me.Column1_check, Me.Column1})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Record.DefaultCellStyle = DataGridViewCellStyle2
        Me.Record.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Record.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Record.Location = New System.Drawing.Point(10, 29)
        Me.Record.MultiSelect = False
        Me.Record.Name = "Record"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Record.RowHeadersVisible = False
        Me.Record.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Record.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Record.Size = New System.Drawing.Size(594, 551)
        Me.Record.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 585)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(348, 22)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "The Enter key can be used to mark assets as Located or not Located"
        '
        'Btn_View
        '
        Me.Btn_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_View.Image = CType(resources.GetObject("Btn_View.Image"), System.Drawing.Image)
        Me.Btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_View.Location = New System.Drawing.Point(378, 607)
        Me.Btn_View.Name = "Btn_View"
        Me.Btn_View.Size = New System.Drawing.Size(110, 43)
        Me.Btn_View.TabIndex = 2
        Me.Btn_View.Text = "&View"
        Me.Btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_View.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Save.Image = CType(resources.GetObject("Btn_Save.Image"), System.Drawing.Image)
        Me.Btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Save.Location = New System.Drawing.Point(494, 607)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Save.TabIndex = 1
        Me.Btn_Save.Text = "&Save"
        Me.Btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(262, 607)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 3
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(146, 607)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 4
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'temp_A
        '
        Me.temp_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temp_A.Location = New System.Drawing.Point(309, 666)
        Me.temp_A.MaxLength = 40
        Me.temp_A.Name = "temp_A"
        Me.temp_A.Size = New System.Drawing.Size(228, 22)
        Me.temp_A.TabIndex = 16
        '
        'btn_untag
        '
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(580, 3)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 6
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(557, 3)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 5
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Records_Column1
        '
        Me.Records_Column1.DataPropertyName = "backup_date"
        Me.Records_Column1.HeaderText = "ID"
        Me.Records_Column1.MaxInputLength = 10
        Me.Records_Column1.Name = "Records_Column1"
        Me.Records_Column1.ReadOnly = True
        Me.Records_Column1.Visible = False
        Me.Records_Column1.Width = 50
        '
        'Records_Column2
        '
        DataGridViewCellStyle4.Format = "f"
        Me.Records_Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Records_Column2.HeaderText = "Asset"
        Me.Records_Column2.MaxInputLength = 20
        Me.Records_Column2.Name = "Records_Column2"
        Me.Records_Column2.ReadOnly = True
        Me.Records_Column2.Width = 350
        '
        'Records_Column6
        '
        Me.Records_Column6.HeaderText = "Serial"
        Me.Records_Column6.Name = "Records_Column6"
        Me.Records_Column6.ReadOnly = True
        Me.Records_Column6.Width = 150
        '
        'Column1_check
        '
        Me.Column1_check.HeaderText = "Located"
        Me.Column1_check.Name = "Column1_check"
        Me.Column1_check.Width = 70
        '
        'Column1
        '
        Me.Column1.HeaderText = "Change"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'Asset_Stocktake
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(615, 660)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.temp_A)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_View)
        Me.Controls.Add(Me.Record)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Stocktake"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "312"
        Me.Text = "Asset Stocktake"
        CType(Me.Record, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Public WithEvents Record As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_View As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents temp_A As System.Windows.Forms.TextBox
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents Records_Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1_check As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
