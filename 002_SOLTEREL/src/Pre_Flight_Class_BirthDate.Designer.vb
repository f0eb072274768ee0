<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Pre_Flight_Class_BirthDate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Class_BirthDate))
        Me.Enable_Graph = New System.Windows.Forms.CheckBox()
        Me.Graph_Type = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Graph_Ignore_Zero = New System.Windows.Forms.CheckBox()
        Me.single_label = New System.Windows.Forms.Label()
        Me.Graph_Colour = New System.Windows.Forms.ComboBox()
        Me.Graph_Panel = New System.Windows.Forms.Panel()
        Me.Chart_Backwall_Colour = New System.Windows.Forms.CheckBox()
        Me.Graph_Backdrop_Colour = New System.Windows.Forms.ComboBox()
        Me.Graph_BackDrop_Colour_label = New System.Windows.Forms.Label()
        Me.Graph_Colour_Theme = New System.Windows.Forms.ComboBox()
        Me.Graph_theme_label = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Todays_Date = New System.Windows.Forms.DateTimePicker()
        Me.Adult_Age_Begins_at = New System.Windows.Forms.NumericUpDown()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.scale2 = New System.Windows.Forms.RadioButton()
        Me.scale1 = New System.Windows.Forms.RadioButton()
        Me.Graph_Panel.SuspendLayout()
        CType(Me.Adult_Age_Begins_at, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Enable_Graph
        '
        Me.Enable_Graph.AutoSize = True
        Me.Enable_Graph.Checked = True
        Me.Enable_Graph.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Enable_Graph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enable_Graph.Location = New System.Drawing.Point(10, 137)
        Me.Enable_Graph.Name = "Enable_Graph"
        Me.Enable_Graph.Size = New System.Drawing.Size(110, 20)
        Me.Enable_Graph.TabIndex = 5
        Me.Enable_Graph.Text = "Enable Graph"
        Me.Enable_Graph.UseVisualStyleBackColor = True
        '
        'Graph_Type
        '
        Me.Graph_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Graph_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Graph_Type.FormattingEnabled = True
        Me.Graph_Type.Location = New System.Drawing.Point(10, 25)
        Me.Graph_Type.Name = "Graph_Type"
        Me.Graph_Type.Size = New System.Drawing.Size(222, 24)
        Me.Graph_Type.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Graph type"
        '
        'Graph_Ignore_Zero
        '
        Me.Graph_Ignore_Zero.AutoSize = True
        Me.Graph_Ignore_Zero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Graph_Ignore_Zero.Location = New System.Drawing.Point(57, 59)
        Me.Graph_Ignore_Zero.Name = "Graph_Ignore_Zero"
        Me.Graph_Ignore_Zero.Size = New System.Drawing.Size(141, 20)
        Me.Graph_Ignore_Zero.TabIndex = 10
        Me.Graph_Ignore_Zero.Text = "Ignore Zero Values"
        Me.Graph_Ignore_Zero.UseVisualStyleBackColor = True
        '
        'single_label
        '
        Me.single_label.AutoSize = True
        Me.single_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.single_label.Location = New System.Drawing.Point(255, 6)
        Me.single_label.Name = "single_label"
        Me.single_label.Size = New System.Drawing.Size(86, 16)
        Me.single_label.TabIndex = 27
        Me.single_label.Text = "Single colour"
        '
        'Graph_Colour
        '
        Me.Graph_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Graph_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Graph_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Graph_Colour.FormattingEnabled = True
        Me.Graph_Colour.Location = New System.Drawing.Point(258, 25)
        Me.Graph_Colour.Name = "Graph_Colour"
        Me.Graph_Colour.Size = New System.Drawing.Size(221, 23)
        Me.Graph_Colour.TabIndex = 7
        '
        'Graph_Panel
        '
        Me.Graph_Panel.Controls.Add(Me.Chart_Backwall_Colour)
        Me.Graph_Panel.Controls.Add(Me.Graph_Backdrop_Colour)
        Me.Graph_Panel.Controls.Add(Me.Graph_BackDrop_Colour_label)
        Me.Graph_Panel.Controls.Add(Me.Graph_Colour_Theme)
        Me.Graph_Panel.Controls.Add(Me.Graph_theme_label)
        Me.Graph_Panel.Controls.Add(Me.Graph_Colour)
        Me.Graph_Panel.Controls.Add(Me.single_label)
        Me.Graph_Panel.Controls.Add(Me.Graph_Ignore_Zero)
        Me.Graph_Panel.Controls.Add(Me.Label2)
        Me.Graph_Panel.Controls.Add(Me.Graph_Type)
        Me.Graph_Panel.Location = New System.Drawing.Point(15, 163)
        Me.Graph_Panel.Name = "Graph_Panel"
        Me.Graph_Panel.Size = New System.Drawing.Size(492, 156)
        Me.Graph_Panel.TabIndex = 87
        '
        'Chart_Backwall_Colour
        '
        Me.Chart_Backwall_Colour.AutoSize = True
        Me.Chart_Backwall_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart_Backwall_Colour.Location = New System.Drawing.Point(258, 59)
        Me.Chart_Backwall_Colour.Name = "Chart_Backwall_Colour"
        Me.Chart_Backwall_Colour.Size = New System.Drawing.Size(166, 20)
        Me.Chart_Backwall_Colour.TabIndex = 11
        Me.Chart_Backwall_Colour.Text = "Enabled chart backwall"
        Me.Chart_Backwall_Colour.UseVisualStyleBackColor = True
        '
        'Graph_Backdrop_Colour
        '
        Me.Graph_Backdrop_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Graph_Backdrop_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Graph_Backdrop_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Graph_Backdrop_Colour.FormattingEnabled = True
        Me.Graph_Backdrop_Colour.Location = New System.Drawing.Point(258, 109)
        Me.Graph_Backdrop_Colour.Name = "Graph_Backdrop_Colour"
        Me.Graph_Backdrop_Colour.Size = New System.Drawing.Size(221, 23)
        Me.Graph_Backdrop_Colour.TabIndex = 9
        '
        'Graph_BackDrop_Colour_label
        '
        Me.Graph_BackDrop_Colour_label.AutoSize = True
        Me.Graph_BackDrop_Colour_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Graph_BackDrop_Colour_label.Location = New System.Drawing.Point(255, 90)
        Me.Graph_BackDrop_Colour_label.Name = "Graph_BackDrop_Colour_label"
        Me.Graph_BackDrop_Colour_label.Size = New System.Drawing.Size(102, 16)
        Me.Graph_BackDrop_Colour_label.TabIndex = 89
        Me.Graph_BackDrop_Colour_label.Text = "Backwall colour"
        '
        'Graph_Colour_Theme
        '
        Me.Graph_Colour_Theme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Graph_Colour_Theme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Graph_Colour_Theme.FormattingEnabled = True
        Me.Graph_Colour_Theme.Location = New System.Drawing.Point(10, 109)
        Me.Graph_Colour_Theme.Name = "Graph_Colour_Theme"
        Me.Graph_Colour_Theme.Size = New System.Drawing.Size(222, 24)
        Me.Graph_Colour_Theme.TabIndex = 8
        '
        'Graph_theme_label
        '
        Me.Graph_theme_label.AutoSize = True
        Me.Graph_theme_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Graph_theme_label.Location = New System.Drawing.Point(8, 90)
        Me.Graph_theme_label.Name = "Graph_theme_label"
        Me.Graph_theme_label.Size = New System.Drawing.Size(87, 16)
        Me.Graph_theme_label.TabIndex = 87
        Me.Graph_theme_label.Text = "Colour theme"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(267, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 16)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Adult age begins at..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(123, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(277, 16)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "Age Calculated based on today's date being:"
        '
        'Todays_Date
        '
        Me.Todays_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Todays_Date.Location = New System.Drawing.Point(154, 98)
        Me.Todays_Date.Name = "Todays_Date"
        Me.Todays_Date.Size = New System.Drawing.Size(221, 22)
        Me.Todays_Date.TabIndex = 4
        '
        'Adult_Age_Begins_at
        '
        Me.Adult_Age_Begins_at.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_Age_Begins_at.Location = New System.Drawing.Point(405, 31)
        Me.Adult_Age_Begins_at.Name = "Adult_Age_Begins_at"
        Me.Adult_Age_Begins_at.Size = New System.Drawing.Size(54, 26)
        Me.Adult_Age_Begins_at.TabIndex = 3
        Me.Adult_Age_Begins_at.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(268, 325)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 10
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(384, 325)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 0
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.scale2)
        Me.GroupBox1.Controls.Add(Me.scale1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(41, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(204, 56)
        Me.GroupBox1.TabIndex = 93
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Age Scale"
        '
        'scale2
        '
        Me.scale2.AutoSize = True
        Me.scale2.Location = New System.Drawing.Point(116, 24)
        Me.scale2.Name = "scale2"
        Me.scale2.Size = New System.Drawing.Size(64, 20)
        Me.scale2.TabIndex = 2
        Me.scale2.Text = "0 to 21"
        Me.scale2.UseVisualStyleBackColor = True
        '
        'scale1
        '
        Me.scale1.AutoSize = True
        Me.scale1.Checked = True
        Me.scale1.Location = New System.Drawing.Point(29, 24)
        Me.scale1.Name = "scale1"
        Me.scale1.Size = New System.Drawing.Size(71, 20)
        Me.scale1.TabIndex = 1
        Me.scale1.TabStop = True
        Me.scale1.Text = "0 to 80+"
        Me.scale1.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Class_BirthDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 375)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Todays_Date)
        Me.Controls.Add(Me.Adult_Age_Begins_at)
        Me.Controls.Add(Me.Graph_Panel)
        Me.Controls.Add(Me.Enable_Graph)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Class_BirthDate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Options"
        Me.Graph_Panel.ResumeLayout(False)
        Me.Graph_Panel.PerformLayout()
        CType(Me.Adult_Age_Begins_at, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents Btn_ok As Button
    Friend WithEvents Enable_Graph As CheckBox
    Friend WithEvents Graph_Type As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Graph_Ignore_Zero As CheckBox
    Friend WithEvents single_label As Label
    Friend WithEvents Graph_Colour As ComboBox
    Friend WithEvents Graph_Panel As Panel
    Friend WithEvents Graph_Colour_Theme As ComboBox
    Friend WithEvents Graph_theme_label As Label
    Friend WithEvents Graph_Backdrop_Colour As ComboBox
    Friend WithEvents Graph_BackDrop_Colour_label As Label
    Friend WithEvents Chart_Backwall_Colour As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Todays_Date As DateTimePicker
    Friend WithEvents Adult_Age_Begins_at As NumericUpDown
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents scale2 As RadioButton
    Friend WithEvents scale1 As RadioButton
End Class
