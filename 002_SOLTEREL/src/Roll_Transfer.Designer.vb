<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roll_Transfer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roll_Transfer))
        Me.project = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.att_name_1 = New System.Windows.Forms.Label()
        Me.att_1 = New System.Windows.Forms.TextBox()
        Me.Vis_1 = New System.Windows.Forms.TextBox()
        Me.tot_1 = New System.Windows.Forms.TextBox()
        Me.wk_1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.wk_2 = New System.Windows.Forms.ComboBox()
        Me.tot_2 = New System.Windows.Forms.TextBox()
        Me.Vis_2 = New System.Windows.Forms.TextBox()
        Me.att_2 = New System.Windows.Forms.TextBox()
        Me.att_name_2 = New System.Windows.Forms.Label()
        Me.wk_3 = New System.Windows.Forms.ComboBox()
        Me.tot_3 = New System.Windows.Forms.TextBox()
        Me.Vis_3 = New System.Windows.Forms.TextBox()
        Me.att_3 = New System.Windows.Forms.TextBox()
        Me.att_name_3 = New System.Windows.Forms.Label()
        Me.wk_4 = New System.Windows.Forms.ComboBox()
        Me.tot_4 = New System.Windows.Forms.TextBox()
        Me.Vis_4 = New System.Windows.Forms.TextBox()
        Me.att_4 = New System.Windows.Forms.TextBox()
        Me.att_name_4 = New System.Windows.Forms.Label()
        Me.wk_5 = New System.Windows.Forms.ComboBox()
        Me.tot_5 = New System.Windows.Forms.TextBox()
        Me.Vis_5 = New System.Windows.Forms.TextBox()
        Me.att_5 = New System.Windows.Forms.TextBox()
        Me.att_name_5 = New System.Windows.Forms.Label()
        Me.wk_6 = New System.Windows.Forms.ComboBox()
        Me.tot_6 = New System.Windows.Forms.TextBox()
        Me.Vis_6 = New System.Windows.Forms.TextBox()
        Me.att_6 = New System.Windows.Forms.TextBox()
        Me.att_name_6 = New System.Windows.Forms.Label()
        Me.wk_7 = New System.Windows.Forms.ComboBox()
        Me.tot_7 = New System.Windows.Forms.TextBox()
        Me.Vis_7 = New System.Windows.Forms.TextBox()
        Me.att_7 = New System.Windows.Forms.TextBox()
        Me.att_name_7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.add_date = New System.Windows.Forms.DateTimePicker()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_transfer = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'project
        '
        Me.project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.project.FormattingEnabled = True
        Me.project.ItemHeight = 16
        Me.project.Location = New System.Drawing.Point(37, 27)
        Me.project.Name = "project"
        Me.project.Size = New System.Drawing.Size(230, 132)
        Me.project.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 16)
        Me.Label1.TabIndex = 314
        Me.Label1.Text = "Available Weekly projects"
        '
        'att_name_1
        '
        Me.att_name_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_name_1.Location = New System.Drawing.Point(10, 209)
        Me.att_name_1.Name = "att_name_1"
        Me.att_name_1.Size = New System.Drawing.Size(156, 17)
        Me.att_name_1.TabIndex = 315
        Me.att_name_1.Text = "Label2"
        Me.att_name_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.att_name_1.Visible = False
        '
        'att_1
        '
        Me.att_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_1.Location = New System.Drawing.Point(172, 207)
        Me.att_1.MaxLength = 4
        Me.att_1.Name = "att_1"
        Me.att_1.Size = New System.Drawing.Size(77, 22)
        Me.att_1.TabIndex = 2
        Me.att_1.Visible = False
        '
        'Vis_1
        '
        Me.Vis_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vis_1.Location = New System.Drawing.Point(255, 207)
        Me.Vis_1.MaxLength = 4
        Me.Vis_1.Name = "Vis_1"
        Me.Vis_1.Size = New System.Drawing.Size(77, 22)
        Me.Vis_1.TabIndex = 3
        Me.Vis_1.Visible = False
        '
        'tot_1
        '
        Me.tot_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_1.Location = New System.Drawing.Point(338, 207)
        Me.tot_1.MaxLength = 4
        Me.tot_1.Name = "tot_1"
        Me.tot_1.ReadOnly = True
        Me.tot_1.Size = New System.Drawing.Size(77, 22)
        Me.tot_1.TabIndex = 4
        Me.tot_1.Visible = False
        '
        'wk_1
        '
        Me.wk_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wk_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wk_1.FormattingEnabled = True
        Me.wk_1.Location = New System.Drawing.Point(421, 205)
        Me.wk_1.Name = "wk_1"
        Me.wk_1.Size = New System.Drawing.Size(244, 24)
        Me.wk_1.TabIndex = 5
        Me.wk_1.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(169, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 320
        Me.Label3.Text = "Attendance"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(255, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 17)
        Me.Label4.TabIndex = 321
        Me.Label4.Text = "Visitors"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(335, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 17)
        Me.Label5.TabIndex = 322
        Me.Label5.Text = "Total"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(418, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(215, 17)
        Me.Label6.TabIndex = 323
        Me.Label6.Text = "Transfer to Weekly Group"
        '
        'wk_2
        '
        Me.wk_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wk_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wk_2.FormattingEnabled = True
        Me.wk_2.Location = New System.Drawing.Point(421, 235)
        Me.wk_2.Name = "wk_2"
        Me.wk_2.Size = New System.Drawing.Size(244, 24)
        Me.wk_2.TabIndex = 9
        Me.wk_2.Visible = False
        '
        'tot_2
        '
        Me.tot_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_2.Location = New System.Drawing.Point(338, 237)
        Me.tot_2.MaxLength = 4
        Me.tot_2.Name = "tot_2"
        Me.tot_2.ReadOnly = True
        Me.tot_2.Size = New System.Drawing.Size(77, 22)
        Me.tot_2.TabIndex = 8
        Me.tot_2.Visible = False
        '
        'Vis_2
        '
        Me.Vis_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vis_2.Location = New System.Drawing.Point(255, 237)
        Me.Vis_2.MaxLength = 4
        Me.Vis_2.Name = "Vis_2"
        Me.Vis_2.Size = New System.Drawing.Size(77, 22)
        Me.Vis_2.TabIndex = 7
        Me.Vis_2.Visible = False
        '
        'att_2
        '
        Me.att_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_2.Location = New System.Drawing.Point(172, 237)
        Me.att_2.MaxLength = 4
        Me.att_2.Name = "att_2"
        Me.att_2.Size = New System.Drawing.Size(77, 22)
        Me.att_2.TabIndex = 6
        Me.att_2.Visible = False
        '
        'att_name_2
        '
        Me.att_name_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_name_2.Location = New System.Drawing.Point(10, 239)
        Me.att_name_2.Name = "att_name_2"
        Me.att_name_2.Size = New System.Drawing.Size(156, 17)
        Me.att_name_2.TabIndex = 324
        Me.att_name_2.Text = "Label7"
        Me.att_name_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.att_name_2.Visible = False
        '
        'wk_3
        '
        Me.wk_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wk_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wk_3.FormattingEnabled = True
        Me.wk_3.Location = New System.Drawing.Point(421, 265)
        Me.wk_3.Name = "wk_3"
        Me.wk_3.Size = New System.Drawing.Size(244, 24)
        Me.wk_3.TabIndex = 13
        Me.wk_3.Visible = False
        '
        'tot_3
        '
        Me.tot_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_3.Location = New System.Drawing.Point(338, 267)
        Me.tot_3.MaxLength = 4
        Me.tot_3.Name = "tot_3"
        Me.tot_3.ReadOnly = True
        Me.tot_3.Size = New System.Drawing.Size(77, 22)
        Me.tot_3.TabIndex = 12
        Me.tot_3.Visible = False
        '
        'Vis_3
        '
        Me.Vis_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vis_3.Location = New System.Drawing.Point(255, 267)
        Me.Vis_3.MaxLength = 4
        Me.Vis_3.Name = "Vis_3"
        Me.Vis_3.Size = New System.Drawing.Size(77, 22)
        Me.Vis_3.TabIndex = 11
        Me.Vis_3.Visible = False
        '
        'att_3
        '
        Me.att_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_3.Location = New System.Drawing.Point(172, 267)
        Me.att_3.MaxLength = 4
        Me.att_3.Name = "att_3"
        Me.att_3.Size = New System.Drawing.Size(77, 22)
        Me.att_3.TabIndex = 10
        Me.att_3.Visible = False
        '
        'att_name_3
        '
        Me.att_name_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_name_3.Location = New System.Drawing.Point(10, 269)
        Me.att_name_3.Name = "att_name_3"
        Me.att_name_3.Size = New System.Drawing.Size(156, 17)
        Me.att_name_3.TabIndex = 329
        Me.att_name_3.Text = "Label8"
        Me.att_name_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.att_name_3.Visible = False
        '
        'wk_4
        '
        Me.wk_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wk_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wk_4.FormattingEnabled = True
        Me.wk_4.Location = New System.Drawing.Point(421, 295)
        Me.wk_4.Name = "wk_4"
        Me.wk_4.Size = New System.Drawing.Size(244, 24)
        Me.wk_4.TabIndex = 17
        Me.wk_4.Visible = False
        '
        'tot_4
        '
        Me.tot_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_4.Location = New System.Drawing.Point(338, 297)
        Me.tot_4.MaxLength = 4
        Me.tot_4.Name = "tot_4"
        Me.tot_4.ReadOnly = True
        Me.tot_4.Size = New System.Drawing.Size(77, 22)
        Me.tot_4.TabIndex = 16
        Me.tot_4.Visible = False
        '
        'Vis_4
        '
        Me.Vis_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vis_4.Location = New System.Drawing.Point(255, 297)
        Me.Vis_4.MaxLength = 4
        Me.Vis_4.Name = "Vis_4"
        Me.Vis_4.Size = New System.Drawing.Size(77, 22)
        Me.Vis_4.TabIndex = 15
        Me.Vis_4.Visible = False
        '
        'att_4
        '
        Me.att_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_4.Location = New System.Drawing.Point(172, 297)
        Me.att_4.MaxLength = 4
        Me.att_4.Name = "att_4"
        Me.att_4.Size = New System.Drawing.Size(77, 22)
        Me.att_4.TabIndex = 14
        Me.att_4.Visible = False
        '
        'att_name_4
        '
        Me.att_name_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_name_4.Location = New System.Drawing.Point(10, 299)
        Me.att_name_4.Name = "att_name_4"
        Me.att_name_4.Size = New System.Drawing.Size(156, 17)
        Me.att_name_4.TabIndex = 334
        Me.att_name_4.Text = "Label9"
        Me.att_name_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.att_name_4.Visible = False
        '
        'wk_5
        '
        Me.wk_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wk_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wk_5.FormattingEnabled = True
        Me.wk_5.Location = New System.Drawing.Point(421, 325)
        Me.wk_5.Name = "wk_5"
        Me.wk_5.Size = New System.Drawing.Size(244, 24)
        Me.wk_5.TabIndex = 21
        Me.wk_5.Visible = False
        '
        'tot_5
        '
        Me.tot_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_5.Location = New System.Drawing.Point(338, 327)
        Me.tot_5.MaxLength = 4
        Me.tot_5.Name = "tot_5"
        Me.tot_5.ReadOnly = True
        Me.tot_5.Size = New System.Drawing.Size(77, 22)
        Me.tot_5.TabIndex = 20
        Me.tot_5.Visible = False
        '
        'Vis_5
        '
        Me.Vis_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vis_5.Location = New System.Drawing.Point(255, 327)
        Me.Vis_5.MaxLength = 4
        Me.Vis_5.Name = "Vis_5"
        Me.Vis_5.Size = New System.Drawing.Size(77, 22)
        Me.Vis_5.TabIndex = 19
        Me.Vis_5.Visible = False
        '
        'att_5
        '
        Me.att_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_5.Location = New System.Drawing.Point(172, 327)
        Me.att_5.MaxLength = 4
        Me.att_5.Name = "att_5"
        Me.att_5.Size = New System.Drawing.Size(77, 22)
        Me.att_5.TabIndex = 18
        Me.att_5.Visible = False
        '
        'att_name_5
        '
        Me.att_name_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_name_5.Location = New System.Drawing.Point(10, 329)
        Me.att_name_5.Name = "att_name_5"
        Me.att_name_5.Size = New System.Drawing.Size(156, 17)
        Me.att_name_5.TabIndex = 339
        Me.att_name_5.Text = "Label10"
        Me.att_name_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.att_name_5.Visible = False
        '
        'wk_6
        '
        Me.wk_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wk_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wk_6.FormattingEnabled = True
        Me.wk_6.Location = New System.Drawing.Point(421, 355)
        Me.wk_6.Name = "wk_6"
        Me.wk_6.Size = New System.Drawing.Size(244, 24)
        Me.wk_6.TabIndex = 25
        Me.wk_6.Visible = False
        '
        'tot_6
        '
        Me.tot_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_6.Location = New System.Drawing.Point(338, 357)
        Me.tot_6.MaxLength = 4
        Me.tot_6.Name = "tot_6"
        Me.tot_6.ReadOnly = True
        Me.tot_6.Size = New System.Drawing.Size(77, 22)
        Me.tot_6.TabIndex = 24
        Me.tot_6.Visible = False
        '
        'Vis_6
        '
        Me.Vis_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vis_6.Location = New System.Drawing.Point(255, 357)
        Me.Vis_6.MaxLength = 4
        Me.Vis_6.Name = "Vis_6"
        Me.Vis_6.Size = New System.Drawing.Size(77, 22)
        Me.Vis_6.TabIndex = 23
        Me.Vis_6.Visible = False
        '
        'att_6
        '
        Me.att_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_6.Location = New System.Drawing.Point(172, 357)
        Me.att_6.MaxLength = 4
        Me.att_6.Name = "att_6"
        Me.att_6.Size = New System.Drawing.Size(77, 22)
        Me.att_6.TabIndex = 22
        Me.att_6.Visible = False
        '
        'att_name_6
        '
        Me.att_name_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_name_6.Location = New System.Drawing.Point(10, 359)
        Me.att_name_6.Name = "att_name_6"
        Me.att_name_6.Size = New System.Drawing.Size(156, 17)
        Me.att_name_6.TabIndex = 344
        Me.att_name_6.Text = "Label11"
        Me.att_name_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.att_name_6.Visible = False
        '
        'wk_7
        '
        Me.wk_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.wk_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.wk_7.FormattingEnabled = True
        Me.wk_7.Location = New System.Drawing.Point(421, 385)
        Me.wk_7.Name = "wk_7"
        Me.wk_7.Size = New System.Drawing.Size(244, 24)
        Me.wk_7.TabIndex = 29
        Me.wk_7.Visible = False
        '
        'tot_7
        '
        Me.tot_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_7.Location = New System.Drawing.Point(338, 387)
        Me.tot_7.MaxLength = 4
        Me.tot_7.Name = "tot_7"
        Me.tot_7.ReadOnly = True
        Me.tot_7.Size = New System.Drawing.Size(77, 22)
        Me.tot_7.TabIndex = 28
        Me.tot_7.Visible = False
        '
        'Vis_7
        '
        Me.Vis_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vis_7.Location = New System.Drawing.Point(255, 387)
        Me.Vis_7.MaxLength = 4
        Me.Vis_7.Name = "Vis_7"
        Me.Vis_7.Size = New System.Drawing.Size(77, 22)
        Me.Vis_7.TabIndex = 27
        Me.Vis_7.Visible = False
        '
        'att_7
        '
        Me.att_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_7.Location = New System.Drawing.Point(172, 387)
        Me.att_7.MaxLength = 4
        Me.att_7.Name = "att_7"
        Me.att_7.Size = New System.Drawing.Size(77, 22)
        Me.att_7.TabIndex = 26
        Me.att_7.Visible = False
        '
        'att_name_7
        '
        Me.att_name_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.att_name_7.Location = New System.Drawing.Point(10, 389)
        Me.att_name_7.Name = "att_name_7"
        Me.att_name_7.Size = New System.Drawing.Size(156, 17)
        Me.att_name_7.TabIndex = 349
        Me.att_name_7.Text = "Label12"
        Me.att_name_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.att_name_7.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(418, 117)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(229, 17)
        Me.Label13.TabIndex = 354
        Me.Label13.Text = "Date to add in Weekly Statistics"
        '
        'add_date
        '
        Me.add_date.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.add_date.Location = New System.Drawing.Point(421, 137)
        Me.add_date.Name = "add_date"
        Me.add_date.Size = New System.Drawing.Size(244, 22)
        Me.add_date.TabIndex = 1
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(323, 432)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 32
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_transfer
        '
        Me.btn_transfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_transfer.Image = CType(resources.GetObject("btn_transfer.Image"), System.Drawing.Image)
        Me.btn_transfer.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_transfer.Location = New System.Drawing.Point(439, 432)
        Me.btn_transfer.Name = "btn_transfer"
        Me.btn_transfer.Size = New System.Drawing.Size(110, 43)
        Me.btn_transfer.TabIndex = 31
        Me.btn_transfer.Text = "Transfer"
        Me.btn_transfer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_transfer.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(555, 432)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 30
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Roll_Transfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 485)
        Me.Controls.Add(Me.add_date)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.wk_7)
        Me.Controls.Add(Me.tot_7)
        Me.Controls.Add(Me.Vis_7)
        Me.Controls.Add(Me.att_7)
        Me.Controls.Add(Me.att_name_7)
        Me.Controls.Add(Me.wk_6)
        Me.Controls.Add(Me.tot_6)
        Me.Controls.Add(Me.Vis_6)
        Me.Controls.Add(Me.att_6)
        Me.Controls.Add(Me.att_name_6)
        Me.Controls.Add(Me.wk_5)
        Me.Controls.Add(Me.tot_5)
        Me.Controls.Add(Me.Vis_5)
        Me.Controls.Add(Me.att_5)
        Me.Controls.Add(Me.att_name_5)
        Me.Controls.Add(Me.wk_4)
        Me.Controls.Add(Me.tot_4)
        Me.Controls.Add(Me.Vis_4)
        Me.Controls.Add(Me.att_4)
        Me.Controls.Add(Me.att_name_4)
        Me.Controls.Add(Me.wk_3)
        Me.Controls.Add(Me.tot_3)
        Me.Controls.Add(Me.Vis_3)
        Me.Controls.Add(Me.att_3)
        Me.Controls.Add(Me.att_name_3)
        Me.Controls.Add(Me.wk_2)
        Me.Controls.Add(Me.tot_2)
        Me.Controls.Add(Me.Vis_2)
        Me.Controls.Add(Me.att_2)
        Me.Controls.Add(Me.att_name_2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.wk_1)
        Me.Controls.Add(Me.tot_1)
        Me.Controls.Add(Me.Vis_1)
        Me.Controls.Add(Me.att_1)
        Me.Controls.Add(Me.att_name_1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.project)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_transfer)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roll_Transfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "111"
        Me.Text = "Transfer Roll Data to a Weekly Project"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_transfer As System.Windows.Forms.Button
    Friend WithEvents project As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents att_1 As System.Windows.Forms.TextBox
    Friend WithEvents Vis_1 As System.Windows.Forms.TextBox
    Friend WithEvents tot_1 As System.Windows.Forms.TextBox
    Friend WithEvents wk_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents wk_2 As System.Windows.Forms.ComboBox
    Friend WithEvents tot_2 As System.Windows.Forms.TextBox
    Friend WithEvents Vis_2 As System.Windows.Forms.TextBox
    Friend WithEvents att_2 As System.Windows.Forms.TextBox
    Friend WithEvents att_name_2 As System.Windows.Forms.Label
    Friend WithEvents wk_3 As System.Windows.Forms.ComboBox
    Friend WithEvents tot_3 As System.Windows.Forms.TextBox
    Friend WithEvents Vis_3 As System.Windows.Forms.TextBox
    Friend WithEvents att_3 As System.Windows.Forms.TextBox
    Friend WithEvents att_name_3 As System.Windows.Forms.Label
    Friend WithEvents wk_4 As System.Windows.Forms.ComboBox
    Friend WithEvents tot_4 As System.Windows.Forms.TextBox
    Friend WithEvents Vis_4 As System.Windows.Forms.TextBox
    Friend WithEvents att_4 As System.Windows.Forms.TextBox
    Friend WithEvents att_name_4 As System.Windows.Forms.Label
    Friend WithEvents wk_5 As System.Windows.Forms.ComboBox
    Friend WithEvents tot_5 As System.Windows.Forms.TextBox
    Friend WithEvents Vis_5 As System.Windows.Forms.TextBox
    Friend WithEvents att_5 As System.Windows.Forms.TextBox
    Friend WithEvents att_name_5 As System.Windows.Forms.Label
    Friend WithEvents wk_6 As System.Windows.Forms.ComboBox
    Friend WithEvents tot_6 As System.Windows.Forms.TextBox
    Friend WithEvents Vis_6 As System.Windows.Forms.TextBox
    Friend WithEvents att_6 As System.Windows.Forms.TextBox
    Friend WithEvents att_name_6 As System.Windows.Forms.Label
    Friend WithEvents wk_7 As System.Windows.Forms.ComboBox
    Friend WithEvents tot_7 As System.Windows.Forms.TextBox
    Friend WithEvents Vis_7 As System.Windows.Forms.TextBox
    Friend WithEvents att_7 As System.Windows.Forms.TextBox
    Friend WithEvents att_name_7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents add_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents att_name_1 As System.Windows.Forms.Label
End Class
