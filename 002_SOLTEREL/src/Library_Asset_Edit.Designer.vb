<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Library_Asset_Edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Library_Asset_Edit))
        Me.Assett_ISBN = New System.Windows.Forms.TextBox()
        Me.Asset_author = New System.Windows.Forms.TextBox()
        Me.Asset_Title = New System.Windows.Forms.TextBox()
        Me.Asset_type = New System.Windows.Forms.ComboBox()
        Me.Title_in = New System.Windows.Forms.Label()
        Me.Asset_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Asset_Category = New System.Windows.Forms.CheckedListBox()
        Me.Author_label = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Asset_copy = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Asset_Status = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Asset_Comment = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Assett_Loan = New System.Windows.Forms.TextBox()
        Me.BarCode = New System.Windows.Forms.CheckBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Update = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Copy = New System.Windows.Forms.Button()
        Me.btn_Review = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Assett_ISBN
        '
        Me.Assett_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assett_ISBN.Location = New System.Drawing.Point(137, 72)
        Me.Assett_ISBN.MaxLength = 20
        Me.Assett_ISBN.Name = "Assett_ISBN"
        Me.Assett_ISBN.Size = New System.Drawing.Size(233, 22)
        Me.Assett_ISBN.TabIndex = 3
        '
        'Asset_author
        '
        Me.Asset_author.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_author.Location = New System.Drawing.Point(137, 128)
        Me.Asset_author.MaxLength = 60
        Me.Asset_author.Name = "Asset_author"
        Me.Asset_author.Size = New System.Drawing.Size(457, 22)
        Me.Asset_author.TabIndex = 5
        '
        'Asset_Title
        '
        Me.Asset_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Title.Location = New System.Drawing.Point(137, 100)
        Me.Asset_Title.MaxLength = 80
        Me.Asset_Title.Name = "Asset_Title"
        Me.Asset_Title.Size = New System.Drawing.Size(457, 22)
        Me.Asset_Title.TabIndex = 4
        '
        'Asset_type
        '
        Me.Asset_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_type.FormattingEnabled = True
        Me.Asset_type.Location = New System.Drawing.Point(137, 184)
        Me.Asset_type.Name = "Asset_type"
        Me.Asset_type.Size = New System.Drawing.Size(233, 24)
        Me.Asset_type.TabIndex = 7
        '
        'Title_in
        '
        Me.Title_in.AutoSize = True
        Me.Title_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title_in.Location = New System.Drawing.Point(97, 103)
        Me.Title_in.Name = "Title_in"
        Me.Title_in.Size = New System.Drawing.Size(34, 16)
        Me.Title_in.TabIndex = 159
        Me.Title_in.Text = "Title"
        '
        'Asset_Date
        '
        Me.Asset_Date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Date.Location = New System.Drawing.Point(137, 12)
        Me.Asset_Date.Name = "Asset_Date"
        Me.Asset_Date.Size = New System.Drawing.Size(233, 22)
        Me.Asset_Date.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(54, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "Added Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(92, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 16)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "ISBN"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(54, 187)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 16)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "Asset Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(68, 275)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 16)
        Me.Label4.TabIndex = 164
        Me.Label4.Text = "Category"
        '
        'Asset_Category
        '
        Me.Asset_Category.CheckOnClick = True
        Me.Asset_Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Category.FormattingEnabled = True
        Me.Asset_Category.Location = New System.Drawing.Point(137, 275)
        Me.Asset_Category.Name = "Asset_Category"
        Me.Asset_Category.Size = New System.Drawing.Size(233, 140)
        Me.Asset_Category.TabIndex = 10
        '
        'Author_label
        '
        Me.Author_label.AutoSize = True
        Me.Author_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Author_label.Location = New System.Drawing.Point(85, 131)
        Me.Author_label.Name = "Author_label"
        Me.Author_label.Size = New System.Drawing.Size(46, 16)
        Me.Author_label.TabIndex = 166
        Me.Author_label.Text = "Author"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(91, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 167
        Me.Label5.Text = "Copy"
        '
        'Asset_copy
        '
        Me.Asset_copy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_copy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_copy.FormattingEnabled = True
        Me.Asset_copy.Location = New System.Drawing.Point(137, 41)
        Me.Asset_copy.Name = "Asset_copy"
        Me.Asset_copy.Size = New System.Drawing.Size(125, 24)
        Me.Asset_copy.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(86, 218)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 169
        Me.Label6.Text = "Status"
        '
        'Asset_Status
        '
        Me.Asset_Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Status.FormattingEnabled = True
        Me.Asset_Status.Location = New System.Drawing.Point(137, 215)
        Me.Asset_Status.Name = "Asset_Status"
        Me.Asset_Status.Size = New System.Drawing.Size(125, 24)
        Me.Asset_Status.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(66, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 16)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Comment"
        '
        'Asset_Comment
        '
        Me.Asset_Comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Comment.Location = New System.Drawing.Point(137, 156)
        Me.Asset_Comment.MaxLength = 200
        Me.Asset_Comment.Name = "Asset_Comment"
        Me.Asset_Comment.Size = New System.Drawing.Size(457, 22)
        Me.Asset_Comment.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(9, 250)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 16)
        Me.Label8.TabIndex = 173
        Me.Label8.Text = "Loan Period (days)"
        '
        'Assett_Loan
        '
        Me.Assett_Loan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assett_Loan.Location = New System.Drawing.Point(137, 247)
        Me.Assett_Loan.MaxLength = 3
        Me.Assett_Loan.Name = "Assett_Loan"
        Me.Assett_Loan.Size = New System.Drawing.Size(125, 22)
        Me.Assett_Loan.TabIndex = 9
        '
        'BarCode
        '
        Me.BarCode.AutoSize = True
        Me.BarCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarCode.Location = New System.Drawing.Point(137, 421)
        Me.BarCode.Name = "BarCode"
        Me.BarCode.Size = New System.Drawing.Size(236, 20)
        Me.BarCode.TabIndex = 11
        Me.BarCode.Text = "Add Asset to Bar Code Print Report"
        Me.BarCode.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(23, 449)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 15
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Update
        '
        Me.btn_Update.Enabled = False
        Me.btn_Update.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Update.Image = CType(resources.GetObject("btn_Update.Image"), System.Drawing.Image)
        Me.btn_Update.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Update.Location = New System.Drawing.Point(368, 449)
        Me.btn_Update.Name = "btn_Update"
        Me.btn_Update.Size = New System.Drawing.Size(110, 43)
        Me.btn_Update.TabIndex = 12
        Me.btn_Update.Text = "Update"
        Me.btn_Update.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Update.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(484, 449)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Copy
        '
        Me.btn_Copy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Copy.Image = CType(resources.GetObject("btn_Copy.Image"), System.Drawing.Image)
        Me.btn_Copy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Copy.Location = New System.Drawing.Point(255, 449)
        Me.btn_Copy.Name = "btn_Copy"
        Me.btn_Copy.Size = New System.Drawing.Size(110, 43)
        Me.btn_Copy.TabIndex = 13
        Me.btn_Copy.Text = "Edit Copy"
        Me.btn_Copy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Copy.UseVisualStyleBackColor = True
        '
        'btn_Review
        '
        Me.btn_Review.Enabled = False
        Me.btn_Review.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Review.Image = CType(resources.GetObject("btn_Review.Image"), System.Drawing.Image)
        Me.btn_Review.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Review.Location = New System.Drawing.Point(139, 449)
        Me.btn_Review.Name = "btn_Review"
        Me.btn_Review.Size = New System.Drawing.Size(110, 43)
        Me.btn_Review.TabIndex = 14
        Me.btn_Review.Text = "Review"
        Me.btn_Review.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Review.UseVisualStyleBackColor = True
        '
        'Library_Asset_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Review)
        Me.Controls.Add(Me.btn_Copy)
        Me.Controls.Add(Me.BarCode)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Update)
        Me.Controls.Add(Me.Assett_Loan)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Asset_Comment)
        Me.Controls.Add(Me.Asset_Status)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Asset_copy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Author_label)
        Me.Controls.Add(Me.Asset_Category)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Asset_Date)
        Me.Controls.Add(Me.Title_in)
        Me.Controls.Add(Me.Assett_ISBN)
        Me.Controls.Add(Me.Asset_author)
        Me.Controls.Add(Me.Asset_Title)
        Me.Controls.Add(Me.Asset_type)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_Asset_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "136"
        Me.Text = "View / Edit Asset"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents Assett_ISBN As TextBox
    Friend WithEvents Asset_author As TextBox
    Friend WithEvents Asset_Title As TextBox
    Friend WithEvents Asset_type As ComboBox
    Friend WithEvents Title_in As Label
    Friend WithEvents Asset_Date As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Asset_Category As CheckedListBox
    Friend WithEvents Author_label As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Asset_copy As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Asset_Status As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Asset_Comment As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Assett_Loan As TextBox
    Friend WithEvents btn_Update As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents BarCode As CheckBox
    Friend WithEvents btn_Copy As Button
    Friend WithEvents btn_Review As Button
End Class
