<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Visitation_View_Visits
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Visitation_View_Visits))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Family_label = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Post_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Pre_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Visitation_date_Filter = New System.Windows.Forms.TextBox()
        Me.visitation_label = New System.Windows.Forms.Label()
        Me.btn_visitation_new = New System.Windows.Forms.Button()
        Me.btn_visitation_delete = New System.Windows.Forms.Button()
        Me.btn_visitation_down = New System.Windows.Forms.Button()
        Me.btn_visitation_up = New System.Windows.Forms.Button()
        Me.visitation_list = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Comments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Notes = New System.Windows.Forms.Button()
        Me.visit_label = New System.Windows.Forms.Label()
        CType(Me.visitation_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Family_label
        '
        Me.Family_label.AutoSize = True
        Me.Family_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_label.ForeColor = System.Drawing.Color.Navy
        Me.Family_label.Location = New System.Drawing.Point(10, 9)
        Me.Family_label.Name = "Family_label"
        Me.Family_label.Size = New System.Drawing.Size(160, 20)
        Me.Family_label.TabIndex = 219
        Me.Family_label.Text = "Sampleford S && C"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(425, 340)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(124, 16)
        Me.Label72.TabIndex = 230
        Me.Label72.Text = "Post Visitation Note"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(8, 340)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(118, 16)
        Me.Label53.TabIndex = 229
        Me.Label53.Text = "Pre Visitation Note"
        '
        'Post_Visit_Note
        '
        Me.Post_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post_Visit_Note.Location = New System.Drawing.Point(428, 361)
        Me.Post_Visit_Note.MaxLength = 5000
        Me.Post_Visit_Note.Multiline = True
        Me.Post_Visit_Note.Name = "Post_Visit_Note"
        Me.Post_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Post_Visit_Note.Size = New System.Drawing.Size(388, 130)
        Me.Post_Visit_Note.TabIndex = 3
        '
        'Pre_Visit_Note
        '
        Me.Pre_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre_Visit_Note.Location = New System.Drawing.Point(11, 359)
        Me.Pre_Visit_Note.MaxLength = 5000
        Me.Pre_Visit_Note.Multiline = True
        Me.Pre_Visit_Note.Name = "Pre_Visit_Note"
        Me.Pre_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Pre_Visit_Note.Size = New System.Drawing.Size(388, 130)
        Me.Pre_Visit_Note.TabIndex = 2
        '
        'Visitation_date_Filter
        '
        Me.Visitation_date_Filter.Location = New System.Drawing.Point(178, 336)
        Me.Visitation_date_Filter.MaxLength = 10
        Me.Visitation_date_Filter.Name = "Visitation_date_Filter"
        Me.Visitation_date_Filter.Size = New System.Drawing.Size(119, 20)
        Me.Visitation_date_Filter.TabIndex = 226
        Me.Visitation_date_Filter.Text = "family_date_Filter"
        Me.Visitation_date_Filter.Visible = False
        '
        'visitation_label
        '
        Me.visitation_label.AutoSize = True
        Me.visitation_label.Location = New System.Drawing.Point(11, 35)
        Me.visitation_label.Name = "visitation_label"
        Me.visitation_label.Size = New System.Drawing.Size(321, 13)
        Me.visitation_label.TabIndex = 225
        Me.visitation_label.Text = "Click on the Date, Request By or Visitor cell to add/edit information"
        '
        'btn_visitation_new
        '
        Me.btn_visitation_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_new.Image = CType(resources.GetObject("btn_visitation_new.Image"), System.Drawing.Image)
        Me.btn_visitation_new.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_new.Location = New System.Drawing.Point(14, 509)
        Me.btn_visitation_new.Name = "btn_visitation_new"
        Me.btn_visitation_new.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_new.TabIndex = 9
        Me.btn_visitation_new.Text = "New"
        Me.btn_visitation_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_new.UseVisualStyleBackColor = True
        '
        'btn_visitation_delete
        '
        Me.btn_visitation_delete.Enabled = False
        Me.btn_visitation_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_delete.Image = CType(resources.GetObject("btn_visitation_delete.Image"), System.Drawing.Image)
        Me.btn_visitation_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_delete.Location = New System.Drawing.Point(362, 509)
        Me.btn_visitation_delete.Name = "btn_visitation_delete"
        Me.btn_visitation_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_delete.TabIndex = 6
        Me.btn_visitation_delete.Text = "&Delete"
        Me.btn_visitation_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_delete.UseVisualStyleBackColor = True
        '
        'btn_visitation_down
        '
        Me.btn_visitation_down.Enabled = False
        Me.btn_visitation_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_down.Image = CType(resources.GetObject("btn_visitation_down.Image"), System.Drawing.Image)
        Me.btn_visitation_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_down.Location = New System.Drawing.Point(246, 509)
        Me.btn_visitation_down.Name = "btn_visitation_down"
        Me.btn_visitation_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_down.TabIndex = 7
        Me.btn_visitation_down.Text = "Down"
        Me.btn_visitation_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_down.UseVisualStyleBackColor = True
        '
        'btn_visitation_up
        '
        Me.btn_visitation_up.Enabled = False
        Me.btn_visitation_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_visitation_up.Image = CType(resources.GetObject("btn_visitation_up.Image"), System.Drawing.Image)
        Me.btn_visitation_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_visitation_up.Location = New System.Drawing.Point(130, 509)
        Me.btn_visitation_up.Name = "btn_visitation_up"
        Me.btn_visitation_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_visitation_up.TabIndex = 8
        Me.btn_visitation_up.Text = "Up"
        Me.btn_visitation_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_visitation_up.UseVisualStyleBackColor = True
        '
        'visitation_list
        '
        Me.visitation_list.AllowUserToAddRows = False
        Me.visitation_list.AllowUserToDeleteRows = False
        Me.visitation_list.AllowUserToResizeColumns = False
        Me.visitation_list.AllowUserToResizeRows = False
        Me.visitation_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.visitation_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.visitation_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.visitation_list.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.Column3, Me.DataGridViewTextBoxColumn8, Me.Column7, Me.Comments, Me.Column6, Me.Column5})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.visitation_list.DefaultCellStyle = DataGridViewCellStyle6
        Me.visitation_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.visitation_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.visitation_list.Location = New System.Drawing.Point(11, 51)
        Me.visitation_list.MultiSelect = False
        Me.visitation_list.Name = "visitation_list"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.visitation_list.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.visitation_list.RowHeadersVisible = False
        Me.visitation_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.visitation_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.visitation_list.Size = New System.Drawing.Size(805, 280)
        Me.visitation_list.TabIndex = 1
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column3
        '
        Me.Column3.HeaderText = "Requested By..."
        Me.Column3.MaxInputLength = 35
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 228
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle8.Format = "f"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn8.HeaderText = "Visitation Assigned To..."
        Me.DataGridViewTextBoxColumn8.MaxInputLength = 35
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.Width = 228
        '
        'Column7
        '
        Me.Column7.HeaderText = "Pre Note"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'Comments
        '
        Me.Comments.HeaderText = "Post Note"
        Me.Comments.MaxInputLength = 80
        Me.Comments.Name = "Comments"
        Me.Comments.ReadOnly = True
        Me.Comments.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column6
        '
        Me.Column6.HeaderText = "Pre_Notes_Hidden"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Post_Notes_Hidden"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(710, 509)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Enabled = False
        Me.btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.Location = New System.Drawing.Point(594, 509)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(110, 43)
        Me.btn_Save.TabIndex = 4
        Me.btn_Save.Text = "Sa&ve"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'btn_Notes
        '
        Me.btn_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Notes.Image = CType(resources.GetObject("btn_Notes.Image"), System.Drawing.Image)
        Me.btn_Notes.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Notes.Location = New System.Drawing.Point(478, 509)
        Me.btn_Notes.Name = "btn_Notes"
        Me.btn_Notes.Size = New System.Drawing.Size(110, 43)
        Me.btn_Notes.TabIndex = 5
        Me.btn_Notes.Text = "Notes"
        Me.btn_Notes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Notes.UseVisualStyleBackColor = True
        '
        'visit_label
        '
        Me.visit_label.AutoSize = True
        Me.visit_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visit_label.Location = New System.Drawing.Point(668, 32)
        Me.visit_label.Name = "visit_label"
        Me.visit_label.Size = New System.Drawing.Size(148, 16)
        Me.visit_label.TabIndex = 234
        Me.visit_label.Text = "Visitational Records = 0"
        Me.visit_label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Visitation_View_Visits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(832, 564)
        Me.Controls.Add(Me.visit_label)
        Me.Controls.Add(Me.btn_Notes)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Post_Visit_Note)
        Me.Controls.Add(Me.Pre_Visit_Note)
        Me.Controls.Add(Me.Visitation_date_Filter)
        Me.Controls.Add(Me.visitation_label)
        Me.Controls.Add(Me.btn_visitation_new)
        Me.Controls.Add(Me.btn_visitation_delete)
        Me.Controls.Add(Me.btn_visitation_down)
        Me.Controls.Add(Me.btn_visitation_up)
        Me.Controls.Add(Me.visitation_list)
        Me.Controls.Add(Me.Family_label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Visitation_View_Visits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Completed Visits"
        CType(Me.visitation_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Family_label As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Post_Visit_Note As TextBox
    Friend WithEvents Pre_Visit_Note As TextBox
    Friend WithEvents Visitation_date_Filter As TextBox
    Friend WithEvents visitation_label As Label
    Friend WithEvents btn_visitation_new As Button
    Friend WithEvents btn_visitation_delete As Button
    Friend WithEvents btn_visitation_down As Button
    Friend WithEvents btn_visitation_up As Button
    Private WithEvents visitation_list As DataGridView
    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_Save As Button
    Friend WithEvents btn_Notes As Button
    Friend WithEvents visit_label As Label
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Comments As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
End Class
