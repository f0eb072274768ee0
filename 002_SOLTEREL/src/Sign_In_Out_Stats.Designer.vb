<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sign_In_Out_Stats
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sign_In_Out_Stats))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Class_Active = New System.Windows.Forms.ListBox()
        Me.btn_Class_property = New System.Windows.Forms.Button()
        Me.Signed_In = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Signed_Out = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Signed_In_Out = New System.Windows.Forms.ListBox()
        Me.Signed_In_properties = New System.Windows.Forms.Button()
        Me.Signed_Out_Properties = New System.Windows.Forms.Button()
        Me.Signed_In_Out_properties = New System.Windows.Forms.Button()
        Me.All_Class = New System.Windows.Forms.CheckBox()
        Me.Sign_Label = New System.Windows.Forms.Label()
        Me.Signed_Not_properties = New System.Windows.Forms.Button()
        Me.Signed_Not = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.In_Out_Total = New System.Windows.Forms.Label()
        Me.In_Total = New System.Windows.Forms.Label()
        Me.Not_Total = New System.Windows.Forms.Label()
        Me.Out_Total = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(828, 7)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(828, 56)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 1
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Class_Active
        '
        Me.Class_Active.Enabled = False
        Me.Class_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Class_Active.FormattingEnabled = True
        Me.Class_Active.ItemHeight = 16
        Me.Class_Active.Location = New System.Drawing.Point(12, 45)
        Me.Class_Active.Name = "Class_Active"
        Me.Class_Active.Size = New System.Drawing.Size(332, 132)
        Me.Class_Active.TabIndex = 3
        '
        'btn_Class_property
        '
        Me.btn_Class_property.Enabled = False
        Me.btn_Class_property.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Class_property.Image = CType(resources.GetObject("btn_Class_property.Image"), System.Drawing.Image)
        Me.btn_Class_property.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Class_property.Location = New System.Drawing.Point(311, 7)
        Me.btn_Class_property.Name = "btn_Class_property"
        Me.btn_Class_property.Size = New System.Drawing.Size(33, 33)
        Me.btn_Class_property.TabIndex = 4
        Me.btn_Class_property.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Class_property.UseVisualStyleBackColor = True
        '
        'Signed_In
        '
        Me.Signed_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_In.FormattingEnabled = True
        Me.Signed_In.ItemHeight = 16
        Me.Signed_In.Location = New System.Drawing.Point(481, 210)
        Me.Signed_In.Name = "Signed_In"
        Me.Signed_In.Size = New System.Drawing.Size(457, 196)
        Me.Signed_In.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(478, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 16)
        Me.Label1.TabIndex = 501
        Me.Label1.Text = "Students Only Signed In"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(478, 429)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 16)
        Me.Label3.TabIndex = 503
        Me.Label3.Text = "Students Only Signed Out"
        '
        'Signed_Out
        '
        Me.Signed_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_Out.FormattingEnabled = True
        Me.Signed_Out.ItemHeight = 16
        Me.Signed_Out.Location = New System.Drawing.Point(481, 448)
        Me.Signed_Out.Name = "Signed_Out"
        Me.Signed_Out.Size = New System.Drawing.Size(457, 196)
        Me.Signed_Out.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 191)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(198, 16)
        Me.Label4.TabIndex = 505
        Me.Label4.Text = "Students Signed Both In and Out"
        '
        'Signed_In_Out
        '
        Me.Signed_In_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_In_Out.FormattingEnabled = True
        Me.Signed_In_Out.ItemHeight = 16
        Me.Signed_In_Out.Location = New System.Drawing.Point(12, 210)
        Me.Signed_In_Out.Name = "Signed_In_Out"
        Me.Signed_In_Out.Size = New System.Drawing.Size(457, 196)
        Me.Signed_In_Out.TabIndex = 5
        '
        'Signed_In_properties
        '
        Me.Signed_In_properties.Enabled = False
        Me.Signed_In_properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_In_properties.Image = CType(resources.GetObject("Signed_In_properties.Image"), System.Drawing.Image)
        Me.Signed_In_properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Signed_In_properties.Location = New System.Drawing.Point(905, 174)
        Me.Signed_In_properties.Name = "Signed_In_properties"
        Me.Signed_In_properties.Size = New System.Drawing.Size(33, 33)
        Me.Signed_In_properties.TabIndex = 10
        Me.Signed_In_properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Signed_In_properties.UseVisualStyleBackColor = True
        '
        'Signed_Out_Properties
        '
        Me.Signed_Out_Properties.Enabled = False
        Me.Signed_Out_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_Out_Properties.Image = CType(resources.GetObject("Signed_Out_Properties.Image"), System.Drawing.Image)
        Me.Signed_Out_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Signed_Out_Properties.Location = New System.Drawing.Point(905, 412)
        Me.Signed_Out_Properties.Name = "Signed_Out_Properties"
        Me.Signed_Out_Properties.Size = New System.Drawing.Size(33, 33)
        Me.Signed_Out_Properties.TabIndex = 12
        Me.Signed_Out_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Signed_Out_Properties.UseVisualStyleBackColor = True
        '
        'Signed_In_Out_properties
        '
        Me.Signed_In_Out_properties.Enabled = False
        Me.Signed_In_Out_properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_In_Out_properties.Image = CType(resources.GetObject("Signed_In_Out_properties.Image"), System.Drawing.Image)
        Me.Signed_In_Out_properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Signed_In_Out_properties.Location = New System.Drawing.Point(436, 174)
        Me.Signed_In_Out_properties.Name = "Signed_In_Out_properties"
        Me.Signed_In_Out_properties.Size = New System.Drawing.Size(33, 33)
        Me.Signed_In_Out_properties.TabIndex = 9
        Me.Signed_In_Out_properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Signed_In_Out_properties.UseVisualStyleBackColor = True
        '
        'All_Class
        '
        Me.All_Class.AutoSize = True
        Me.All_Class.Checked = True
        Me.All_Class.CheckState = System.Windows.Forms.CheckState.Checked
        Me.All_Class.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.All_Class.Location = New System.Drawing.Point(11, 13)
        Me.All_Class.Name = "All_Class"
        Me.All_Class.Size = New System.Drawing.Size(194, 20)
        Me.All_Class.TabIndex = 2
        Me.All_Class.Text = "View All Students in Classes"
        Me.All_Class.UseVisualStyleBackColor = True
        '
        'Sign_Label
        '
        Me.Sign_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sign_Label.ForeColor = System.Drawing.Color.Navy
        Me.Sign_Label.Location = New System.Drawing.Point(369, 10)
        Me.Sign_Label.Name = "Sign_Label"
        Me.Sign_Label.Size = New System.Drawing.Size(423, 23)
        Me.Sign_Label.TabIndex = 592
        '
        'Signed_Not_properties
        '
        Me.Signed_Not_properties.Enabled = False
        Me.Signed_Not_properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_Not_properties.Image = CType(resources.GetObject("Signed_Not_properties.Image"), System.Drawing.Image)
        Me.Signed_Not_properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Signed_Not_properties.Location = New System.Drawing.Point(436, 412)
        Me.Signed_Not_properties.Name = "Signed_Not_properties"
        Me.Signed_Not_properties.Size = New System.Drawing.Size(33, 33)
        Me.Signed_Not_properties.TabIndex = 11
        Me.Signed_Not_properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Signed_Not_properties.UseVisualStyleBackColor = True
        '
        'Signed_Not
        '
        Me.Signed_Not.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Signed_Not.FormattingEnabled = True
        Me.Signed_Not.ItemHeight = 16
        Me.Signed_Not.Location = New System.Drawing.Point(12, 448)
        Me.Signed_Not.Name = "Signed_Not"
        Me.Signed_Not.Size = New System.Drawing.Size(457, 196)
        Me.Signed_Not.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 429)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(227, 16)
        Me.Label2.TabIndex = 593
        Me.Label2.Text = "Students Not Signed In or Signed Out"
        '
        'In_Out_Total
        '
        Me.In_Out_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Out_Total.Location = New System.Drawing.Point(344, 190)
        Me.In_Out_Total.Name = "In_Out_Total"
        Me.In_Out_Total.Size = New System.Drawing.Size(86, 16)
        Me.In_Out_Total.TabIndex = 596
        Me.In_Out_Total.Text = "Total = 0"
        '
        'In_Total
        '
        Me.In_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Total.Location = New System.Drawing.Point(813, 190)
        Me.In_Total.Name = "In_Total"
        Me.In_Total.Size = New System.Drawing.Size(86, 16)
        Me.In_Total.TabIndex = 597
        Me.In_Total.Text = "Total = 0"
        '
        'Not_Total
        '
        Me.Not_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Not_Total.Location = New System.Drawing.Point(344, 429)
        Me.Not_Total.Name = "Not_Total"
        Me.Not_Total.Size = New System.Drawing.Size(86, 16)
        Me.Not_Total.TabIndex = 598
        Me.Not_Total.Text = "Total = 0"
        '
        'Out_Total
        '
        Me.Out_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Out_Total.Location = New System.Drawing.Point(813, 429)
        Me.Out_Total.Name = "Out_Total"
        Me.Out_Total.Size = New System.Drawing.Size(86, 16)
        Me.Out_Total.TabIndex = 599
        Me.Out_Total.Text = "Total = 0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(9, 645)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 600
        Me.Label5.Text = "(v) = Visitor"
        '
        'Sign_In_Out_Stats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 661)
        Me.Controls.Add(Me.Signed_Not)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Out_Total)
        Me.Controls.Add(Me.Not_Total)
        Me.Controls.Add(Me.In_Total)
        Me.Controls.Add(Me.In_Out_Total)
        Me.Controls.Add(Me.Signed_Not_properties)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Sign_Label)
        Me.Controls.Add(Me.All_Class)
        Me.Controls.Add(Me.Signed_In_Out_properties)
        Me.Controls.Add(Me.Signed_Out_Properties)
        Me.Controls.Add(Me.Signed_In_properties)
        Me.Controls.Add(Me.Signed_In_Out)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Signed_Out)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Signed_In)
        Me.Controls.Add(Me.btn_Class_property)
        Me.Controls.Add(Me.Class_Active)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sign_In_Out_Stats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "367"
        Me.Text = "Sign In / Out Status"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Class_Active As System.Windows.Forms.ListBox
    Friend WithEvents btn_Class_property As System.Windows.Forms.Button
    Friend WithEvents Signed_In As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Signed_Out As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Signed_In_Out As System.Windows.Forms.ListBox
    Friend WithEvents Signed_In_properties As System.Windows.Forms.Button
    Friend WithEvents Signed_Out_Properties As System.Windows.Forms.Button
    Friend WithEvents Signed_In_Out_properties As System.Windows.Forms.Button
    Friend WithEvents All_Class As System.Windows.Forms.CheckBox
    Friend WithEvents Sign_Label As System.Windows.Forms.Label
    Friend WithEvents Signed_Not_properties As System.Windows.Forms.Button
    Friend WithEvents Signed_Not As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents In_Out_Total As System.Windows.Forms.Label
    Friend WithEvents In_Total As System.Windows.Forms.Label
    Friend WithEvents Not_Total As System.Windows.Forms.Label
    Friend WithEvents Out_Total As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
