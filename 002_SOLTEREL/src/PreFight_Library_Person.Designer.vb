<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFight_Library_Person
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFight_Library_Person))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Borrowed_panel = New System.Windows.Forms.Panel()
        Me.loan_to = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.loan_from = New System.Windows.Forms.DateTimePicker()
        Me.enabled_Borrow = New System.Windows.Forms.CheckBox()
        Me.Reserve_Panel = New System.Windows.Forms.Panel()
        Me.Reserve_To = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Reserve_From = New System.Windows.Forms.DateTimePicker()
        Me.Enabled_Reserve = New System.Windows.Forms.CheckBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Borrowed_panel.SuspendLayout()
        Me.Reserve_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 16)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Report Components..."
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(60, 37)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(119, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Assets on Loan"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(60, 63)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(128, 20)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Assets Over Due"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(241, 37)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(131, 20)
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "Assets Reserved"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(241, 63)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(176, 20)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "History of Loaned Assets"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(320, 276)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 10
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(195, 276)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(119, 43)
        Me.btn_Cancel.TabIndex = 11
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
        Me.Borrowed_panel.Location = New System.Drawing.Point(98, 146)
        Me.Borrowed_panel.Name = "Borrowed_panel"
        Me.Borrowed_panel.Size = New System.Drawing.Size(257, 32)
        Me.Borrowed_panel.TabIndex = 357
        '
        'loan_to
        '
        Me.loan_to.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loan_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.loan_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.loan_to.Location = New System.Drawing.Point(145, 3)
        Me.loan_to.Name = "loan_to"
        Me.loan_to.Size = New System.Drawing.Size(105, 22)
        Me.loan_to.TabIndex = 6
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
        Me.loan_from.TabIndex = 5
        '
        'enabled_Borrow
        '
        Me.enabled_Borrow.AutoSize = True
        Me.enabled_Borrow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enabled_Borrow.Location = New System.Drawing.Point(60, 120)
        Me.enabled_Borrow.Name = "enabled_Borrow"
        Me.enabled_Borrow.Size = New System.Drawing.Size(167, 20)
        Me.enabled_Borrow.TabIndex = 4
        Me.enabled_Borrow.Text = "Filter on Borrowed Date"
        Me.enabled_Borrow.UseVisualStyleBackColor = True
        '
        'Reserve_Panel
        '
        Me.Reserve_Panel.Controls.Add(Me.Reserve_To)
        Me.Reserve_Panel.Controls.Add(Me.Label3)
        Me.Reserve_Panel.Controls.Add(Me.Reserve_From)
        Me.Reserve_Panel.Enabled = False
        Me.Reserve_Panel.Location = New System.Drawing.Point(98, 221)
        Me.Reserve_Panel.Name = "Reserve_Panel"
        Me.Reserve_Panel.Size = New System.Drawing.Size(257, 32)
        Me.Reserve_Panel.TabIndex = 361
        '
        'Reserve_To
        '
        Me.Reserve_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reserve_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reserve_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Reserve_To.Location = New System.Drawing.Point(145, 3)
        Me.Reserve_To.Name = "Reserve_To"
        Me.Reserve_To.Size = New System.Drawing.Size(105, 22)
        Me.Reserve_To.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(114, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 16)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "To"
        '
        'Reserve_From
        '
        Me.Reserve_From.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reserve_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reserve_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Reserve_From.Location = New System.Drawing.Point(3, 3)
        Me.Reserve_From.Name = "Reserve_From"
        Me.Reserve_From.Size = New System.Drawing.Size(105, 22)
        Me.Reserve_From.TabIndex = 8
        '
        'Enabled_Reserve
        '
        Me.Enabled_Reserve.AutoSize = True
        Me.Enabled_Reserve.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enabled_Reserve.Location = New System.Drawing.Point(60, 195)
        Me.Enabled_Reserve.Name = "Enabled_Reserve"
        Me.Enabled_Reserve.Size = New System.Drawing.Size(169, 20)
        Me.Enabled_Reserve.TabIndex = 7
        Me.Enabled_Reserve.Text = "Filter on Reserved Date"
        Me.Enabled_Reserve.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(79, 276)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 12
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(60, 98)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 3)
        Me.GroupBox1.TabIndex = 365
        Me.GroupBox1.TabStop = False
        '
        'PreFight_Library_Person
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 328)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Reserve_Panel)
        Me.Controls.Add(Me.Enabled_Reserve)
        Me.Controls.Add(Me.Borrowed_panel)
        Me.Controls.Add(Me.enabled_Borrow)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFight_Library_Person"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "151"
        Me.Text = "Audit Report"
        Me.Borrowed_panel.ResumeLayout(False)
        Me.Borrowed_panel.PerformLayout()
        Me.Reserve_Panel.ResumeLayout(False)
        Me.Reserve_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents Borrowed_panel As System.Windows.Forms.Panel
    Friend WithEvents loan_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents loan_from As System.Windows.Forms.DateTimePicker
    Friend WithEvents enabled_Borrow As System.Windows.Forms.CheckBox
    Friend WithEvents Reserve_Panel As System.Windows.Forms.Panel
    Friend WithEvents Reserve_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Reserve_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Enabled_Reserve As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
