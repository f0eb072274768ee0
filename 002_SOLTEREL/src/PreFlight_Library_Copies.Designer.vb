<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Library_Copies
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFlight_Library_Copies))
        Me.Category = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.added_panel = New System.Windows.Forms.Panel()
        Me.Added_To = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Added_Lower = New System.Windows.Forms.DateTimePicker()
        Me.added_date = New System.Windows.Forms.CheckBox()
        Me.Assets = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.O_Title = New System.Windows.Forms.RadioButton()
        Me.O_ID = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.added_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Category
        '
        Me.Category.CheckOnClick = True
        Me.Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Category.FormattingEnabled = True
        Me.Category.Location = New System.Drawing.Point(240, 32)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(208, 208)
        Me.Category.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(237, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 16)
        Me.Label1.TabIndex = 100
        Me.Label1.Text = "Filter - Category"
        '
        'Status
        '
        Me.Status.CheckOnClick = True
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(467, 32)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(208, 208)
        Me.Status.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(464, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Filter - Status"
        '
        'added_panel
        '
        Me.added_panel.Controls.Add(Me.Added_To)
        Me.added_panel.Controls.Add(Me.Label9)
        Me.added_panel.Controls.Add(Me.Added_Lower)
        Me.added_panel.Enabled = False
        Me.added_panel.Location = New System.Drawing.Point(254, 303)
        Me.added_panel.Name = "added_panel"
        Me.added_panel.Size = New System.Drawing.Size(272, 33)
        Me.added_panel.TabIndex = 131
        '
        'Added_To
        '
        Me.Added_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_To.Location = New System.Drawing.Point(156, 3)
        Me.Added_To.Name = "Added_To"
        Me.Added_To.Size = New System.Drawing.Size(105, 22)
        Me.Added_To.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(122, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 16)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "To"
        '
        'Added_Lower
        '
        Me.Added_Lower.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_Lower.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_Lower.Location = New System.Drawing.Point(7, 3)
        Me.Added_Lower.Name = "Added_Lower"
        Me.Added_Lower.Size = New System.Drawing.Size(105, 22)
        Me.Added_Lower.TabIndex = 6
        '
        'added_date
        '
        Me.added_date.AutoSize = True
        Me.added_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.added_date.Location = New System.Drawing.Point(240, 276)
        Me.added_date.Name = "added_date"
        Me.added_date.Size = New System.Drawing.Size(150, 20)
        Me.added_date.TabIndex = 5
        Me.added_date.Text = "Filter on Added Date"
        Me.added_date.UseVisualStyleBackColor = True
        '
        'Assets
        '
        Me.Assets.CheckOnClick = True
        Me.Assets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assets.FormattingEnabled = True
        Me.Assets.Location = New System.Drawing.Point(11, 32)
        Me.Assets.Name = "Assets"
        Me.Assets.Size = New System.Drawing.Size(208, 208)
        Me.Assets.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 136
        Me.Label3.Text = "Filter - Asset Type"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 16)
        Me.Label5.TabIndex = 140
        Me.Label5.Text = "Sort Order"
        '
        'O_Title
        '
        Me.O_Title.AutoSize = True
        Me.O_Title.Checked = True
        Me.O_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Title.Location = New System.Drawing.Point(3, 3)
        Me.O_Title.Name = "O_Title"
        Me.O_Title.Size = New System.Drawing.Size(52, 20)
        Me.O_Title.TabIndex = 3
        Me.O_Title.TabStop = True
        Me.O_Title.Text = "Title"
        Me.O_Title.UseVisualStyleBackColor = True
        '
        'O_ID
        '
        Me.O_ID.AutoSize = True
        Me.O_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_ID.Location = New System.Drawing.Point(3, 29)
        Me.O_ID.Name = "O_ID"
        Me.O_ID.Size = New System.Drawing.Size(76, 20)
        Me.O_ID.TabIndex = 4
        Me.O_ID.Text = "Asset ID"
        Me.O_ID.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.O_ID)
        Me.Panel1.Controls.Add(Me.O_Title)
        Me.Panel1.Location = New System.Drawing.Point(11, 272)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(208, 64)
        Me.Panel1.TabIndex = 148
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(333, 347)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 10
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(565, 347)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 8
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(449, 347)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 9
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'PreFlight_Library_Copies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 401)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Assets)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.added_panel)
        Me.Controls.Add(Me.added_date)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Category)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFlight_Library_Copies"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "147"
        Me.Text = "Library Report Setup"
        Me.added_panel.ResumeLayout(False)
        Me.added_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Category As CheckedListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Status As CheckedListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents added_panel As Panel
    Friend WithEvents Added_To As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents Added_Lower As DateTimePicker
    Friend WithEvents added_date As CheckBox
    Friend WithEvents Assets As CheckedListBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents O_Title As RadioButton
    Friend WithEvents O_ID As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Cancel As Button
End Class
