<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Library_Asset_Add_Mask
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Library_Asset_Add_Mask))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mask_Author = New System.Windows.Forms.CheckBox()
        Me.mask_Type = New System.Windows.Forms.CheckBox()
        Me.mask_comment = New System.Windows.Forms.CheckBox()
        Me.mask_category = New System.Windows.Forms.CheckBox()
        Me.mask_isbn = New System.Windows.Forms.CheckBox()
        Me.mask_Title = New System.Windows.Forms.CheckBox()
        Me.mask_Status = New System.Windows.Forms.CheckBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 53)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The Mask function allows after adding a new Asset for the fields chosen below not " &
    "to be cleared, this way you can quickly enter multiple new Assets for the same A" &
    "uthor"
        '
        'mask_Author
        '
        Me.mask_Author.AutoSize = True
        Me.mask_Author.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Author.Location = New System.Drawing.Point(141, 117)
        Me.mask_Author.Name = "mask_Author"
        Me.mask_Author.Size = New System.Drawing.Size(65, 20)
        Me.mask_Author.TabIndex = 2
        Me.mask_Author.Text = "Author"
        Me.mask_Author.UseVisualStyleBackColor = True
        '
        'mask_Type
        '
        Me.mask_Type.AutoSize = True
        Me.mask_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Type.Location = New System.Drawing.Point(141, 169)
        Me.mask_Type.Name = "mask_Type"
        Me.mask_Type.Size = New System.Drawing.Size(184, 20)
        Me.mask_Type.TabIndex = 4
        Me.mask_Type.Text = "Asset Type && Loan Period"
        Me.mask_Type.UseVisualStyleBackColor = True
        '
        'mask_comment
        '
        Me.mask_comment.AutoSize = True
        Me.mask_comment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_comment.Location = New System.Drawing.Point(141, 143)
        Me.mask_comment.Name = "mask_comment"
        Me.mask_comment.Size = New System.Drawing.Size(84, 20)
        Me.mask_comment.TabIndex = 3
        Me.mask_comment.Text = "Comment"
        Me.mask_comment.UseVisualStyleBackColor = True
        '
        'mask_category
        '
        Me.mask_category.AutoSize = True
        Me.mask_category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_category.Location = New System.Drawing.Point(141, 221)
        Me.mask_category.Name = "mask_category"
        Me.mask_category.Size = New System.Drawing.Size(82, 20)
        Me.mask_category.TabIndex = 6
        Me.mask_category.Text = "Category"
        Me.mask_category.UseVisualStyleBackColor = True
        '
        'mask_isbn
        '
        Me.mask_isbn.AutoSize = True
        Me.mask_isbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_isbn.Location = New System.Drawing.Point(141, 65)
        Me.mask_isbn.Name = "mask_isbn"
        Me.mask_isbn.Size = New System.Drawing.Size(58, 20)
        Me.mask_isbn.TabIndex = 0
        Me.mask_isbn.Text = "ISBN"
        Me.mask_isbn.UseVisualStyleBackColor = True
        '
        'mask_Title
        '
        Me.mask_Title.AutoSize = True
        Me.mask_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Title.Location = New System.Drawing.Point(141, 91)
        Me.mask_Title.Name = "mask_Title"
        Me.mask_Title.Size = New System.Drawing.Size(53, 20)
        Me.mask_Title.TabIndex = 1
        Me.mask_Title.Text = "Title"
        Me.mask_Title.UseVisualStyleBackColor = True
        '
        'mask_Status
        '
        Me.mask_Status.AutoSize = True
        Me.mask_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Status.Location = New System.Drawing.Point(141, 195)
        Me.mask_Status.Name = "mask_Status"
        Me.mask_Status.Size = New System.Drawing.Size(64, 20)
        Me.mask_Status.TabIndex = 5
        Me.mask_Status.Text = "Status"
        Me.mask_Status.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(284, 254)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 7
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Library_Asset_Add_Mask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 304)
        Me.ControlBox = False
        Me.Controls.Add(Me.mask_Status)
        Me.Controls.Add(Me.mask_Title)
        Me.Controls.Add(Me.mask_isbn)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.mask_category)
        Me.Controls.Add(Me.mask_comment)
        Me.Controls.Add(Me.mask_Type)
        Me.Controls.Add(Me.mask_Author)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Library_Asset_Add_Mask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Asset Item Mask"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents mask_Author As CheckBox
    Friend WithEvents mask_Type As CheckBox
    Friend WithEvents mask_comment As CheckBox
    Friend WithEvents mask_category As CheckBox
    Friend WithEvents Btn_Close As Button
    Friend WithEvents mask_isbn As CheckBox
    Friend WithEvents mask_Title As CheckBox
    Friend WithEvents mask_Status As CheckBox
End Class
