<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Commitment_Pre_Flight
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Commitment_Pre_Flight))
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Order_Date = New System.Windows.Forms.RadioButton()
        Me.Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.M_Year_record = New System.Windows.Forms.ComboBox()
        Me.M_Date = New System.Windows.Forms.RadioButton()
        Me.F_Year = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Sponsor_list = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Officiating = New System.Windows.Forms.ComboBox()
        Me.Report_Location = New System.Windows.Forms.ComboBox()
        Me.Commitment_Type = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Page_Break = New System.Windows.Forms.CheckBox()
        Me.Pre_Select = New System.Windows.Forms.CheckBox()
        Me.Prefer = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(436, 346)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(204, 346)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 14
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(320, 346)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 13
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Order_Date)
        Me.Panel1.Controls.Add(Me.Order_Surname)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(151, 275)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(363, 35)
        Me.Panel1.TabIndex = 575
        '
        'Order_Date
        '
        Me.Order_Date.AutoSize = True
        Me.Order_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_Date.Location = New System.Drawing.Point(228, 7)
        Me.Order_Date.Name = "Order_Date"
        Me.Order_Date.Size = New System.Drawing.Size(132, 20)
        Me.Order_Date.TabIndex = 11
        Me.Order_Date.Text = "Commitment Date"
        Me.Order_Date.UseVisualStyleBackColor = True
        '
        'Order_Surname
        '
        Me.Order_Surname.AutoSize = True
        Me.Order_Surname.Checked = True
        Me.Order_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_Surname.Location = New System.Drawing.Point(109, 7)
        Me.Order_Surname.Name = "Order_Surname"
        Me.Order_Surname.Size = New System.Drawing.Size(80, 20)
        Me.Order_Surname.TabIndex = 10
        Me.Order_Surname.TabStop = True
        Me.Order_Surname.Text = "Surname"
        Me.Order_Surname.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 336
        Me.Label8.Text = "Order By.."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'M_Year_record
        '
        Me.M_Year_record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.M_Year_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_Year_record.FormattingEnabled = True
        Me.M_Year_record.Location = New System.Drawing.Point(262, 181)
        Me.M_Year_record.Name = "M_Year_record"
        Me.M_Year_record.Size = New System.Drawing.Size(103, 24)
        Me.M_Year_record.TabIndex = 6
        '
        'M_Date
        '
        Me.M_Date.AutoSize = True
        Me.M_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_Date.Location = New System.Drawing.Point(151, 214)
        Me.M_Date.Name = "M_Date"
        Me.M_Date.Size = New System.Drawing.Size(182, 20)
        Me.M_Date.TabIndex = 7
        Me.M_Date.Text = "Filter by Commitment Date"
        Me.M_Date.UseVisualStyleBackColor = True
        '
        'F_Year
        '
        Me.F_Year.AutoSize = True
        Me.F_Year.Checked = True
        Me.F_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_Year.Location = New System.Drawing.Point(151, 183)
        Me.F_Year.Name = "F_Year"
        Me.F_Year.Size = New System.Drawing.Size(105, 20)
        Me.F_Year.TabIndex = 5
        Me.F_Year.TabStop = True
        Me.F_Year.Text = "Filter by Year"
        Me.F_Year.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(371, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 574
        Me.Label4.Text = "To"
        '
        'Date_to
        '
        Me.Date_to.Enabled = False
        Me.Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_to.Location = New System.Drawing.Point(402, 241)
        Me.Date_to.Name = "Date_to"
        Me.Date_to.Size = New System.Drawing.Size(103, 22)
        Me.Date_to.TabIndex = 9
        '
        'Date_From
        '
        Me.Date_From.Enabled = False
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_From.Location = New System.Drawing.Point(262, 239)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(103, 22)
        Me.Date_From.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 41)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 16)
        Me.Label7.TabIndex = 568
        Me.Label7.Text = "Commitment Type"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Sponsor_list
        '
        Me.Sponsor_list.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Sponsor_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sponsor_list.FormattingEnabled = True
        Me.Sponsor_list.Location = New System.Drawing.Point(151, 126)
        Me.Sponsor_list.Name = "Sponsor_list"
        Me.Sponsor_list.Size = New System.Drawing.Size(260, 24)
        Me.Sponsor_list.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(133, 16)
        Me.Label15.TabIndex = 567
        Me.Label15.Text = "Sponsor Type"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(28, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 16)
        Me.Label2.TabIndex = 566
        Me.Label2.Text = "Officiating Person"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 16)
        Me.Label1.TabIndex = 565
        Me.Label1.Text = "Location"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Officiating
        '
        Me.Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Officiating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Officiating.FormattingEnabled = True
        Me.Officiating.Location = New System.Drawing.Point(151, 96)
        Me.Officiating.Name = "Officiating"
        Me.Officiating.Size = New System.Drawing.Size(260, 24)
        Me.Officiating.TabIndex = 3
        '
        'Report_Location
        '
        Me.Report_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Report_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_Location.FormattingEnabled = True
        Me.Report_Location.Location = New System.Drawing.Point(151, 66)
        Me.Report_Location.Name = "Report_Location"
        Me.Report_Location.Size = New System.Drawing.Size(260, 24)
        Me.Report_Location.TabIndex = 2
        '
        'Commitment_Type
        '
        Me.Commitment_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Commitment_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commitment_Type.FormattingEnabled = True
        Me.Commitment_Type.Location = New System.Drawing.Point(151, 36)
        Me.Commitment_Type.Name = "Commitment_Type"
        Me.Commitment_Type.Size = New System.Drawing.Size(260, 24)
        Me.Commitment_Type.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 16)
        Me.Label3.TabIndex = 576
        Me.Label3.Text = "Available Filters..."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Page_Break
        '
        Me.Page_Break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page_Break.Location = New System.Drawing.Point(305, 6)
        Me.Page_Break.Name = "Page_Break"
        Me.Page_Break.Size = New System.Drawing.Size(241, 21)
        Me.Page_Break.TabIndex = 15
        Me.Page_Break.Text = "Allow page break after each record"
        Me.Page_Break.UseVisualStyleBackColor = True
        '
        'Pre_Select
        '
        Me.Pre_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre_Select.Location = New System.Drawing.Point(151, 317)
        Me.Pre_Select.Name = "Pre_Select"
        Me.Pre_Select.Size = New System.Drawing.Size(303, 21)
        Me.Pre_Select.TabIndex = 12
        Me.Pre_Select.Text = "Pre Select Records before Running Report"
        Me.Pre_Select.UseVisualStyleBackColor = True
        '
        'Prefer
        '
        Me.Prefer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prefer.Location = New System.Drawing.Point(151, 156)
        Me.Prefer.Name = "Prefer"
        Me.Prefer.Size = New System.Drawing.Size(326, 21)
        Me.Prefer.TabIndex = 577
        Me.Prefer.Text = "Use Preffered Given Name if Available"
        Me.Prefer.UseVisualStyleBackColor = True
        '
        'Commitment_Pre_Flight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 397)
        Me.ControlBox = False
        Me.Controls.Add(Me.Prefer)
        Me.Controls.Add(Me.Pre_Select)
        Me.Controls.Add(Me.Page_Break)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.M_Year_record)
        Me.Controls.Add(Me.M_Date)
        Me.Controls.Add(Me.F_Year)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Date_to)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Sponsor_list)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Officiating)
        Me.Controls.Add(Me.Report_Location)
        Me.Controls.Add(Me.Commitment_Type)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "Commitment_Pre_Flight"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "256"
        Me.Text = "Commitment Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Process As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Order_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Order_Surname As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents M_Year_record As System.Windows.Forms.ComboBox
    Friend WithEvents M_Date As System.Windows.Forms.RadioButton
    Friend WithEvents F_Year As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Date_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Sponsor_list As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Officiating As System.Windows.Forms.ComboBox
    Friend WithEvents Report_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Commitment_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Page_Break As System.Windows.Forms.CheckBox
    Friend WithEvents Pre_Select As System.Windows.Forms.CheckBox
    Friend WithEvents Prefer As System.Windows.Forms.CheckBox
End Class
