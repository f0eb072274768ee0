<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Registry_setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registry_setup))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btn_Add = New System.Windows.Forms.Button()
        Me.Comittment_in = New System.Windows.Forms.TextBox()
        Me.Commitment = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Location_in = New System.Windows.Forms.TextBox()
        Me.Location_list = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Officiating_in = New System.Windows.Forms.TextBox()
        Me.Officiating = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Sponsor_in = New System.Windows.Forms.TextBox()
        Me.Sponsor = New System.Windows.Forms.ListBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Director_in = New System.Windows.Forms.TextBox()
        Me.Director = New System.Windows.Forms.ListBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Interment_In = New System.Windows.Forms.TextBox()
        Me.Interment = New System.Windows.Forms.ListBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Item_list = New System.Windows.Forms.ListBox()
        Me.Description = New System.Windows.Forms.Label()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_sorted = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TabControl)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Location = New System.Drawing.Point(287, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 405)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Controls.Add(Me.TabPage6)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.ItemSize = New System.Drawing.Size(60, 20)
        Me.TabControl.Location = New System.Drawing.Point(8, 19)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(320, 380)
        Me.TabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btn_Add)
        Me.TabPage1.Controls.Add(Me.Comittment_in)
        Me.TabPage1.Controls.Add(Me.Commitment)
        Me.TabPage1.Location = New System.Drawing.Point(4, 47)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(312, 329)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Comittment"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btn_Add
        '
        Me.btn_Add.Enabled = False
        Me.btn_Add.Image = CType(resources.GetObject("btn_Add.Image"), System.Drawing.Image)
        Me.btn_Add.Location = New System.Drawing.Point(272, 7)
        Me.btn_Add.Name = "btn_Add"
        Me.btn_Add.Size = New System.Drawing.Size(30, 30)
        Me.btn_Add.TabIndex = 2
        Me.btn_Add.UseVisualStyleBackColor = True
        '
        'Comittment_in
        '
        Me.Comittment_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comittment_in.Location = New System.Drawing.Point(3, 11)
        Me.Comittment_in.MaxLength = 50
        Me.Comittment_in.Name = "Comittment_in"
        Me.Comittment_in.Size = New System.Drawing.Size(267, 22)
        Me.Comittment_in.TabIndex = 1
        '
        'Commitment
        '
        Me.Commitment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commitment.FormattingEnabled = True
        Me.Commitment.ItemHeight = 16
        Me.Commitment.Location = New System.Drawing.Point(3, 39)
        Me.Commitment.Name = "Commitment"
        Me.Commitment.Size = New System.Drawing.Size(299, 308)
        Me.Commitment.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Location_in)
        Me.TabPage2.Controls.Add(Me.Location_list)
        Me.TabPage2.Location = New System.Drawing.Point(4, 47)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(312, 329)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Location"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(272, 7)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 30)
        Me.Button3.TabIndex = 9
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Location_in
        '
        Me.Location_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location_in.Location = New System.Drawing.Point(3, 11)
        Me.Location_in.MaxLength = 50
        Me.Location_in.Name = "Location_in"
        Me.Location_in.Size = New System.Drawing.Size(267, 22)
        Me.Location_in.TabIndex = 8
        '
        'Location_list
        '
        Me.Location_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location_list.FormattingEnabled = True
        Me.Location_list.ItemHeight = 16
        Me.Location_list.Location = New System.Drawing.Point(3, 39)
        Me.Location_list.Name = "Location_list"
        Me.Location_list.Size = New System.Drawing.Size(299, 308)
        Me.Location_list.TabIndex = 10
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.Officiating_in)
        Me.TabPage3.Controls.Add(Me.Officiating)
        Me.TabPage3.Location = New System.Drawing.Point(4, 47)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(312, 329)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Officiating"
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(272, 7)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 30)
        Me.Button4.TabIndex = 12
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Officiating_in
        '
        Me.Officiating_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Officiating_in.Location = New System.Drawing.Point(3, 11)
        Me.Officiating_in.MaxLength = 50
        Me.Officiating_in.Name = "Officiating_in"
        Me.Officiating_in.Size = New System.Drawing.Size(267, 22)
        Me.Officiating_in.TabIndex = 11
        '
        'Officiating
        '
        Me.Officiating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Officiating.FormattingEnabled = True
        Me.Officiating.ItemHeight = 16
        Me.Officiating.Location = New System.Drawing.Point(3, 39)
        Me.Officiating.Name = "Officiating"
        Me.Officiating.Size = New System.Drawing.Size(299, 308)
        Me.Officiating.TabIndex = 13
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button7)
        Me.TabPage4.Controls.Add(Me.Sponsor_in)
        Me.TabPage4.Controls.Add(Me.Sponsor)
        Me.TabPage4.Location = New System.Drawing.Point(4, 47)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(312, 329)
        Me.TabPage4.TabIndex = 5
        Me.TabPage4.Text = "Sponsor"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(272, 7)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 30)
        Me.Button7.TabIndex = 21
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Sponsor_in
        '
        Me.Sponsor_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sponsor_in.Location = New System.Drawing.Point(3, 11)
        Me.Sponsor_in.MaxLength = 50
        Me.Sponsor_in.Name = "Sponsor_in"
        Me.Sponsor_in.Size = New System.Drawing.Size(267, 22)
        Me.Sponsor_in.TabIndex = 20
        '
        'Sponsor
        '
        Me.Sponsor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sponsor.FormattingEnabled = True
        Me.Sponsor.ItemHeight = 16
        Me.Sponsor.Location = New System.Drawing.Point(3, 39)
        Me.Sponsor.Name = "Sponsor"
        Me.Sponsor.Size = New System.Drawing.Size(299, 308)
        Me.Sponsor.TabIndex = 22
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button8)
        Me.TabPage5.Controls.Add(Me.Director_in)
        Me.TabPage5.Controls.Add(Me.Director)
        Me.TabPage5.Location = New System.Drawing.Point(4, 47)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(312, 329)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "Directors"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(272, 7)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 30)
        Me.Button8.TabIndex = 24
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Director_in
        '
        Me.Director_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Director_in.Location = New System.Drawing.Point(3, 11)
        Me.Director_in.MaxLength = 50
        Me.Director_in.Name = "Director_in"
        Me.Director_in.Size = New System.Drawing.Size(267, 22)
        Me.Director_in.TabIndex = 23
        '
        'Director
        '
        Me.Director.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Director.FormattingEnabled = True
        Me.Director.ItemHeight = 16
        Me.Director.Location = New System.Drawing.Point(3, 39)
        Me.Director.Name = "Director"
        Me.Director.Size = New System.Drawing.Size(299, 308)
        Me.Director.TabIndex = 25
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Button1)
        Me.TabPage6.Controls.Add(Me.Interment_In)
        Me.TabPage6.Controls.Add(Me.Interment)
        Me.TabPage6.Location = New System.Drawing.Point(4, 47)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(312, 329)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "Interment"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(272, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 30)
        Me.Button1.TabIndex = 12
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Interment_In
        '
        Me.Interment_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Interment_In.Location = New System.Drawing.Point(3, 11)
        Me.Interment_In.MaxLength = 50
        Me.Interment_In.Name = "Interment_In"
        Me.Interment_In.Size = New System.Drawing.Size(267, 22)
        Me.Interment_In.TabIndex = 11
        '
        'Interment
        '
        Me.Interment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Interment.FormattingEnabled = True
        Me.Interment.ItemHeight = 16
        Me.Interment.Location = New System.Drawing.Point(3, 39)
        Me.Interment.Name = "Interment"
        Me.Interment.Size = New System.Drawing.Size(299, 308)
        Me.Interment.TabIndex = 13
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.Navy
        Me.Title.Location = New System.Drawing.Point(6, 16)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(35, 18)
        Me.Title.TabIndex = 15
        Me.Title.Text = "Title"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(21, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 18)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Registry Setup Options..."
        '
        'Item_list
        '
        Me.Item_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Item_list.FormattingEnabled = True
        Me.Item_list.ItemHeight = 20
        Me.Item_list.Location = New System.Drawing.Point(24, 35)
        Me.Item_list.Name = "Item_list"
        Me.Item_list.Size = New System.Drawing.Size(248, 164)
        Me.Item_list.TabIndex = 0
        '
        'Description
        '
        Me.Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Description.ForeColor = System.Drawing.Color.Navy
        Me.Description.Location = New System.Drawing.Point(24, 212)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(248, 205)
        Me.Description.TabIndex = 27
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(398, 420)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 55
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_sorted
        '
        Me.Btn_sorted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_sorted.Image = CType(resources.GetObject("Btn_sorted.Image"), System.Drawing.Image)
        Me.Btn_sorted.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_sorted.Location = New System.Drawing.Point(630, 205)
        Me.Btn_sorted.Name = "Btn_sorted"
        Me.Btn_sorted.Size = New System.Drawing.Size(110, 43)
        Me.Btn_sorted.TabIndex = 51
        Me.Btn_sorted.Text = "Sorted"
        Me.Btn_sorted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_sorted.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(514, 420)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 53
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(630, 156)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 50
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(630, 420)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 52
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(630, 65)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 49
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(630, 16)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 48
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.Location = New System.Drawing.Point(24, 420)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 43)
        Me.Button5.TabIndex = 565
        Me.Button5.Text = "Registry" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Options"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Registry_setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 475)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Description)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Btn_sorted)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Item_list)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Registry_setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "247"
        Me.Text = "Registry Setup Items"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Title As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Item_list As ListBox
    Friend WithEvents btn_up As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Btn_Delete As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Btn_sorted As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Description As Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents btn_Add As Button
    Friend WithEvents Comittment_in As TextBox
    Friend WithEvents Commitment As ListBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Button3 As Button
    Friend WithEvents Location_in As TextBox
    Friend WithEvents Location_list As ListBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Button4 As Button
    Friend WithEvents Officiating_in As TextBox
    Friend WithEvents Officiating As ListBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Button7 As Button
    Friend WithEvents Sponsor_in As TextBox
    Friend WithEvents Sponsor As ListBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Button8 As Button
    Friend WithEvents Director_in As TextBox
    Friend WithEvents Director As ListBox
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Button1 As Button
    Friend WithEvents Interment_In As TextBox
    Friend WithEvents Interment As ListBox
    Friend WithEvents Button5 As Button
End Class
