<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_View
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_View))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Asset_Compliance = New System.Windows.Forms.TextBox()
        Me.Asset_Warranty = New System.Windows.Forms.TextBox()
        Me.Asset_Aquisition = New System.Windows.Forms.TextBox()
        Me.Asset_Notes = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Assett_Value = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Asset_Tag = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Author_label = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Asset_Title = New System.Windows.Forms.Label()
        Me.Asset_Serial = New System.Windows.Forms.TextBox()
        Me.Asset_Product = New System.Windows.Forms.TextBox()
        Me.Asset_Category = New System.Windows.Forms.TextBox()
        Me.Asset_Used_By = New System.Windows.Forms.TextBox()
        Me.Asset_Status = New System.Windows.Forms.TextBox()
        Me.Asset_Location = New System.Windows.Forms.TextBox()
        Me.Asset_Added_Date = New System.Windows.Forms.TextBox()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(501, 463)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Asset_Compliance
        '
        Me.Asset_Compliance.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Compliance.Location = New System.Drawing.Point(135, 323)
        Me.Asset_Compliance.MaxLength = 10
        Me.Asset_Compliance.Name = "Asset_Compliance"
        Me.Asset_Compliance.ReadOnly = True
        Me.Asset_Compliance.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Compliance.TabIndex = 12
        '
        'Asset_Warranty
        '
        Me.Asset_Warranty.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Warranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Warranty.Location = New System.Drawing.Point(135, 295)
        Me.Asset_Warranty.MaxLength = 10
        Me.Asset_Warranty.Name = "Asset_Warranty"
        Me.Asset_Warranty.ReadOnly = True
        Me.Asset_Warranty.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Warranty.TabIndex = 11
        '
        'Asset_Aquisition
        '
        Me.Asset_Aquisition.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Aquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Aquisition.Location = New System.Drawing.Point(135, 267)
        Me.Asset_Aquisition.MaxLength = 10
        Me.Asset_Aquisition.Name = "Asset_Aquisition"
        Me.Asset_Aquisition.ReadOnly = True
        Me.Asset_Aquisition.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Aquisition.TabIndex = 10
        '
        'Asset_Notes
        '
        Me.Asset_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Notes.Location = New System.Drawing.Point(135, 351)
        Me.Asset_Notes.MaxLength = 1000
        Me.Asset_Notes.Multiline = True
        Me.Asset_Notes.Name = "Asset_Notes"
        Me.Asset_Notes.ReadOnly = True
        Me.Asset_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Asset_Notes.Size = New System.Drawing.Size(476, 106)
        Me.Asset_Notes.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(85, 350)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 216
        Me.Label11.Text = "Notes"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 325)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 215
        Me.Label10.Text = "Next Compliance"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(27, 298)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 16)
        Me.Label9.TabIndex = 214
        Me.Label9.Text = "Warranty Expiry"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(70, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 213
        Me.Label5.Text = "Location"
        '
        'Assett_Value
        '
        Me.Assett_Value.BackColor = System.Drawing.SystemColors.Control
        Me.Assett_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assett_Value.Location = New System.Drawing.Point(135, 239)
        Me.Assett_Value.MaxLength = 10
        Me.Assett_Value.Name = "Assett_Value"
        Me.Assett_Value.ReadOnly = True
        Me.Assett_Value.Size = New System.Drawing.Size(94, 22)
        Me.Assett_Value.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(76, 242)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 16)
        Me.Label8.TabIndex = 212
        Me.Label8.Text = "Value $"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(59, 214)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 16)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "Asset Tag"
        '
        'Asset_Tag
        '
        Me.Asset_Tag.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Tag.Location = New System.Drawing.Point(135, 211)
        Me.Asset_Tag.MaxLength = 40
        Me.Asset_Tag.Name = "Asset_Tag"
        Me.Asset_Tag.ReadOnly = True
        Me.Asset_Tag.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Tag.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(84, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "Status"
        '
        'Author_label
        '
        Me.Author_label.AutoSize = True
        Me.Author_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Author_label.Location = New System.Drawing.Point(76, 186)
        Me.Author_label.Name = "Author_label"
        Me.Author_label.Size = New System.Drawing.Size(53, 16)
        Me.Author_label.TabIndex = 209
        Me.Author_label.Text = "Serial #"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(56, 270)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 208
        Me.Label4.Text = "Acquisition"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(66, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 16)
        Me.Label3.TabIndex = 207
        Me.Label3.Text = "Category"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(69, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 206
        Me.Label2.Text = "Used By"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(80, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 16)
        Me.Label1.TabIndex = 205
        Me.Label1.Text = "Added"
        '
        'Asset_Title
        '
        Me.Asset_Title.AutoSize = True
        Me.Asset_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Title.Location = New System.Drawing.Point(87, 46)
        Me.Asset_Title.Name = "Asset_Title"
        Me.Asset_Title.Size = New System.Drawing.Size(42, 16)
        Me.Asset_Title.TabIndex = 204
        Me.Asset_Title.Text = "Asset"
        '
        'Asset_Serial
        '
        Me.Asset_Serial.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Serial.Location = New System.Drawing.Point(135, 183)
        Me.Asset_Serial.MaxLength = 40
        Me.Asset_Serial.Name = "Asset_Serial"
        Me.Asset_Serial.ReadOnly = True
        Me.Asset_Serial.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Serial.TabIndex = 7
        '
        'Asset_Product
        '
        Me.Asset_Product.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Product.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Product.Location = New System.Drawing.Point(135, 43)
        Me.Asset_Product.MaxLength = 80
        Me.Asset_Product.Name = "Asset_Product"
        Me.Asset_Product.ReadOnly = True
        Me.Asset_Product.Size = New System.Drawing.Size(476, 22)
        Me.Asset_Product.TabIndex = 2
        '
        'Asset_Category
        '
        Me.Asset_Category.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Category.Location = New System.Drawing.Point(135, 71)
        Me.Asset_Category.MaxLength = 40
        Me.Asset_Category.Name = "Asset_Category"
        Me.Asset_Category.ReadOnly = True
        Me.Asset_Category.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Category.TabIndex = 3
        '
        'Asset_Used_By
        '
        Me.Asset_Used_By.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Used_By.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Used_By.Location = New System.Drawing.Point(135, 155)
        Me.Asset_Used_By.MaxLength = 40
        Me.Asset_Used_By.Name = "Asset_Used_By"
        Me.Asset_Used_By.ReadOnly = True
        Me.Asset_Used_By.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Used_By.TabIndex = 6
        '
        'Asset_Status
        '
        Me.Asset_Status.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Status.Location = New System.Drawing.Point(135, 99)
        Me.Asset_Status.MaxLength = 40
        Me.Asset_Status.Name = "Asset_Status"
        Me.Asset_Status.ReadOnly = True
        Me.Asset_Status.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Status.TabIndex = 4
        '
        'Asset_Location
        '
        Me.Asset_Location.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Location.Location = New System.Drawing.Point(135, 127)
        Me.Asset_Location.MaxLength = 40
        Me.Asset_Location.Name = "Asset_Location"
        Me.Asset_Location.ReadOnly = True
        Me.Asset_Location.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Location.TabIndex = 5
        '
        'Asset_Added_Date
        '
        Me.Asset_Added_Date.BackColor = System.Drawing.SystemColors.Control
        Me.Asset_Added_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Added_Date.Location = New System.Drawing.Point(135, 14)
        Me.Asset_Added_Date.MaxLength = 40
        Me.Asset_Added_Date.Name = "Asset_Added_Date"
        Me.Asset_Added_Date.ReadOnly = True
        Me.Asset_Added_Date.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Added_Date.TabIndex = 1
        '
        'Preview_image
        '
        Me.Preview_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_image.Location = New System.Drawing.Point(379, 71)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(230, 187)
        Me.Preview_image.TabIndex = 217
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'Asset_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(621, 516)
        Me.Controls.Add(Me.Preview_image)
        Me.Controls.Add(Me.Asset_Added_Date)
        Me.Controls.Add(Me.Asset_Location)
        Me.Controls.Add(Me.Asset_Status)
        Me.Controls.Add(Me.Asset_Category)
        Me.Controls.Add(Me.Asset_Compliance)
        Me.Controls.Add(Me.Asset_Warranty)
        Me.Controls.Add(Me.Asset_Aquisition)
        Me.Controls.Add(Me.Asset_Notes)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Assett_Value)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Asset_Tag)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Author_label)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Asset_Title)
        Me.Controls.Add(Me.Asset_Used_By)
        Me.Controls.Add(Me.Asset_Serial)
        Me.Controls.Add(Me.Asset_Product)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asset View"
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Asset_Compliance As TextBox
    Friend WithEvents Asset_Warranty As TextBox
    Friend WithEvents Asset_Aquisition As TextBox
    Friend WithEvents Asset_Notes As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Assett_Value As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Asset_Tag As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Author_label As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Asset_Title As Label
    Friend WithEvents Asset_Serial As TextBox
    Friend WithEvents Asset_Product As TextBox
    Friend WithEvents Asset_Category As TextBox
    Friend WithEvents Asset_Used_By As TextBox
    Friend WithEvents Asset_Status As TextBox
    Friend WithEvents Asset_Location As TextBox
    Friend WithEvents Asset_Added_Date As TextBox
    Friend WithEvents Preview_image As PictureBox
End Class
