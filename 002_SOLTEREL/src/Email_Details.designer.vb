<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Details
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Details))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.date_label = New System.Windows.Forms.Label()
        Me.Name_label = New System.Windows.Forms.Label()
        Me.duty_List = New System.Windows.Forms.ListBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Email_List = New System.Windows.Forms.DataGridView()
        Me.btn_Replace = New System.Windows.Forms.Button()
        Me.Email_label = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_help = New System.Windows.Forms.Button()
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_label.Location = New System.Drawing.Point(6, 9)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(152, 16)
        Me.date_label.TabIndex = 354
        Me.date_label.Text = "Rostered On Duties for..."
        '
        'Name_label
        '
        Me.Name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name_label.ForeColor = System.Drawing.Color.Navy
        Me.Name_label.Location = New System.Drawing.Point(6, 33)
        Me.Name_label.Name = "Name_label"
        Me.Name_label.Size = New System.Drawing.Size(491, 16)
        Me.Name_label.TabIndex = 355
        '
        'duty_List
        '
        Me.duty_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duty_List.FormattingEnabled = True
        Me.duty_List.ItemHeight = 16
        Me.duty_List.Location = New System.Drawing.Point(9, 56)
        Me.duty_List.Name = "duty_List"
        Me.duty_List.Size = New System.Drawing.Size(497, 132)
        Me.duty_List.TabIndex = 0
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(726, 429)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 2
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Email_List
        '
        Me.Email_List.AllowUserToAddRows = False
        Me.Email_List.AllowUserToDeleteRows = False
        Me.Email_List.AllowUserToResizeColumns = False
        Me.Email_List.AllowUserToResizeRows = False
        Me.Email_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Email_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Email_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Email_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.Email_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Email_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Email_List.Location = New System.Drawing.Point(9, 276)
        Me.Email_List.MultiSelect = False
        Me.Email_List.Name = "Email_List"
        Me.Email_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Email_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Email_List.RowHeadersVisible = False
        Me.Email_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Email_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Email_List.Size = New System.Drawing.Size(827, 147)
        Me.Email_List.TabIndex = 1
        '
        'btn_Replace
        '
        Me.btn_Replace.Enabled = False
        Me.btn_Replace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Replace.Image = CType(resources.GetObject("btn_Replace.Image"), System.Drawing.Image)
        Me.btn_Replace.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Replace.Location = New System.Drawing.Point(610, 429)
        Me.btn_Replace.Name = "btn_Replace"
        Me.btn_Replace.Size = New System.Drawing.Size(110, 43)
        Me.btn_Replace.TabIndex = 3
        Me.btn_Replace.Text = "Replace"
        Me.btn_Replace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Replace.UseVisualStyleBackColor = True
        '
        'Email_label
        '
        Me.Email_label.AutoSize = True
        Me.Email_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_label.ForeColor = System.Drawing.Color.Navy
        Me.Email_label.Location = New System.Drawing.Point(6, 227)
        Me.Email_label.Name = "Email_label"
        Me.Email_label.Size = New System.Drawing.Size(45, 16)
        Me.Email_label.TabIndex = 358
        Me.Email_label.Text = "Email:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 206)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(228, 16)
        Me.Label2.TabIndex = 362
        Me.Label2.Text = "Email Address to send Reminder to..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 256)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(286, 16)
        Me.Label3.TabIndex = 363
        Me.Label3.Text = "Alternate Email address available on family file"
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(494, 428)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 4
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'Email_Details
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 479)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Replace)
        Me.Controls.Add(Me.Email_List)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Email_label)
        Me.Controls.Add(Me.duty_List)
        Me.Controls.Add(Me.Name_label)
        Me.Controls.Add(Me.date_label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Details"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "179"
        Me.Text = "Email Roster Details"
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents date_label As Label
    Friend WithEvents Name_label As Label
    Friend WithEvents duty_List As ListBox
    Friend WithEvents btn_close As Button
    Private WithEvents Email_List As DataGridView
    Friend WithEvents btn_Replace As Button
    Friend WithEvents Email_label As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btn_help As Button
End Class
