<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Absence_Copy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Absence_Copy))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.btn_copy = New System.Windows.Forms.Button()
        Me.Clear_o = New System.Windows.Forms.RadioButton()
        Me.copy_o = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.in_o = New System.Windows.Forms.RadioButton()
        Me.fm_o = New System.Windows.Forms.RadioButton()
        Me.People_do = New System.Windows.Forms.CheckedListBox()
        Me.person_l = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.C_Family = New System.Windows.Forms.ListBox()
        Me.A_to = New System.Windows.Forms.ListBox()
        Me.A_From = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(544, 452)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 5
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(196, 452)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 8
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(312, 452)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(110, 43)
        Me.btn_tag.TabIndex = 7
        Me.btn_tag.Text = "Tag All"
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'btn_copy
        '
        Me.btn_copy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_copy.Image = CType(resources.GetObject("btn_copy.Image"), System.Drawing.Image)
        Me.btn_copy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_copy.Location = New System.Drawing.Point(428, 452)
        Me.btn_copy.Name = "btn_copy"
        Me.btn_copy.Size = New System.Drawing.Size(110, 43)
        Me.btn_copy.TabIndex = 6
        Me.btn_copy.Text = "Copy"
        Me.btn_copy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_copy.UseVisualStyleBackColor = True
        '
        'Clear_o
        '
        Me.Clear_o.AutoSize = True
        Me.Clear_o.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clear_o.Location = New System.Drawing.Point(133, 15)
        Me.Clear_o.Name = "Clear_o"
        Me.Clear_o.Size = New System.Drawing.Size(58, 20)
        Me.Clear_o.TabIndex = 1
        Me.Clear_o.Text = "Clear"
        Me.Clear_o.UseVisualStyleBackColor = True
        '
        'copy_o
        '
        Me.copy_o.AutoSize = True
        Me.copy_o.Checked = True
        Me.copy_o.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.copy_o.Location = New System.Drawing.Point(69, 15)
        Me.copy_o.Name = "copy_o"
        Me.copy_o.Size = New System.Drawing.Size(58, 20)
        Me.copy_o.TabIndex = 0
        Me.copy_o.TabStop = True
        Me.copy_o.Text = "Copy"
        Me.copy_o.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 18)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "Function"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 18)
        Me.Label1.TabIndex = 169
        Me.Label1.Text = "People"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'in_o
        '
        Me.in_o.AutoSize = True
        Me.in_o.Checked = True
        Me.in_o.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.in_o.Location = New System.Drawing.Point(78, 15)
        Me.in_o.Name = "in_o"
        Me.in_o.Size = New System.Drawing.Size(83, 20)
        Me.in_o.TabIndex = 2
        Me.in_o.TabStop = True
        Me.in_o.Text = "Individual"
        Me.in_o.UseVisualStyleBackColor = True
        '
        'fm_o
        '
        Me.fm_o.AutoSize = True
        Me.fm_o.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fm_o.Location = New System.Drawing.Point(167, 15)
        Me.fm_o.Name = "fm_o"
        Me.fm_o.Size = New System.Drawing.Size(66, 20)
        Me.fm_o.TabIndex = 3
        Me.fm_o.Text = "Family"
        Me.fm_o.UseVisualStyleBackColor = True
        '
        'People_do
        '
        Me.People_do.CheckOnClick = True
        Me.People_do.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.People_do.FormattingEnabled = True
        Me.People_do.Location = New System.Drawing.Point(7, 93)
        Me.People_do.Name = "People_do"
        Me.People_do.Size = New System.Drawing.Size(647, 361)
        Me.People_do.TabIndex = 172
        '
        'person_l
        '
        Me.person_l.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.person_l.Location = New System.Drawing.Point(4, 50)
        Me.person_l.Name = "person_l"
        Me.person_l.Size = New System.Drawing.Size(650, 40)
        Me.person_l.TabIndex = 173
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fm_o)
        Me.Panel1.Controls.Add(Me.in_o)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(234, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(265, 47)
        Me.Panel1.TabIndex = 174
        '
        'C_Family
        '
        Me.C_Family.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Family.FormattingEnabled = True
        Me.C_Family.ItemHeight = 16
        Me.C_Family.Location = New System.Drawing.Point(7, 93)
        Me.C_Family.Name = "C_Family"
        Me.C_Family.Size = New System.Drawing.Size(647, 340)
        Me.C_Family.TabIndex = 4
        '
        'A_to
        '
        Me.A_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_to.FormattingEnabled = True
        Me.A_to.ItemHeight = 16
        Me.A_to.Location = New System.Drawing.Point(25, 125)
        Me.A_to.Name = "A_to"
        Me.A_to.Size = New System.Drawing.Size(118, 68)
        Me.A_to.TabIndex = 176
        Me.A_to.Visible = False
        '
        'A_From
        '
        Me.A_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.A_From.FormattingEnabled = True
        Me.A_From.ItemHeight = 16
        Me.A_From.Location = New System.Drawing.Point(22, 199)
        Me.A_From.Name = "A_From"
        Me.A_From.Size = New System.Drawing.Size(121, 68)
        Me.A_From.TabIndex = 177
        Me.A_From.Visible = False
        '
        'Roster_Absence_Copy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(661, 501)
        Me.Controls.Add(Me.A_From)
        Me.Controls.Add(Me.A_to)
        Me.Controls.Add(Me.C_Family)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.person_l)
        Me.Controls.Add(Me.People_do)
        Me.Controls.Add(Me.Clear_o)
        Me.Controls.Add(Me.copy_o)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_copy)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Absence_Copy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "161"
        Me.Text = "Roster Copy & Clear Absences"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents btn_copy As System.Windows.Forms.Button
    Friend WithEvents Clear_o As System.Windows.Forms.RadioButton
    Friend WithEvents copy_o As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents in_o As System.Windows.Forms.RadioButton
    Friend WithEvents fm_o As System.Windows.Forms.RadioButton
    Friend WithEvents People_do As CheckedListBox
    Friend WithEvents person_l As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents C_Family As System.Windows.Forms.ListBox
    Friend WithEvents A_to As System.Windows.Forms.ListBox
    Friend WithEvents A_From As System.Windows.Forms.ListBox
End Class
