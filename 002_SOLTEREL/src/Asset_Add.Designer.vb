<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Add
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Add))
        Me.Asset_Used_By = New System.Windows.Forms.TextBox()
        Me.Asset_Serial = New System.Windows.Forms.TextBox()
        Me.Asset_Product = New System.Windows.Forms.TextBox()
        Me.Asset_Category = New System.Windows.Forms.ComboBox()
        Me.Asset_Title = New System.Windows.Forms.Label()
        Me.Asset_Date = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Author_label = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Asset_Status = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Asset_Tag = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Assett_Value = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Asset_Location = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Asset_Notes = New System.Windows.Forms.TextBox()
        Me.Btn_Add_Category = New System.Windows.Forms.Button()
        Me.Btn_Add_Status = New System.Windows.Forms.Button()
        Me.Btn_Add_Location = New System.Windows.Forms.Button()
        Me.Asset_Aquisition = New System.Windows.Forms.TextBox()
        Me.Asset_Warranty = New System.Windows.Forms.TextBox()
        Me.Asset_Compliance = New System.Windows.Forms.TextBox()
        Me.Btn_acquisition = New System.Windows.Forms.Button()
        Me.btn_warranty = New System.Windows.Forms.Button()
        Me.btn_Compliance = New System.Windows.Forms.Button()
        Me.Btn_Image = New System.Windows.Forms.Button()
        Me.Btn_Find_People = New System.Windows.Forms.Button()
        Me.Btn_View = New System.Windows.Forms.Button()
        Me.Btn_test = New System.Windows.Forms.Button()
        Me.btn_Select = New System.Windows.Forms.Button()
        Me.btn_Mask = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_delete = New System.Windows.Forms.Button()
        Me.Radio_Editor = New System.Windows.Forms.RadioButton()
        Me.R_Webcam = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Quanitity = New System.Windows.Forms.TextBox()
        Me.Btn_Import = New System.Windows.Forms.Button()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Asset_Used_By
        '
        Me.Asset_Used_By.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Used_By.Location = New System.Drawing.Point(137, 158)
        Me.Asset_Used_By.MaxLength = 40
        Me.Asset_Used_By.Name = "Asset_Used_By"
        Me.Asset_Used_By.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Used_By.TabIndex = 5
        '
        'Asset_Serial
        '
        Me.Asset_Serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Serial.Location = New System.Drawing.Point(137, 186)
        Me.Asset_Serial.MaxLength = 40
        Me.Asset_Serial.Name = "Asset_Serial"
        Me.Asset_Serial.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Serial.TabIndex = 6
        '
        'Asset_Product
        '
        Me.Asset_Product.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Product.Location = New System.Drawing.Point(137, 12)
        Me.Asset_Product.MaxLength = 80
        Me.Asset_Product.Name = "Asset_Product"
        Me.Asset_Product.Size = New System.Drawing.Size(360, 22)
        Me.Asset_Product.TabIndex = 0
        '
        'Asset_Category
        '
        Me.Asset_Category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Category.FormattingEnabled = True
        Me.Asset_Category.Location = New System.Drawing.Point(137, 68)
        Me.Asset_Category.Name = "Asset_Category"
        Me.Asset_Category.Size = New System.Drawing.Size(228, 24)
        Me.Asset_Category.TabIndex = 2
        '
        'Asset_Title
        '
        Me.Asset_Title.AutoSize = True
        Me.Asset_Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Title.Location = New System.Drawing.Point(89, 15)
        Me.Asset_Title.Name = "Asset_Title"
        Me.Asset_Title.Size = New System.Drawing.Size(42, 16)
        Me.Asset_Title.TabIndex = 159
        Me.Asset_Title.Text = "Asset"
        '
        'Asset_Date
        '
        Me.Asset_Date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Date.Location = New System.Drawing.Point(137, 40)
        Me.Asset_Date.Name = "Asset_Date"
        Me.Asset_Date.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Date.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(82, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 16)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "Added"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(71, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "Used By"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(68, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 16)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "Category"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(58, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 164
        Me.Label4.Text = "Acquisition"
        '
        'Author_label
        '
        Me.Author_label.AutoSize = True
        Me.Author_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Author_label.Location = New System.Drawing.Point(78, 189)
        Me.Author_label.Name = "Author_label"
        Me.Author_label.Size = New System.Drawing.Size(53, 16)
        Me.Author_label.TabIndex = 166
        Me.Author_label.Text = "Serial #"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(86, 102)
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
        Me.Asset_Status.Location = New System.Drawing.Point(137, 98)
        Me.Asset_Status.Name = "Asset_Status"
        Me.Asset_Status.Size = New System.Drawing.Size(228, 24)
        Me.Asset_Status.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(63, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 16)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Asset Tag"
        '
        'Asset_Tag
        '
        Me.Asset_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Tag.Location = New System.Drawing.Point(137, 214)
        Me.Asset_Tag.MaxLength = 40
        Me.Asset_Tag.Name = "Asset_Tag"
        Me.Asset_Tag.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Tag.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(78, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 16)
        Me.Label8.TabIndex = 173
        Me.Label8.Text = "Value $"
        '
        'Assett_Value
        '
        Me.Assett_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assett_Value.Location = New System.Drawing.Point(137, 242)
        Me.Assett_Value.MaxLength = 10
        Me.Assett_Value.Name = "Assett_Value"
        Me.Assett_Value.Size = New System.Drawing.Size(94, 22)
        Me.Assett_Value.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(72, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 174
        Me.Label5.Text = "Location"
        '
        'Asset_Location
        '
        Me.Asset_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Location.FormattingEnabled = True
        Me.Asset_Location.Location = New System.Drawing.Point(137, 128)
        Me.Asset_Location.Name = "Asset_Location"
        Me.Asset_Location.Size = New System.Drawing.Size(228, 24)
        Me.Asset_Location.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(29, 301)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 16)
        Me.Label9.TabIndex = 176
        Me.Label9.Text = "Warranty Expiry"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 328)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 177
        Me.Label10.Text = "Next Compliance"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(87, 353)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 16)
        Me.Label11.TabIndex = 178
        Me.Label11.Text = "Notes"
        '
        'Asset_Notes
        '
        Me.Asset_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Notes.Location = New System.Drawing.Point(137, 354)
        Me.Asset_Notes.MaxLength = 1000
        Me.Asset_Notes.Multiline = True
        Me.Asset_Notes.Name = "Asset_Notes"
        Me.Asset_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Asset_Notes.Size = New System.Drawing.Size(476, 106)
        Me.Asset_Notes.TabIndex = 12
        '
        'Btn_Add_Category
        '
        Me.Btn_Add_Category.Location = New System.Drawing.Point(371, 68)
        Me.Btn_Add_Category.Name = "Btn_Add_Category"
        Me.Btn_Add_Category.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Add_Category.TabIndex = 19
        Me.Btn_Add_Category.Text = "- - -"
        Me.Btn_Add_Category.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Add_Category.UseVisualStyleBackColor = True
        '
        'Btn_Add_Status
        '
        Me.Btn_Add_Status.Location = New System.Drawing.Point(371, 98)
        Me.Btn_Add_Status.Name = "Btn_Add_Status"
        Me.Btn_Add_Status.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Add_Status.TabIndex = 20
        Me.Btn_Add_Status.Text = "- - -"
        Me.Btn_Add_Status.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Add_Status.UseVisualStyleBackColor = True
        '
        'Btn_Add_Location
        '
        Me.Btn_Add_Location.Location = New System.Drawing.Point(371, 128)
        Me.Btn_Add_Location.Name = "Btn_Add_Location"
        Me.Btn_Add_Location.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Add_Location.TabIndex = 21
        Me.Btn_Add_Location.Text = "- - -"
        Me.Btn_Add_Location.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Add_Location.UseVisualStyleBackColor = True
        '
        'Asset_Aquisition
        '
        Me.Asset_Aquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Aquisition.Location = New System.Drawing.Point(137, 270)
        Me.Asset_Aquisition.MaxLength = 10
        Me.Asset_Aquisition.Name = "Asset_Aquisition"
        Me.Asset_Aquisition.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Aquisition.TabIndex = 9
        '
        'Asset_Warranty
        '
        Me.Asset_Warranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Warranty.Location = New System.Drawing.Point(137, 298)
        Me.Asset_Warranty.MaxLength = 10
        Me.Asset_Warranty.Name = "Asset_Warranty"
        Me.Asset_Warranty.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Warranty.TabIndex = 10
        '
        'Asset_Compliance
        '
        Me.Asset_Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Compliance.Location = New System.Drawing.Point(137, 326)
        Me.Asset_Compliance.MaxLength = 10
        Me.Asset_Compliance.Name = "Asset_Compliance"
        Me.Asset_Compliance.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Compliance.TabIndex = 11
        '
        'Btn_acquisition
        '
        Me.Btn_acquisition.Location = New System.Drawing.Point(237, 269)
        Me.Btn_acquisition.Name = "Btn_acquisition"
        Me.Btn_acquisition.Size = New System.Drawing.Size(34, 24)
        Me.Btn_acquisition.TabIndex = 26
        Me.Btn_acquisition.Text = "- - -"
        Me.Btn_acquisition.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_acquisition.UseVisualStyleBackColor = True
        '
        'btn_warranty
        '
        Me.btn_warranty.Location = New System.Drawing.Point(237, 297)
        Me.btn_warranty.Name = "btn_warranty"
        Me.btn_warranty.Size = New System.Drawing.Size(34, 24)
        Me.btn_warranty.TabIndex = 27
        Me.btn_warranty.Text = "- - -"
        Me.btn_warranty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_warranty.UseVisualStyleBackColor = True
        '
        'btn_Compliance
        '
        Me.btn_Compliance.Location = New System.Drawing.Point(237, 325)
        Me.btn_Compliance.Name = "btn_Compliance"
        Me.btn_Compliance.Size = New System.Drawing.Size(34, 24)
        Me.btn_Compliance.TabIndex = 28
        Me.btn_Compliance.Text = "- - -"
        Me.btn_Compliance.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Compliance.UseVisualStyleBackColor = True
        '
        'Btn_Image
        '
        Me.Btn_Image.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Image.Image = CType(resources.GetObject("Btn_Image.Image"), System.Drawing.Image)
        Me.Btn_Image.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Image.Location = New System.Drawing.Point(244, 17)
        Me.Btn_Image.Name = "Btn_Image"
        Me.Btn_Image.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Image.TabIndex = 13
        Me.Btn_Image.Text = "Load" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&Image"
        Me.Btn_Image.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Image.UseVisualStyleBackColor = True
        '
        'Btn_Find_People
        '
        Me.Btn_Find_People.Image = CType(resources.GetObject("Btn_Find_People.Image"), System.Drawing.Image)
        Me.Btn_Find_People.Location = New System.Drawing.Point(371, 157)
        Me.Btn_Find_People.Name = "Btn_Find_People"
        Me.Btn_Find_People.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Find_People.TabIndex = 22
        Me.Btn_Find_People.UseVisualStyleBackColor = True
        '
        'Btn_View
        '
        Me.Btn_View.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_View.Image = CType(resources.GetObject("Btn_View.Image"), System.Drawing.Image)
        Me.Btn_View.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_View.Location = New System.Drawing.Point(537, 210)
        Me.Btn_View.Name = "Btn_View"
        Me.Btn_View.Size = New System.Drawing.Size(76, 35)
        Me.Btn_View.TabIndex = 25
        Me.Btn_View.Text = "View"
        Me.Btn_View.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_View.UseVisualStyleBackColor = True
        '
        'Btn_test
        '
        Me.Btn_test.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_test.Image = CType(resources.GetObject("Btn_test.Image"), System.Drawing.Image)
        Me.Btn_test.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_test.Location = New System.Drawing.Point(455, 210)
        Me.Btn_test.Name = "Btn_test"
        Me.Btn_test.Size = New System.Drawing.Size(76, 35)
        Me.Btn_test.TabIndex = 24
        Me.Btn_test.Text = "Test"
        Me.Btn_test.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_test.UseVisualStyleBackColor = True
        '
        'btn_Select
        '
        Me.btn_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Select.Image = CType(resources.GetObject("btn_Select.Image"), System.Drawing.Image)
        Me.btn_Select.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Select.Location = New System.Drawing.Point(373, 210)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(76, 35)
        Me.btn_Select.TabIndex = 23
        Me.btn_Select.Text = "Auto"
        Me.btn_Select.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Select.UseVisualStyleBackColor = True
        '
        'btn_Mask
        '
        Me.btn_Mask.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Mask.Image = CType(resources.GetObject("btn_Mask.Image"), System.Drawing.Image)
        Me.btn_Mask.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Mask.Location = New System.Drawing.Point(265, 546)
        Me.btn_Mask.Name = "btn_Mask"
        Me.btn_Mask.Size = New System.Drawing.Size(110, 43)
        Me.btn_Mask.TabIndex = 17
        Me.btn_Mask.Text = "&Mask"
        Me.btn_Mask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Mask.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(149, 546)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 18
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Enabled = False
        Me.btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save.Image = CType(resources.GetObject("btn_Save.Image"), System.Drawing.Image)
        Me.btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Save.Location = New System.Drawing.Point(381, 546)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(110, 43)
        Me.btn_Save.TabIndex = 15
        Me.btn_Save.Text = "Sa&ve"
        Me.btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(497, 546)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 16
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Preview_image
        '
        Me.Preview_image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview_image.Location = New System.Drawing.Point(412, 40)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(201, 164)
        Me.Preview_image.TabIndex = 179
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn_delete)
        Me.GroupBox1.Controls.Add(Me.Radio_Editor)
        Me.GroupBox1.Controls.Add(Me.R_Webcam)
        Me.GroupBox1.Controls.Add(Me.Btn_Image)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(137, 466)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(476, 68)
        Me.GroupBox1.TabIndex = 180
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Add Image Via..."
        '
        'btn_delete
        '
        Me.btn_delete.Enabled = False
        Me.btn_delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_delete.Image = CType(resources.GetObject("btn_delete.Image"), System.Drawing.Image)
        Me.btn_delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_delete.Location = New System.Drawing.Point(360, 17)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(110, 43)
        Me.btn_delete.TabIndex = 14
        Me.btn_delete.Text = "&Delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_delete.UseVisualStyleBackColor = True
        '
        'Radio_Editor
        '
        Me.Radio_Editor.AutoSize = True
        Me.Radio_Editor.Checked = True
        Me.Radio_Editor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio_Editor.Location = New System.Drawing.Point(17, 28)
        Me.Radio_Editor.Name = "Radio_Editor"
        Me.Radio_Editor.Size = New System.Drawing.Size(102, 20)
        Me.Radio_Editor.TabIndex = 29
        Me.Radio_Editor.TabStop = True
        Me.Radio_Editor.Text = "Image Editor"
        Me.Radio_Editor.UseVisualStyleBackColor = True
        '
        'R_Webcam
        '
        Me.R_Webcam.AutoSize = True
        Me.R_Webcam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R_Webcam.Location = New System.Drawing.Point(131, 28)
        Me.R_Webcam.Name = "R_Webcam"
        Me.R_Webcam.Size = New System.Drawing.Size(83, 20)
        Me.R_Webcam.TabIndex = 30
        Me.R_Webcam.TabStop = True
        Me.R_Webcam.Text = "WebCam"
        Me.R_Webcam.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(503, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 181
        Me.Label12.Text = "Quantity"
        '
        'Quanitity
        '
        Me.Quanitity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Quanitity.Location = New System.Drawing.Point(562, 12)
        Me.Quanitity.MaxLength = 4
        Me.Quanitity.Name = "Quanitity"
        Me.Quanitity.Size = New System.Drawing.Size(51, 22)
        Me.Quanitity.TabIndex = 182
        Me.Quanitity.Text = "1"
        '
        'Btn_Import
        '
        Me.Btn_Import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Import.Image = CType(resources.GetObject("Btn_Import.Image"), System.Drawing.Image)
        Me.Btn_Import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Import.Location = New System.Drawing.Point(503, 306)
        Me.Btn_Import.Name = "Btn_Import"
        Me.Btn_Import.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Import.TabIndex = 183
        Me.Btn_Import.Text = "Import"
        Me.Btn_Import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Import.UseVisualStyleBackColor = True
        '
        'Asset_Add
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 597)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_Import)
        Me.Controls.Add(Me.Quanitity)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Preview_image)
        Me.Controls.Add(Me.Btn_Find_People)
        Me.Controls.Add(Me.Btn_View)
        Me.Controls.Add(Me.Btn_test)
        Me.Controls.Add(Me.btn_Select)
        Me.Controls.Add(Me.btn_Compliance)
        Me.Controls.Add(Me.btn_warranty)
        Me.Controls.Add(Me.Btn_acquisition)
        Me.Controls.Add(Me.Asset_Compliance)
        Me.Controls.Add(Me.Asset_Warranty)
        Me.Controls.Add(Me.Asset_Aquisition)
        Me.Controls.Add(Me.Btn_Add_Location)
        Me.Controls.Add(Me.Btn_Add_Status)
        Me.Controls.Add(Me.Btn_Add_Category)
        Me.Controls.Add(Me.Asset_Notes)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Asset_Location)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btn_Mask)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.Assett_Value)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Asset_Tag)
        Me.Controls.Add(Me.Asset_Status)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Author_label)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Asset_Date)
        Me.Controls.Add(Me.Asset_Title)
        Me.Controls.Add(Me.Asset_Used_By)
        Me.Controls.Add(Me.Asset_Serial)
        Me.Controls.Add(Me.Asset_Product)
        Me.Controls.Add(Me.Asset_Category)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "302"
        Me.Text = "Add Asset"
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Asset_Used_By As System.Windows.Forms.TextBox
    Friend WithEvents Asset_Serial As System.Windows.Forms.TextBox
    Friend WithEvents Asset_Product As System.Windows.Forms.TextBox
    Friend WithEvents Asset_Category As System.Windows.Forms.ComboBox
    Friend WithEvents Asset_Title As System.Windows.Forms.Label
    Friend WithEvents Asset_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Author_label As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Asset_Status As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Asset_Tag As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Assett_Value As System.Windows.Forms.TextBox
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Mask As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Asset_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Asset_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Add_Category As System.Windows.Forms.Button
    Friend WithEvents Btn_Add_Status As System.Windows.Forms.Button
    Friend WithEvents Btn_Add_Location As System.Windows.Forms.Button
    Friend WithEvents Asset_Aquisition As System.Windows.Forms.TextBox
    Friend WithEvents Asset_Warranty As System.Windows.Forms.TextBox
    Friend WithEvents Asset_Compliance As System.Windows.Forms.TextBox
    Friend WithEvents Btn_acquisition As System.Windows.Forms.Button
    Friend WithEvents btn_warranty As System.Windows.Forms.Button
    Friend WithEvents btn_Compliance As System.Windows.Forms.Button
    Friend WithEvents Btn_View As System.Windows.Forms.Button
    Friend WithEvents Btn_test As System.Windows.Forms.Button
    Friend WithEvents btn_Select As System.Windows.Forms.Button
    Friend WithEvents Btn_Find_People As System.Windows.Forms.Button
    Friend WithEvents Btn_Image As System.Windows.Forms.Button
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Radio_Editor As System.Windows.Forms.RadioButton
    Friend WithEvents R_Webcam As System.Windows.Forms.RadioButton
    Friend WithEvents btn_delete As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents Quanitity As TextBox
    Friend WithEvents Btn_Import As Button
End Class
