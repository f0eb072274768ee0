<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Funerals_Pre_Flight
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Funerals_Pre_Flight))
        Me.Interment = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Directors = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Officiating = New System.Windows.Forms.ComboBox()
        Me.Report_Location = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Order_Date = New System.Windows.Forms.RadioButton()
        Me.M_Date = New System.Windows.Forms.RadioButton()
        Me.M_Year_record = New System.Windows.Forms.ComboBox()
        Me.F_Year = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Date_From = New System.Windows.Forms.DateTimePicker()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Page_Break = New System.Windows.Forms.CheckBox()
        Me.Pre_Select = New System.Windows.Forms.CheckBox()
        Me.Prefer = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Interment
        '
        Me.Interment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Interment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Interment.FormattingEnabled = True
        Me.Interment.Location = New System.Drawing.Point(151, 128)
        Me.Interment.Name = "Interment"
        Me.Interment.Size = New System.Drawing.Size(260, 24)
        Me.Interment.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(20, 131)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 16)
        Me.Label23.TabIndex = 549
        Me.Label23.Text = "Interment Location"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(28, 101)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(117, 16)
        Me.Label44.TabIndex = 548
        Me.Label44.Text = "Funeral Directors"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Directors
        '
        Me.Directors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Directors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Directors.FormattingEnabled = True
        Me.Directors.Location = New System.Drawing.Point(151, 98)
        Me.Directors.Name = "Directors"
        Me.Directors.Size = New System.Drawing.Size(260, 24)
        Me.Directors.TabIndex = 3
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(28, 71)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(117, 16)
        Me.Label57.TabIndex = 547
        Me.Label57.Text = "Officiating Person"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(28, 41)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(117, 16)
        Me.Label58.TabIndex = 546
        Me.Label58.Text = "Location"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Officiating
        '
        Me.Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Officiating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Officiating.FormattingEnabled = True
        Me.Officiating.Location = New System.Drawing.Point(151, 68)
        Me.Officiating.Name = "Officiating"
        Me.Officiating.Size = New System.Drawing.Size(260, 24)
        Me.Officiating.TabIndex = 2
        '
        'Report_Location
        '
        Me.Report_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Report_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_Location.FormattingEnabled = True
        Me.Report_Location.Location = New System.Drawing.Point(151, 38)
        Me.Report_Location.Name = "Report_Location"
        Me.Report_Location.Size = New System.Drawing.Size(260, 24)
        Me.Report_Location.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Order_Surname)
        Me.Panel1.Controls.Add(Me.Order_Date)
        Me.Panel1.Location = New System.Drawing.Point(151, 268)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(363, 35)
        Me.Panel1.TabIndex = 571
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 16)
        Me.Label9.TabIndex = 336
        Me.Label9.Text = "Order By.."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Order_Surname
        '
        Me.Order_Surname.AutoSize = True
        Me.Order_Surname.Checked = True
        Me.Order_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_Surname.Location = New System.Drawing.Point(84, 7)
        Me.Order_Surname.Name = "Order_Surname"
        Me.Order_Surname.Size = New System.Drawing.Size(80, 20)
        Me.Order_Surname.TabIndex = 10
        Me.Order_Surname.TabStop = True
        Me.Order_Surname.Text = "Surname"
        Me.Order_Surname.UseVisualStyleBackColor = True
        '
        'Order_Date
        '
        Me.Order_Date.AutoSize = True
        Me.Order_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_Date.Location = New System.Drawing.Point(226, 7)
        Me.Order_Date.Name = "Order_Date"
        Me.Order_Date.Size = New System.Drawing.Size(103, 20)
        Me.Order_Date.TabIndex = 11
        Me.Order_Date.Text = "Funeral Date"
        Me.Order_Date.UseVisualStyleBackColor = True
        '
        'M_Date
        '
        Me.M_Date.AutoSize = True
        Me.M_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_Date.Location = New System.Drawing.Point(151, 213)
        Me.M_Date.Name = "M_Date"
        Me.M_Date.Size = New System.Drawing.Size(153, 20)
        Me.M_Date.TabIndex = 7
        Me.M_Date.Text = "Filter by Funeral Date"
        Me.M_Date.UseVisualStyleBackColor = True
        '
        'M_Year_record
        '
        Me.M_Year_record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.M_Year_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_Year_record.FormattingEnabled = True
        Me.M_Year_record.Location = New System.Drawing.Point(262, 182)
        Me.M_Year_record.Name = "M_Year_record"
        Me.M_Year_record.Size = New System.Drawing.Size(103, 24)
        Me.M_Year_record.TabIndex = 6
        '
        'F_Year
        '
        Me.F_Year.AutoSize = True
        Me.F_Year.Checked = True
        Me.F_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_Year.Location = New System.Drawing.Point(151, 184)
        Me.F_Year.Name = "F_Year"
        Me.F_Year.Size = New System.Drawing.Size(105, 20)
        Me.F_Year.TabIndex = 5
        Me.F_Year.TabStop = True
        Me.F_Year.Text = "Filter by Year"
        Me.F_Year.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(372, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 570
        Me.Label6.Text = "To"
        '
        'Date_to
        '
        Me.Date_to.Enabled = False
        Me.Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_to.Location = New System.Drawing.Point(403, 237)
        Me.Date_to.Name = "Date_to"
        Me.Date_to.Size = New System.Drawing.Size(103, 22)
        Me.Date_to.TabIndex = 9
        '
        'Date_From
        '
        Me.Date_From.Enabled = False
        Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Date_From.Location = New System.Drawing.Point(262, 237)
        Me.Date_From.Name = "Date_From"
        Me.Date_From.Size = New System.Drawing.Size(103, 22)
        Me.Date_From.TabIndex = 8
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(204, 344)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 14
        Me.btn_Help.Tag = "257"
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(320, 344)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 13
        Me.btn_Cancel.Tag = "257"
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(436, 344)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 0
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 16)
        Me.Label3.TabIndex = 577
        Me.Label3.Text = "Available Filters..."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Page_Break
        '
        Me.Page_Break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page_Break.Location = New System.Drawing.Point(304, 8)
        Me.Page_Break.Name = "Page_Break"
        Me.Page_Break.Size = New System.Drawing.Size(242, 23)
        Me.Page_Break.TabIndex = 15
        Me.Page_Break.Text = "Allow page break after each record"
        Me.Page_Break.UseVisualStyleBackColor = True
        '
        'Pre_Select
        '
        Me.Pre_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre_Select.Location = New System.Drawing.Point(151, 314)
        Me.Pre_Select.Name = "Pre_Select"
        Me.Pre_Select.Size = New System.Drawing.Size(303, 21)
        Me.Pre_Select.TabIndex = 12
        Me.Pre_Select.Text = "Pre Select Records before Running Report"
        Me.Pre_Select.UseVisualStyleBackColor = True
        '
        'Prefer
        '
        Me.Prefer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prefer.Location = New System.Drawing.Point(151, 158)
        Me.Prefer.Name = "Prefer"
        Me.Prefer.Size = New System.Drawing.Size(326, 21)
        Me.Prefer.TabIndex = 578
        Me.Prefer.Text = "Use Preffered Given Name if Available"
        Me.Prefer.UseVisualStyleBackColor = True
        '
        'Funerals_Pre_Flight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 393)
        Me.ControlBox = False
        Me.Controls.Add(Me.Prefer)
        Me.Controls.Add(Me.Pre_Select)
        Me.Controls.Add(Me.Page_Break)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.M_Date)
        Me.Controls.Add(Me.M_Year_record)
        Me.Controls.Add(Me.F_Year)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Date_to)
        Me.Controls.Add(Me.Date_From)
        Me.Controls.Add(Me.Interment)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.Directors)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Officiating)
        Me.Controls.Add(Me.Report_Location)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "Funerals_Pre_Flight"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "290"
        Me.Text = "Funerals Setup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Process As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Interment As ComboBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Directors As ComboBox
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Officiating As ComboBox
    Friend WithEvents Report_Location As ComboBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents Order_Surname As RadioButton
    Friend WithEvents Order_Date As RadioButton
    Friend WithEvents M_Date As RadioButton
    Friend WithEvents M_Year_record As ComboBox
    Friend WithEvents F_Year As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents Date_to As DateTimePicker
    Friend WithEvents Date_From As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents Page_Break As CheckBox
    Friend WithEvents Pre_Select As CheckBox
    Friend WithEvents Prefer As CheckBox
End Class
