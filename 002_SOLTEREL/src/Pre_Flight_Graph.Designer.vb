<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Graph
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Graph))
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
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Graph_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Enable_Graph
        '
        Me.Enable_Graph.AutoSize = true
        Me.Enable_Graph.Checked = true
        Me.Enable_Graph.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Enable_Graph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Enable_Graph.Location = New System.Drawing.Point(15, 15)
        Me.Enable_Graph.Name = "Enable_Graph"
        Me.Enable_Graph.Size = New System.Drawing.Size(110, 20)
        Me.Enable_Graph.TabIndex = 0
        Me.Enable_Graph.Text = "Enable Graph"
        Me.Enable_Graph.UseVisualStyleBackColor = true
        '
        'Graph_Type
        '
        Me.Graph_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Graph_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Graph_Type.FormattingEnabled = true
        Me.Graph_Type.Location = New System.Drawing.Point(10, 25)
        Me.Graph_Type.Name = "Graph_Type"
        Me.Graph_Type.Size = New System.Drawing.Size(222, 24)
        Me.Graph_Type.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Graph type"
        '
        'Graph_Ignore_Zero
        '
        Me.Graph_Ignore_Zero.AutoSize = true
        Me.Graph_Ignore_Zero.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Graph_Ignore_Zero.Location = New System.Drawing.Point(57, 59)
        Me.Graph_Ignore_Zero.Name = "Graph_Ignore_Zero"
        Me.Graph_Ignore_Zero.Size = New System.Drawing.Size(141, 20)
        Me.Graph_Ignore_Zero.TabIndex = 2
        Me.Graph_Ignore_Zero.Text = "Ignore Zero Values"
        Me.Graph_Ignore_Zero.UseVisualStyleBackColor = true
        '
        'single_label
        '
        Me.single_label.AutoSize = true
        Me.single_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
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
        Me.Graph_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Graph_Colour.FormattingEnabled = true
        Me.Graph_Colour.Location = New System.Drawing.Point(258, 25)
        Me.Graph_Colour.Name = "Graph_Colour"
        Me.Graph_Colour.Size = New System.Drawing.Size(221, 23)
        Me.Graph_Colour.TabIndex = 4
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
        Me.Graph_Panel.Location = New System.Drawing.Point(7, 41)
        Me.Graph_Panel.Name = "Graph_Panel"
        Me.Graph_Panel.Size = New System.Drawing.Size(492, 156)
        Me.Graph_Panel.TabIndex = 87
        '
        'Chart_Backwall_Colour
        '
        Me.Chart_Backwall_Colour.AutoSize = true
        Me.Chart_Backwall_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Chart_Backwall_Colour.Location = New System.Drawing.Point(258, 59)
        Me.Chart_Backwall_Colour.Name = "Chart_Backwall_Colour"
        Me.Chart_Backwall_Colour.Size = New System.Drawing.Size(166, 20)
        Me.Chart_Backwall_Colour.TabIndex = 5
        Me.Chart_Backwall_Colour.Text = "Enabled chart backwall"
        Me.Chart_Backwall_Colour.UseVisualStyleBackColor = true
        '
        'Graph_Backdrop_Colour
        '
        Me.Graph_Backdrop_Colour.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Graph_Backdrop_Colour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Graph_Backdrop_Colour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Graph_Backdrop_Colour.FormattingEnabled = true
        Me.Graph_Backdrop_Colour.Location = New System.Drawing.Point(258, 109)
        Me.Graph_Backdrop_Colour.Name = "Graph_Backdrop_Colour"
        Me.Graph_Backdrop_Colour.Size = New System.Drawing.Size(221, 23)
        Me.Graph_Backdrop_Colour.TabIndex = 6
        '
        'Graph_BackDrop_Colour_label
        '
        Me.Graph_BackDrop_Colour_label.AutoSize = true
        Me.Graph_BackDrop_Colour_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Graph_BackDrop_Colour_label.Location = New System.Drawing.Point(255, 90)
        Me.Graph_BackDrop_Colour_label.Name = "Graph_BackDrop_Colour_label"
        Me.Graph_BackDrop_Colour_label.Size = New System.Drawing.Size(102, 16)
        Me.Graph_BackDrop_Colour_label.TabIndex = 89
        Me.Graph_BackDrop_Colour_label.Text = "Backwall colour"
        '
        'Graph_Colour_Theme
        '
        Me.Graph_Colour_Theme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Graph_Colour_Theme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Graph_Colour_Theme.FormattingEnabled = true
        Me.Graph_Colour_Theme.Location = New System.Drawing.Point(10, 109)
        Me.Graph_Colour_Theme.Name = "Graph_Colour_Theme"
        Me.Graph_Colour_Theme.Size = New System.Drawing.Size(222, 24)
        Me.Graph_Colour_Theme.TabIndex = 3
        '
        'Graph_theme_label
        '
        Me.Graph_theme_label.AutoSize = true
        Me.Graph_theme_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Graph_theme_label.Location = New System.Drawing.Point(8, 90)
        Me.Graph_theme_label.Name = "Graph_theme_label"
        Me.Graph_theme_label.Size = New System.Drawing.Size(87, 16)
        Me.Graph_theme_label.TabIndex = 87
        Me.Graph_theme_label.Text = "Colour theme"
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"),System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(273, 203)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 10
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = true
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"),System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(389, 203)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 7
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = true
        '
        'Pre_Flight_Graph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 259)
        Me.ControlBox = false
        Me.Controls.Add(Me.Graph_Panel)
        Me.Controls.Add(Me.Enable_Graph)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Pre_Flight_Graph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Options"
        Me.Graph_Panel.ResumeLayout(false)
        Me.Graph_Panel.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Enable_Graph As System.Windows.Forms.CheckBox
    Friend WithEvents Graph_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Graph_Ignore_Zero As System.Windows.Forms.CheckBox
    Friend WithEvents single_label As System.Windows.Forms.Label
    Friend WithEvents Graph_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents Graph_Panel As System.Windows.Forms.Panel
    Friend WithEvents Graph_Colour_Theme As System.Windows.Forms.ComboBox
    Friend WithEvents Graph_theme_label As System.Windows.Forms.Label
    Friend WithEvents Graph_Backdrop_Colour As System.Windows.Forms.ComboBox
    Friend WithEvents Graph_BackDrop_Colour_label As System.Windows.Forms.Label
    Friend WithEvents Chart_Backwall_Colour As System.Windows.Forms.CheckBox
End Class
