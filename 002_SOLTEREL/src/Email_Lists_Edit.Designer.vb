<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Lists_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_Lists_Edit))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.RadioButton_Auto = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Fixed = New System.Windows.Forms.RadioButton()
        Me.Family = New System.Windows.Forms.ListBox()
        Me.others = New System.Windows.Forms.ListBox()
        Me.Family_Memory = New System.Windows.Forms.ListBox()
        Me.others_memory = New System.Windows.Forms.ListBox()
        Me.Persons_Name = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.People_list = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.People_list, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(671, 565)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 6
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(787, 565)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 5
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'RadioButton_Auto
        '
        Me.RadioButton_Auto.AutoSize = True
        Me.RadioButton_Auto.Checked = True
        Me.RadioButton_Auto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Auto.Location = New System.Drawing.Point(26, 30)
        Me.RadioButton_Auto.Name = "RadioButton_Auto"
        Me.RadioButton_Auto.Size = New System.Drawing.Size(85, 20)
        Me.RadioButton_Auto.TabIndex = 1
        Me.RadioButton_Auto.TabStop = True
        Me.RadioButton_Auto.Text = "Automatic"
        Me.RadioButton_Auto.UseVisualStyleBackColor = True
        '
        'RadioButton_Fixed
        '
        Me.RadioButton_Fixed.AutoSize = True
        Me.RadioButton_Fixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton_Fixed.Location = New System.Drawing.Point(197, 30)
        Me.RadioButton_Fixed.Name = "RadioButton_Fixed"
        Me.RadioButton_Fixed.Size = New System.Drawing.Size(59, 20)
        Me.RadioButton_Fixed.TabIndex = 2
        Me.RadioButton_Fixed.Text = "Fixed"
        Me.RadioButton_Fixed.UseVisualStyleBackColor = True
        '
        'Family
        '
        Me.Family.Enabled = False
        Me.Family.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family.FormattingEnabled = True
        Me.Family.ItemHeight = 16
        Me.Family.Location = New System.Drawing.Point(12, 447)
        Me.Family.Name = "Family"
        Me.Family.Size = New System.Drawing.Size(433, 100)
        Me.Family.TabIndex = 3
        '
        'others
        '
        Me.others.Enabled = False
        Me.others.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.others.FormattingEnabled = True
        Me.others.ItemHeight = 16
        Me.others.Location = New System.Drawing.Point(464, 447)
        Me.others.Name = "others"
        Me.others.Size = New System.Drawing.Size(433, 100)
        Me.others.TabIndex = 4
        '
        'Family_Memory
        '
        Me.Family_Memory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Memory.FormattingEnabled = True
        Me.Family_Memory.ItemHeight = 16
        Me.Family_Memory.Location = New System.Drawing.Point(29, 633)
        Me.Family_Memory.Name = "Family_Memory"
        Me.Family_Memory.Size = New System.Drawing.Size(317, 52)
        Me.Family_Memory.TabIndex = 45
        '
        'others_memory
        '
        Me.others_memory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.others_memory.FormattingEnabled = True
        Me.others_memory.ItemHeight = 16
        Me.others_memory.Location = New System.Drawing.Point(376, 633)
        Me.others_memory.Name = "others_memory"
        Me.others_memory.Size = New System.Drawing.Size(317, 52)
        Me.others_memory.TabIndex = 46
        '
        'Persons_Name
        '
        Me.Persons_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Persons_Name.Location = New System.Drawing.Point(461, 370)
        Me.Persons_Name.Name = "Persons_Name"
        Me.Persons_Name.Size = New System.Drawing.Size(295, 23)
        Me.Persons_Name.TabIndex = 47
        Me.Persons_Name.Text = "sss"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_Auto)
        Me.GroupBox1.Controls.Add(Me.RadioButton_Fixed)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 343)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(317, 63)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Method to find email addresses"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 421)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 23)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Available email addresses"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(461, 421)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(295, 23)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Other family members email addresses"
        '
        'People_list
        '
        Me.People_list.AllowUserToAddRows = False
        Me.People_list.AllowUserToDeleteRows = False
        Me.People_list.AllowUserToResizeColumns = False
        Me.People_list.AllowUserToResizeRows = False
        Me.People_list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.People_list.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.People_list.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.People_list.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.People_list.DefaultCellStyle = DataGridViewCellStyle2
        Me.People_list.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.People_list.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.People_list.Location = New System.Drawing.Point(12, 10)
        Me.People_list.MultiSelect = False
        Me.People_list.Name = "People_list"
        Me.People_list.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.People_list.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.People_list.RowHeadersVisible = False
        Me.People_list.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.People_list.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.People_list.Size = New System.Drawing.Size(885, 325)
        Me.People_list.TabIndex = 53
        '
        'Email_Lists_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 618)
        Me.Controls.Add(Me.People_list)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Persons_Name)
        Me.Controls.Add(Me.others_memory)
        Me.Controls.Add(Me.Family_Memory)
        Me.Controls.Add(Me.others)
        Me.Controls.Add(Me.Family)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Email_Lists_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "177"
        Me.Text = "Email List Edit"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.People_list, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents RadioButton_Auto As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Fixed As System.Windows.Forms.RadioButton
    Friend WithEvents Family As System.Windows.Forms.ListBox
    Friend WithEvents others As System.Windows.Forms.ListBox
    Friend WithEvents Family_Memory As System.Windows.Forms.ListBox
    Friend WithEvents others_memory As System.Windows.Forms.ListBox
    Friend WithEvents Persons_Name As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents People_list As DataGridView
End Class
