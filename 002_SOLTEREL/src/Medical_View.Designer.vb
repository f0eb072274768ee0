<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Medical_View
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Medical_View))
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_medical_members = New System.Windows.Forms.Button()
        Me.medical_label = New System.Windows.Forms.Label()
        Me.Medical_Notes = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Btn_medical_add = New System.Windows.Forms.Button()
        Me.Btn_medical_delete = New System.Windows.Forms.Button()
        Me.Btn_medical_down = New System.Windows.Forms.Button()
        Me.Btn_medical_up = New System.Windows.Forms.Button()
        Me.Available_Medical = New System.Windows.Forms.ListBox()
        Me.Medical_list = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(514, 510)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 1
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(630, 510)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_medical_members
        '
        Me.btn_medical_members.Enabled = False
        Me.btn_medical_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_medical_members.Image = CType(resources.GetObject("btn_medical_members.Image"), System.Drawing.Image)
        Me.btn_medical_members.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_medical_members.Location = New System.Drawing.Point(321, 232)
        Me.btn_medical_members.Name = "btn_medical_members"
        Me.btn_medical_members.Size = New System.Drawing.Size(110, 43)
        Me.btn_medical_members.TabIndex = 7
        Me.btn_medical_members.Text = "Members"
        Me.btn_medical_members.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_medical_members.UseVisualStyleBackColor = True
        '
        'medical_label
        '
        Me.medical_label.AutoSize = True
        Me.medical_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.medical_label.Location = New System.Drawing.Point(639, 259)
        Me.medical_label.Name = "medical_label"
        Me.medical_label.Size = New System.Drawing.Size(104, 16)
        Me.medical_label.TabIndex = 91
        Me.medical_label.Text = "Medical Notes..."
        '
        'Medical_Notes
        '
        Me.Medical_Notes.BackColor = System.Drawing.Color.LightGray
        Me.Medical_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical_Notes.Location = New System.Drawing.Point(321, 281)
        Me.Medical_Notes.MaxLength = 5000
        Me.Medical_Notes.Multiline = True
        Me.Medical_Notes.Name = "Medical_Notes"
        Me.Medical_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Medical_Notes.Size = New System.Drawing.Size(419, 223)
        Me.Medical_Notes.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(444, 17)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(157, 16)
        Me.Label20.TabIndex = 90
        Me.Label20.Text = "Current Medical Groups..."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(172, 16)
        Me.Label21.TabIndex = 89
        Me.Label21.Text = "Available Medical Groups..."
        '
        'Btn_medical_add
        '
        Me.Btn_medical_add.Enabled = False
        Me.Btn_medical_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_add.Image = CType(resources.GetObject("Btn_medical_add.Image"), System.Drawing.Image)
        Me.Btn_medical_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_add.Location = New System.Drawing.Point(321, 36)
        Me.Btn_medical_add.Name = "Btn_medical_add"
        Me.Btn_medical_add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_add.TabIndex = 3
        Me.Btn_medical_add.Text = "Add"
        Me.Btn_medical_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_add.UseVisualStyleBackColor = True
        '
        'Btn_medical_delete
        '
        Me.Btn_medical_delete.Enabled = False
        Me.Btn_medical_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_delete.Image = CType(resources.GetObject("Btn_medical_delete.Image"), System.Drawing.Image)
        Me.Btn_medical_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_delete.Location = New System.Drawing.Point(321, 85)
        Me.Btn_medical_delete.Name = "Btn_medical_delete"
        Me.Btn_medical_delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_delete.TabIndex = 4
        Me.Btn_medical_delete.Text = "Remove"
        Me.Btn_medical_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_delete.UseVisualStyleBackColor = True
        '
        'Btn_medical_down
        '
        Me.Btn_medical_down.Enabled = False
        Me.Btn_medical_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_down.Image = CType(resources.GetObject("Btn_medical_down.Image"), System.Drawing.Image)
        Me.Btn_medical_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_down.Location = New System.Drawing.Point(321, 183)
        Me.Btn_medical_down.Name = "Btn_medical_down"
        Me.Btn_medical_down.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_down.TabIndex = 6
        Me.Btn_medical_down.Text = "Down"
        Me.Btn_medical_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_down.UseVisualStyleBackColor = True
        '
        'Btn_medical_up
        '
        Me.Btn_medical_up.Enabled = False
        Me.Btn_medical_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_medical_up.Image = CType(resources.GetObject("Btn_medical_up.Image"), System.Drawing.Image)
        Me.Btn_medical_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_medical_up.Location = New System.Drawing.Point(321, 134)
        Me.Btn_medical_up.Name = "Btn_medical_up"
        Me.Btn_medical_up.Size = New System.Drawing.Size(110, 43)
        Me.Btn_medical_up.TabIndex = 5
        Me.Btn_medical_up.Text = "Up"
        Me.Btn_medical_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_medical_up.UseVisualStyleBackColor = True
        '
        'Available_Medical
        '
        Me.Available_Medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Medical.FormattingEnabled = True
        Me.Available_Medical.ItemHeight = 16
        Me.Available_Medical.Location = New System.Drawing.Point(13, 36)
        Me.Available_Medical.Name = "Available_Medical"
        Me.Available_Medical.Size = New System.Drawing.Size(293, 468)
        Me.Available_Medical.TabIndex = 2
        '
        'Medical_list
        '
        Me.Medical_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical_list.FormattingEnabled = True
        Me.Medical_list.ItemHeight = 16
        Me.Medical_list.Location = New System.Drawing.Point(447, 36)
        Me.Medical_list.Name = "Medical_list"
        Me.Medical_list.Size = New System.Drawing.Size(293, 196)
        Me.Medical_list.TabIndex = 8
        '
        'Medical_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 559)
        Me.Controls.Add(Me.btn_medical_members)
        Me.Controls.Add(Me.medical_label)
        Me.Controls.Add(Me.Medical_Notes)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Btn_medical_add)
        Me.Controls.Add(Me.Btn_medical_delete)
        Me.Controls.Add(Me.Btn_medical_down)
        Me.Controls.Add(Me.Btn_medical_up)
        Me.Controls.Add(Me.Available_Medical)
        Me.Controls.Add(Me.Medical_list)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Medical_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "392"
        Me.Text = "Medical Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_medical_members As System.Windows.Forms.Button
    Friend WithEvents medical_label As System.Windows.Forms.Label
    Friend WithEvents Medical_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Btn_medical_add As System.Windows.Forms.Button
    Friend WithEvents Btn_medical_delete As System.Windows.Forms.Button
    Friend WithEvents Btn_medical_down As System.Windows.Forms.Button
    Friend WithEvents Btn_medical_up As System.Windows.Forms.Button
    Friend WithEvents Available_Medical As System.Windows.Forms.ListBox
    Friend WithEvents Medical_list As System.Windows.Forms.ListBox
End Class
