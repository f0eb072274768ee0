<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Class2_Common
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Class2_Common))
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Class_Active = New System.Windows.Forms.CheckedListBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.Class_panel = New System.Windows.Forms.GroupBox()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.Class_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'All_Class
        '
        Me.All_Class.AutoSize = True
        Me.All_Class.Checked = True
        Me.All_Class.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Class.Location = New System.Drawing.Point(11, 63)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(128, 20)
        Me.All_Class.TabIndex = 2
        Me.All_Class.Text = "Load All Classes"
        Me.All_Class.UseVisualStyleBackColor = True
        '
        'Class_Active
        '
        Me.Class_Active.CheckOnClick = True
        Me.Class_Active.Enabled = False
        Me.Class_Active.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Active.FormattingEnabled = True
        Me.Class_Active.Location = New System.Drawing.Point(11, 90)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(269, 395)
        Me.Class_Active.TabIndex = 3
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(82, 504)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 465
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(198, 504)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 0
        Me.Btn_Load.Text = "&Continue"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(256, 64)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 12
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(233, 64)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 11
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'Class_panel
        '
        Me.Class_panel.Controls.Add(Me.Department)
        Me.Class_panel.Controls.Add(Me.btn_untag)
        Me.Class_panel.Controls.Add(Me.btn_tag)
        Me.Class_panel.Controls.Add(Me.All_Class)
        Me.Class_panel.Controls.Add(Me.Class_Active)
        Me.Class_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_panel.Location = New System.Drawing.Point(15, 6)
        Me.Class_panel.Name = "Class_panel"
        Me.Class_panel.Size = New System.Drawing.Size(293, 492)
        Me.Class_panel.TabIndex = 479
        Me.Class_panel.TabStop = False
        Me.Class_panel.Text = "Department"
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(11, 25)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(269, 24)
        Me.Department.TabIndex = 1
        '
        'Pre_Flight_Class2_Common
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 556)
        Me.ControlBox = False
        Me.Controls.Add(Me.Class_panel)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Btn_Load)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Pre_Flight_Class2_Common"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "382"
        Me.Text = "Class Filter"
        Me.Class_panel.ResumeLayout(False)
        Me.Class_panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Btn_Load As Button
    Friend WithEvents All_Class As CheckBox
    Friend WithEvents Class_Active As CheckedListBox
    Friend WithEvents btn_untag As Button
    Friend WithEvents btn_tag As Button
    Friend WithEvents Class_panel As GroupBox
    Friend WithEvents Department As ComboBox
End Class
