<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class B_Sign_Control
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(B_Sign_Control))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Pickup_Image_Label = New System.Windows.Forms.Label
        Me.Pickup_Image = New System.Windows.Forms.PictureBox
        Me.Students = New System.Windows.Forms.DataGridView
        Me.Time_In_Out = New System.Windows.Forms.DateTimePicker
        Me.In_Out_Label = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Student_Image_Label = New System.Windows.Forms.Label
        Me.Student_Image = New System.Windows.Forms.PictureBox
        Me.Tag_Amount = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Student_Name = New System.Windows.Forms.Label
        Me.Parent_Name = New System.Windows.Forms.Label
        Me.Label_Mode = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Btn_Student_Properties = New System.Windows.Forms.Button
        Me.btn_Default_Period_In = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Btn_Reenter = New System.Windows.Forms.Button
        Me.btn_untag = New System.Windows.Forms.Button
        Me.btn_tag = New System.Windows.Forms.Button
        Me.btn_Pickup_Properties = New System.Windows.Forms.Button
        Me.Preview_image = New System.Windows.Forms.PictureBox
        Me.btn_Help = New System.Windows.Forms.Button
        Me.btn_Accept = New System.Windows.Forms.Button
        Me.Btn_Close = New System.Windows.Forms.Button
        Me.Focus_Box = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Column14 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        CType(Me.Pickup_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Student_Image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Pickup_Image_Label)
        Me.Panel1.Controls.Add(Me.Pickup_Image)
        Me.Panel1.Location = New System.Drawing.Point(57, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(281, 210)
        Me.Panel1.TabIndex = 479
        '
        'Pickup_Image_Label
        '
        Me.Pickup_Image_Label.AutoSize = True
        Me.Pickup_Image_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pickup_Image_Label.Location = New System.Drawing.Point(44, 73)
        Me.Pickup_Image_Label.Name = "Pickup_Image_Label"
        Me.Pickup_Image_Label.Size = New System.Drawing.Size(179, 20)
        Me.Pickup_Image_Label.TabIndex = 449
        Me.Pickup_Image_Label.Text = "Click Here to add Image"
        '
        'Pickup_Image
        '
        Me.Pickup_Image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pickup_Image.Location = New System.Drawing.Point(2, 1)
        Me.Pickup_Image.Name = "Pickup_Image"
        Me.Pickup_Image.Size = New System.Drawing.Size(276, 205)
        Me.Pickup_Image.TabIndex = 448
        Me.Pickup_Image.TabStop = False
        '
        'Students
        '
        Me.Students.AllowUserToAddRows = False
        Me.Students.AllowUserToDeleteRows = False
        Me.Students.AllowUserToResizeRows = False
        Me.Students.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Students.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Students.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Students.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.DataGridViewTextBoxColumn4, Me.Column3, Me.Column10, Me.Column11, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn3, Me.Column1, Me.Column2, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column12, Me.Column13, Me.Column15})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Students.DefaultCellStyle = DataGridViewCellStyle2
        Me.Students.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Students.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Students.Location = New System.Drawing.Point(0, 265)
        Me.Students.MultiSelect = False
        Me.Students.Name = "Students"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Students.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Students.RowHeadersVisible = False
        Me.Students.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Students.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Students.Size = New System.Drawing.Size(870, 294)
        Me.Students.TabIndex = 0
        '
        'Time_In_Out
        '
        Me.Time_In_Out.CustomFormat = "hh:mm tt"
        Me.Time_In_Out.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_In_Out.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Time_In_Out.Location = New System.Drawing.Point(11, 94)
        Me.Time_In_Out.Name = "Time_In_Out"
        Me.Time_In_Out.ShowUpDown = True
        Me.Time_In_Out.Size = New System.Drawing.Size(99, 26)
        Me.Time_In_Out.TabIndex = 7
        '
        'In_Out_Label
        '
        Me.In_Out_Label.AutoSize = True
        Me.In_Out_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_Out_Label.Location = New System.Drawing.Point(7, 71)
        Me.In_Out_Label.Name = "In_Out_Label"
        Me.In_Out_Label.Size = New System.Drawing.Size(61, 20)
        Me.In_Out_Label.TabIndex = 593
        Me.In_Out_Label.Text = "Time In"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Student_Image_Label)
        Me.Panel2.Controls.Add(Me.Student_Image)
        Me.Panel2.Location = New System.Drawing.Point(528, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(281, 210)
        Me.Panel2.TabIndex = 594
        '
        'Student_Image_Label
        '
        Me.Student_Image_Label.AutoSize = True
        Me.Student_Image_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Image_Label.Location = New System.Drawing.Point(46, 73)
        Me.Student_Image_Label.Name = "Student_Image_Label"
        Me.Student_Image_Label.Size = New System.Drawing.Size(179, 20)
        Me.Student_Image_Label.TabIndex = 450
        Me.Student_Image_Label.Text = "Click Here to add Image"
        '
        'Student_Image
        '
        Me.Student_Image.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Student_Image.Location = New System.Drawing.Point(2, 1)
        Me.Student_Image.Name = "Student_Image"
        Me.Student_Image.Size = New System.Drawing.Size(276, 205)
        Me.Student_Image.TabIndex = 448
        Me.Student_Image.TabStop = False
        '
        'Tag_Amount
        '
        Me.Tag_Amount.AutoSize = True
        Me.Tag_Amount.Location = New System.Drawing.Point(583, 646)
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Size = New System.Drawing.Size(13, 13)
        Me.Tag_Amount.TabIndex = 599
        Me.Tag_Amount.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(681, 249)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 13)
        Me.Label1.TabIndex = 600
        Me.Label1.Text = "Double Click on Image Area for Editing"
        '
        'Student_Name
        '
        Me.Student_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Student_Name.Location = New System.Drawing.Point(487, 9)
        Me.Student_Name.Name = "Student_Name"
        Me.Student_Name.Size = New System.Drawing.Size(362, 20)
        Me.Student_Name.TabIndex = 601
        Me.Student_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Parent_Name
        '
        Me.Parent_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parent_Name.Location = New System.Drawing.Point(5, 7)
        Me.Parent_Name.Name = "Parent_Name"
        Me.Parent_Name.Size = New System.Drawing.Size(387, 20)
        Me.Parent_Name.TabIndex = 602
        Me.Parent_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Mode
        '
        Me.Label_Mode.BackColor = System.Drawing.Color.Red
        Me.Label_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Mode.ForeColor = System.Drawing.Color.White
        Me.Label_Mode.Location = New System.Drawing.Point(344, 31)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.Size = New System.Drawing.Size(178, 28)
        Me.Label_Mode.TabIndex = 603
        Me.Label_Mode.Text = "Drop Off Mode"
        Me.Label_Mode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Btn_Student_Properties)
        Me.Panel3.Controls.Add(Me.In_Out_Label)
        Me.Panel3.Controls.Add(Me.Time_In_Out)
        Me.Panel3.Controls.Add(Me.btn_Default_Period_In)
        Me.Panel3.Location = New System.Drawing.Point(353, 118)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(163, 133)
        Me.Panel3.TabIndex = 605
        '
        'Btn_Student_Properties
        '
        Me.Btn_Student_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Student_Properties.Image = CType(resources.GetObject("Btn_Student_Properties.Image"), System.Drawing.Image)
        Me.Btn_Student_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Student_Properties.Location = New System.Drawing.Point(28, 6)
        Me.Btn_Student_Properties.Name = "Btn_Student_Properties"
        Me.Btn_Student_Properties.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Student_Properties.TabIndex = 6
        Me.Btn_Student_Properties.Text = "&Student" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Properties"
        Me.Btn_Student_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Student_Properties.UseVisualStyleBackColor = True
        '
        'btn_Default_Period_In
        '
        Me.btn_Default_Period_In.Image = CType(resources.GetObject("btn_Default_Period_In.Image"), System.Drawing.Image)
        Me.btn_Default_Period_In.Location = New System.Drawing.Point(116, 91)
        Me.btn_Default_Period_In.Name = "btn_Default_Period_In"
        Me.btn_Default_Period_In.Size = New System.Drawing.Size(35, 31)
        Me.btn_Default_Period_In.TabIndex = 8
        Me.btn_Default_Period_In.Text = "DF"
        Me.btn_Default_Period_In.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 562)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 606
        Me.Label3.Text = "(v) = Visitor"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(400, 568)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 43)
        Me.Button1.TabIndex = 607
        Me.Button1.Text = "&Switch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mode"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Btn_Reenter
        '
        Me.Btn_Reenter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Reenter.Image = CType(resources.GetObject("Btn_Reenter.Image"), System.Drawing.Image)
        Me.Btn_Reenter.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Reenter.Location = New System.Drawing.Point(516, 568)
        Me.Btn_Reenter.Name = "Btn_Reenter"
        Me.Btn_Reenter.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Reenter.TabIndex = 3
        Me.Btn_Reenter.Text = "Re Enter" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "&P.I.N"
        Me.Btn_Reenter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Reenter.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(28, 240)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 10
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'btn_tag
        '
        Me.btn_tag.Enabled = False
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(5, 240)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(24, 24)
        Me.btn_tag.TabIndex = 9
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'btn_Pickup_Properties
        '
        Me.btn_Pickup_Properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Pickup_Properties.Image = CType(resources.GetObject("btn_Pickup_Properties.Image"), System.Drawing.Image)
        Me.btn_Pickup_Properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Pickup_Properties.Location = New System.Drawing.Point(381, 75)
        Me.btn_Pickup_Properties.Name = "btn_Pickup_Properties"
        Me.btn_Pickup_Properties.Size = New System.Drawing.Size(110, 43)
        Me.btn_Pickup_Properties.TabIndex = 5
        Me.btn_Pickup_Properties.Text = "&Pickup" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Properties"
        Me.btn_Pickup_Properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Pickup_Properties.UseVisualStyleBackColor = True
        '
        'Preview_image
        '
        Me.Preview_image.Location = New System.Drawing.Point(96, 375)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(75, 75)
        Me.Preview_image.TabIndex = 589
        Me.Preview_image.TabStop = False
        Me.Preview_image.Visible = False
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(284, 568)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 4
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Accept
        '
        Me.btn_Accept.Enabled = False
        Me.btn_Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Accept.Image = CType(resources.GetObject("btn_Accept.Image"), System.Drawing.Image)
        Me.btn_Accept.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Accept.Location = New System.Drawing.Point(632, 568)
        Me.btn_Accept.Name = "btn_Accept"
        Me.btn_Accept.Size = New System.Drawing.Size(110, 43)
        Me.btn_Accept.TabIndex = 1
        Me.btn_Accept.Text = "Co&mmit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Drop Off's"
        Me.btn_Accept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Accept.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(748, 568)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 2
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Focus_Box
        '
        Me.Focus_Box.Location = New System.Drawing.Point(368, 638)
        Me.Focus_Box.Name = "Focus_Box"
        Me.Focus_Box.Size = New System.Drawing.Size(153, 20)
        Me.Focus_Box.TabIndex = 608
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(344, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 28)
        Me.Label2.TabIndex = 609
        Me.Label2.Text = "Student"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Column14
        '
        Me.Column14.HeaderText = "Sign In"
        Me.Column14.Name = "Column14"
        Me.Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column14.Width = 90
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle4.Format = "f"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn4.HeaderText = "Class \ Name"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 20
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 586
        '
        'Column3
        '
        Me.Column3.HeaderText = "Alerts"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 170
        '
        'Column10
        '
        Me.Column10.HeaderText = "Time In"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Visible = False
        '
        'Column11
        '
        Me.Column11.HeaderText = "Time Out"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Visible = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Portrait"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn5.Visible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Student _Id"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "Person_id"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Mode"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "Custody"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "Protection"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "Violence"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column7
        '
        Me.Column7.HeaderText = "Surname"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "Given"
        Me.Column8.Name = "Column8"
        Me.Column8.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "Change"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Column12
        '
        Me.Column12.HeaderText = "Class_id"
        Me.Column12.Name = "Column12"
        Me.Column12.Visible = False
        '
        'Column13
        '
        Me.Column13.HeaderText = "Class_Name"
        Me.Column13.Name = "Column13"
        Me.Column13.Visible = False
        '
        'Column15
        '
        Me.Column15.HeaderText = "Medical"
        Me.Column15.Name = "Column15"
        Me.Column15.Visible = False
        '
        'B_Sign_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 618)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Focus_Box)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Btn_Reenter)
        Me.Controls.Add(Me.Label_Mode)
        Me.Controls.Add(Me.Parent_Name)
        Me.Controls.Add(Me.Student_Name)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tag_Amount)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.btn_Pickup_Properties)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Preview_image)
        Me.Controls.Add(Me.Students)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Accept)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "B_Sign_Control"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "365"
        Me.Text = "Sign In / Out by P.I.N."
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Pickup_Image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Student_Image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.Preview_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Pickup_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Accept As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
    Public WithEvents Students As System.Windows.Forms.DataGridView
    Friend WithEvents Time_In_Out As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_Default_Period_In As System.Windows.Forms.Button
    Friend WithEvents In_Out_Label As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Student_Image As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Pickup_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Student_Properties As System.Windows.Forms.Button
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents Tag_Amount As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Student_Name As System.Windows.Forms.Label
    Friend WithEvents Parent_Name As System.Windows.Forms.Label
    Friend WithEvents Pickup_Image_Label As System.Windows.Forms.Label
    Friend WithEvents Student_Image_Label As System.Windows.Forms.Label
    Public WithEvents Label_Mode As System.Windows.Forms.Label
    Friend WithEvents Btn_Reenter As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Focus_Box As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
