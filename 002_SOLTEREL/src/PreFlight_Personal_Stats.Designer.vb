<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Personal_Stats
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFlight_Personal_Stats))
        Me.asset_stats_combine = New System.Windows.Forms.CheckBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Borrowed_panel = New System.Windows.Forms.Panel()
        Me.loan_to = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.loan_from = New System.Windows.Forms.DateTimePicker()
        Me.enabled_report_loan_date = New System.Windows.Forms.CheckBox()
        Me.Borrowed_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'asset_stats_combine
        '
        Me.asset_stats_combine.AutoSize = True
        Me.asset_stats_combine.Checked = True
        Me.asset_stats_combine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.asset_stats_combine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.asset_stats_combine.Location = New System.Drawing.Point(26, 12)
        Me.asset_stats_combine.Name = "asset_stats_combine"
        Me.asset_stats_combine.Size = New System.Drawing.Size(312, 20)
        Me.asset_stats_combine.TabIndex = 0
        Me.asset_stats_combine.Text = "Ignore all people who have not borrowed assets"
        Me.asset_stats_combine.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(104, 104)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 6
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(336, 104)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 4
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(220, 104)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 5
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Borrowed_panel
        '
        Me.Borrowed_panel.Controls.Add(Me.loan_to)
        Me.Borrowed_panel.Controls.Add(Me.Label9)
        Me.Borrowed_panel.Controls.Add(Me.loan_from)
        Me.Borrowed_panel.Enabled = False
        Me.Borrowed_panel.Location = New System.Drawing.Point(196, 54)
        Me.Borrowed_panel.Name = "Borrowed_panel"
        Me.Borrowed_panel.Size = New System.Drawing.Size(257, 32)
        Me.Borrowed_panel.TabIndex = 364
        '
        'loan_to
        '
        Me.loan_to.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loan_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loan_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.loan_to.Location = New System.Drawing.Point(145, 3)
        Me.loan_to.Name = "loan_to"
        Me.loan_to.Size = New System.Drawing.Size(105, 22)
        Me.loan_to.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(114, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 16)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "To"
        '
        'loan_from
        '
        Me.loan_from.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loan_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loan_from.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.loan_from.Location = New System.Drawing.Point(3, 3)
        Me.loan_from.Name = "loan_from"
        Me.loan_from.Size = New System.Drawing.Size(105, 22)
        Me.loan_from.TabIndex = 2
        '
        'enabled_report_loan_date
        '
        Me.enabled_report_loan_date.AutoSize = True
        Me.enabled_report_loan_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enabled_report_loan_date.Location = New System.Drawing.Point(26, 59)
        Me.enabled_report_loan_date.Name = "enabled_report_loan_date"
        Me.enabled_report_loan_date.Size = New System.Drawing.Size(167, 20)
        Me.enabled_report_loan_date.TabIndex = 1
        Me.enabled_report_loan_date.Text = "Filter on Borrowed Date"
        Me.enabled_report_loan_date.UseVisualStyleBackColor = True
        '
        'PreFlight_Personal_Stats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 159)
        Me.ControlBox = False
        Me.Controls.Add(Me.Borrowed_panel)
        Me.Controls.Add(Me.enabled_report_loan_date)
        Me.Controls.Add(Me.asset_stats_combine)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFlight_Personal_Stats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "152"
        Me.Text = "Library Report Setup"
        Me.Borrowed_panel.ResumeLayout(False)
        Me.Borrowed_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents asset_stats_combine As CheckBox
    Friend WithEvents Borrowed_panel As Panel
    Friend WithEvents loan_to As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents loan_from As DateTimePicker
    Friend WithEvents enabled_report_loan_date As CheckBox
End Class
