<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class email_Tracking_Control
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(email_Tracking_Control))
        Me.email_tracking = New System.Windows.Forms.DataGridView()
        Me.Tag_Tracking = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.s_Surname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.s_entry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.S_Exit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Import = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.email_tracking, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'email_tracking
        '
        Me.email_tracking.AllowUserToAddRows = False
        Me.email_tracking.AllowUserToDeleteRows = False
        Me.email_tracking.AllowUserToResizeColumns = False
        Me.email_tracking.AllowUserToResizeRows = False
        Me.email_tracking.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.email_tracking.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.email_tracking.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.email_tracking.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Tag_Tracking, Me.s_Surname, Me.s_entry, Me.S_Exit})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.email_tracking.DefaultCellStyle = DataGridViewCellStyle9
        Me.email_tracking.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.email_tracking.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.email_tracking.Location = New System.Drawing.Point(12, 31)
        Me.email_tracking.MultiSelect = False
        Me.email_tracking.Name = "email_tracking"
        Me.email_tracking.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.email_tracking.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.email_tracking.RowHeadersVisible = False
        Me.email_tracking.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.email_tracking.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.email_tracking.Size = New System.Drawing.Size(833, 442)
        Me.email_tracking.TabIndex = 0
        '
        'Tag_Tracking
        '
        Me.Tag_Tracking.HeaderText = "Tag"
        Me.Tag_Tracking.Name = "Tag_Tracking"
        Me.Tag_Tracking.ReadOnly = True
        Me.Tag_Tracking.Width = 50
        '
        's_Surname
        '
        DataGridViewCellStyle11.Format = "f"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.s_Surname.DefaultCellStyle = DataGridViewCellStyle11
        Me.s_Surname.HeaderText = "Surname"
        Me.s_Surname.Name = "s_Surname"
        Me.s_Surname.ReadOnly = True
        Me.s_Surname.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.s_Surname.Width = 200
        '
        's_entry
        '
        Me.s_entry.HeaderText = "Given Name"
        Me.s_entry.Name = "s_entry"
        Me.s_entry.ReadOnly = True
        Me.s_entry.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.s_entry.Width = 180
        '
        'S_Exit
        '
        Me.S_Exit.HeaderText = "Email Address"
        Me.S_Exit.Name = "S_Exit"
        Me.S_Exit.ReadOnly = True
        Me.S_Exit.Width = 500
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(735, 479)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(503, 479)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 3
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Import
        '
        Me.Btn_Import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Import.Image = CType(resources.GetObject("Btn_Import.Image"), System.Drawing.Image)
        Me.Btn_Import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Import.Location = New System.Drawing.Point(619, 479)
        Me.Btn_Import.Name = "Btn_Import"
        Me.Btn_Import.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Import.TabIndex = 2
        Me.Btn_Import.Text = "Sa&ve"
        Me.Btn_Import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Import.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Send Tracking Email To..."
        '
        'email_Tracking_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 529)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Import)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.email_tracking)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "email_Tracking_Control"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "20"
        Me.Text = "Email Tracking"
        CType(Me.email_tracking, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents email_tracking As System.Windows.Forms.DataGridView
    Friend WithEvents Tag_Tracking As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents s_Surname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents s_entry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S_Exit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Btn_Import As Button
    Friend WithEvents Label1 As Label
End Class
