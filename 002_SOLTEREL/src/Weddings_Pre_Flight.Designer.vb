<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Weddings_Pre_Flight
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Weddings_Pre_Flight))
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Officiating = New System.Windows.Forms.ComboBox()
        Me.Report_Location = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Order_Surname = New System.Windows.Forms.RadioButton()
        Me.Order_Date = New System.Windows.Forms.RadioButton()
        Me.M_Date = New System.Windows.Forms.RadioButton()
        Me.M_Year_record = New System.Windows.Forms.ComboBox()
        Me.F_Year = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Marriage_Date_to = New System.Windows.Forms.DateTimePicker()
        Me.Marriage_Date_From = New System.Windows.Forms.DateTimePicker()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Page_Break = New System.Windows.Forms.CheckBox()
        Me.Pre_Select = New System.Windows.Forms.CheckBox()
        Me.Prefer = New System.Windows.Forms.CheckBox()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(28, 71)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(117, 16)
        Me.Label35.TabIndex = 440
        Me.Label35.Text = "Officiating Person"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(28, 37)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(117, 16)
        Me.Label36.TabIndex = 439
        Me.Label36.Text = "Location"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Officiating
        '
        Me.Officiating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Officiating.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Officiating.FormattingEnabled = True
        Me.Officiating.Location = New System.Drawing.Point(148, 68)
        Me.Officiating.Name = "Officiating"
        Me.Officiating.Size = New System.Drawing.Size(260, 24)
        Me.Officiating.TabIndex = 2
        '
        'Report_Location
        '
        Me.Report_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Report_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_Location.FormattingEnabled = True
        Me.Report_Location.Location = New System.Drawing.Point(148, 34)
        Me.Report_Location.Name = "Report_Location"
        Me.Report_Location.Size = New System.Drawing.Size(260, 24)
        Me.Report_Location.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Order_Surname)
        Me.Panel2.Controls.Add(Me.Order_Date)
        Me.Panel2.Location = New System.Drawing.Point(133, 215)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(371, 35)
        Me.Panel2.TabIndex = 569
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(33, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 336
        Me.Label11.Text = "Order By.."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Order_Surname
        '
        Me.Order_Surname.AutoSize = True
        Me.Order_Surname.Checked = True
        Me.Order_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_Surname.Location = New System.Drawing.Point(124, 7)
        Me.Order_Surname.Name = "Order_Surname"
        Me.Order_Surname.Size = New System.Drawing.Size(80, 20)
        Me.Order_Surname.TabIndex = 8
        Me.Order_Surname.TabStop = True
        Me.Order_Surname.Text = "Surname"
        Me.Order_Surname.UseVisualStyleBackColor = True
        '
        'Order_Date
        '
        Me.Order_Date.AutoSize = True
        Me.Order_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order_Date.Location = New System.Drawing.Point(238, 7)
        Me.Order_Date.Name = "Order_Date"
        Me.Order_Date.Size = New System.Drawing.Size(113, 20)
        Me.Order_Date.TabIndex = 9
        Me.Order_Date.Text = "Wedding Date"
        Me.Order_Date.UseVisualStyleBackColor = True
        '
        'M_Date
        '
        Me.M_Date.AutoSize = True
        Me.M_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_Date.Location = New System.Drawing.Point(148, 157)
        Me.M_Date.Name = "M_Date"
        Me.M_Date.Size = New System.Drawing.Size(163, 20)
        Me.M_Date.TabIndex = 5
        Me.M_Date.Text = "Filter by Wedding Date"
        Me.M_Date.UseVisualStyleBackColor = True
        '
        'M_Year_record
        '
        Me.M_Year_record.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.M_Year_record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_Year_record.FormattingEnabled = True
        Me.M_Year_record.Location = New System.Drawing.Point(259, 124)
        Me.M_Year_record.Name = "M_Year_record"
        Me.M_Year_record.Size = New System.Drawing.Size(103, 24)
        Me.M_Year_record.TabIndex = 4
        '
        'F_Year
        '
        Me.F_Year.AutoSize = True
        Me.F_Year.Checked = True
        Me.F_Year.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.F_Year.Location = New System.Drawing.Point(148, 126)
        Me.F_Year.Name = "F_Year"
        Me.F_Year.Size = New System.Drawing.Size(105, 20)
        Me.F_Year.TabIndex = 3
        Me.F_Year.TabStop = True
        Me.F_Year.Text = "Filter by Year"
        Me.F_Year.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Enabled = False
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(368, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 16)
        Me.Label5.TabIndex = 568
        Me.Label5.Text = "To"
        '
        'Marriage_Date_to
        '
        Me.Marriage_Date_to.Enabled = False
        Me.Marriage_Date_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marriage_Date_to.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Marriage_Date_to.Location = New System.Drawing.Point(399, 184)
        Me.Marriage_Date_to.Name = "Marriage_Date_to"
        Me.Marriage_Date_to.Size = New System.Drawing.Size(103, 22)
        Me.Marriage_Date_to.TabIndex = 7
        '
        'Marriage_Date_From
        '
        Me.Marriage_Date_From.Enabled = False
        Me.Marriage_Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Marriage_Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Marriage_Date_From.Location = New System.Drawing.Point(259, 184)
        Me.Marriage_Date_From.Name = "Marriage_Date_From"
        Me.Marriage_Date_From.Size = New System.Drawing.Size(103, 22)
        Me.Marriage_Date_From.TabIndex = 6
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(204, 287)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 12
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(320, 287)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 11
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(436, 287)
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
        Me.Label3.Location = New System.Drawing.Point(12, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 16)
        Me.Label3.TabIndex = 578
        Me.Label3.Text = "Available Filters..."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Page_Break
        '
        Me.Page_Break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page_Break.Location = New System.Drawing.Point(298, 6)
        Me.Page_Break.Name = "Page_Break"
        Me.Page_Break.Size = New System.Drawing.Size(248, 24)
        Me.Page_Break.TabIndex = 13
        Me.Page_Break.Text = "Allow a page break after each record"
        Me.Page_Break.UseVisualStyleBackColor = True
        '
        'Pre_Select
        '
        Me.Pre_Select.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pre_Select.Location = New System.Drawing.Point(148, 260)
        Me.Pre_Select.Name = "Pre_Select"
        Me.Pre_Select.Size = New System.Drawing.Size(303, 21)
        Me.Pre_Select.TabIndex = 10
        Me.Pre_Select.Text = "Pre Select Records before Running Report"
        Me.Pre_Select.UseVisualStyleBackColor = True
        '
        'Prefer
        '
        Me.Prefer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Prefer.Location = New System.Drawing.Point(148, 99)
        Me.Prefer.Name = "Prefer"
        Me.Prefer.Size = New System.Drawing.Size(326, 21)
        Me.Prefer.TabIndex = 579
        Me.Prefer.Text = "Use Preffered Given Name if Available"
        Me.Prefer.UseVisualStyleBackColor = True
        '
        'Weddings_Pre_Flight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(558, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.Prefer)
        Me.Controls.Add(Me.Pre_Select)
        Me.Controls.Add(Me.Page_Break)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.M_Date)
        Me.Controls.Add(Me.M_Year_record)
        Me.Controls.Add(Me.F_Year)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Marriage_Date_to)
        Me.Controls.Add(Me.Marriage_Date_From)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Officiating)
        Me.Controls.Add(Me.Report_Location)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Name = "Weddings_Pre_Flight"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "258"
        Me.Text = "Weddings Setup"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Process As Windows.Forms.Button
    Friend WithEvents btn_Help As Windows.Forms.Button
    Friend WithEvents btn_Cancel As Windows.Forms.Button
    Friend WithEvents Label35 As Windows.Forms.Label
    Friend WithEvents Label36 As Windows.Forms.Label
    Friend WithEvents Officiating As Windows.Forms.ComboBox
    Friend WithEvents Report_Location As Windows.Forms.ComboBox
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents Order_Surname As Windows.Forms.RadioButton
    Friend WithEvents Order_Date As Windows.Forms.RadioButton
    Friend WithEvents M_Date As Windows.Forms.RadioButton
    Friend WithEvents M_Year_record As Windows.Forms.ComboBox
    Friend WithEvents F_Year As Windows.Forms.RadioButton
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents Marriage_Date_to As Windows.Forms.DateTimePicker
    Friend WithEvents Marriage_Date_From As Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Page_Break As Windows.Forms.CheckBox
    Friend WithEvents Pre_Select As Windows.Forms.CheckBox
    Friend WithEvents Prefer As Windows.Forms.CheckBox
End Class
