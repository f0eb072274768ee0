<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mapping_Control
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mapping_Control))
        Me.Current_address = New System.Windows.Forms.Label()
        Me.Display3 = New System.Windows.Forms.RadioButton()
        Me.Display2 = New System.Windows.Forms.RadioButton()
        Me.Display1 = New System.Windows.Forms.RadioButton()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_Map = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Current_address
        '
        Me.Current_address.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Current_address.Location = New System.Drawing.Point(32, 34)
        Me.Current_address.Name = "Current_address"
        Me.Current_address.Size = New System.Drawing.Size(350, 126)
        Me.Current_address.TabIndex = 1
        Me.Current_address.Text = "Label1"
        '
        'Display3
        '
        Me.Display3.AutoSize = True
        Me.Display3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display3.Location = New System.Drawing.Point(42, 74)
        Me.Display3.Name = "Display3"
        Me.Display3.Size = New System.Drawing.Size(66, 20)
        Me.Display3.TabIndex = 4
        Me.Display3.Text = "Hybrid"
        Me.Display3.UseVisualStyleBackColor = True
        '
        'Display2
        '
        Me.Display2.AutoSize = True
        Me.Display2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display2.Location = New System.Drawing.Point(42, 48)
        Me.Display2.Name = "Display2"
        Me.Display2.Size = New System.Drawing.Size(71, 20)
        Me.Display2.TabIndex = 3
        Me.Display2.Text = "Satelite"
        Me.Display2.UseVisualStyleBackColor = True
        '
        'Display1
        '
        Me.Display1.AutoSize = True
        Me.Display1.Checked = True
        Me.Display1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display1.Location = New System.Drawing.Point(42, 22)
        Me.Display1.Name = "Display1"
        Me.Display1.Size = New System.Drawing.Size(53, 20)
        Me.Display1.TabIndex = 2
        Me.Display1.TabStop = True
        Me.Display1.Text = "Map"
        Me.Display1.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(354, 166)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(109, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_Map
        '
        Me.Btn_Map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Map.Image = CType(resources.GetObject("Btn_Map.Image"), System.Drawing.Image)
        Me.Btn_Map.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Map.Location = New System.Drawing.Point(469, 166)
        Me.Btn_Map.Name = "Btn_Map"
        Me.Btn_Map.Size = New System.Drawing.Size(109, 43)
        Me.Btn_Map.TabIndex = 0
        Me.Btn_Map.Text = "Show Map"
        Me.Btn_Map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Map.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Address..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Display3)
        Me.GroupBox1.Controls.Add(Me.Display2)
        Me.GroupBox1.Controls.Add(Me.Display1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(437, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(141, 106)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Display Mode"
        '
        'Mapping_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 221)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_Map)
        Me.Controls.Add(Me.Current_address)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Mapping_Control"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "7"
        Me.Text = "Mapping"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Current_address As System.Windows.Forms.Label
    Friend WithEvents Display3 As System.Windows.Forms.RadioButton
    Friend WithEvents Display2 As System.Windows.Forms.RadioButton
    Friend WithEvents Display1 As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Map As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
