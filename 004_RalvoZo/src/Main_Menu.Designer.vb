<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_Menu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Menu))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Sms = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_email = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1_import = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1_Contacts = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Security = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Setup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Update = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_About = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Sms_List = New System.Windows.Forms.ListBox()
        Me.Email_List = New System.Windows.Forms.ListBox()
        Me.List_data = New System.Windows.Forms.DataGridView()
        Me.btn_tag = New System.Windows.Forms.Button()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.focus_text = New System.Windows.Forms.TextBox()
        Me.sms_shade = New System.Windows.Forms.Label()
        Me.Email_shade = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.List_data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Sms, Me.ToolStripButton1_email, Me.ToolStripSeparator4, Me.ToolStripButton1_import, Me.ToolStripButton1_Contacts, Me.ToolStripSeparator1, Me.ToolStripButton_Security, Me.ToolStripButton_Setup, Me.ToolStripButton_Update, Me.ToolStripSeparator2, Me.ToolStripButton_About, Me.ToolStripButton_Help})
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
        Me.ToolStripButton_Close.Text = "E&xit"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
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
        'ToolStripButton1_email
        '
        Me.ToolStripButton1_email.AutoSize = False
        Me.ToolStripButton1_email.Image = CType(resources.GetObject("ToolStripButton1_email.Image"), System.Drawing.Image)
        Me.ToolStripButton1_email.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_email.Name = "ToolStripButton1_email"
        Me.ToolStripButton1_email.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_email.Text = "&Email"
        Me.ToolStripButton1_email.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton1_import
        '
        Me.ToolStripButton1_import.AutoSize = False
        Me.ToolStripButton1_import.Image = CType(resources.GetObject("ToolStripButton1_import.Image"), System.Drawing.Image)
        Me.ToolStripButton1_import.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_import.Name = "ToolStripButton1_import"
        Me.ToolStripButton1_import.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_import.Text = "&Import"
        Me.ToolStripButton1_import.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton1_Contacts
        '
        Me.ToolStripButton1_Contacts.AutoSize = False
        Me.ToolStripButton1_Contacts.Image = CType(resources.GetObject("ToolStripButton1_Contacts.Image"), System.Drawing.Image)
        Me.ToolStripButton1_Contacts.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1_Contacts.Name = "ToolStripButton1_Contacts"
        Me.ToolStripButton1_Contacts.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton1_Contacts.Text = "&Contacts"
        Me.ToolStripButton1_Contacts.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Security
        '
        Me.ToolStripButton_Security.AutoSize = False
        Me.ToolStripButton_Security.Image = CType(resources.GetObject("ToolStripButton_Security.Image"), System.Drawing.Image)
        Me.ToolStripButton_Security.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Security.Name = "ToolStripButton_Security"
        Me.ToolStripButton_Security.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Security.Text = "Securi&ty"
        Me.ToolStripButton_Security.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Setup
        '
        Me.ToolStripButton_Setup.AutoSize = False
        Me.ToolStripButton_Setup.Image = CType(resources.GetObject("ToolStripButton_Setup.Image"), System.Drawing.Image)
        Me.ToolStripButton_Setup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Setup.Name = "ToolStripButton_Setup"
        Me.ToolStripButton_Setup.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Setup.Text = "Se&tup"
        Me.ToolStripButton_Setup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Update
        '
        Me.ToolStripButton_Update.AutoSize = False
        Me.ToolStripButton_Update.Image = CType(resources.GetObject("ToolStripButton_Update.Image"), System.Drawing.Image)
        Me.ToolStripButton_Update.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Update.Name = "ToolStripButton_Update"
        Me.ToolStripButton_Update.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Update.Text = "Up&date"
        Me.ToolStripButton_Update.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_About
        '
        Me.ToolStripButton_About.AutoSize = False
        Me.ToolStripButton_About.Image = CType(resources.GetObject("ToolStripButton_About.Image"), System.Drawing.Image)
        Me.ToolStripButton_About.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_About.Name = "ToolStripButton_About"
        Me.ToolStripButton_About.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_About.Text = "&About"
        Me.ToolStripButton_About.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Available SMS Lists"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(442, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Available Email Lists"
        '
        'Sms_List
        '
        Me.Sms_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_List.FormattingEnabled = True
        Me.Sms_List.ItemHeight = 16
        Me.Sms_List.Location = New System.Drawing.Point(12, 82)
        Me.Sms_List.Name = "Sms_List"
        Me.Sms_List.Size = New System.Drawing.Size(402, 148)
        Me.Sms_List.TabIndex = 0
        '
        'Email_List
        '
        Me.Email_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_List.FormattingEnabled = True
        Me.Email_List.ItemHeight = 16
        Me.Email_List.Location = New System.Drawing.Point(445, 82)
        Me.Email_List.Name = "Email_List"
        Me.Email_List.Size = New System.Drawing.Size(402, 148)
        Me.Email_List.TabIndex = 1
        '
        'List_data
        '
        Me.List_data.AllowUserToAddRows = False
        Me.List_data.AllowUserToDeleteRows = False
        Me.List_data.AllowUserToResizeColumns = False
        Me.List_data.AllowUserToResizeRows = False
        Me.List_data.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.List_data.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.List_data.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.List_data.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.List_data.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.List_data.Location = New System.Drawing.Point(5, 241)
        Me.List_data.MultiSelect = False
        Me.List_data.Name = "List_data"
        Me.List_data.RowHeadersVisible = False
        Me.List_data.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.List_data.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.List_data.Size = New System.Drawing.Size(999, 444)
        Me.List_data.TabIndex = 5
        '
        'btn_tag
        '
        Me.btn_tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_tag.Image = CType(resources.GetObject("btn_tag.Image"), System.Drawing.Image)
        Me.btn_tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_tag.Location = New System.Drawing.Point(872, 82)
        Me.btn_tag.Name = "btn_tag"
        Me.btn_tag.Size = New System.Drawing.Size(110, 43)
        Me.btn_tag.TabIndex = 2
        Me.btn_tag.Text = "Tag All"
        Me.btn_tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_tag.UseVisualStyleBackColor = True
        '
        'btn_untag
        '
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(872, 131)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(110, 43)
        Me.btn_untag.TabIndex = 3
        Me.btn_untag.Text = "Untag All"
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(872, 180)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 43)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Delete"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'focus_text
        '
        Me.focus_text.Location = New System.Drawing.Point(445, 276)
        Me.focus_text.Name = "focus_text"
        Me.focus_text.Size = New System.Drawing.Size(62, 20)
        Me.focus_text.TabIndex = 35
        '
        'sms_shade
        '
        Me.sms_shade.BackColor = System.Drawing.Color.DarkGray
        Me.sms_shade.Location = New System.Drawing.Point(158, 82)
        Me.sms_shade.Name = "sms_shade"
        Me.sms_shade.Size = New System.Drawing.Size(272, 126)
        Me.sms_shade.TabIndex = 161
        '
        'Email_shade
        '
        Me.Email_shade.BackColor = System.Drawing.Color.DarkGray
        Me.Email_shade.Location = New System.Drawing.Point(594, 82)
        Me.Email_shade.Name = "Email_shade"
        Me.Email_shade.Size = New System.Drawing.Size(272, 126)
        Me.Email_shade.TabIndex = 162
        '
        'Main_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_tag)
        Me.Controls.Add(Me.btn_untag)
        Me.Controls.Add(Me.List_data)
        Me.Controls.Add(Me.Email_List)
        Me.Controls.Add(Me.Sms_List)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.focus_text)
        Me.Controls.Add(Me.sms_shade)
        Me.Controls.Add(Me.Email_shade)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "205"
        Me.Text = "Pastoral Care Communicator "
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.List_data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripButton_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Sms As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ToolStripButton1_email As ToolStripButton
    Friend WithEvents ToolStripButton1_import As ToolStripButton
    Friend WithEvents ToolStripButton1_Contacts As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Security As ToolStripButton
    Friend WithEvents ToolStripButton_Setup As ToolStripButton
    Friend WithEvents ToolStripButton_Update As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripButton_About As ToolStripButton
    Friend WithEvents ToolStripButton_Help As ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Sms_List As ListBox
    Friend WithEvents Email_List As ListBox
    Public WithEvents List_data As DataGridView
    Friend WithEvents btn_tag As Button
    Friend WithEvents btn_untag As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents focus_text As TextBox
    Friend WithEvents sms_shade As Label
    Friend WithEvents Email_shade As Label
End Class
