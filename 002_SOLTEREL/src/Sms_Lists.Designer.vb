<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sms_Lists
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sms_Lists))
        Me.Btn_delete = New System.Windows.Forms.Button()
        Me.Btn_edit = New System.Windows.Forms.Button()
        Me.Btn_load = New System.Windows.Forms.Button()
        Me.Btn_add = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_re_save = New System.Windows.Forms.Button()
        Me.btn_save_new = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.list_title = New System.Windows.Forms.TextBox()
        Me.List_Name = New System.Windows.Forms.ListBox()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.List_get = New System.Windows.Forms.ListBox()
        Me.Ignore_p = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Btn_delete
        '
        Me.Btn_delete.Enabled = False
        Me.Btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_delete.Image = CType(resources.GetObject("Btn_delete.Image"), System.Drawing.Image)
        Me.Btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_delete.Location = New System.Drawing.Point(529, 277)
        Me.Btn_delete.Name = "Btn_delete"
        Me.Btn_delete.Size = New System.Drawing.Size(136, 43)
        Me.Btn_delete.TabIndex = 6
        Me.Btn_delete.Text = "&Delete List"
        Me.Btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_delete.UseVisualStyleBackColor = True
        '
        'Btn_edit
        '
        Me.Btn_edit.Enabled = False
        Me.Btn_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_edit.Image = CType(resources.GetObject("Btn_edit.Image"), System.Drawing.Image)
        Me.Btn_edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_edit.Location = New System.Drawing.Point(529, 228)
        Me.Btn_edit.Name = "Btn_edit"
        Me.Btn_edit.Size = New System.Drawing.Size(136, 43)
        Me.Btn_edit.TabIndex = 5
        Me.Btn_edit.Text = "Edit List"
        Me.Btn_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_edit.UseVisualStyleBackColor = True
        '
        'Btn_load
        '
        Me.Btn_load.Enabled = False
        Me.Btn_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_load.Image = CType(resources.GetObject("Btn_load.Image"), System.Drawing.Image)
        Me.Btn_load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_load.Location = New System.Drawing.Point(529, 130)
        Me.Btn_load.Name = "Btn_load"
        Me.Btn_load.Size = New System.Drawing.Size(136, 43)
        Me.Btn_load.TabIndex = 3
        Me.Btn_load.Text = "&Load List"
        Me.Btn_load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_load.UseVisualStyleBackColor = True
        '
        'Btn_add
        '
        Me.Btn_add.Enabled = False
        Me.Btn_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_add.Image = CType(resources.GetObject("Btn_add.Image"), System.Drawing.Image)
        Me.Btn_add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_add.Location = New System.Drawing.Point(529, 179)
        Me.Btn_add.Name = "Btn_add"
        Me.Btn_add.Size = New System.Drawing.Size(136, 43)
        Me.Btn_add.TabIndex = 4
        Me.Btn_add.Text = "Add to List"
        Me.Btn_add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_add.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(529, 424)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(136, 43)
        Me.Btn_Close.TabIndex = 9
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_re_save
        '
        Me.btn_re_save.Enabled = False
        Me.btn_re_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_re_save.Image = CType(resources.GetObject("btn_re_save.Image"), System.Drawing.Image)
        Me.btn_re_save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_re_save.Location = New System.Drawing.Point(529, 326)
        Me.btn_re_save.Name = "btn_re_save"
        Me.btn_re_save.Size = New System.Drawing.Size(136, 43)
        Me.btn_re_save.TabIndex = 7
        Me.btn_re_save.Text = "Re Save List"
        Me.btn_re_save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_re_save.UseVisualStyleBackColor = True
        '
        'btn_save_new
        '
        Me.btn_save_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save_new.Image = CType(resources.GetObject("btn_save_new.Image"), System.Drawing.Image)
        Me.btn_save_new.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_save_new.Location = New System.Drawing.Point(529, 81)
        Me.btn_save_new.Name = "btn_save_new"
        Me.btn_save_new.Size = New System.Drawing.Size(136, 43)
        Me.btn_save_new.TabIndex = 2
        Me.btn_save_new.Text = "Sa&ve New List"
        Me.btn_save_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_save_new.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 16)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "New List Name"
        '
        'list_title
        '
        Me.list_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.list_title.Location = New System.Drawing.Point(12, 28)
        Me.list_title.MaxLength = 50
        Me.list_title.Name = "list_title"
        Me.list_title.Size = New System.Drawing.Size(486, 22)
        Me.list_title.TabIndex = 0
        '
        'List_Name
        '
        Me.List_Name.ColumnWidth = 246
        Me.List_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_Name.FormattingEnabled = True
        Me.List_Name.ItemHeight = 16
        Me.List_Name.Location = New System.Drawing.Point(12, 81)
        Me.List_Name.MultiColumn = True
        Me.List_Name.Name = "List_Name"
        Me.List_Name.Size = New System.Drawing.Size(486, 388)
        Me.List_Name.Sorted = True
        Me.List_Name.TabIndex = 1
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(529, 375)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(136, 43)
        Me.btn_help.TabIndex = 8
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(262, 16)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Double Click on list name to view members"
        '
        'List_get
        '
        Me.List_get.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List_get.FormattingEnabled = True
        Me.List_get.ItemHeight = 16
        Me.List_get.Location = New System.Drawing.Point(15, 505)
        Me.List_get.Name = "List_get"
        Me.List_get.Size = New System.Drawing.Size(486, 100)
        Me.List_get.TabIndex = 39
        '
        'Ignore_p
        '
        Me.Ignore_p.AutoSize = True
        Me.Ignore_p.Checked = True
        Me.Ignore_p.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ignore_p.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ignore_p.Location = New System.Drawing.Point(529, 22)
        Me.Ignore_p.Name = "Ignore_p"
        Me.Ignore_p.Size = New System.Drawing.Size(125, 36)
        Me.Ignore_p.TabIndex = 41
        Me.Ignore_p.Text = "Ignore Archive &&" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Decease"
        Me.Ignore_p.UseVisualStyleBackColor = True
        '
        'Sms_Lists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 484)
        Me.ControlBox = False
        Me.Controls.Add(Me.Ignore_p)
        Me.Controls.Add(Me.List_get)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.List_Name)
        Me.Controls.Add(Me.list_title)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_delete)
        Me.Controls.Add(Me.Btn_edit)
        Me.Controls.Add(Me.Btn_load)
        Me.Controls.Add(Me.Btn_add)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_re_save)
        Me.Controls.Add(Me.btn_save_new)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sms_Lists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "27"
        Me.Text = "SMS Lists"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_delete As System.Windows.Forms.Button
    Friend WithEvents Btn_edit As System.Windows.Forms.Button
    Friend WithEvents Btn_load As System.Windows.Forms.Button
    Friend WithEvents Btn_add As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_re_save As System.Windows.Forms.Button
    Friend WithEvents btn_save_new As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents list_title As System.Windows.Forms.TextBox
    Friend WithEvents List_Name As System.Windows.Forms.ListBox
    Friend WithEvents btn_help As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents List_get As System.Windows.Forms.ListBox
    Friend WithEvents Ignore_p As System.Windows.Forms.CheckBox
End Class
