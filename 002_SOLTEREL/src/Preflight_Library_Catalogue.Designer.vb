<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Library_Catalogue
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFlight_Library_Catalogue))
        Me.Category = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.added_panel = New System.Windows.Forms.Panel()
        Me.Added_To = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Added_Lower = New System.Windows.Forms.DateTimePicker()
        Me.added_date = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Copy = New System.Windows.Forms.RadioButton()
        Me.Primary = New System.Windows.Forms.RadioButton()
        Me.Both = New System.Windows.Forms.RadioButton()
        Me.Assets = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Fields_Include = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.O_Title = New System.Windows.Forms.RadioButton()
        Me.O_ID = New System.Windows.Forms.RadioButton()
        Me.O_ISBN = New System.Windows.Forms.RadioButton()
        Me.O_Type = New System.Windows.Forms.RadioButton()
        Me.O_Status = New System.Windows.Forms.RadioButton()
        Me.O_Author = New System.Windows.Forms.RadioButton()
        Me.O_added = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.added_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.added_panel.Location = New System.Drawing.Point(517, 395)
        Me.added_panel.Name = "added_panel"
        Me.added_panel.Size = New System.Drawing.Size(136, 73)
        Me.added_panel.TabIndex = 131
        '
        'Added_To
        '
        Me.Added_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Added_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Added_To.Location = New System.Drawing.Point(7, 46)
        Me.Added_To.Name = "Added_To"
        Me.Added_To.Size = New System.Drawing.Size(105, 22)
        Me.Added_To.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(44, 28)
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
        Me.Added_Lower.TabIndex = 15
        '
        'added_date
        '
        Me.added_date.AutoSize = True
        Me.added_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.added_date.Location = New System.Drawing.Point(503, 369)
        Me.added_date.Name = "added_date"
        Me.added_date.Size = New System.Drawing.Size(150, 20)
        Me.added_date.TabIndex = 14
        Me.added_date.Text = "Filter on Added Date"
        Me.added_date.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(464, 252)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 16)
        Me.Label12.TabIndex = 135
        Me.Label12.Text = "Copies"
        '
        'Copy
        '
        Me.Copy.AutoSize = True
        Me.Copy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copy.Location = New System.Drawing.Point(3, 55)
        Me.Copy.Name = "Copy"
        Me.Copy.Size = New System.Drawing.Size(58, 20)
        Me.Copy.TabIndex = 13
        Me.Copy.Text = "Copy"
        Me.Copy.UseVisualStyleBackColor = True
        '
        'Primary
        '
        Me.Primary.AutoSize = True
        Me.Primary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary.Location = New System.Drawing.Point(3, 29)
        Me.Primary.Name = "Primary"
        Me.Primary.Size = New System.Drawing.Size(72, 20)
        Me.Primary.TabIndex = 12
        Me.Primary.Text = "Primary"
        Me.Primary.UseVisualStyleBackColor = True
        '
        'Both
        '
        Me.Both.AutoSize = True
        Me.Both.Checked = True
        Me.Both.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Both.Location = New System.Drawing.Point(3, 3)
        Me.Both.Name = "Both"
        Me.Both.Size = New System.Drawing.Size(119, 20)
        Me.Both.TabIndex = 11
        Me.Both.TabStop = True
        Me.Both.Text = "Primary && Copy"
        Me.Both.UseVisualStyleBackColor = True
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
        'Fields_Include
        '
        Me.Fields_Include.CheckOnClick = True
        Me.Fields_Include.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fields_Include.FormattingEnabled = True
        Me.Fields_Include.Location = New System.Drawing.Point(11, 271)
        Me.Fields_Include.Name = "Fields_Include"
        Me.Fields_Include.Size = New System.Drawing.Size(208, 208)
        Me.Fields_Include.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 252)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 16)
        Me.Label4.TabIndex = 138
        Me.Label4.Text = "Fields to Include"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(237, 252)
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
        Me.O_Title.Location = New System.Drawing.Point(2, 3)
        Me.O_Title.Name = "O_Title"
        Me.O_Title.Size = New System.Drawing.Size(52, 20)
        Me.O_Title.TabIndex = 4
        Me.O_Title.TabStop = True
        Me.O_Title.Text = "Title"
        Me.O_Title.UseVisualStyleBackColor = True
        '
        'O_ID
        '
        Me.O_ID.AutoSize = True
        Me.O_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_ID.Location = New System.Drawing.Point(2, 29)
        Me.O_ID.Name = "O_ID"
        Me.O_ID.Size = New System.Drawing.Size(76, 20)
        Me.O_ID.TabIndex = 5
        Me.O_ID.Text = "Asset ID"
        Me.O_ID.UseVisualStyleBackColor = True
        '
        'O_ISBN
        '
        Me.O_ISBN.AutoSize = True
        Me.O_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_ISBN.Location = New System.Drawing.Point(2, 55)
        Me.O_ISBN.Name = "O_ISBN"
        Me.O_ISBN.Size = New System.Drawing.Size(57, 20)
        Me.O_ISBN.TabIndex = 6
        Me.O_ISBN.Text = "ISBN"
        Me.O_ISBN.UseVisualStyleBackColor = True
        '
        'O_Type
        '
        Me.O_Type.AutoSize = True
        Me.O_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Type.Location = New System.Drawing.Point(2, 81)
        Me.O_Type.Name = "O_Type"
        Me.O_Type.Size = New System.Drawing.Size(95, 20)
        Me.O_Type.TabIndex = 7
        Me.O_Type.Text = "Asset Type"
        Me.O_Type.UseVisualStyleBackColor = True
        '
        'O_Status
        '
        Me.O_Status.AutoSize = True
        Me.O_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Status.Location = New System.Drawing.Point(2, 107)
        Me.O_Status.Name = "O_Status"
        Me.O_Status.Size = New System.Drawing.Size(63, 20)
        Me.O_Status.TabIndex = 8
        Me.O_Status.Text = "Status"
        Me.O_Status.UseVisualStyleBackColor = True
        '
        'O_Author
        '
        Me.O_Author.AutoSize = True
        Me.O_Author.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_Author.Location = New System.Drawing.Point(2, 133)
        Me.O_Author.Name = "O_Author"
        Me.O_Author.Size = New System.Drawing.Size(64, 20)
        Me.O_Author.TabIndex = 9
        Me.O_Author.Text = "Author"
        Me.O_Author.UseVisualStyleBackColor = True
        '
        'O_added
        '
        Me.O_added.AutoSize = True
        Me.O_added.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.O_added.Location = New System.Drawing.Point(2, 159)
        Me.O_added.Name = "O_added"
        Me.O_added.Size = New System.Drawing.Size(99, 20)
        Me.O_added.TabIndex = 10
        Me.O_added.Text = "Added Date"
        Me.O_added.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.O_added)
        Me.Panel1.Controls.Add(Me.O_Author)
        Me.Panel1.Controls.Add(Me.O_Status)
        Me.Panel1.Controls.Add(Me.O_Type)
        Me.Panel1.Controls.Add(Me.O_ISBN)
        Me.Panel1.Controls.Add(Me.O_ID)
        Me.Panel1.Controls.Add(Me.O_Title)
        Me.Panel1.Location = New System.Drawing.Point(240, 271)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(208, 202)
        Me.Panel1.TabIndex = 148
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(338, 487)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 19
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(570, 487)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 17
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(454, 487)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 18
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Both)
        Me.Panel2.Controls.Add(Me.Primary)
        Me.Panel2.Controls.Add(Me.Copy)
        Me.Panel2.Location = New System.Drawing.Point(467, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(208, 86)
        Me.Panel2.TabIndex = 350
        '
        'PreFlight_Library_Catalogue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Fields_Include)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Assets)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.added_panel)
        Me.Controls.Add(Me.added_date)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Category)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFlight_Library_Catalogue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "142"
        Me.Text = "Library Report Setup"
        Me.added_panel.ResumeLayout(False)
        Me.added_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Category As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents added_panel As System.Windows.Forms.Panel
    Friend WithEvents Added_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Added_Lower As System.Windows.Forms.DateTimePicker
    Friend WithEvents added_date As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Copy As System.Windows.Forms.RadioButton
    Friend WithEvents Primary As System.Windows.Forms.RadioButton
    Friend WithEvents Both As System.Windows.Forms.RadioButton
    Friend WithEvents Assets As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Fields_Include As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents O_Title As System.Windows.Forms.RadioButton
    Friend WithEvents O_ID As System.Windows.Forms.RadioButton
    Friend WithEvents O_ISBN As System.Windows.Forms.RadioButton
    Friend WithEvents O_Type As System.Windows.Forms.RadioButton
    Friend WithEvents O_Status As System.Windows.Forms.RadioButton
    Friend WithEvents O_Author As System.Windows.Forms.RadioButton
    Friend WithEvents O_added As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
