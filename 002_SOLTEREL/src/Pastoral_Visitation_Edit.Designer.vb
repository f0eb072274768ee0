<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pastoral_Visitation_Edit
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
    Dim DataGridViewCellStyle151 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pastoral_Visitation_Edit))
    Me.Requested_by = New System.Windows.Forms.TextBox()
    Me.Gender_label = New System.Windows.Forms.Label()
    Me.Pre_Visit_Note = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.visit_Team = New System.Windows.Forms.ListBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Requested_Date = New System.Windows.Forms.DateTimePicker()
    Me.Team_member = New System.Windows.Forms.DataGridView()
    Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Family_selection_grid = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Send_email = New System.Windows.Forms.CheckBox()
    Me.btn_View_Assigned = New System.Windows.Forms.Button()
    Me.btn_Request = New System.Windows.Forms.Button()
    Me.Btn_Close = New System.Windows.Forms.Button()
    Me.Btn_help = New System.Windows.Forms.Button()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label_Target = New System.Windows.Forms.Label()
    Me.label_completed = New System.Windows.Forms.Label()
    Me.Family_label = New System.Windows.Forms.Label()
    Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
    Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
    Me.btn_clear = New System.Windows.Forms.Button()
    Me.Panel1 = New System.Windows.Forms.Panel()
    CType(Me.Team_member, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Requested_by
    '
    Me.Requested_by.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Requested_by.Location = New System.Drawing.Point(20, 147)
    Me.Requested_by.MaxLength = 30
    Me.Requested_by.Name = "Requested_by"
    Me.Requested_by.Size = New System.Drawing.Size(308, 22)
    Me.Requested_by.TabIndex = 1
    '
    'Gender_label
    '
    Me.Gender_label.AutoSize = True
    Me.Gender_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Gender_label.Location = New System.Drawing.Point(354, 45)
    Me.Gender_label.Name = "Gender_label"
    Me.Gender_label.Size = New System.Drawing.Size(95, 16)
    Me.Gender_label.TabIndex = 149
    Me.Gender_label.Text = "Visitation team"
    '
    'Pre_Visit_Note
    '
    Me.Pre_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Pre_Visit_Note.Location = New System.Drawing.Point(20, 258)
    Me.Pre_Visit_Note.MaxLength = 5000
    Me.Pre_Visit_Note.Multiline = True
    Me.Pre_Visit_Note.Name = "Pre_Visit_Note"
    Me.Pre_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.Pre_Visit_Note.Size = New System.Drawing.Size(308, 302)
    Me.Pre_Visit_Note.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(17, 236)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(120, 16)
    Me.Label1.TabIndex = 153
    Me.Label1.Text = "Pre visitation notes"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(1, 31)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(141, 16)
    Me.Label2.TabIndex = 154
    Me.Label2.Text = "Visitation assigned To"
    '
    'visit_Team
    '
    Me.visit_Team.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.visit_Team.FormattingEnabled = True
    Me.visit_Team.ItemHeight = 16
    Me.visit_Team.Location = New System.Drawing.Point(357, 65)
    Me.visit_Team.Name = "visit_Team"
    Me.visit_Team.Size = New System.Drawing.Size(308, 148)
    Me.visit_Team.TabIndex = 5
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(17, 171)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(107, 16)
    Me.Label4.TabIndex = 165
    Me.Label4.Text = "Requested Date"
    '
    'Requested_Date
    '
    Me.Requested_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Requested_Date.Location = New System.Drawing.Point(20, 191)
    Me.Requested_Date.Name = "Requested_Date"
    Me.Requested_Date.Size = New System.Drawing.Size(308, 22)
    Me.Requested_Date.TabIndex = 2
    '
    'Team_member
    '
    Me.Team_member.AllowUserToAddRows = False
    Me.Team_member.AllowUserToDeleteRows = False
    Me.Team_member.AllowUserToResizeColumns = False
    Me.Team_member.AllowUserToResizeRows = False
    Me.Team_member.BorderStyle = System.Windows.Forms.BorderStyle.None
    DataGridViewCellStyle151.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle151.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle151.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle151.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle151.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle151.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle151.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Team_member.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle151
    Me.Team_member.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.Team_member.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.Family_selection_grid, Me.DataGridViewTextBoxColumn17, Me.Column1, Me.Column2})
    DataGridViewCellStyle152.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle152.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle152.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle152.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle152.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle152.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle152.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.Team_member.DefaultCellStyle = DataGridViewCellStyle152
    Me.Team_member.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.Team_member.ImeMode = System.Windows.Forms.ImeMode.Close
    Me.Team_member.Location = New System.Drawing.Point(4, 55)
    Me.Team_member.MultiSelect = False
    Me.Team_member.Name = "Team_member"
    Me.Team_member.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle153.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle153.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle153.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle153.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle153.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle153.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle153.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Team_member.RowHeadersDefaultCellStyle = DataGridViewCellStyle153
    Me.Team_member.RowHeadersVisible = False
    Me.Team_member.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    Me.Team_member.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.Team_member.Size = New System.Drawing.Size(308, 275)
    Me.Team_member.TabIndex = 8
    '
    'DataGridViewTextBoxColumn14
    '
    Me.DataGridViewTextBoxColumn14.HeaderText = "ToDo"
    Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
    Me.DataGridViewTextBoxColumn14.ReadOnly = True
    Me.DataGridViewTextBoxColumn14.Width = 50
    '
    'Family_selection_grid
    '
    DataGridViewCellStyle154.Format = "f"
    Me.Family_selection_grid.DefaultCellStyle = DataGridViewCellStyle154
    Me.Family_selection_grid.FillWeight = 50.0!
    Me.Family_selection_grid.HeaderText = "Name"
    Me.Family_selection_grid.Name = "Family_selection_grid"
    Me.Family_selection_grid.ReadOnly = True
    Me.Family_selection_grid.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
    Me.Family_selection_grid.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
    Me.Family_selection_grid.Width = 240
    '
    'DataGridViewTextBoxColumn17
    '
    Me.DataGridViewTextBoxColumn17.HeaderText = "ID"
    Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
    Me.DataGridViewTextBoxColumn17.Visible = False
    '
    'Column1
    '
    Me.Column1.HeaderText = "surname"
    Me.Column1.Name = "Column1"
    Me.Column1.Visible = False
    '
    'Column2
    '
    Me.Column2.HeaderText = "Given"
    Me.Column2.Name = "Column2"
    Me.Column2.Visible = False
    '
    'Send_email
    '
    Me.Send_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Send_email.Location = New System.Drawing.Point(22, 91)
    Me.Send_email.Name = "Send_email"
    Me.Send_email.Size = New System.Drawing.Size(199, 30)
    Me.Send_email.TabIndex = 0
    Me.Send_email.Text = "Send email upon Update"
    Me.Send_email.UseVisualStyleBackColor = True
    '
    'btn_View_Assigned
    '
    Me.btn_View_Assigned.Enabled = False
    Me.btn_View_Assigned.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_View_Assigned.Image = CType(resources.GetObject("btn_View_Assigned.Image"), System.Drawing.Image)
    Me.btn_View_Assigned.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btn_View_Assigned.Location = New System.Drawing.Point(200, 6)
    Me.btn_View_Assigned.Name = "btn_View_Assigned"
    Me.btn_View_Assigned.Size = New System.Drawing.Size(112, 43)
    Me.btn_View_Assigned.TabIndex = 7
    Me.btn_View_Assigned.Text = "History"
    Me.btn_View_Assigned.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btn_View_Assigned.UseVisualStyleBackColor = True
    '
    'btn_Request
    '
    Me.btn_Request.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_Request.Image = CType(resources.GetObject("btn_Request.Image"), System.Drawing.Image)
    Me.btn_Request.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btn_Request.Location = New System.Drawing.Point(20, 42)
    Me.btn_Request.Name = "btn_Request"
    Me.btn_Request.Size = New System.Drawing.Size(153, 43)
    Me.btn_Request.TabIndex = 6
    Me.btn_Request.Text = "Update Request"
    Me.btn_Request.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btn_Request.UseVisualStyleBackColor = True
    '
    'Btn_Close
    '
    Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
    Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Btn_Close.Location = New System.Drawing.Point(561, 581)
    Me.Btn_Close.Name = "Btn_Close"
    Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
    Me.Btn_Close.TabIndex = 9
    Me.Btn_Close.Text = "&Close"
    Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Btn_Close.UseVisualStyleBackColor = True
    '
    'Btn_help
    '
    Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
    Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.Btn_help.Location = New System.Drawing.Point(445, 581)
    Me.Btn_help.Name = "Btn_help"
    Me.Btn_help.Size = New System.Drawing.Size(110, 43)
    Me.Btn_help.TabIndex = 10
    Me.Btn_help.Text = "&Help"
    Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.Btn_help.UseVisualStyleBackColor = True
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(17, 128)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(93, 16)
    Me.Label5.TabIndex = 214
    Me.Label5.Text = "Requested by"
    '
    'Label_Target
    '
    Me.Label_Target.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label_Target.Location = New System.Drawing.Point(426, 8)
    Me.Label_Target.Name = "Label_Target"
    Me.Label_Target.Size = New System.Drawing.Size(245, 16)
    Me.Label_Target.TabIndex = 216
    Me.Label_Target.Text = "Target visits for 2012 = 0"
    Me.Label_Target.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'label_completed
    '
    Me.label_completed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.label_completed.Location = New System.Drawing.Point(423, 29)
    Me.label_completed.Name = "label_completed"
    Me.label_completed.Size = New System.Drawing.Size(248, 16)
    Me.label_completed.TabIndex = 217
    Me.label_completed.Text = "Completed visits for 2012 = 0"
    Me.label_completed.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'Family_label
    '
    Me.Family_label.AutoSize = True
    Me.Family_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Family_label.ForeColor = System.Drawing.Color.Navy
    Me.Family_label.Location = New System.Drawing.Point(13, 7)
    Me.Family_label.Name = "Family_label"
    Me.Family_label.Size = New System.Drawing.Size(160, 20)
    Me.Family_label.TabIndex = 218
    Me.Family_label.Text = "Sampleford J && M"
    '
    'ShapeContainer1
    '
    Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
    Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
    Me.ShapeContainer1.Name = "ShapeContainer1"
    Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
    Me.ShapeContainer1.Size = New System.Drawing.Size(686, 635)
    Me.ShapeContainer1.TabIndex = 220
    Me.ShapeContainer1.TabStop = False
    '
    'LineShape1
    '
    Me.LineShape1.Name = "LineShape1"
    Me.LineShape1.X1 = 15
    Me.LineShape1.X2 = 321
    Me.LineShape1.Y1 = 32
    Me.LineShape1.Y2 = 32
    '
    'btn_clear
    '
    Me.btn_clear.Enabled = False
    Me.btn_clear.Image = CType(resources.GetObject("btn_clear.Image"), System.Drawing.Image)
    Me.btn_clear.Location = New System.Drawing.Point(297, 226)
    Me.btn_clear.Name = "btn_clear"
    Me.btn_clear.Size = New System.Drawing.Size(31, 26)
    Me.btn_clear.TabIndex = 4
    Me.btn_clear.UseVisualStyleBackColor = True
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.Label2)
    Me.Panel1.Controls.Add(Me.Team_member)
    Me.Panel1.Controls.Add(Me.btn_View_Assigned)
    Me.Panel1.Location = New System.Drawing.Point(353, 230)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(317, 341)
    Me.Panel1.TabIndex = 233
    '
    'Pastoral_Visitation_Edit
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(686, 635)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Send_email)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Requested_by)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Requested_Date)
    Me.Controls.Add(Me.btn_clear)
    Me.Controls.Add(Me.Family_label)
    Me.Controls.Add(Me.label_completed)
    Me.Controls.Add(Me.Label_Target)
    Me.Controls.Add(Me.visit_Team)
    Me.Controls.Add(Me.btn_Request)
    Me.Controls.Add(Me.Btn_Close)
    Me.Controls.Add(Me.Btn_help)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.Pre_Visit_Note)
    Me.Controls.Add(Me.Gender_label)
    Me.Controls.Add(Me.ShapeContainer1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Pastoral_Visitation_Edit"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Tag = "99"
    Me.Text = "Visitation Request Edit"
    CType(Me.Team_member, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Requested_by As System.Windows.Forms.TextBox
  Friend WithEvents Gender_label As System.Windows.Forms.Label
  Friend WithEvents Pre_Visit_Note As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Btn_help As System.Windows.Forms.Button
  Friend WithEvents Btn_Close As System.Windows.Forms.Button
  Friend WithEvents btn_Request As System.Windows.Forms.Button
  Friend WithEvents visit_Team As System.Windows.Forms.ListBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Requested_Date As System.Windows.Forms.DateTimePicker
  Private WithEvents Team_member As System.Windows.Forms.DataGridView
  Friend WithEvents btn_View_Assigned As System.Windows.Forms.Button
  Friend WithEvents Send_email As System.Windows.Forms.CheckBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Family_selection_grid As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Label_Target As System.Windows.Forms.Label
  Friend WithEvents label_completed As System.Windows.Forms.Label
  Friend WithEvents Family_label As System.Windows.Forms.Label
  Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
  Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
  Friend WithEvents btn_clear As System.Windows.Forms.Button
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
