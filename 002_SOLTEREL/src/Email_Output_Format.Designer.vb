<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Output_Format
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Output_Format))
    Me.Label1 = New System.Windows.Forms.Label()
    Me.RadioButton1 = New System.Windows.Forms.RadioButton()
    Me.RadioButton2 = New System.Windows.Forms.RadioButton()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.Btn_Email = New System.Windows.Forms.Button()
    Me.Attach = New System.Windows.Forms.CheckBox()
    Me.Report_Name = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.email2 = New System.Windows.Forms.RadioButton()
    Me.email1 = New System.Windows.Forms.RadioButton()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.email3 = New System.Windows.Forms.RadioButton()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.address2 = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Group_Total = New System.Windows.Forms.Label()
    Me.Group_Choice = New System.Windows.Forms.ListBox()
    Me.Group_people = New System.Windows.Forms.ListBox()
    Me.Group_List = New System.Windows.Forms.ListBox()
    Me.btn_group_edit = New System.Windows.Forms.Button()
    Me.Panel1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(366, 79)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(187, 20)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Load Email addresses as..."
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Checked = True
    Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadioButton1.Location = New System.Drawing.Point(541, 77)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(111, 20)
    Me.RadioButton1.TabIndex = 1
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Text = "Family Format"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'RadioButton2
    '
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadioButton2.Location = New System.Drawing.Point(660, 79)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(128, 20)
    Me.RadioButton2.TabIndex = 2
    Me.RadioButton2.Text = "Individual Format"
    Me.RadioButton2.UseVisualStyleBackColor = True
    '
    'Button2
    '
    Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
    Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Button2.Location = New System.Drawing.Point(687, 453)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(110, 43)
    Me.Button2.TabIndex = 0
    Me.Button2.Text = "&Close"
    Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Btn_Email
    '
    Me.Btn_Email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Btn_Email.Image = CType(resources.GetObject("Btn_Email.Image"), System.Drawing.Image)
    Me.Btn_Email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Btn_Email.Location = New System.Drawing.Point(571, 453)
    Me.Btn_Email.Name = "Btn_Email"
    Me.Btn_Email.Size = New System.Drawing.Size(110, 43)
    Me.Btn_Email.TabIndex = 12
    Me.Btn_Email.Text = "&Email"
    Me.Btn_Email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Btn_Email.UseVisualStyleBackColor = True
    '
    'Attach
    '
    Me.Attach.AutoSize = True
    Me.Attach.Checked = True
    Me.Attach.CheckState = System.Windows.Forms.CheckState.Checked
    Me.Attach.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Attach.Location = New System.Drawing.Point(18, 453)
    Me.Attach.Name = "Attach"
    Me.Attach.Size = New System.Drawing.Size(152, 20)
    Me.Attach.TabIndex = 6
    Me.Attach.Text = "Attach report to email"
    Me.Attach.UseVisualStyleBackColor = True
    '
    'Report_Name
    '
    Me.Report_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Report_Name.Location = New System.Drawing.Point(132, 471)
    Me.Report_Name.MaxLength = 40
    Me.Report_Name.Name = "Report_Name"
    Me.Report_Name.Size = New System.Drawing.Size(141, 22)
    Me.Report_Name.TabIndex = 7
    Me.Report_Name.Text = "Report"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(40, 474)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(87, 16)
    Me.Label2.TabIndex = 27
    Me.Label2.Text = "Report Title..."
    '
    'email2
    '
    Me.email2.AutoSize = True
    Me.email2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.email2.Location = New System.Drawing.Point(6, 33)
    Me.email2.Name = "email2"
    Me.email2.Size = New System.Drawing.Size(213, 20)
    Me.email2.TabIndex = 4
    Me.email2.Text = "Send Email to a selected group"
    Me.email2.UseVisualStyleBackColor = True
    '
    'email1
    '
    Me.email1.AutoSize = True
    Me.email1.Checked = True
    Me.email1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.email1.Location = New System.Drawing.Point(6, 7)
    Me.email1.Name = "email1"
    Me.email1.Size = New System.Drawing.Size(260, 20)
    Me.email1.TabIndex = 3
    Me.email1.TabStop = True
    Me.email1.Text = "Send Email to the People on the Report"
    Me.email1.UseVisualStyleBackColor = True
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.email3)
    Me.Panel1.Controls.Add(Me.email1)
    Me.Panel1.Controls.Add(Me.email2)
    Me.Panel1.Location = New System.Drawing.Point(11, 10)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(297, 89)
    Me.Panel1.TabIndex = 30
    '
    'email3
    '
    Me.email3.AutoSize = True
    Me.email3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.email3.Location = New System.Drawing.Point(6, 59)
    Me.email3.Name = "email3"
    Me.email3.Size = New System.Drawing.Size(235, 20)
    Me.email3.TabIndex = 5
    Me.email3.Text = "Send Email to a selected Individual"
    Me.email3.UseVisualStyleBackColor = True
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.address2)
    Me.Panel2.Controls.Add(Me.Label3)
    Me.Panel2.Controls.Add(Me.Label4)
    Me.Panel2.Controls.Add(Me.Label5)
    Me.Panel2.Controls.Add(Me.Group_Total)
    Me.Panel2.Controls.Add(Me.Group_Choice)
    Me.Panel2.Controls.Add(Me.Group_people)
    Me.Panel2.Controls.Add(Me.Group_List)
    Me.Panel2.Enabled = False
    Me.Panel2.Location = New System.Drawing.Point(7, 114)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(802, 333)
    Me.Panel2.TabIndex = 31
    '
    'address2
    '
    Me.address2.Enabled = False
    Me.address2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.address2.Location = New System.Drawing.Point(534, 249)
    Me.address2.Multiline = True
    Me.address2.Name = "address2"
    Me.address2.ReadOnly = True
    Me.address2.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.address2.Size = New System.Drawing.Size(256, 81)
    Me.address2.TabIndex = 42
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Enabled = False
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(531, 3)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(110, 16)
    Me.Label3.TabIndex = 41
    Me.Label3.Text = "Current Members"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(269, 3)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(63, 16)
    Me.Label4.TabIndex = 40
    Me.Label4.Text = "Category"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(8, 3)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(80, 16)
    Me.Label5.TabIndex = 39
    Me.Label5.Text = "Group Type"
    '
    'Group_Total
    '
    Me.Group_Total.Enabled = False
    Me.Group_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Group_Total.ForeColor = System.Drawing.Color.Navy
    Me.Group_Total.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Group_Total.Location = New System.Drawing.Point(690, 3)
    Me.Group_Total.Name = "Group_Total"
    Me.Group_Total.Size = New System.Drawing.Size(91, 16)
    Me.Group_Total.TabIndex = 38
    Me.Group_Total.Text = "Total = 0"
    Me.Group_Total.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Group_Choice
    '
    Me.Group_Choice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Group_Choice.FormattingEnabled = True
    Me.Group_Choice.ItemHeight = 20
    Me.Group_Choice.Location = New System.Drawing.Point(10, 22)
    Me.Group_Choice.Name = "Group_Choice"
    Me.Group_Choice.Size = New System.Drawing.Size(256, 304)
    Me.Group_Choice.TabIndex = 9
    '
    'Group_people
    '
    Me.Group_people.Enabled = False
    Me.Group_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Group_people.FormattingEnabled = True
    Me.Group_people.ItemHeight = 16
    Me.Group_people.Location = New System.Drawing.Point(534, 22)
    Me.Group_people.Name = "Group_people"
    Me.Group_people.Size = New System.Drawing.Size(256, 212)
    Me.Group_people.TabIndex = 11
    '
    'Group_List
    '
    Me.Group_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Group_List.FormattingEnabled = True
    Me.Group_List.ItemHeight = 16
    Me.Group_List.Location = New System.Drawing.Point(272, 22)
    Me.Group_List.Name = "Group_List"
    Me.Group_List.Size = New System.Drawing.Size(256, 308)
    Me.Group_List.TabIndex = 10
    '
    'btn_group_edit
    '
    Me.btn_group_edit.Enabled = False
    Me.btn_group_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_group_edit.Image = CType(resources.GetObject("btn_group_edit.Image"), System.Drawing.Image)
    Me.btn_group_edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btn_group_edit.Location = New System.Drawing.Point(398, 476)
    Me.btn_group_edit.Name = "btn_group_edit"
    Me.btn_group_edit.Size = New System.Drawing.Size(110, 43)
    Me.btn_group_edit.TabIndex = 32
    Me.btn_group_edit.Text = "Edit"
    Me.btn_group_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btn_group_edit.UseVisualStyleBackColor = True
    Me.btn_group_edit.Visible = False
    '
    'Email_Output_Format
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(814, 505)
    Me.ControlBox = False
    Me.Controls.Add(Me.btn_group_edit)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Report_Name)
    Me.Controls.Add(Me.Attach)
    Me.Controls.Add(Me.Button2)
    Me.Controls.Add(Me.Btn_Email)
    Me.Controls.Add(Me.RadioButton2)
    Me.Controls.Add(Me.RadioButton1)
    Me.Controls.Add(Me.Label1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Email_Output_Format"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Report Email Options"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Btn_Email As System.Windows.Forms.Button
    Friend WithEvents Attach As System.Windows.Forms.CheckBox
    Friend WithEvents Report_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents email2 As System.Windows.Forms.RadioButton
    Friend WithEvents email1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents email3 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Group_Total As System.Windows.Forms.Label
    Friend WithEvents Group_Choice As System.Windows.Forms.ListBox
    Friend WithEvents Group_people As System.Windows.Forms.ListBox
    Friend WithEvents Group_List As System.Windows.Forms.ListBox
    Friend WithEvents address2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_group_edit As System.Windows.Forms.Button
End Class
