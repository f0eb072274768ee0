<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Family_Marital_Status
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Family_Marital_Status))
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Primary0 = New System.Windows.Forms.RadioButton()
        Me.Primary3 = New System.Windows.Forms.RadioButton()
        Me.Primary4 = New System.Windows.Forms.RadioButton()
        Me.Primary8 = New System.Windows.Forms.RadioButton()
        Me.Primary7 = New System.Windows.Forms.RadioButton()
        Me.Primary6 = New System.Windows.Forms.RadioButton()
        Me.Primary5 = New System.Windows.Forms.RadioButton()
        Me.Primary15 = New System.Windows.Forms.RadioButton()
        Me.Primary14 = New System.Windows.Forms.RadioButton()
        Me.Primary13 = New System.Windows.Forms.RadioButton()
        Me.Primary12 = New System.Windows.Forms.RadioButton()
        Me.Primary11 = New System.Windows.Forms.RadioButton()
        Me.Primary10 = New System.Windows.Forms.RadioButton()
        Me.Primary9 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Primary1 = New System.Windows.Forms.RadioButton()
        Me.Primary2 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Secondary1 = New System.Windows.Forms.RadioButton()
        Me.Secondary15 = New System.Windows.Forms.RadioButton()
        Me.Secondary14 = New System.Windows.Forms.RadioButton()
        Me.Secondary13 = New System.Windows.Forms.RadioButton()
        Me.Secondary12 = New System.Windows.Forms.RadioButton()
        Me.Secondary11 = New System.Windows.Forms.RadioButton()
        Me.Secondary10 = New System.Windows.Forms.RadioButton()
        Me.Secondary9 = New System.Windows.Forms.RadioButton()
        Me.Secondary8 = New System.Windows.Forms.RadioButton()
        Me.Secondary7 = New System.Windows.Forms.RadioButton()
        Me.Secondary6 = New System.Windows.Forms.RadioButton()
        Me.Secondary5 = New System.Windows.Forms.RadioButton()
        Me.Secondary4 = New System.Windows.Forms.RadioButton()
        Me.Secondary3 = New System.Windows.Forms.RadioButton()
        Me.Secondary2 = New System.Windows.Forms.RadioButton()
        Me.Secondary0 = New System.Windows.Forms.RadioButton()
        Me.Primary_l = New System.Windows.Forms.Label()
        Me.Secondary_l = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(865, 558)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(99, 43)
        Me.btn_close.TabIndex = 0
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(937, 45)
        Me.Label3.TabIndex = 164
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Primary0
        '
        Me.Primary0.AutoSize = True
        Me.Primary0.Checked = True
        Me.Primary0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary0.Location = New System.Drawing.Point(16, 3)
        Me.Primary0.Name = "Primary0"
        Me.Primary0.Size = New System.Drawing.Size(107, 20)
        Me.Primary0.TabIndex = 1
        Me.Primary0.TabStop = True
        Me.Primary0.Text = "Auto Analysis"
        Me.Primary0.UseVisualStyleBackColor = True
        '
        'Primary3
        '
        Me.Primary3.AutoSize = True
        Me.Primary3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary3.Location = New System.Drawing.Point(16, 80)
        Me.Primary3.Name = "Primary3"
        Me.Primary3.Size = New System.Drawing.Size(140, 20)
        Me.Primary3.TabIndex = 4
        Me.Primary3.Text = "Couple, no children"
        Me.Primary3.UseVisualStyleBackColor = True
        '
        'Primary4
        '
        Me.Primary4.AutoSize = True
        Me.Primary4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary4.Location = New System.Drawing.Point(16, 106)
        Me.Primary4.Name = "Primary4"
        Me.Primary4.Size = New System.Drawing.Size(147, 20)
        Me.Primary4.TabIndex = 5
        Me.Primary4.Text = "Couple, with children"
        Me.Primary4.UseVisualStyleBackColor = True
        '
        'Primary8
        '
        Me.Primary8.AutoSize = True
        Me.Primary8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary8.Location = New System.Drawing.Point(16, 210)
        Me.Primary8.Name = "Primary8"
        Me.Primary8.Size = New System.Drawing.Size(248, 20)
        Me.Primary8.TabIndex = 9
        Me.Primary8.Text = "(Single Adult) (Widow(er), no children)"
        Me.Primary8.UseVisualStyleBackColor = True
        '
        'Primary7
        '
        Me.Primary7.AutoSize = True
        Me.Primary7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary7.Location = New System.Drawing.Point(16, 184)
        Me.Primary7.Name = "Primary7"
        Me.Primary7.Size = New System.Drawing.Size(203, 20)
        Me.Primary7.TabIndex = 8
        Me.Primary7.Text = "Adults with deceased children"
        Me.Primary7.UseVisualStyleBackColor = True
        '
        'Primary6
        '
        Me.Primary6.AutoSize = True
        Me.Primary6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary6.Location = New System.Drawing.Point(16, 158)
        Me.Primary6.Name = "Primary6"
        Me.Primary6.Size = New System.Drawing.Size(165, 20)
        Me.Primary6.TabIndex = 7
        Me.Primary6.Text = "Widow(er), with children"
        Me.Primary6.UseVisualStyleBackColor = True
        '
        'Primary5
        '
        Me.Primary5.AutoSize = True
        Me.Primary5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary5.Location = New System.Drawing.Point(16, 132)
        Me.Primary5.Name = "Primary5"
        Me.Primary5.Size = New System.Drawing.Size(158, 20)
        Me.Primary5.TabIndex = 6
        Me.Primary5.Text = "Widow(er), no children"
        Me.Primary5.UseVisualStyleBackColor = True
        '
        'Primary15
        '
        Me.Primary15.AutoSize = True
        Me.Primary15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary15.Location = New System.Drawing.Point(16, 392)
        Me.Primary15.Name = "Primary15"
        Me.Primary15.Size = New System.Drawing.Size(336, 20)
        Me.Primary15.TabIndex = 16
        Me.Primary15.Text = "(Couple, with children) (Adult with deceased children)"
        Me.Primary15.UseVisualStyleBackColor = True
        '
        'Primary14
        '
        Me.Primary14.AutoSize = True
        Me.Primary14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary14.Location = New System.Drawing.Point(16, 366)
        Me.Primary14.Name = "Primary14"
        Me.Primary14.Size = New System.Drawing.Size(329, 20)
        Me.Primary14.TabIndex = 15
        Me.Primary14.Text = "(Couple, no children) (Adult with deceased children)"
        Me.Primary14.UseVisualStyleBackColor = True
        '
        'Primary13
        '
        Me.Primary13.AutoSize = True
        Me.Primary13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary13.Location = New System.Drawing.Point(16, 340)
        Me.Primary13.Name = "Primary13"
        Me.Primary13.Size = New System.Drawing.Size(445, 20)
        Me.Primary13.TabIndex = 14
        Me.Primary13.Text = "(Single Parent) (Widow(er), with children) (Adult with deceased children)"
        Me.Primary13.UseVisualStyleBackColor = True
        '
        'Primary12
        '
        Me.Primary12.AutoSize = True
        Me.Primary12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary12.Location = New System.Drawing.Point(16, 314)
        Me.Primary12.Name = "Primary12"
        Me.Primary12.Size = New System.Drawing.Size(302, 20)
        Me.Primary12.TabIndex = 13
        Me.Primary12.Text = "(Single Parent) (Adults with deceased children)"
        Me.Primary12.UseVisualStyleBackColor = True
        '
        'Primary11
        '
        Me.Primary11.AutoSize = True
        Me.Primary11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary11.Location = New System.Drawing.Point(16, 288)
        Me.Primary11.Name = "Primary11"
        Me.Primary11.Size = New System.Drawing.Size(264, 20)
        Me.Primary11.TabIndex = 12
        Me.Primary11.Text = "(Single Parent) (Widow(er), with children)"
        Me.Primary11.UseVisualStyleBackColor = True
        '
        'Primary10
        '
        Me.Primary10.AutoSize = True
        Me.Primary10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary10.Location = New System.Drawing.Point(16, 262)
        Me.Primary10.Name = "Primary10"
        Me.Primary10.Size = New System.Drawing.Size(429, 20)
        Me.Primary10.TabIndex = 11
        Me.Primary10.Text = "(Single Adult) (Widow(er), no children) (Adult with deceased children)"
        Me.Primary10.UseVisualStyleBackColor = True
        '
        'Primary9
        '
        Me.Primary9.AutoSize = True
        Me.Primary9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary9.Location = New System.Drawing.Point(16, 236)
        Me.Primary9.Name = "Primary9"
        Me.Primary9.Size = New System.Drawing.Size(293, 20)
        Me.Primary9.TabIndex = 10
        Me.Primary9.Text = "(Single Adult) (Adults with deceased children)"
        Me.Primary9.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Primary1)
        Me.Panel1.Controls.Add(Me.Primary15)
        Me.Panel1.Controls.Add(Me.Primary14)
        Me.Panel1.Controls.Add(Me.Primary13)
        Me.Panel1.Controls.Add(Me.Primary12)
        Me.Panel1.Controls.Add(Me.Primary11)
        Me.Panel1.Controls.Add(Me.Primary10)
        Me.Panel1.Controls.Add(Me.Primary9)
        Me.Panel1.Controls.Add(Me.Primary8)
        Me.Panel1.Controls.Add(Me.Primary7)
        Me.Panel1.Controls.Add(Me.Primary6)
        Me.Panel1.Controls.Add(Me.Primary5)
        Me.Panel1.Controls.Add(Me.Primary4)
        Me.Panel1.Controls.Add(Me.Primary3)
        Me.Panel1.Controls.Add(Me.Primary2)
        Me.Panel1.Controls.Add(Me.Primary0)
        Me.Panel1.Location = New System.Drawing.Point(14, 115)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(457, 426)
        Me.Panel1.TabIndex = 180
        '
        'Primary1
        '
        Me.Primary1.AutoSize = True
        Me.Primary1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary1.Location = New System.Drawing.Point(16, 28)
        Me.Primary1.Name = "Primary1"
        Me.Primary1.Size = New System.Drawing.Size(97, 20)
        Me.Primary1.TabIndex = 2
        Me.Primary1.Text = "Single Adult"
        Me.Primary1.UseVisualStyleBackColor = True
        '
        'Primary2
        '
        Me.Primary2.AutoSize = True
        Me.Primary2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary2.Location = New System.Drawing.Point(16, 54)
        Me.Primary2.Name = "Primary2"
        Me.Primary2.Size = New System.Drawing.Size(106, 20)
        Me.Primary2.TabIndex = 3
        Me.Primary2.Text = "Single Parent"
        Me.Primary2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Secondary1)
        Me.Panel2.Controls.Add(Me.Secondary15)
        Me.Panel2.Controls.Add(Me.Secondary14)
        Me.Panel2.Controls.Add(Me.Secondary13)
        Me.Panel2.Controls.Add(Me.Secondary12)
        Me.Panel2.Controls.Add(Me.Secondary11)
        Me.Panel2.Controls.Add(Me.Secondary10)
        Me.Panel2.Controls.Add(Me.Secondary9)
        Me.Panel2.Controls.Add(Me.Secondary8)
        Me.Panel2.Controls.Add(Me.Secondary7)
        Me.Panel2.Controls.Add(Me.Secondary6)
        Me.Panel2.Controls.Add(Me.Secondary5)
        Me.Panel2.Controls.Add(Me.Secondary4)
        Me.Panel2.Controls.Add(Me.Secondary3)
        Me.Panel2.Controls.Add(Me.Secondary2)
        Me.Panel2.Controls.Add(Me.Secondary0)
        Me.Panel2.Location = New System.Drawing.Point(488, 114)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(476, 427)
        Me.Panel2.TabIndex = 181
        '
        'Secondary1
        '
        Me.Secondary1.AutoSize = True
        Me.Secondary1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary1.Location = New System.Drawing.Point(16, 29)
        Me.Secondary1.Name = "Secondary1"
        Me.Secondary1.Size = New System.Drawing.Size(97, 20)
        Me.Secondary1.TabIndex = 18
        Me.Secondary1.Text = "Single Adult"
        Me.Secondary1.UseVisualStyleBackColor = True
        '
        'Secondary15
        '
        Me.Secondary15.AutoSize = True
        Me.Secondary15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary15.Location = New System.Drawing.Point(16, 393)
        Me.Secondary15.Name = "Secondary15"
        Me.Secondary15.Size = New System.Drawing.Size(336, 20)
        Me.Secondary15.TabIndex = 32
        Me.Secondary15.Text = "(Couple, with children) (Adult with deceased children)"
        Me.Secondary15.UseVisualStyleBackColor = True
        '
        'Secondary14
        '
        Me.Secondary14.AutoSize = True
        Me.Secondary14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary14.Location = New System.Drawing.Point(16, 367)
        Me.Secondary14.Name = "Secondary14"
        Me.Secondary14.Size = New System.Drawing.Size(329, 20)
        Me.Secondary14.TabIndex = 31
        Me.Secondary14.Text = "(Couple, no children) (Adult with deceased children)"
        Me.Secondary14.UseVisualStyleBackColor = True
        '
        'Secondary13
        '
        Me.Secondary13.AutoSize = True
        Me.Secondary13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary13.Location = New System.Drawing.Point(16, 341)
        Me.Secondary13.Name = "Secondary13"
        Me.Secondary13.Size = New System.Drawing.Size(445, 20)
        Me.Secondary13.TabIndex = 30
        Me.Secondary13.Text = "(Single Parent) (Widow(er), with children) (Adult with deceased children)"
        Me.Secondary13.UseVisualStyleBackColor = True
        '
        'Secondary12
        '
        Me.Secondary12.AutoSize = True
        Me.Secondary12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary12.Location = New System.Drawing.Point(16, 315)
        Me.Secondary12.Name = "Secondary12"
        Me.Secondary12.Size = New System.Drawing.Size(302, 20)
        Me.Secondary12.TabIndex = 29
        Me.Secondary12.Text = "(Single Parent) (Adults with deceased children)"
        Me.Secondary12.UseVisualStyleBackColor = True
        '
        'Secondary11
        '
        Me.Secondary11.AutoSize = True
        Me.Secondary11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary11.Location = New System.Drawing.Point(16, 289)
        Me.Secondary11.Name = "Secondary11"
        Me.Secondary11.Size = New System.Drawing.Size(264, 20)
        Me.Secondary11.TabIndex = 28
        Me.Secondary11.Text = "(Single Parent) (Widow(er), with children)"
        Me.Secondary11.UseVisualStyleBackColor = True
        '
        'Secondary10
        '
        Me.Secondary10.AutoSize = True
        Me.Secondary10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary10.Location = New System.Drawing.Point(16, 263)
        Me.Secondary10.Name = "Secondary10"
        Me.Secondary10.Size = New System.Drawing.Size(429, 20)
        Me.Secondary10.TabIndex = 27
        Me.Secondary10.Text = "(Single Adult) (Widow(er), no children) (Adult with deceased children)"
        Me.Secondary10.UseVisualStyleBackColor = True
        '
        'Secondary9
        '
        Me.Secondary9.AutoSize = True
        Me.Secondary9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary9.Location = New System.Drawing.Point(16, 237)
        Me.Secondary9.Name = "Secondary9"
        Me.Secondary9.Size = New System.Drawing.Size(293, 20)
        Me.Secondary9.TabIndex = 26
        Me.Secondary9.Text = "(Single Adult) (Adults with deceased children)"
        Me.Secondary9.UseVisualStyleBackColor = True
        '
        'Secondary8
        '
        Me.Secondary8.AutoSize = True
        Me.Secondary8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary8.Location = New System.Drawing.Point(16, 211)
        Me.Secondary8.Name = "Secondary8"
        Me.Secondary8.Size = New System.Drawing.Size(248, 20)
        Me.Secondary8.TabIndex = 25
        Me.Secondary8.Text = "(Single Adult) (Widow(er), no children)"
        Me.Secondary8.UseVisualStyleBackColor = True
        '
        'Secondary7
        '
        Me.Secondary7.AutoSize = True
        Me.Secondary7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary7.Location = New System.Drawing.Point(16, 185)
        Me.Secondary7.Name = "Secondary7"
        Me.Secondary7.Size = New System.Drawing.Size(203, 20)
        Me.Secondary7.TabIndex = 24
        Me.Secondary7.Text = "Adults with deceased children"
        Me.Secondary7.UseVisualStyleBackColor = True
        '
        'Secondary6
        '
        Me.Secondary6.AutoSize = True
        Me.Secondary6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary6.Location = New System.Drawing.Point(16, 159)
        Me.Secondary6.Name = "Secondary6"
        Me.Secondary6.Size = New System.Drawing.Size(165, 20)
        Me.Secondary6.TabIndex = 23
        Me.Secondary6.Text = "Widow(er), with children"
        Me.Secondary6.UseVisualStyleBackColor = True
        '
        'Secondary5
        '
        Me.Secondary5.AutoSize = True
        Me.Secondary5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary5.Location = New System.Drawing.Point(16, 133)
        Me.Secondary5.Name = "Secondary5"
        Me.Secondary5.Size = New System.Drawing.Size(158, 20)
        Me.Secondary5.TabIndex = 22
        Me.Secondary5.Text = "Widow(er), no children"
        Me.Secondary5.UseVisualStyleBackColor = True
        '
        'Secondary4
        '
        Me.Secondary4.AutoSize = True
        Me.Secondary4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary4.Location = New System.Drawing.Point(16, 107)
        Me.Secondary4.Name = "Secondary4"
        Me.Secondary4.Size = New System.Drawing.Size(147, 20)
        Me.Secondary4.TabIndex = 21
        Me.Secondary4.Text = "Couple, with children"
        Me.Secondary4.UseVisualStyleBackColor = True
        '
        'Secondary3
        '
        Me.Secondary3.AutoSize = True
        Me.Secondary3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary3.Location = New System.Drawing.Point(16, 81)
        Me.Secondary3.Name = "Secondary3"
        Me.Secondary3.Size = New System.Drawing.Size(140, 20)
        Me.Secondary3.TabIndex = 20
        Me.Secondary3.Text = "Couple, no children"
        Me.Secondary3.UseVisualStyleBackColor = True
        '
        'Secondary2
        '
        Me.Secondary2.AutoSize = True
        Me.Secondary2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary2.Location = New System.Drawing.Point(16, 55)
        Me.Secondary2.Name = "Secondary2"
        Me.Secondary2.Size = New System.Drawing.Size(106, 20)
        Me.Secondary2.TabIndex = 19
        Me.Secondary2.Text = "Single Parent"
        Me.Secondary2.UseVisualStyleBackColor = True
        '
        'Secondary0
        '
        Me.Secondary0.AutoSize = True
        Me.Secondary0.Checked = True
        Me.Secondary0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary0.Location = New System.Drawing.Point(16, 3)
        Me.Secondary0.Name = "Secondary0"
        Me.Secondary0.Size = New System.Drawing.Size(107, 20)
        Me.Secondary0.TabIndex = 17
        Me.Secondary0.TabStop = True
        Me.Secondary0.Text = "Auto Analysis"
        Me.Secondary0.UseVisualStyleBackColor = True
        '
        'Primary_l
        '
        Me.Primary_l.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Primary_l.ForeColor = System.Drawing.Color.Navy
        Me.Primary_l.Location = New System.Drawing.Point(27, 85)
        Me.Primary_l.Name = "Primary_l"
        Me.Primary_l.Size = New System.Drawing.Size(273, 27)
        Me.Primary_l.TabIndex = 182
        Me.Primary_l.Text = "Primary"
        '
        'Secondary_l
        '
        Me.Secondary_l.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Secondary_l.ForeColor = System.Drawing.Color.Navy
        Me.Secondary_l.Location = New System.Drawing.Point(501, 84)
        Me.Secondary_l.Name = "Secondary_l"
        Me.Secondary_l.Size = New System.Drawing.Size(273, 27)
        Me.Secondary_l.TabIndex = 183
        Me.Secondary_l.Text = "Secondary"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(27, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(273, 27)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "Primary Adult within family"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(501, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 27)
        Me.Label2.TabIndex = 185
        Me.Label2.Text = "Secondary Adult within family"
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(482, 54)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(2, 490)
        Me.GroupBox10.TabIndex = 384
        Me.GroupBox10.TabStop = False
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(749, 558)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 385
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Editor_Family_Marital_Status
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 610)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Secondary_l)
        Me.Controls.Add(Me.Primary_l)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Family_Marital_Status"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "242"
        Me.Text = "Marital Status"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_close As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Primary0 As RadioButton
    Friend WithEvents Primary3 As RadioButton
    Friend WithEvents Primary4 As RadioButton
    Friend WithEvents Primary8 As RadioButton
    Friend WithEvents Primary7 As RadioButton
    Friend WithEvents Primary6 As RadioButton
    Friend WithEvents Primary5 As RadioButton
    Friend WithEvents Primary15 As RadioButton
    Friend WithEvents Primary14 As RadioButton
    Friend WithEvents Primary13 As RadioButton
    Friend WithEvents Primary12 As RadioButton
    Friend WithEvents Primary11 As RadioButton
    Friend WithEvents Primary10 As RadioButton
    Friend WithEvents Primary9 As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Secondary15 As RadioButton
    Friend WithEvents Secondary14 As RadioButton
    Friend WithEvents Secondary13 As RadioButton
    Friend WithEvents Secondary12 As RadioButton
    Friend WithEvents Secondary11 As RadioButton
    Friend WithEvents Secondary10 As RadioButton
    Friend WithEvents Secondary9 As RadioButton
    Friend WithEvents Secondary8 As RadioButton
    Friend WithEvents Secondary7 As RadioButton
    Friend WithEvents Secondary6 As RadioButton
    Friend WithEvents Secondary5 As RadioButton
    Friend WithEvents Secondary4 As RadioButton
    Friend WithEvents Secondary3 As RadioButton
    Friend WithEvents Secondary2 As RadioButton
    Friend WithEvents Secondary0 As RadioButton
    Friend WithEvents Primary_l As Label
    Friend WithEvents Secondary_l As Label
    Friend WithEvents Primary1 As RadioButton
    Friend WithEvents Primary2 As RadioButton
    Friend WithEvents Secondary1 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents btn_Help As Button
End Class
