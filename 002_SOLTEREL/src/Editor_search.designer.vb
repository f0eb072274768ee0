<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Search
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Search))
        Me.Available_Members = New System.Windows.Forms.ListBox()
        Me.Group_Filter = New System.Windows.Forms.ComboBox()
        Me.btn_address_map = New System.Windows.Forms.Button()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.btn_address_open = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Family_Visitation = New System.Windows.Forms.Button()
        Me.address2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Find = New System.Windows.Forms.TextBox()
        Me.Search_names = New System.Windows.Forms.RadioButton()
        Me.Search_all = New System.Windows.Forms.RadioButton()
        Me.btn_search = New System.Windows.Forms.Button()
        Me.label_files = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Available_Members
        '
        Me.Available_Members.ColumnWidth = 160
        Me.Available_Members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Members.FormattingEnabled = True
        Me.Available_Members.ItemHeight = 16
        Me.Available_Members.Location = New System.Drawing.Point(10, 37)
        Me.Available_Members.MultiColumn = True
        Me.Available_Members.Name = "Available_Members"
        Me.Available_Members.Size = New System.Drawing.Size(768, 452)
        Me.Available_Members.TabIndex = 0
        '
        'Group_Filter
        '
        Me.Group_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Filter.FormattingEnabled = True
        Me.Group_Filter.Location = New System.Drawing.Point(10, 7)
        Me.Group_Filter.Name = "Group_Filter"
        Me.Group_Filter.Size = New System.Drawing.Size(275, 24)
        Me.Group_Filter.TabIndex = 1
        '
        'btn_address_map
        '
        Me.btn_address_map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_map.Image = CType(resources.GetObject("btn_address_map.Image"), System.Drawing.Image)
        Me.btn_address_map.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_map.Location = New System.Drawing.Point(785, 135)
        Me.btn_address_map.Name = "btn_address_map"
        Me.btn_address_map.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_map.TabIndex = 4
        Me.btn_address_map.Text = "Map"
        Me.btn_address_map.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_map.UseVisualStyleBackColor = True
        '
        'btn_address_email
        '
        Me.btn_address_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_email.Image = CType(resources.GetObject("btn_address_email.Image"), System.Drawing.Image)
        Me.btn_address_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_email.Location = New System.Drawing.Point(785, 86)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_email.TabIndex = 3
        Me.btn_address_email.Text = "Email"
        Me.btn_address_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_email.UseVisualStyleBackColor = True
        '
        'btn_address_sms
        '
        Me.btn_address_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_sms.Image = CType(resources.GetObject("btn_address_sms.Image"), System.Drawing.Image)
        Me.btn_address_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_sms.Location = New System.Drawing.Point(785, 37)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Size = New System.Drawing.Size(105, 43)
        Me.btn_address_sms.TabIndex = 2
        Me.btn_address_sms.Text = "SMS"
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.UseVisualStyleBackColor = True
        '
        'btn_address_open
        '
        Me.btn_address_open.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_open.Image = CType(resources.GetObject("btn_address_open.Image"), System.Drawing.Image)
        Me.btn_address_open.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_open.Location = New System.Drawing.Point(783, 497)
        Me.btn_address_open.Name = "btn_address_open"
        Me.btn_address_open.Size = New System.Drawing.Size(107, 43)
        Me.btn_address_open.TabIndex = 7
        Me.btn_address_open.Text = "Open File"
        Me.btn_address_open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_open.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(785, 235)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 43)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(783, 545)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(107, 43)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "&Close"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Family_Visitation
        '
        Me.Btn_Family_Visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Family_Visitation.Image = CType(resources.GetObject("Btn_Family_Visitation.Image"), System.Drawing.Image)
        Me.Btn_Family_Visitation.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Family_Visitation.Location = New System.Drawing.Point(785, 185)
        Me.Btn_Family_Visitation.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Family_Visitation.Name = "Btn_Family_Visitation"
        Me.Btn_Family_Visitation.Size = New System.Drawing.Size(105, 43)
        Me.Btn_Family_Visitation.TabIndex = 5
        Me.Btn_Family_Visitation.Text = "Visitation"
        Me.Btn_Family_Visitation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Family_Visitation.UseVisualStyleBackColor = True
        '
        'address2
        '
        Me.address2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address2.Location = New System.Drawing.Point(12, 497)
        Me.address2.Multiline = True
        Me.address2.Name = "address2"
        Me.address2.ReadOnly = True
        Me.address2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.address2.Size = New System.Drawing.Size(350, 93)
        Me.address2.TabIndex = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(500, 499)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 16)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Search"
        '
        'Find
        '
        Me.Find.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find.Location = New System.Drawing.Point(503, 518)
        Me.Find.Name = "Find"
        Me.Find.Size = New System.Drawing.Size(244, 22)
        Me.Find.TabIndex = 9
        '
        'Search_names
        '
        Me.Search_names.AutoSize = True
        Me.Search_names.Checked = True
        Me.Search_names.Enabled = False
        Me.Search_names.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Search_names.Location = New System.Drawing.Point(503, 544)
        Me.Search_names.Name = "Search_names"
        Me.Search_names.Size = New System.Drawing.Size(100, 20)
        Me.Search_names.TabIndex = 11
        Me.Search_names.TabStop = True
        Me.Search_names.Text = "Names Only"
        Me.Search_names.UseVisualStyleBackColor = True
        '
        'Search_all
        '
        Me.Search_all.AutoSize = True
        Me.Search_all.Enabled = False
        Me.Search_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Search_all.Location = New System.Drawing.Point(503, 568)
        Me.Search_all.Name = "Search_all"
        Me.Search_all.Size = New System.Drawing.Size(271, 20)
        Me.Search_all.TabIndex = 104
        Me.Search_all.Text = "Names, Addresses, Phone, Emails && Fax"
        Me.Search_all.UseVisualStyleBackColor = True
        '
        'btn_search
        '
        Me.btn_search.Enabled = False
        Me.btn_search.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_search.Image = CType(resources.GetObject("btn_search.Image"), System.Drawing.Image)
        Me.btn_search.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_search.Location = New System.Drawing.Point(368, 499)
        Me.btn_search.Name = "btn_search"
        Me.btn_search.Size = New System.Drawing.Size(126, 43)
        Me.btn_search.TabIndex = 10
        Me.btn_search.Text = "Search"
        Me.btn_search.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_search.UseVisualStyleBackColor = True
        '
        'label_files
        '
        Me.label_files.AutoSize = True
        Me.label_files.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_files.Location = New System.Drawing.Point(644, 15)
        Me.label_files.Name = "label_files"
        Me.label_files.Size = New System.Drawing.Size(134, 16)
        Me.label_files.TabIndex = 106
        Me.label_files.Text = "Family Files Total = 0"
        Me.label_files.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Editor_Search
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 596)
        Me.Controls.Add(Me.label_files)
        Me.Controls.Add(Me.btn_search)
        Me.Controls.Add(Me.Search_all)
        Me.Controls.Add(Me.Search_names)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.address2)
        Me.Controls.Add(Me.Btn_Family_Visitation)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btn_address_open)
        Me.Controls.Add(Me.btn_address_map)
        Me.Controls.Add(Me.btn_address_email)
        Me.Controls.Add(Me.btn_address_sms)
        Me.Controls.Add(Me.Group_Filter)
        Me.Controls.Add(Me.Available_Members)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Search"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "39"
        Me.Text = "Family Search"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Available_Members As System.Windows.Forms.ListBox
    Friend WithEvents Group_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents btn_address_map As Button
    Friend WithEvents btn_address_email As Button
    Friend WithEvents btn_address_sms As Button
    Friend WithEvents btn_address_open As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Btn_Family_Visitation As Button
    Friend WithEvents address2 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Find As TextBox
    Friend WithEvents Search_names As RadioButton
    Friend WithEvents Search_all As RadioButton
    Friend WithEvents btn_search As Button
    Friend WithEvents label_files As Label
End Class
