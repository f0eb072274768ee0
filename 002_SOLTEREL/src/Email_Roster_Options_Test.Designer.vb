<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Roster_Options_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Roster_Options_Test))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_Contact = New System.Windows.Forms.Button()
        Me.Btn_Team_Setup = New System.Windows.Forms.Button()
        Me.btn_Roster_Setup = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(94, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(544, 25)
        Me.Label1.TabIndex = 391
        Me.Label1.Text = "The Church Roster will be sent with the Test email, Design alterations can take " &
    "place here"
        '
        'Btn_Contact
        '
        Me.Btn_Contact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Contact.Image = CType(resources.GetObject("Btn_Contact.Image"), System.Drawing.Image)
        Me.Btn_Contact.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Contact.Location = New System.Drawing.Point(246, 47)
        Me.Btn_Contact.Name = "Btn_Contact"
        Me.Btn_Contact.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Contact.TabIndex = 3
        Me.Btn_Contact.Text = "Contact" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setup"
        Me.Btn_Contact.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Contact.UseVisualStyleBackColor = True
        '
        'Btn_Team_Setup
        '
        Me.Btn_Team_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Team_Setup.Image = CType(resources.GetObject("Btn_Team_Setup.Image"), System.Drawing.Image)
        Me.Btn_Team_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Team_Setup.Location = New System.Drawing.Point(130, 47)
        Me.Btn_Team_Setup.Name = "Btn_Team_Setup"
        Me.Btn_Team_Setup.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Team_Setup.TabIndex = 4
        Me.Btn_Team_Setup.Text = "Team" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Setup"
        Me.Btn_Team_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Team_Setup.UseVisualStyleBackColor = True
        '
        'btn_Roster_Setup
        '
        Me.btn_Roster_Setup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Roster_Setup.Image = CType(resources.GetObject("btn_Roster_Setup.Image"), System.Drawing.Image)
        Me.btn_Roster_Setup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Roster_Setup.Location = New System.Drawing.Point(362, 47)
        Me.btn_Roster_Setup.Name = "btn_Roster_Setup"
        Me.btn_Roster_Setup.Size = New System.Drawing.Size(110, 43)
        Me.btn_Roster_Setup.TabIndex = 2
        Me.btn_Roster_Setup.Text = "Roster" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Design"
        Me.btn_Roster_Setup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Roster_Setup.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(14, 47)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 5
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(594, 47)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(478, 47)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 1
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Email_Roster_Options_Test
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 104)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Contact)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Team_Setup)
        Me.Controls.Add(Me.btn_Roster_Setup)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Roster_Options_Test"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "282"
        Me.Text = "Pre Roster Create Options"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_Roster_Setup As Button
    Friend WithEvents Btn_Team_Setup As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Btn_Contact As Button
End Class
