<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Conflicts_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Conflicts_Setup))
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.r_Add = New System.Windows.Forms.RadioButton()
        Me.R_Delete = New System.Windows.Forms.RadioButton()
        Me.R_Conflict = New System.Windows.Forms.RadioButton()
        Me.Specific = New System.Windows.Forms.ListBox()
        Me.Conflict2 = New System.Windows.Forms.RadioButton()
        Me.Conflict3 = New System.Windows.Forms.RadioButton()
        Me.Conflict1 = New System.Windows.Forms.RadioButton()
        Me.Conflict4 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Append = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Current_id = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(361, 420)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 24
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(245, 420)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 25
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(477, 420)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(22, 13)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(221, 20)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Enable Global Conflict Decisions"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(22, 111)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(229, 20)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "Enable Specific Conflict Decisions"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'r_Add
        '
        Me.r_Add.AutoSize = True
        Me.r_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.r_Add.Location = New System.Drawing.Point(231, 9)
        Me.r_Add.Name = "r_Add"
        Me.r_Add.Size = New System.Drawing.Size(100, 20)
        Me.r_Add.TabIndex = 4
        Me.r_Add.Text = "Add Conflict "
        Me.r_Add.UseVisualStyleBackColor = True
        '
        'R_Delete
        '
        Me.R_Delete.AutoSize = True
        Me.R_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Delete.Location = New System.Drawing.Point(356, 9)
        Me.R_Delete.Name = "R_Delete"
        Me.R_Delete.Size = New System.Drawing.Size(112, 20)
        Me.R_Delete.TabIndex = 5
        Me.R_Delete.Text = "Delete Conflict"
        Me.R_Delete.UseVisualStyleBackColor = True
        '
        'R_Conflict
        '
        Me.R_Conflict.AutoSize = True
        Me.R_Conflict.Checked = True
        Me.R_Conflict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Conflict.Location = New System.Drawing.Point(26, 9)
        Me.R_Conflict.Name = "R_Conflict"
        Me.R_Conflict.Size = New System.Drawing.Size(185, 20)
        Me.R_Conflict.TabIndex = 3
        Me.R_Conflict.TabStop = True
        Me.R_Conflict.Text = "Send to Conflict Resolution"
        Me.R_Conflict.UseVisualStyleBackColor = True
        '
        'Specific
        '
        Me.Specific.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Specific.FormattingEnabled = True
        Me.Specific.ItemHeight = 16
        Me.Specific.Location = New System.Drawing.Point(16, 3)
        Me.Specific.Name = "Specific"
        Me.Specific.Size = New System.Drawing.Size(290, 260)
        Me.Specific.TabIndex = 7
        '
        'Conflict2
        '
        Me.Conflict2.AutoSize = True
        Me.Conflict2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conflict2.Location = New System.Drawing.Point(324, 59)
        Me.Conflict2.Name = "Conflict2"
        Me.Conflict2.Size = New System.Drawing.Size(100, 20)
        Me.Conflict2.TabIndex = 9
        Me.Conflict2.Text = "Add Conflict "
        Me.Conflict2.UseVisualStyleBackColor = True
        '
        'Conflict3
        '
        Me.Conflict3.AutoSize = True
        Me.Conflict3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conflict3.Location = New System.Drawing.Point(324, 85)
        Me.Conflict3.Name = "Conflict3"
        Me.Conflict3.Size = New System.Drawing.Size(112, 20)
        Me.Conflict3.TabIndex = 10
        Me.Conflict3.Text = "Delete Conflict"
        Me.Conflict3.UseVisualStyleBackColor = True
        '
        'Conflict1
        '
        Me.Conflict1.AutoSize = True
        Me.Conflict1.Checked = True
        Me.Conflict1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conflict1.Location = New System.Drawing.Point(324, 33)
        Me.Conflict1.Name = "Conflict1"
        Me.Conflict1.Size = New System.Drawing.Size(185, 20)
        Me.Conflict1.TabIndex = 8
        Me.Conflict1.TabStop = True
        Me.Conflict1.Text = "Send to Conflict Resolution"
        Me.Conflict1.UseVisualStyleBackColor = True
        '
        'Conflict4
        '
        Me.Conflict4.AutoSize = True
        Me.Conflict4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conflict4.Location = New System.Drawing.Point(324, 111)
        Me.Conflict4.Name = "Conflict4"
        Me.Conflict4.Size = New System.Drawing.Size(129, 20)
        Me.Conflict4.TabIndex = 11
        Me.Conflict4.Text = "Append Records"
        Me.Conflict4.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Append)
        Me.Panel1.Controls.Add(Me.r_Add)
        Me.Panel1.Controls.Add(Me.R_Delete)
        Me.Panel1.Controls.Add(Me.R_Conflict)
        Me.Panel1.Location = New System.Drawing.Point(68, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(481, 69)
        Me.Panel1.TabIndex = 36
        '
        'Append
        '
        Me.Append.AutoSize = True
        Me.Append.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Append.Location = New System.Drawing.Point(26, 35)
        Me.Append.Name = "Append"
        Me.Append.Size = New System.Drawing.Size(379, 20)
        Me.Append.TabIndex = 6
        Me.Append.Text = "Append Family Events, Other Contacts && Visitation Records"
        Me.Append.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Current_id)
        Me.Panel2.Controls.Add(Me.Conflict4)
        Me.Panel2.Controls.Add(Me.Conflict2)
        Me.Panel2.Controls.Add(Me.Conflict3)
        Me.Panel2.Controls.Add(Me.Conflict1)
        Me.Panel2.Controls.Add(Me.Specific)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(78, 138)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(522, 276)
        Me.Panel2.TabIndex = 37
        '
        'Current_id
        '
        Me.Current_id.Location = New System.Drawing.Point(354, 196)
        Me.Current_id.Name = "Current_id"
        Me.Current_id.Size = New System.Drawing.Size(92, 20)
        Me.Current_id.TabIndex = 36
        Me.Current_id.Visible = False
        '
        'Conflicts_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(611, 472)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Conflicts_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "4"
        Me.Text = "Conflict Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents r_Add As RadioButton
    Friend WithEvents R_Delete As RadioButton
    Friend WithEvents R_Conflict As RadioButton
    Friend WithEvents Specific As ListBox
    Friend WithEvents Conflict2 As RadioButton
    Friend WithEvents Conflict3 As RadioButton
    Friend WithEvents Conflict1 As RadioButton
    Friend WithEvents Conflict4 As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Current_id As TextBox
    Friend WithEvents Append As CheckBox
End Class
