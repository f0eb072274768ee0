<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Roster_Contact_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Roster_Contact_Setup))
        Me.Order = New System.Windows.Forms.CheckedListBox()
        Me.Hidden_Contact = New System.Windows.Forms.CheckBox()
        Me.manual_group = New System.Windows.Forms.GroupBox()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.Enabled_Contact = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.no_Contact = New System.Windows.Forms.CheckBox()
        Me.Position_Under = New System.Windows.Forms.RadioButton()
        Me.Position_Beside = New System.Windows.Forms.RadioButton()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Reset = New System.Windows.Forms.Button()
        Me.manual_group.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Order
        '
        Me.Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order.FormattingEnabled = True
        Me.Order.Location = New System.Drawing.Point(19, 30)
        Me.Order.Name = "Order"
        Me.Order.Size = New System.Drawing.Size(155, 89)
        Me.Order.TabIndex = 2
        '
        'Hidden_Contact
        '
        Me.Hidden_Contact.AutoSize = True
        Me.Hidden_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hidden_Contact.Location = New System.Drawing.Point(19, 125)
        Me.Hidden_Contact.Name = "Hidden_Contact"
        Me.Hidden_Contact.Size = New System.Drawing.Size(199, 20)
        Me.Hidden_Contact.TabIndex = 5
        Me.Hidden_Contact.Text = "Allow hidden phone numbers"
        Me.Hidden_Contact.UseVisualStyleBackColor = True
        '
        'manual_group
        '
        Me.manual_group.Controls.Add(Me.Order)
        Me.manual_group.Controls.Add(Me.Hidden_Contact)
        Me.manual_group.Controls.Add(Me.btn_up)
        Me.manual_group.Controls.Add(Me.btn_down)
        Me.manual_group.Enabled = False
        Me.manual_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.manual_group.Location = New System.Drawing.Point(34, 44)
        Me.manual_group.Name = "manual_group"
        Me.manual_group.Size = New System.Drawing.Size(272, 167)
        Me.manual_group.TabIndex = 25
        Me.manual_group.TabStop = False
        Me.manual_group.Text = "Order to find phone numbers"
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(180, 30)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(76, 35)
        Me.btn_up.TabIndex = 3
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(180, 71)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(76, 35)
        Me.btn_down.TabIndex = 4
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'Enabled_Contact
        '
        Me.Enabled_Contact.AutoSize = True
        Me.Enabled_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enabled_Contact.Location = New System.Drawing.Point(10, 18)
        Me.Enabled_Contact.Name = "Enabled_Contact"
        Me.Enabled_Contact.Size = New System.Drawing.Size(160, 20)
        Me.Enabled_Contact.TabIndex = 1
        Me.Enabled_Contact.Text = "Enable Phone Contact"
        Me.Enabled_Contact.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.no_Contact)
        Me.GroupBox1.Controls.Add(Me.Position_Under)
        Me.GroupBox1.Controls.Add(Me.Position_Beside)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(326, 44)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(231, 167)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Contact Location"
        '
        'no_Contact
        '
        Me.no_Contact.AutoSize = True
        Me.no_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.no_Contact.Location = New System.Drawing.Point(38, 99)
        Me.no_Contact.Name = "no_Contact"
        Me.no_Contact.Size = New System.Drawing.Size(175, 36)
        Me.no_Contact.TabIndex = 8
        Me.no_Contact.Text = "Add 'No Phone' " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If a contact does not exist"
        Me.no_Contact.UseVisualStyleBackColor = True
        '
        'Position_Under
        '
        Me.Position_Under.AutoSize = True
        Me.Position_Under.Location = New System.Drawing.Point(38, 63)
        Me.Position_Under.Name = "Position_Under"
        Me.Position_Under.Size = New System.Drawing.Size(154, 20)
        Me.Position_Under.TabIndex = 7
        Me.Position_Under.Text = "Position Under Name"
        Me.Position_Under.UseVisualStyleBackColor = True
        '
        'Position_Beside
        '
        Me.Position_Beside.AutoSize = True
        Me.Position_Beside.Checked = True
        Me.Position_Beside.Location = New System.Drawing.Point(38, 37)
        Me.Position_Beside.Name = "Position_Beside"
        Me.Position_Beside.Size = New System.Drawing.Size(160, 20)
        Me.Position_Beside.TabIndex = 6
        Me.Position_Beside.TabStop = True
        Me.Position_Beside.Text = "Position Beside Name"
        Me.Position_Beside.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(447, 224)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(331, 224)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 9
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Reset
        '
        Me.Btn_Reset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Reset.Image = CType(resources.GetObject("Btn_Reset.Image"), System.Drawing.Image)
        Me.Btn_Reset.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Reset.Location = New System.Drawing.Point(215, 224)
        Me.Btn_Reset.Name = "Btn_Reset"
        Me.Btn_Reset.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Reset.TabIndex = 28
        Me.Btn_Reset.Text = "Reset"
        Me.Btn_Reset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Reset.UseVisualStyleBackColor = True
        '
        'Pre_Flight_Roster_Contact_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 277)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Reset)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Enabled_Contact)
        Me.Controls.Add(Me.manual_group)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_Roster_Contact_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "281"
        Me.Text = "Phone Contact Setup"
        Me.manual_group.ResumeLayout(False)
        Me.manual_group.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents Hidden_Contact As CheckBox
    Friend WithEvents manual_group As GroupBox
    Friend WithEvents Enabled_Contact As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents no_Contact As CheckBox
    Friend WithEvents Position_Under As RadioButton
    Friend WithEvents Position_Beside As RadioButton
    Public WithEvents Order As CheckedListBox
    Friend WithEvents Btn_Reset As Button
End Class
