<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChildSafe_Documents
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChildSafe_Documents))
        Me.load_all = New System.Windows.Forms.RadioButton()
        Me.load_everybody = New System.Windows.Forms.RadioButton()
        Me.Documents_Ready = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.out_name = New System.Windows.Forms.Label()
        Me.Path_f = New System.Windows.Forms.Label()
        Me.User = New System.Windows.Forms.Label()
        Me.btn_Backup = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Btn_View = New System.Windows.Forms.Button()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.Btn_Help = New System.Windows.Forms.Button()
        Me.btn_Delete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'load_all
        '
        Me.load_all.AutoSize = True
        Me.load_all.Checked = True
        Me.load_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_all.Location = New System.Drawing.Point(12, 12)
        Me.load_all.Name = "load_all"
        Me.load_all.Size = New System.Drawing.Size(101, 20)
        Me.load_all.TabIndex = 0
        Me.load_all.TabStop = True
        Me.load_all.Text = "View Person"
        Me.load_all.UseVisualStyleBackColor = True
        '
        'load_everybody
        '
        Me.load_everybody.AutoSize = True
        Me.load_everybody.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_everybody.Location = New System.Drawing.Point(12, 38)
        Me.load_everybody.Name = "load_everybody"
        Me.load_everybody.Size = New System.Drawing.Size(144, 20)
        Me.load_everybody.TabIndex = 1
        Me.load_everybody.TabStop = True
        Me.load_everybody.Text = "View All Documents"
        Me.load_everybody.UseVisualStyleBackColor = True
        '
        'Documents_Ready
        '
        Me.Documents_Ready.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Documents_Ready.FormattingEnabled = True
        Me.Documents_Ready.ItemHeight = 16
        Me.Documents_Ready.Location = New System.Drawing.Point(12, 163)
        Me.Documents_Ready.Name = "Documents_Ready"
        Me.Documents_Ready.Size = New System.Drawing.Size(363, 340)
        Me.Documents_Ready.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 71)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Document added by :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 16)
        Me.Label2.TabIndex = 166
        Me.Label2.Text = "Path to Document :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 16)
        Me.Label3.TabIndex = 167
        Me.Label3.Text = "Document Belongs to :"
        '
        'out_name
        '
        Me.out_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.out_name.Location = New System.Drawing.Point(154, 98)
        Me.out_name.Name = "out_name"
        Me.out_name.Size = New System.Drawing.Size(385, 16)
        Me.out_name.TabIndex = 168
        '
        'Path_f
        '
        Me.Path_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Path_f.Location = New System.Drawing.Point(153, 125)
        Me.Path_f.Name = "Path_f"
        Me.Path_f.Size = New System.Drawing.Size(386, 35)
        Me.Path_f.TabIndex = 169
        '
        'User
        '
        Me.User.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User.Location = New System.Drawing.Point(154, 71)
        Me.User.Name = "User"
        Me.User.Size = New System.Drawing.Size(385, 16)
        Me.User.TabIndex = 170
        '
        'btn_Backup
        '
        Me.btn_Backup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Backup.Image = CType(resources.GetObject("btn_Backup.Image"), System.Drawing.Image)
        Me.btn_Backup.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Backup.Location = New System.Drawing.Point(391, 310)
        Me.btn_Backup.Name = "btn_Backup"
        Me.btn_Backup.Size = New System.Drawing.Size(148, 43)
        Me.btn_Backup.TabIndex = 6
        Me.btn_Backup.Text = "Backup/Restore"
        Me.btn_Backup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Backup.UseVisualStyleBackColor = True
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(391, 460)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(148, 43)
        Me.btn_close.TabIndex = 8
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Btn_View
        '
        Me.Btn_View.Enabled = False
        Me.Btn_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_View.Image = CType(resources.GetObject("Btn_View.Image"), System.Drawing.Image)
        Me.Btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_View.Location = New System.Drawing.Point(391, 261)
        Me.Btn_View.Name = "Btn_View"
        Me.Btn_View.Size = New System.Drawing.Size(148, 43)
        Me.Btn_View.TabIndex = 5
        Me.Btn_View.Text = "View"
        Me.Btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_View.UseVisualStyleBackColor = True
        '
        'btn_Add
        '
        Me.btn_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Add.Image = CType(resources.GetObject("btn_Add.Image"), System.Drawing.Image)
        Me.btn_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Add.Location = New System.Drawing.Point(391, 163)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(148, 43)
        Me.btn_Add.TabIndex = 3
        Me.btn_Add.Text = "Add"
        Me.btn_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'Btn_Help
        '
        Me.Btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Help.Image = CType(resources.GetObject("Btn_Help.Image"), System.Drawing.Image)
        Me.Btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Help.Location = New System.Drawing.Point(391, 411)
        Me.Btn_Help.Name = "Btn_Help"
        Me.Btn_Help.Size = New System.Drawing.Size(148, 43)
        Me.Btn_Help.TabIndex = 7
        Me.Btn_Help.Text = "&Help"
        Me.Btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Delete
        '
        Me.btn_Delete.Enabled = False
        Me.btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete.Image = CType(resources.GetObject("btn_Delete.Image"), System.Drawing.Image)
        Me.btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete.Location = New System.Drawing.Point(391, 212)
        Me.btn_Delete.Name = "btn_Delete"
        Me.btn_Delete.Size = New System.Drawing.Size(148, 43)
        Me.btn_Delete.TabIndex = 4
        Me.btn_Delete.Text = "Delete"
        Me.btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Delete.UseVisualStyleBackColor = True
        '
        'ChildSafe_Documents
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 517)
        Me.Controls.Add(Me.btn_Backup)
        Me.Controls.Add(Me.User)
        Me.Controls.Add(Me.Path_f)
        Me.Controls.Add(Me.out_name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Btn_View)
        Me.Controls.Add(Me.btn_Add)
        Me.Controls.Add(Me.Btn_Help)
        Me.Controls.Add(Me.btn_Delete)
        Me.Controls.Add(Me.Documents_Ready)
        Me.Controls.Add(Me.load_everybody)
        Me.Controls.Add(Me.load_all)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChildSafe_Documents"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "121"
        Me.Text = "Child Safe Documents"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents load_all As System.Windows.Forms.RadioButton
    Friend WithEvents load_everybody As System.Windows.Forms.RadioButton
    Friend WithEvents Documents_Ready As System.Windows.Forms.ListBox
    Friend WithEvents Btn_View As System.Windows.Forms.Button
    Friend WithEvents btn_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Delete As System.Windows.Forms.Button
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents out_name As System.Windows.Forms.Label
    Friend WithEvents Path_f As System.Windows.Forms.Label
    Friend WithEvents User As System.Windows.Forms.Label
    Friend WithEvents btn_Backup As System.Windows.Forms.Button
End Class
