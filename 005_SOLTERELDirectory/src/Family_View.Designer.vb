<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Family_View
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Family_View))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tool_Previous = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Find = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Next = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Sms = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Map = New System.Windows.Forms.ToolStripButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Child_list = New System.Windows.Forms.ListBox()
        Me.Adult_list = New System.Windows.Forms.ListBox()
        Me.Personal_details = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Contact_details = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Address = New System.Windows.Forms.TextBox()
        Me.Portrait_box = New System.Windows.Forms.Panel()
        Me.Portrait_down = New System.Windows.Forms.Button()
        Me.Portrait_up = New System.Windows.Forms.Button()
        Me.portrait_name_label = New System.Windows.Forms.Label()
        Me.Portrait_listbox = New System.Windows.Forms.ListBox()
        Me.Surname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Hm_Phone = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Family_Portrait = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        Me.Portrait_box.SuspendLayout()
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.Tool_Previous, Me.Tool_Find, Me.Tool_Next, Me.ToolStripSeparator2, Me.ToolStripButton_Sms, Me.ToolStripButton1, Me.Tool_Map})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1008, 54)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'Tool_Previous
        '
        Me.Tool_Previous.AutoSize = False
        Me.Tool_Previous.Image = CType(resources.GetObject("Tool_Previous.Image"), System.Drawing.Image)
        Me.Tool_Previous.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Previous.Name = "Tool_Previous"
        Me.Tool_Previous.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Previous.Text = "&Previous"
        Me.Tool_Previous.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Find
        '
        Me.Tool_Find.AutoSize = False
        Me.Tool_Find.Image = CType(resources.GetObject("Tool_Find.Image"), System.Drawing.Image)
        Me.Tool_Find.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Find.Name = "Tool_Find"
        Me.Tool_Find.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Find.Text = "&Find"
        Me.Tool_Find.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Next
        '
        Me.Tool_Next.AutoSize = False
        Me.Tool_Next.Image = CType(resources.GetObject("Tool_Next.Image"), System.Drawing.Image)
        Me.Tool_Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Next.Name = "Tool_Next"
        Me.Tool_Next.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Next.Text = "&Next"
        Me.Tool_Next.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Sms
        '
        Me.ToolStripButton_Sms.AutoSize = False
        Me.ToolStripButton_Sms.Image = CType(resources.GetObject("ToolStripButton_Sms.Image"), System.Drawing.Image)
        Me.ToolStripButton_Sms.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Sms.Name = "ToolStripButton_Sms"
        Me.ToolStripButton_Sms.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Sms.Text = "&SMS"
        Me.ToolStripButton_Sms.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1.Text = "&Mail"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Tool_Map
        '
        Me.Tool_Map.AutoSize = False
        Me.Tool_Map.Image = CType(resources.GetObject("Tool_Map.Image"), System.Drawing.Image)
        Me.Tool_Map.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Map.Name = "Tool_Map"
        Me.Tool_Map.Size = New System.Drawing.Size(58, 51)
        Me.Tool_Map.Text = "Map"
        Me.Tool_Map.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(246, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 16)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "Child"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(246, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Adult"
        '
        'Child_list
        '
        Me.Child_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Child_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Child_list.FormattingEnabled = True
        Me.Child_list.ItemHeight = 20
        Me.Child_list.Location = New System.Drawing.Point(247, 156)
        Me.Child_list.Name = "Child_list"
        Me.Child_list.Size = New System.Drawing.Size(195, 124)
        Me.Child_list.TabIndex = 1
        '
        'Adult_list
        '
        Me.Adult_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_list.FormattingEnabled = True
        Me.Adult_list.ItemHeight = 20
        Me.Adult_list.Location = New System.Drawing.Point(247, 86)
        Me.Adult_list.Name = "Adult_list"
        Me.Adult_list.Size = New System.Drawing.Size(195, 44)
        Me.Adult_list.TabIndex = 0
        '
        'Personal_details
        '
        Me.Personal_details.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Personal_details.BackColor = System.Drawing.Color.White
        Me.Personal_details.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Personal_details.ForeColor = System.Drawing.Color.Black
        Me.Personal_details.Location = New System.Drawing.Point(455, 86)
        Me.Personal_details.Multiline = True
        Me.Personal_details.Name = "Personal_details"
        Me.Personal_details.ReadOnly = True
        Me.Personal_details.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Personal_details.Size = New System.Drawing.Size(541, 195)
        Me.Personal_details.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(452, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 16)
        Me.Label5.TabIndex = 161
        Me.Label5.Text = "Personal Details"
        '
        'Contact_details
        '
        Me.Contact_details.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Contact_details.BackColor = System.Drawing.Color.White
        Me.Contact_details.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_details.ForeColor = System.Drawing.Color.Black
        Me.Contact_details.Location = New System.Drawing.Point(455, 317)
        Me.Contact_details.Multiline = True
        Me.Contact_details.Name = "Contact_details"
        Me.Contact_details.ReadOnly = True
        Me.Contact_details.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Contact_details.Size = New System.Drawing.Size(541, 78)
        Me.Contact_details.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(452, 295)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 16)
        Me.Label1.TabIndex = 163
        Me.Label1.Text = "Family Contact details"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(452, 412)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 164
        Me.Label2.Text = "Address"
        '
        'Address
        '
        Me.Address.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Address.BackColor = System.Drawing.Color.White
        Me.Address.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Address.ForeColor = System.Drawing.Color.Black
        Me.Address.Location = New System.Drawing.Point(455, 431)
        Me.Address.Multiline = True
        Me.Address.Name = "Address"
        Me.Address.ReadOnly = True
        Me.Address.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Address.Size = New System.Drawing.Size(541, 247)
        Me.Address.TabIndex = 8
        '
        'Portrait_box
        '
        Me.Portrait_box.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Portrait_box.Controls.Add(Me.Portrait_down)
        Me.Portrait_box.Controls.Add(Me.Portrait_up)
        Me.Portrait_box.Location = New System.Drawing.Point(12, 244)
        Me.Portrait_box.Name = "Portrait_box"
        Me.Portrait_box.Size = New System.Drawing.Size(189, 43)
        Me.Portrait_box.TabIndex = 167
        '
        'Portrait_down
        '
        Me.Portrait_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait_down.Image = CType(resources.GetObject("Portrait_down.Image"), System.Drawing.Image)
        Me.Portrait_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Portrait_down.Location = New System.Drawing.Point(84, 2)
        Me.Portrait_down.Margin = New System.Windows.Forms.Padding(4)
        Me.Portrait_down.Name = "Portrait_down"
        Me.Portrait_down.Size = New System.Drawing.Size(76, 34)
        Me.Portrait_down.TabIndex = 5
        Me.Portrait_down.Text = "Down"
        Me.Portrait_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Portrait_down.UseVisualStyleBackColor = True
        '
        'Portrait_up
        '
        Me.Portrait_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Portrait_up.Image = CType(resources.GetObject("Portrait_up.Image"), System.Drawing.Image)
        Me.Portrait_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Portrait_up.Location = New System.Drawing.Point(0, 2)
        Me.Portrait_up.Margin = New System.Windows.Forms.Padding(4)
        Me.Portrait_up.Name = "Portrait_up"
        Me.Portrait_up.Size = New System.Drawing.Size(76, 34)
        Me.Portrait_up.TabIndex = 4
        Me.Portrait_up.Text = "Up"
        Me.Portrait_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Portrait_up.UseVisualStyleBackColor = True
        '
        'portrait_name_label
        '
        Me.portrait_name_label.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.portrait_name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.portrait_name_label.Location = New System.Drawing.Point(12, 291)
        Me.portrait_name_label.Name = "portrait_name_label"
        Me.portrait_name_label.Size = New System.Drawing.Size(234, 20)
        Me.portrait_name_label.TabIndex = 168
        Me.portrait_name_label.Text = "dasdasdas"
        '
        'Portrait_listbox
        '
        Me.Portrait_listbox.FormattingEnabled = True
        Me.Portrait_listbox.Location = New System.Drawing.Point(879, 401)
        Me.Portrait_listbox.Name = "Portrait_listbox"
        Me.Portrait_listbox.Size = New System.Drawing.Size(117, 95)
        Me.Portrait_listbox.TabIndex = 169
        Me.Portrait_listbox.Visible = False
        '
        'Surname
        '
        Me.Surname.BackColor = System.Drawing.Color.White
        Me.Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Surname.Location = New System.Drawing.Point(12, 86)
        Me.Surname.Name = "Surname"
        Me.Surname.ReadOnly = True
        Me.Surname.Size = New System.Drawing.Size(220, 26)
        Me.Surname.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(12, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 16)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Surname"
        '
        'Hm_Phone
        '
        Me.Hm_Phone.BackColor = System.Drawing.Color.White
        Me.Hm_Phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hm_Phone.Location = New System.Drawing.Point(12, 156)
        Me.Hm_Phone.Name = "Hm_Phone"
        Me.Hm_Phone.ReadOnly = True
        Me.Hm_Phone.Size = New System.Drawing.Size(220, 26)
        Me.Hm_Phone.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(12, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 16)
        Me.Label4.TabIndex = 173
        Me.Label4.Text = "Phone"
        '
        'Family_Portrait
        '
        Me.Family_Portrait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Family_Portrait.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Family_Portrait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Family_Portrait.Location = New System.Drawing.Point(12, 317)
        Me.Family_Portrait.Name = "Family_Portrait"
        Me.Family_Portrait.Size = New System.Drawing.Size(430, 361)
        Me.Family_Portrait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Family_Portrait.TabIndex = 166
        Me.Family_Portrait.TabStop = False
        '
        'Family_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Hm_Phone)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Surname)
        Me.Controls.Add(Me.Portrait_listbox)
        Me.Controls.Add(Me.portrait_name_label)
        Me.Controls.Add(Me.Portrait_box)
        Me.Controls.Add(Me.Family_Portrait)
        Me.Controls.Add(Me.Address)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Contact_details)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Personal_details)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Child_list)
        Me.Controls.Add(Me.Adult_list)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Family_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Family View"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Portrait_box.ResumeLayout(False)
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Sms As ToolStripButton
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Child_list As ListBox
    Friend WithEvents Adult_list As ListBox
    Friend WithEvents Personal_details As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Contact_details As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Address As TextBox
    Friend WithEvents Family_Portrait As PictureBox
    Friend WithEvents Portrait_box As Panel
    Friend WithEvents Portrait_down As Button
    Friend WithEvents Portrait_up As Button
    Friend WithEvents portrait_name_label As Label
    Friend WithEvents Portrait_listbox As ListBox
    Friend WithEvents Tool_Previous As ToolStripButton
    Friend WithEvents Tool_Find As ToolStripButton
    Friend WithEvents Tool_Next As ToolStripButton
    Friend WithEvents Surname As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Hm_Phone As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Tool_Map As ToolStripButton
End Class
