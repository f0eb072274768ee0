<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSafe_Load_Records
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChildSafe_Load_Records))
        Me.All_files = New System.Windows.Forms.RadioButton()
        Me.Only_Compliance = New System.Windows.Forms.RadioButton()
        Me.Conditional_flag = New System.Windows.Forms.RadioButton()
        Me.Load_Risk = New System.Windows.Forms.ComboBox()
        Me.Load_Status = New System.Windows.Forms.ComboBox()
        Me.Load_Review = New System.Windows.Forms.ComboBox()
        Me.Risk_label = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Conditional_panel = New System.Windows.Forms.Panel()
        Me.Conditional_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'All_files
        '
        Me.All_files.AutoSize = True
        Me.All_files.Checked = True
        Me.All_files.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_files.Location = New System.Drawing.Point(38, 10)
        Me.All_files.Name = "All_files"
        Me.All_files.Size = New System.Drawing.Size(73, 20)
        Me.All_files.TabIndex = 0
        Me.All_files.TabStop = True
        Me.All_files.Text = "All Files"
        Me.All_files.UseVisualStyleBackColor = True
        '
        'Only_Compliance
        '
        Me.Only_Compliance.AutoSize = True
        Me.Only_Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Only_Compliance.Location = New System.Drawing.Point(38, 36)
        Me.Only_Compliance.Name = "Only_Compliance"
        Me.Only_Compliance.Size = New System.Drawing.Size(211, 20)
        Me.Only_Compliance.TabIndex = 1
        Me.Only_Compliance.Text = "Only People with a Compliance"
        Me.Only_Compliance.UseVisualStyleBackColor = True
        '
        'Conditional_flag
        '
        Me.Conditional_flag.AutoSize = True
        Me.Conditional_flag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conditional_flag.Location = New System.Drawing.Point(38, 62)
        Me.Conditional_flag.Name = "Conditional_flag"
        Me.Conditional_flag.Size = New System.Drawing.Size(230, 20)
        Me.Conditional_flag.TabIndex = 2
        Me.Conditional_flag.Text = "Find people with Conditional Flags"
        Me.Conditional_flag.UseVisualStyleBackColor = True
        '
        'Load_Risk
        '
        Me.Load_Risk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Load_Risk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_Risk.FormattingEnabled = True
        Me.Load_Risk.Location = New System.Drawing.Point(69, 9)
        Me.Load_Risk.Name = "Load_Risk"
        Me.Load_Risk.Size = New System.Drawing.Size(217, 24)
        Me.Load_Risk.TabIndex = 3
        '
        'Load_Status
        '
        Me.Load_Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Load_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_Status.FormattingEnabled = True
        Me.Load_Status.Location = New System.Drawing.Point(69, 39)
        Me.Load_Status.Name = "Load_Status"
        Me.Load_Status.Size = New System.Drawing.Size(217, 24)
        Me.Load_Status.TabIndex = 4
        '
        'Load_Review
        '
        Me.Load_Review.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Load_Review.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_Review.FormattingEnabled = True
        Me.Load_Review.Location = New System.Drawing.Point(69, 69)
        Me.Load_Review.Name = "Load_Review"
        Me.Load_Review.Size = New System.Drawing.Size(217, 24)
        Me.Load_Review.TabIndex = 5
        '
        'Risk_label
        '
        Me.Risk_label.AutoSize = True
        Me.Risk_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Risk_label.Location = New System.Drawing.Point(28, 12)
        Me.Risk_label.Name = "Risk_label"
        Me.Risk_label.Size = New System.Drawing.Size(35, 16)
        Me.Risk_label.TabIndex = 6
        Me.Risk_label.Text = "Risk"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Status"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Review"
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(253, 207)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 6
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(137, 207)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 7
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Conditional_panel
        '
        Me.Conditional_panel.Controls.Add(Me.Label2)
        Me.Conditional_panel.Controls.Add(Me.Label1)
        Me.Conditional_panel.Controls.Add(Me.Risk_label)
        Me.Conditional_panel.Controls.Add(Me.Load_Review)
        Me.Conditional_panel.Controls.Add(Me.Load_Status)
        Me.Conditional_panel.Controls.Add(Me.Load_Risk)
        Me.Conditional_panel.Enabled = False
        Me.Conditional_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conditional_panel.Location = New System.Drawing.Point(32, 93)
        Me.Conditional_panel.Name = "Conditional_panel"
        Me.Conditional_panel.Size = New System.Drawing.Size(320, 101)
        Me.Conditional_panel.TabIndex = 39
        '
        'ChildSafe_Load_Records
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 261)
        Me.ControlBox = False
        Me.Controls.Add(Me.Conditional_panel)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.Conditional_flag)
        Me.Controls.Add(Me.Only_Compliance)
        Me.Controls.Add(Me.All_files)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChildSafe_Load_Records"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Child Safe Load"
        Me.Conditional_panel.ResumeLayout(False)
        Me.Conditional_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents All_files As RadioButton
    Friend WithEvents Only_Compliance As RadioButton
    Friend WithEvents Conditional_flag As RadioButton
    Friend WithEvents Load_Risk As ComboBox
    Friend WithEvents Load_Status As ComboBox
    Friend WithEvents Load_Review As ComboBox
    Friend WithEvents Risk_label As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Btn_Load As Button
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents Conditional_panel As Panel
End Class
