<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pastoral_Visitation_complete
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pastoral_Visitation_complete))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Requested_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Requested_by = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.assigned_to = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Post_Visit_Note = New System.Windows.Forms.TextBox()
        Me.Pre_Visit_Note = New System.Windows.Forms.TextBox()
        Me.btn_Complete = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.update_check = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(5, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(770, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Completing a Visitation Request will remove the request record and update the fami" &
    "ly file with the following visitation information."
        '
        'Requested_Date
        '
        Me.Requested_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Requested_Date.Location = New System.Drawing.Point(542, 48)
        Me.Requested_Date.Name = "Requested_Date"
        Me.Requested_Date.Size = New System.Drawing.Size(246, 22)
        Me.Requested_Date.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(539, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 16)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "Date"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(5, 29)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(93, 16)
        Me.Label34.TabIndex = 168
        Me.Label34.Text = "Requested by"
        '
        'Requested_by
        '
        Me.Requested_by.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Requested_by.Location = New System.Drawing.Point(8, 48)
        Me.Requested_by.MaxLength = 30
        Me.Requested_by.Name = "Requested_by"
        Me.Requested_by.Size = New System.Drawing.Size(246, 22)
        Me.Requested_by.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(274, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 16)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "Assigned to"
        '
        'assigned_to
        '
        Me.assigned_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assigned_to.Location = New System.Drawing.Point(277, 48)
        Me.assigned_to.MaxLength = 30
        Me.assigned_to.Name = "assigned_to"
        Me.assigned_to.Size = New System.Drawing.Size(246, 22)
        Me.assigned_to.TabIndex = 1
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(411, 82)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(124, 16)
        Me.Label72.TabIndex = 177
        Me.Label72.Text = "Post Visitation Note"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(5, 82)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(118, 16)
        Me.Label53.TabIndex = 176
        Me.Label53.Text = "Pre Visitation Note"
        '
        'Post_Visit_Note
        '
        Me.Post_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Post_Visit_Note.Location = New System.Drawing.Point(414, 101)
        Me.Post_Visit_Note.MaxLength = 5000
        Me.Post_Visit_Note.Multiline = True
        Me.Post_Visit_Note.Name = "Post_Visit_Note"
        Me.Post_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Post_Visit_Note.Size = New System.Drawing.Size(374, 199)
        Me.Post_Visit_Note.TabIndex = 4
        '
        'Pre_Visit_Note
        '
        Me.Pre_Visit_Note.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre_Visit_Note.Location = New System.Drawing.Point(8, 101)
        Me.Pre_Visit_Note.MaxLength = 5000
        Me.Pre_Visit_Note.Multiline = True
        Me.Pre_Visit_Note.Name = "Pre_Visit_Note"
        Me.Pre_Visit_Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Pre_Visit_Note.Size = New System.Drawing.Size(374, 199)
        Me.Pre_Visit_Note.TabIndex = 3
        '
        'btn_Complete
        '
        Me.btn_Complete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Complete.Image = CType(resources.GetObject("btn_Complete.Image"), System.Drawing.Image)
        Me.btn_Complete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Complete.Location = New System.Drawing.Point(683, 324)
        Me.btn_Complete.Name = "btn_Complete"
        Me.btn_Complete.Size = New System.Drawing.Size(121, 43)
        Me.btn_Complete.TabIndex = 6
        Me.btn_Complete.Text = "Complete"
        Me.btn_Complete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Complete.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(556, 324)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(121, 43)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(429, 324)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(121, 43)
        Me.Btn_help.TabIndex = 8
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'update_check
        '
        Me.update_check.AutoSize = True
        Me.update_check.Checked = True
        Me.update_check.CheckState = System.Windows.Forms.CheckState.Checked
        Me.update_check.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.update_check.Location = New System.Drawing.Point(24, 324)
        Me.update_check.Name = "update_check"
        Me.update_check.Size = New System.Drawing.Size(271, 20)
        Me.update_check.TabIndex = 5
        Me.update_check.Text = "Update family file with a Visitation Record"
        Me.update_check.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label72)
        Me.Panel1.Controls.Add(Me.Label53)
        Me.Panel1.Controls.Add(Me.Post_Visit_Note)
        Me.Panel1.Controls.Add(Me.Pre_Visit_Note)
        Me.Panel1.Controls.Add(Me.assigned_to)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Requested_Date)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Requested_by)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(16, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(797, 316)
        Me.Panel1.TabIndex = 182
        '
        'Pastoral_Visitation_complete
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 376)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.update_check)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Complete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pastoral_Visitation_complete"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "58"
        Me.Text = "Pastoral Visitation Complete"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Requested_Date As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Requested_by As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents assigned_to As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Post_Visit_Note As TextBox
    Friend WithEvents Pre_Visit_Note As TextBox
    Friend WithEvents btn_Complete As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents update_check As CheckBox
    Friend WithEvents Panel1 As Panel
End Class
