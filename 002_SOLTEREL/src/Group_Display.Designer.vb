<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Group_Display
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Group_Display))
        Me.Group_List = New System.Windows.Forms.ListBox()
        Me.Group_people = New System.Windows.Forms.ListBox()
        Me.Group_Choice = New System.Windows.Forms.ListBox()
        Me.Group_Total = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.address2 = New System.Windows.Forms.TextBox()
        Me.Btn_Family_Visitation = New System.Windows.Forms.Button()
        Me.Btn_Details = New System.Windows.Forms.Button()
        Me.btn_Group_History = New System.Windows.Forms.Button()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.btn_group_map = New System.Windows.Forms.Button()
        Me.btn_group_edit = New System.Windows.Forms.Button()
        Me.btn_group_email = New System.Windows.Forms.Button()
        Me.btn_group_sms = New System.Windows.Forms.Button()
        Me.btn_group_report = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Group_List
        '
        Me.Group_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_List.FormattingEnabled = True
        Me.Group_List.ItemHeight = 16
        Me.Group_List.Location = New System.Drawing.Point(276, 27)
        Me.Group_List.Name = "Group_List"
        Me.Group_List.Size = New System.Drawing.Size(256, 564)
        Me.Group_List.TabIndex = 1
        '
        'Group_people
        '
        Me.Group_people.Enabled = False
        Me.Group_people.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_people.FormattingEnabled = True
        Me.Group_people.ItemHeight = 16
        Me.Group_people.Location = New System.Drawing.Point(538, 27)
        Me.Group_people.Name = "Group_people"
        Me.Group_people.Size = New System.Drawing.Size(256, 420)
        Me.Group_people.TabIndex = 2
        '
        'Group_Choice
        '
        Me.Group_Choice.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Choice.FormattingEnabled = True
        Me.Group_Choice.ItemHeight = 20
        Me.Group_Choice.Location = New System.Drawing.Point(14, 27)
        Me.Group_Choice.Name = "Group_Choice"
        Me.Group_Choice.Size = New System.Drawing.Size(256, 564)
        Me.Group_Choice.TabIndex = 0
        '
        'Group_Total
        '
        Me.Group_Total.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Group_Total.Enabled = False
        Me.Group_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Total.ForeColor = System.Drawing.Color.Navy
        Me.Group_Total.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Group_Total.Location = New System.Drawing.Point(712, 8)
        Me.Group_Total.Name = "Group_Total"
        Me.Group_Total.Size = New System.Drawing.Size(91, 16)
        Me.Group_Total.TabIndex = 31
        Me.Group_Total.Text = "Total = 0"
        Me.Group_Total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Group Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(273, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 16)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Category"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(535, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 16)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Current Members"
        '
        'address2
        '
        Me.address2.Enabled = False
        Me.address2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address2.Location = New System.Drawing.Point(538, 453)
        Me.address2.Multiline = True
        Me.address2.Name = "address2"
        Me.address2.ReadOnly = True
        Me.address2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.address2.Size = New System.Drawing.Size(256, 137)
        Me.address2.TabIndex = 35
        '
        'Btn_Family_Visitation
        '
        Me.Btn_Family_Visitation.Enabled = False
        Me.Btn_Family_Visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Visitation.Image = CType(resources.GetObject("Btn_Family_Visitation.Image"), System.Drawing.Image)
        Me.Btn_Family_Visitation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Visitation.Location = New System.Drawing.Point(812, 175)
        Me.Btn_Family_Visitation.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Visitation.Name = "Btn_Family_Visitation"
        Me.Btn_Family_Visitation.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Family_Visitation.TabIndex = 6
        Me.Btn_Family_Visitation.Text = "Visitation"
        Me.Btn_Family_Visitation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Visitation.UseVisualStyleBackColor = True
        '
        'Btn_Details
        '
        Me.Btn_Details.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Details.Image = CType(resources.GetObject("Btn_Details.Image"), System.Drawing.Image)
        Me.Btn_Details.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Details.Location = New System.Drawing.Point(812, 272)
        Me.Btn_Details.Name = "Btn_Details"
        Me.Btn_Details.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Details.TabIndex = 7
        Me.Btn_Details.Text = "Details"
        Me.Btn_Details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Details.UseVisualStyleBackColor = True
        '
        'btn_Group_History
        '
        Me.btn_Group_History.Enabled = False
        Me.btn_Group_History.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Group_History.Image = CType(resources.GetObject("btn_Group_History.Image"), System.Drawing.Image)
        Me.btn_Group_History.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Group_History.Location = New System.Drawing.Point(812, 321)
        Me.btn_Group_History.Name = "btn_Group_History"
        Me.btn_Group_History.Size = New System.Drawing.Size(110, 43)
        Me.btn_Group_History.TabIndex = 8
        Me.btn_Group_History.Text = "History"
        Me.btn_Group_History.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Group_History.UseVisualStyleBackColor = True
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(812, 548)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 11
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'btn_group_map
        '
        Me.btn_group_map.Enabled = False
        Me.btn_group_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_map.Image = CType(resources.GetObject("btn_group_map.Image"), System.Drawing.Image)
        Me.btn_group_map.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_map.Location = New System.Drawing.Point(812, 27)
        Me.btn_group_map.Name = "btn_group_map"
        Me.btn_group_map.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_map.TabIndex = 3
        Me.btn_group_map.Text = "Map"
        Me.btn_group_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_map.UseVisualStyleBackColor = True
        '
        'btn_group_edit
        '
        Me.btn_group_edit.Enabled = False
        Me.btn_group_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_edit.Image = CType(resources.GetObject("btn_group_edit.Image"), System.Drawing.Image)
        Me.btn_group_edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_edit.Location = New System.Drawing.Point(812, 419)
        Me.btn_group_edit.Name = "btn_group_edit"
        Me.btn_group_edit.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_edit.TabIndex = 10
        Me.btn_group_edit.Text = "Edit"
        Me.btn_group_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_edit.UseVisualStyleBackColor = True
        '
        'btn_group_email
        '
        Me.btn_group_email.Enabled = False
        Me.btn_group_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_email.Image = CType(resources.GetObject("btn_group_email.Image"), System.Drawing.Image)
        Me.btn_group_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_email.Location = New System.Drawing.Point(812, 76)
        Me.btn_group_email.Name = "btn_group_email"
        Me.btn_group_email.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_email.TabIndex = 4
        Me.btn_group_email.Text = "Email"
        Me.btn_group_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_email.UseVisualStyleBackColor = True
        '
        'btn_group_sms
        '
        Me.btn_group_sms.Enabled = False
        Me.btn_group_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_sms.Image = CType(resources.GetObject("btn_group_sms.Image"), System.Drawing.Image)
        Me.btn_group_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_sms.Location = New System.Drawing.Point(812, 125)
        Me.btn_group_sms.Name = "btn_group_sms"
        Me.btn_group_sms.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_sms.TabIndex = 5
        Me.btn_group_sms.Text = "SMS"
        Me.btn_group_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_sms.UseVisualStyleBackColor = True
        '
        'btn_group_report
        '
        Me.btn_group_report.Enabled = False
        Me.btn_group_report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_report.Image = CType(resources.GetObject("btn_group_report.Image"), System.Drawing.Image)
        Me.btn_group_report.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_report.Location = New System.Drawing.Point(812, 370)
        Me.btn_group_report.Name = "btn_group_report"
        Me.btn_group_report.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_report.TabIndex = 9
        Me.btn_group_report.Text = "Report"
        Me.btn_group_report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_report.UseVisualStyleBackColor = True
        '
        'Group_Display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(935, 602)
        Me.Controls.Add(Me.Btn_Family_Visitation)
        Me.Controls.Add(Me.Btn_Details)
        Me.Controls.Add(Me.btn_Group_History)
        Me.Controls.Add(Me.address2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Group_Total)
        Me.Controls.Add(Me.btn_button)
        Me.Controls.Add(Me.btn_group_map)
        Me.Controls.Add(Me.btn_group_edit)
        Me.Controls.Add(Me.btn_group_email)
        Me.Controls.Add(Me.btn_group_sms)
        Me.Controls.Add(Me.btn_group_report)
        Me.Controls.Add(Me.Group_Choice)
        Me.Controls.Add(Me.Group_people)
        Me.Controls.Add(Me.Group_List)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Group_Display"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Groups"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Group_List As ListBox
    Friend WithEvents Group_people As ListBox
    Friend WithEvents Group_Choice As ListBox
    Friend WithEvents btn_group_edit As Button
    Friend WithEvents btn_group_email As Button
    Friend WithEvents btn_group_sms As Button
    Friend WithEvents btn_group_report As Button
    Friend WithEvents btn_group_map As Button
    Friend WithEvents btn_button As Button
    Friend WithEvents Group_Total As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents address2 As TextBox
    Friend WithEvents btn_Group_History As Button
    Friend WithEvents Btn_Details As Button
    Friend WithEvents Btn_Family_Visitation As Button
End Class
