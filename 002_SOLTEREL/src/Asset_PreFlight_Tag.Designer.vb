<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_PreFlight_Tag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_PreFlight_Tag))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Btn_View = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.temp_A = New System.Windows.Forms.TextBox()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Record = New System.Windows.Forms.DataGridView()
        Me.Column1_check = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Records_Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.serial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Process = New System.Windows.Forms.Button()
        CType(Me.Record, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_View
        '
        Me.Btn_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_View.Image = CType(resources.GetObject("Btn_View.Image"), System.Drawing.Image)
        Me.Btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_View.Location = New System.Drawing.Point(344, 607)
        Me.Btn_View.Name = "Btn_View"
        Me.Btn_View.Size = New System.Drawing.Size(110, 43)
        Me.Btn_View.TabIndex = 2
        Me.Btn_View.Text = "&View"
        Me.Btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_View.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(228, 607)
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
        Me.btn_Help.Location = New System.Drawing.Point(112, 607)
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
        Me.btn_untag.Location = New System.Drawing.Point(35, 2)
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
        Me.btn_tag.Location = New System.Drawing.Point(12, 2)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 5
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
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
        Me.Record.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1_check, Me.Records_Column1, Me.Records_Column2, Me.Records_Column6, Me.serial})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Record.DefaultCellStyle = DataGridViewCellStyle4
        Me.Record.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Record.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Record.Location = New System.Drawing.Point(12, 28)
        Me.Record.MultiSelect = False
        Me.Record.Name = "Record"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Record.RowHeadersVisible = False
        Me.Record.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Record.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Record.Size = New System.Drawing.Size(558, 575)
        Me.Record.TabIndex = 17
        '
        'Column1_check
        '
        Me.Column1_check.HeaderText = "Tag"
        Me.Column1_check.Name = "Column1_check"
        Me.Column1_check.Width = 35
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
        DataGridViewCellStyle3.Format = "f"
        Me.Records_Column2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Records_Column2.HeaderText = "Asset"
        Me.Records_Column2.MaxInputLength = 20
        Me.Records_Column2.Name = "Records_Column2"
        Me.Records_Column2.ReadOnly = True
        Me.Records_Column2.Width = 350
        '
        'Records_Column6
        '
        Me.Records_Column6.HeaderText = "Asset Tag"
        Me.Records_Column6.Name = "Records_Column6"
        Me.Records_Column6.ReadOnly = True
        Me.Records_Column6.Width = 150
        '
        'serial
        '
        Me.serial.HeaderText = "Serial"
        Me.serial.Name = "serial"
        Me.serial.Visible = False
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(460, 607)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 18
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'Asset_PreFlight_Tag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 660)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.Record)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.temp_A)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_View)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_PreFlight_Tag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "319"
        Me.Text = "Tag Assets for sending to Report"
        CType(Me.Record, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Btn_View As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents temp_A As TextBox
    Friend WithEvents btn_untag As Button
    Friend WithEvents btn_tag As Button
    Public WithEvents Record As DataGridView
    Friend WithEvents Column1_check As DataGridViewCheckBoxColumn
    Friend WithEvents Records_Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Records_Column6 As DataGridViewTextBoxColumn
    Friend WithEvents serial As DataGridViewTextBoxColumn
    Friend WithEvents btn_Process As Button
End Class
