<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tagging_Barcode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Tagging_Barcode))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.memory_check = New System.Windows.Forms.CheckBox()
        Me.added0 = New System.Windows.Forms.RadioButton()
        Me.added1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.last_person = New System.Windows.Forms.Label()
        Me.memory = New System.Windows.Forms.ListBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.bar_entry = New System.Windows.Forms.TextBox()
        Me.Bar_Code = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(137, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please scan Bar Codes while this window is open"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(94, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Scan Options:"
        '
        'memory_check
        '
        Me.memory_check.AutoSize = True
        Me.memory_check.Checked = True
        Me.memory_check.CheckState = System.Windows.Forms.CheckState.Checked
        Me.memory_check.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.memory_check.Location = New System.Drawing.Point(404, 77)
        Me.memory_check.Name = "memory_check"
        Me.memory_check.Size = New System.Drawing.Size(167, 20)
        Me.memory_check.TabIndex = 2
        Me.memory_check.Text = "One entry per Bar Code"
        Me.memory_check.UseVisualStyleBackColor = True
        '
        'added0
        '
        Me.added0.AutoSize = True
        Me.added0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.added0.Location = New System.Drawing.Point(187, 76)
        Me.added0.Name = "added0"
        Me.added0.Size = New System.Drawing.Size(159, 20)
        Me.added0.TabIndex = 0
        Me.added0.TabStop = True
        Me.added0.Text = "Tag all those scanned"
        Me.added0.UseVisualStyleBackColor = True
        '
        'added1
        '
        Me.added1.AutoSize = True
        Me.added1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.added1.Location = New System.Drawing.Point(187, 102)
        Me.added1.Name = "added1"
        Me.added1.Size = New System.Drawing.Size(170, 20)
        Me.added1.TabIndex = 1
        Me.added1.TabStop = True
        Me.added1.Text = "Untag all those scanned"
        Me.added1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(49, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Last person scanned:"
        '
        'last_person
        '
        Me.last_person.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.last_person.Location = New System.Drawing.Point(52, 163)
        Me.last_person.Name = "last_person"
        Me.last_person.Size = New System.Drawing.Size(552, 29)
        Me.last_person.TabIndex = 6
        Me.last_person.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'memory
        '
        Me.memory.FormattingEnabled = True
        Me.memory.Location = New System.Drawing.Point(539, 53)
        Me.memory.Name = "memory"
        Me.memory.Size = New System.Drawing.Size(104, 69)
        Me.memory.TabIndex = 7
        Me.memory.Visible = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(655, 275)
        Me.ShapeContainer1.TabIndex = 8
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 52
        Me.LineShape1.X2 = 603
        Me.LineShape1.Y1 = 206
        Me.LineShape1.Y2 = 206
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(533, 220)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'bar_entry
        '
        Me.bar_entry.Location = New System.Drawing.Point(52, 292)
        Me.bar_entry.Name = "bar_entry"
        Me.bar_entry.Size = New System.Drawing.Size(149, 20)
        Me.bar_entry.TabIndex = 28
        '
        'Bar_Code
        '
        Me.Bar_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Bar_Code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar_Code.Location = New System.Drawing.Point(236, 293)
        Me.Bar_Code.Name = "Bar_Code"
        Me.Bar_Code.Size = New System.Drawing.Size(136, 16)
        Me.Bar_Code.TabIndex = 29
        '
        'Tagging_Barcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 275)
        Me.ControlBox = False
        Me.Controls.Add(Me.Bar_Code)
        Me.Controls.Add(Me.bar_entry)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.memory)
        Me.Controls.Add(Me.last_person)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.added1)
        Me.Controls.Add(Me.added0)
        Me.Controls.Add(Me.memory_check)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Tagging_Barcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "60"
        Me.Text = "Tagging Bar Code Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents memory_check As System.Windows.Forms.CheckBox
    Friend WithEvents added0 As System.Windows.Forms.RadioButton
    Friend WithEvents added1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents last_person As System.Windows.Forms.Label
    Friend WithEvents memory As System.Windows.Forms.ListBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents bar_entry As System.Windows.Forms.TextBox
    Friend WithEvents Bar_Code As System.Windows.Forms.Label
End Class
