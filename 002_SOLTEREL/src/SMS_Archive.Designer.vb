<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SMS_Archive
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SMS_Archive))
        Me.Sms_Log_List = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.label_number = New System.Windows.Forms.Label()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_full = New System.Windows.Forms.Button()
        CType(Me.Sms_Log_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Sms_Log_List
        '
        Me.Sms_Log_List.AllowUserToAddRows = False
        Me.Sms_Log_List.AllowUserToDeleteRows = False
        Me.Sms_Log_List.AllowUserToResizeColumns = False
        Me.Sms_Log_List.AllowUserToResizeRows = False
        Me.Sms_Log_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sms_Log_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sms_Log_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Sms_Log_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sms_Log_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.Sms_Log_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Sms_Log_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Sms_Log_List.Location = New System.Drawing.Point(12, 67)
        Me.Sms_Log_List.MultiSelect = False
        Me.Sms_Log_List.Name = "Sms_Log_List"
        Me.Sms_Log_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Sms_Log_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Sms_Log_List.RowHeadersVisible = False
        Me.Sms_Log_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Sms_Log_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Sms_Log_List.Size = New System.Drawing.Size(863, 486)
        Me.Sms_Log_List.TabIndex = 2
        Me.Sms_Log_List.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(570, 16)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "This archive keeps a record of the last 5000 messages sent from the Pastoral Care" &
    " SMS Queue"
        '
        'label_number
        '
        Me.label_number.AutoSize = True
        Me.label_number.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_number.Location = New System.Drawing.Point(12, 36)
        Me.label_number.Name = "label_number"
        Me.label_number.Size = New System.Drawing.Size(435, 16)
        Me.label_number.TabIndex = 50
        Me.label_number.Text = "The Following is a list of the messages sent to 00000000 from the archive"
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(765, 559)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_full
        '
        Me.Btn_full.Enabled = False
        Me.Btn_full.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_full.Image = CType(resources.GetObject("Btn_full.Image"), System.Drawing.Image)
        Me.Btn_full.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_full.Location = New System.Drawing.Point(639, 559)
        Me.Btn_full.Name = "Btn_full"
        Me.Btn_full.Size = New System.Drawing.Size(110, 43)
        Me.Btn_full.TabIndex = 1
        Me.Btn_full.Text = "Full Details"
        Me.Btn_full.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_full.UseVisualStyleBackColor = True
        '
        'SMS_Archive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(887, 607)
        Me.Controls.Add(Me.Btn_full)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.label_number)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Sms_Log_List)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SMS_Archive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personal Archive History"
        CType(Me.Sms_Log_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Sms_Log_List As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents label_number As Label
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Btn_full As Button
End Class
