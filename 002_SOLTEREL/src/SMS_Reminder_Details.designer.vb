<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMS_Reminder_Details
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS_Reminder_Details))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.date_label = New System.Windows.Forms.Label()
        Me.Name_label = New System.Windows.Forms.Label()
        Me.duty_List = New System.Windows.Forms.ListBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Replace = New System.Windows.Forms.Button()
        Me.Sms_List = New System.Windows.Forms.DataGridView()
        Me.Mobile = New System.Windows.Forms.Label()
        Me.btn_help = New System.Windows.Forms.Button()
        CType(Me.Sms_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_label.Location = New System.Drawing.Point(8, 14)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(152, 16)
        Me.date_label.TabIndex = 354
        Me.date_label.Text = "Rostered On Duties for..."
        '
        'Name_label
        '
        Me.Name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name_label.ForeColor = System.Drawing.Color.Navy
        Me.Name_label.Location = New System.Drawing.Point(8, 35)
        Me.Name_label.Name = "Name_label"
        Me.Name_label.Size = New System.Drawing.Size(491, 16)
        Me.Name_label.TabIndex = 355
        '
        'duty_List
        '
        Me.duty_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duty_List.FormattingEnabled = True
        Me.duty_List.ItemHeight = 16
        Me.duty_List.Location = New System.Drawing.Point(11, 59)
        Me.duty_List.Name = "duty_List"
        Me.duty_List.Size = New System.Drawing.Size(497, 132)
        Me.duty_List.TabIndex = 0
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(728, 424)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 2
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 251)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 16)
        Me.Label3.TabIndex = 368
        Me.Label3.Text = "Alternate Mobile available on family file"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 16)
        Me.Label2.TabIndex = 367
        Me.Label2.Text = "Mobile to send Reminder to..."
        '
        'btn_Replace
        '
        Me.btn_Replace.Enabled = False
        Me.btn_Replace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Replace.Image = CType(resources.GetObject("btn_Replace.Image"), System.Drawing.Image)
        Me.btn_Replace.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Replace.Location = New System.Drawing.Point(612, 424)
        Me.btn_Replace.Name = "btn_Replace"
        Me.btn_Replace.Size = New System.Drawing.Size(110, 43)
        Me.btn_Replace.TabIndex = 3
        Me.btn_Replace.Text = "Replace"
        Me.btn_Replace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Replace.UseVisualStyleBackColor = True
        '
        'Sms_List
        '
        Me.Sms_List.AllowUserToAddRows = False
        Me.Sms_List.AllowUserToDeleteRows = False
        Me.Sms_List.AllowUserToResizeColumns = False
        Me.Sms_List.AllowUserToResizeRows = False
        Me.Sms_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sms_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Sms_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sms_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.Sms_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Sms_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Sms_List.Location = New System.Drawing.Point(11, 271)
        Me.Sms_List.MultiSelect = False
        Me.Sms_List.Name = "Sms_List"
        Me.Sms_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sms_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Sms_List.RowHeadersVisible = False
        Me.Sms_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Sms_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Sms_List.Size = New System.Drawing.Size(827, 147)
        Me.Sms_List.TabIndex = 1
        '
        'Mobile
        '
        Me.Mobile.AutoSize = True
        Me.Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mobile.ForeColor = System.Drawing.Color.Navy
        Me.Mobile.Location = New System.Drawing.Point(8, 222)
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Size = New System.Drawing.Size(49, 16)
        Me.Mobile.TabIndex = 364
        Me.Mobile.Text = "Mobile"
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(496, 424)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 4
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'SMS_Reminder_Details
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 480)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Replace)
        Me.Controls.Add(Me.Sms_List)
        Me.Controls.Add(Me.Mobile)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.duty_List)
        Me.Controls.Add(Me.Name_label)
        Me.Controls.Add(Me.date_label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SMS_Reminder_Details"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "180"
        Me.Text = "SMS Roster Details"
        CType(Me.Sms_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents date_label As System.Windows.Forms.Label
    Friend WithEvents Name_label As System.Windows.Forms.Label
    Friend WithEvents duty_List As System.Windows.Forms.ListBox
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Replace As System.Windows.Forms.Button
    Private WithEvents Sms_List As System.Windows.Forms.DataGridView
    Friend WithEvents Mobile As System.Windows.Forms.Label
    Friend WithEvents btn_help As System.Windows.Forms.Button
End Class
