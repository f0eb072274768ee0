<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Property_Class_Student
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Property_Class_Student))
        Me.Class_Attach = New System.Windows.Forms.CheckedListBox()
        Me.pickup_label = New System.Windows.Forms.Label()
        Me.Btn_Class_Properties = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Department = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Class_Attach
        '
        Me.Class_Attach.CheckOnClick = True
        Me.Class_Attach.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Class_Attach.FormattingEnabled = True
        Me.Class_Attach.Location = New System.Drawing.Point(15, 70)
        Me.Class_Attach.Name = "Class_Attach"
        Me.Class_Attach.Size = New System.Drawing.Size(269, 208)
        Me.Class_Attach.TabIndex = 0
        '
        'pickup_label
        '
        Me.pickup_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pickup_label.ForeColor = System.Drawing.Color.Navy
        Me.pickup_label.Location = New System.Drawing.Point(11, 9)
        Me.pickup_label.Name = "pickup_label"
        Me.pickup_label.Size = New System.Drawing.Size(389, 21)
        Me.pickup_label.TabIndex = 499
        '
        'Btn_Class_Properties
        '
        Me.Btn_Class_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Class_Properties.Image = CType(resources.GetObject("Btn_Class_Properties.Image"), System.Drawing.Image)
        Me.Btn_Class_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Class_Properties.Location = New System.Drawing.Point(251, 32)
        Me.Btn_Class_Properties.Name = "Btn_Class_Properties"
        Me.Btn_Class_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Btn_Class_Properties.TabIndex = 4
        Me.Btn_Class_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Btn_Class_Properties, "Teacher Properties")
        Me.Btn_Class_Properties.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(290, 181)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 2
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(290, 230)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Department
        '
        Me.Department.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Department.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Department.FormattingEnabled = True
        Me.Department.Location = New System.Drawing.Point(15, 36)
        Me.Department.Name = "Department"
        Me.Department.Size = New System.Drawing.Size(230, 24)
        Me.Department.TabIndex = 3
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 2000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Property_Class_Student
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 283)
        Me.ControlBox = False
        Me.Controls.Add(Me.Department)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Class_Properties)
        Me.Controls.Add(Me.pickup_label)
        Me.Controls.Add(Me.Class_Attach)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Property_Class_Student"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "339"
        Me.Text = "Student Classes"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Class_Attach As System.Windows.Forms.CheckedListBox
    Friend WithEvents pickup_label As System.Windows.Forms.Label
    Friend WithEvents Btn_Class_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
