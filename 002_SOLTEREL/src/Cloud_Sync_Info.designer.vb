<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cloud_Sync_Info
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cloud_Sync_Info))
        Me.Sync_data = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Db = New System.Windows.Forms.Button()
        Me.btn_sync = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_log = New System.Windows.Forms.Button()
        CType(Me.Sync_data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Sync_data
        '
        Me.Sync_data.AllowUserToAddRows = False
        Me.Sync_data.AllowUserToDeleteRows = False
        Me.Sync_data.AllowUserToResizeColumns = False
        Me.Sync_data.AllowUserToResizeRows = False
        Me.Sync_data.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sync_data.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Sync_data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Sync_data.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn3, Me.Column2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sync_data.DefaultCellStyle = DataGridViewCellStyle2
        Me.Sync_data.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Sync_data.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Sync_data.Location = New System.Drawing.Point(12, 29)
        Me.Sync_data.MultiSelect = False
        Me.Sync_data.Name = "Sync_data"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sync_data.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Sync_data.RowHeadersVisible = False
        Me.Sync_data.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Sync_data.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Sync_data.Size = New System.Drawing.Size(711, 366)
        Me.Sync_data.TabIndex = 186
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle4.Format = "f"
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn1.HeaderText = "Data Waiting to Sync with Church Office"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 470
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Date Created"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 220
        '
        'Column2
        '
        Me.Column2.HeaderText = "file_name"
        Me.Column2.Name = "Column2"
        Me.Column2.Visible = False
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(613, 401)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 76
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Db
        '
        Me.btn_Db.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Db.Image = CType(resources.GetObject("btn_Db.Image"), System.Drawing.Image)
        Me.btn_Db.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Db.Location = New System.Drawing.Point(265, 401)
        Me.btn_Db.Name = "btn_Db"
        Me.btn_Db.Size = New System.Drawing.Size(110, 43)
        Me.btn_Db.TabIndex = 187
        Me.btn_Db.Text = "&DB Info"
        Me.btn_Db.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Db.UseVisualStyleBackColor = True
        '
        'btn_sync
        '
        Me.btn_sync.Enabled = False
        Me.btn_sync.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_sync.Image = CType(resources.GetObject("btn_sync.Image"), System.Drawing.Image)
        Me.btn_sync.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_sync.Location = New System.Drawing.Point(497, 401)
        Me.btn_sync.Name = "btn_sync"
        Me.btn_sync.Size = New System.Drawing.Size(110, 43)
        Me.btn_sync.TabIndex = 188
        Me.btn_sync.Text = "&Sync Now"
        Me.btn_sync.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_sync.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Enabled = False
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(381, 401)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 189
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(33, 401)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 190
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(508, 16)
        Me.Label1.TabIndex = 191
        Me.Label1.Text = "On exiting Pastoral Care all alterations are automatically synced with the church " &
    "office"
        '
        'btn_log
        '
        Me.btn_log.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_log.Image = CType(resources.GetObject("btn_log.Image"), System.Drawing.Image)
        Me.btn_log.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_log.Location = New System.Drawing.Point(149, 401)
        Me.btn_log.Name = "btn_log"
        Me.btn_log.Size = New System.Drawing.Size(110, 43)
        Me.btn_log.TabIndex = 192
        Me.btn_log.Text = "&Log Info"
        Me.btn_log.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_log.UseVisualStyleBackColor = True
        '
        'Cloud_Sync_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 453)
        Me.Controls.Add(Me.btn_log)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.btn_sync)
        Me.Controls.Add(Me.btn_Db)
        Me.Controls.Add(Me.Sync_data)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cloud_Sync_Info"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "222"
        Me.Text = "Cloud Sync Information"
        CType(Me.Sync_data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Private WithEvents Sync_data As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents btn_Db As Button
    Friend WithEvents btn_sync As Button
    Friend WithEvents Btn_Delete As Button
    Friend WithEvents btn_help As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_log As Button
End Class
