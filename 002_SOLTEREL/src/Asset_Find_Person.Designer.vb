<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Find_Person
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Find_Person))
        Me.Group_Filter = New System.Windows.Forms.ComboBox()
        Me.Available_Members = New System.Windows.Forms.ListBox()
        Me.label_files = New System.Windows.Forms.Label()
        Me.Family_Members = New System.Windows.Forms.ListBox()
        Me.btn_Connect = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.attached = New System.Windows.Forms.ListBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_Filter
        '
        Me.Group_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Filter.FormattingEnabled = True
        Me.Group_Filter.Location = New System.Drawing.Point(14, 21)
        Me.Group_Filter.Name = "Group_Filter"
        Me.Group_Filter.Size = New System.Drawing.Size(273, 24)
        Me.Group_Filter.TabIndex = 4
        '
        'Available_Members
        '
        Me.Available_Members.ColumnWidth = 160
        Me.Available_Members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Members.FormattingEnabled = True
        Me.Available_Members.ItemHeight = 16
        Me.Available_Members.Location = New System.Drawing.Point(14, 51)
        Me.Available_Members.Name = "Available_Members"
        Me.Available_Members.Size = New System.Drawing.Size(273, 452)
        Me.Available_Members.TabIndex = 0
        '
        'label_files
        '
        Me.label_files.AutoSize = True
        Me.label_files.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_files.Location = New System.Drawing.Point(297, 24)
        Me.label_files.Name = "label_files"
        Me.label_files.Size = New System.Drawing.Size(134, 16)
        Me.label_files.TabIndex = 107
        Me.label_files.Text = "Family Files Total = 0"
        Me.label_files.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Family_Members
        '
        Me.Family_Members.ColumnWidth = 160
        Me.Family_Members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Family_Members.FormattingEnabled = True
        Me.Family_Members.ItemHeight = 16
        Me.Family_Members.Location = New System.Drawing.Point(300, 51)
        Me.Family_Members.Name = "Family_Members"
        Me.Family_Members.Size = New System.Drawing.Size(206, 196)
        Me.Family_Members.TabIndex = 1
        '
        'btn_Connect
        '
        Me.btn_Connect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Connect.Image = CType(resources.GetObject("btn_Connect.Image"), System.Drawing.Image)
        Me.btn_Connect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Connect.Location = New System.Drawing.Point(745, 534)
        Me.btn_Connect.Name = "btn_Connect"
        Me.btn_Connect.Size = New System.Drawing.Size(105, 43)
        Me.btn_Connect.TabIndex = 2
        Me.btn_Connect.Text = "&OK"
        Me.btn_Connect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Connect.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(634, 534)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(105, 43)
        Me.Btn_Cancel.TabIndex = 3
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Family_Members)
        Me.GroupBox1.Controls.Add(Me.label_files)
        Me.GroupBox1.Controls.Add(Me.Available_Members)
        Me.GroupBox1.Controls.Add(Me.Group_Filter)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(330, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(520, 516)
        Me.GroupBox1.TabIndex = 108
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "All People in Pastoral Care"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.attached)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(301, 516)
        Me.GroupBox2.TabIndex = 109
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "All People Attached to an Asset"
        '
        'attached
        '
        Me.attached.ColumnWidth = 160
        Me.attached.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attached.FormattingEnabled = True
        Me.attached.ItemHeight = 16
        Me.attached.Location = New System.Drawing.Point(14, 51)
        Me.attached.Name = "attached"
        Me.attached.Size = New System.Drawing.Size(273, 452)
        Me.attached.TabIndex = 1
        '
        'Asset_Find_Person
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 583)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_Connect)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Find_Person"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Find a Person"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents Available_Members As System.Windows.Forms.ListBox
    Friend WithEvents label_files As System.Windows.Forms.Label
    Friend WithEvents Family_Members As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Connect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents attached As System.Windows.Forms.ListBox
End Class
