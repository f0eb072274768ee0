<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Auto_View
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
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Auto_View))
        Me.Record = New System.Windows.Forms.DataGridView()
        Me.Records_Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Records_Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_View = New System.Windows.Forms.Button()
        CType(Me.Record, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Record
        '
        Me.Record.AllowUserToAddRows = False
        Me.Record.AllowUserToDeleteRows = False
        Me.Record.AllowUserToResizeRows = False
        Me.Record.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.Record.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Record.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Records_Column1, Me.Records_Column2, Me.Records_Column6})
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Record.DefaultCellStyle = DataGridViewCellStyle15
        Me.Record.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Record.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Record.Location = New System.Drawing.Point(12, 12)
        Me.Record.MultiSelect = False
        Me.Record.Name = "Record"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Record.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.Record.RowHeadersVisible = False
        Me.Record.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Record.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Record.Size = New System.Drawing.Size(581, 627)
        Me.Record.TabIndex = 0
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
        DataGridViewCellStyle17.Format = "f"
        Me.Records_Column2.DefaultCellStyle = DataGridViewCellStyle17
        Me.Records_Column2.HeaderText = "Asset"
        Me.Records_Column2.MaxInputLength = 20
        Me.Records_Column2.Name = "Records_Column2"
        Me.Records_Column2.ReadOnly = True
        Me.Records_Column2.Width = 380
        '
        'Records_Column6
        '
        Me.Records_Column6.HeaderText = "Asset Tag"
        Me.Records_Column6.Name = "Records_Column6"
        Me.Records_Column6.ReadOnly = True
        Me.Records_Column6.Width = 180
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(483, 645)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_View
        '
        Me.Btn_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_View.Image = CType(resources.GetObject("Btn_View.Image"), System.Drawing.Image)
        Me.Btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_View.Location = New System.Drawing.Point(367, 645)
        Me.Btn_View.Name = "Btn_View"
        Me.Btn_View.Size = New System.Drawing.Size(110, 43)
        Me.Btn_View.TabIndex = 2
        Me.Btn_View.Text = "&View"
        Me.Btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_View.UseVisualStyleBackColor = True
        '
        'Asset_Auto_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(605, 697)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_View)
        Me.Controls.Add(Me.Record)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Auto_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asset Stocktake"
        CType(Me.Record, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Record As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_View As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Records_Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Records_Column6 As DataGridViewTextBoxColumn
End Class
