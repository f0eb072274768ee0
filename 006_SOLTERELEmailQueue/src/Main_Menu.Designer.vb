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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_Menu))
        Me.Email_List = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Exit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Send = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_ReLoad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Tagall = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_UntagAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownDelete = New System.Windows.Forms.ToolStripDropDownButton()
        Me.Delete1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Delete2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Delete3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAllEmailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAllEmailsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton_Edit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1_Ready = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MakeHighlightedSmsAReadyStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_test = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.Tag_Amount = New System.Windows.Forms.ToolStripLabel()
        Me.developer_label = New System.Windows.Forms.Label()
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Email_List
        '
        Me.Email_List.AllowUserToAddRows = False
        Me.Email_List.AllowUserToDeleteRows = False
        Me.Email_List.AllowUserToResizeColumns = False
        Me.Email_List.AllowUserToResizeRows = False
        Me.Email_List.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Email_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Email_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Email_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.Email_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Email_List.Enabled = False
        Me.Email_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.Email_List.Location = New System.Drawing.Point(1, 58)
        Me.Email_List.MultiSelect = False
        Me.Email_List.Name = "Email_List"
        Me.Email_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Email_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Email_List.RowHeadersVisible = False
        Me.Email_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Email_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Email_List.Size = New System.Drawing.Size(936, 581)
        Me.Email_List.TabIndex = 1
        Me.Email_List.Tag = ""
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Exit, Me.ToolStripSeparator1, Me.ToolStripButton_Send, Me.ToolStripButton_ReLoad, Me.ToolStripSeparator3, Me.ToolStripButton_Tagall, Me.ToolStripButton_UntagAll, Me.ToolStripSeparator2, Me.ToolStripDropDownDelete, Me.ToolStripButton_Edit, Me.ToolStripDropDownButton1_Ready, Me.ToolStripSeparator4, Me.ToolStripButton_test, Me.ToolStripSeparator5, Me.ToolStripButton_Help, Me.Tag_Amount})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(937, 54)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Exit
        '
        Me.ToolStripButton_Exit.AutoSize = False
        Me.ToolStripButton_Exit.Image = CType(resources.GetObject("ToolStripButton_Exit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Exit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Exit.Name = "ToolStripButton_Exit"
        Me.ToolStripButton_Exit.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Exit.Text = "&Close"
        Me.ToolStripButton_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Send
        '
        Me.ToolStripButton_Send.AutoSize = False
        Me.ToolStripButton_Send.Image = CType(resources.GetObject("ToolStripButton_Send.Image"), System.Drawing.Image)
        Me.ToolStripButton_Send.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Send.Name = "ToolStripButton_Send"
        Me.ToolStripButton_Send.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Send.Text = "&Send"
        Me.ToolStripButton_Send.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_ReLoad
        '
        Me.ToolStripButton_ReLoad.AutoSize = False
        Me.ToolStripButton_ReLoad.Image = CType(resources.GetObject("ToolStripButton_ReLoad.Image"), System.Drawing.Image)
        Me.ToolStripButton_ReLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_ReLoad.Name = "ToolStripButton_ReLoad"
        Me.ToolStripButton_ReLoad.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_ReLoad.Text = "&Re Load"
        Me.ToolStripButton_ReLoad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Tagall
        '
        Me.ToolStripButton_Tagall.AutoSize = False
        Me.ToolStripButton_Tagall.Enabled = False
        Me.ToolStripButton_Tagall.Image = CType(resources.GetObject("ToolStripButton_Tagall.Image"), System.Drawing.Image)
        Me.ToolStripButton_Tagall.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Tagall.Name = "ToolStripButton_Tagall"
        Me.ToolStripButton_Tagall.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Tagall.Text = "Tag &All"
        Me.ToolStripButton_Tagall.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton_UntagAll
        '
        Me.ToolStripButton_UntagAll.AutoSize = False
        Me.ToolStripButton_UntagAll.Enabled = False
        Me.ToolStripButton_UntagAll.Image = CType(resources.GetObject("ToolStripButton_UntagAll.Image"), System.Drawing.Image)
        Me.ToolStripButton_UntagAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_UntagAll.Name = "ToolStripButton_UntagAll"
        Me.ToolStripButton_UntagAll.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_UntagAll.Text = "&UnTag All"
        Me.ToolStripButton_UntagAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripDropDownDelete
        '
        Me.ToolStripDropDownDelete.AutoSize = False
        Me.ToolStripDropDownDelete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Delete1, Me.Delete2, Me.Delete3, Me.DeleteAllEmailsToolStripMenuItem, Me.DeleteAllEmailsToolStripMenuItem1})
        Me.ToolStripDropDownDelete.Image = CType(resources.GetObject("ToolStripDropDownDelete.Image"), System.Drawing.Image)
        Me.ToolStripDropDownDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownDelete.Name = "ToolStripDropDownDelete"
        Me.ToolStripDropDownDelete.ShowDropDownArrow = False
        Me.ToolStripDropDownDelete.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownDelete.Text = "&Delete"
        Me.ToolStripDropDownDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Delete1
        '
        Me.Delete1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delete1.Name = "Delete1"
        Me.Delete1.Size = New System.Drawing.Size(256, 22)
        Me.Delete1.Text = "Delete Highlighted Email"
        '
        'Delete2
        '
        Me.Delete2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delete2.Name = "Delete2"
        Me.Delete2.Size = New System.Drawing.Size(256, 22)
        Me.Delete2.Text = "Delete All Tagged Emails"
        '
        'Delete3
        '
        Me.Delete3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delete3.Name = "Delete3"
        Me.Delete3.Size = New System.Drawing.Size(256, 22)
        Me.Delete3.Text = "Delete All 'Error' Status Emails"
        '
        'DeleteAllEmailsToolStripMenuItem
        '
        Me.DeleteAllEmailsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteAllEmailsToolStripMenuItem.Name = "DeleteAllEmailsToolStripMenuItem"
        Me.DeleteAllEmailsToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.DeleteAllEmailsToolStripMenuItem.Text = "Delete All 'Ready' Status Emails"
        '
        'DeleteAllEmailsToolStripMenuItem1
        '
        Me.DeleteAllEmailsToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteAllEmailsToolStripMenuItem1.Name = "DeleteAllEmailsToolStripMenuItem1"
        Me.DeleteAllEmailsToolStripMenuItem1.Size = New System.Drawing.Size(256, 22)
        Me.DeleteAllEmailsToolStripMenuItem1.Text = "Delete All Emails"
        '
        'ToolStripButton_Edit
        '
        Me.ToolStripButton_Edit.AutoSize = False
        Me.ToolStripButton_Edit.Enabled = False
        Me.ToolStripButton_Edit.Image = CType(resources.GetObject("ToolStripButton_Edit.Image"), System.Drawing.Image)
        Me.ToolStripButton_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Edit.Name = "ToolStripButton_Edit"
        Me.ToolStripButton_Edit.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Edit.Text = "&Edit"
        Me.ToolStripButton_Edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripDropDownButton1_Ready
        '
        Me.ToolStripDropDownButton1_Ready.AutoSize = False
        Me.ToolStripDropDownButton1_Ready.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MakeHighlightedSmsAReadyStatusToolStripMenuItem, Me.ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem})
        Me.ToolStripDropDownButton1_Ready.Image = CType(resources.GetObject("ToolStripDropDownButton1_Ready.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1_Ready.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1_Ready.Name = "ToolStripDropDownButton1_Ready"
        Me.ToolStripDropDownButton1_Ready.ShowDropDownArrow = False
        Me.ToolStripDropDownButton1_Ready.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripDropDownButton1_Ready.Text = "Read&y"
        Me.ToolStripDropDownButton1_Ready.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MakeHighlightedSmsAReadyStatusToolStripMenuItem
        '
        Me.MakeHighlightedSmsAReadyStatusToolStripMenuItem.Name = "MakeHighlightedSmsAReadyStatusToolStripMenuItem"
        Me.MakeHighlightedSmsAReadyStatusToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.MakeHighlightedSmsAReadyStatusToolStripMenuItem.Text = "Change Highlighted email to 'Ready' status"
        '
        'ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem
        '
        Me.ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem.Name = "ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem"
        Me.ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem.Size = New System.Drawing.Size(324, 22)
        Me.ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem.Text = "Change all 'Error' status emails to 'Ready' status"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_test
        '
        Me.ToolStripButton_test.AutoSize = False
        Me.ToolStripButton_test.Image = CType(resources.GetObject("ToolStripButton_test.Image"), System.Drawing.Image)
        Me.ToolStripButton_test.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_test.Name = "ToolStripButton_test"
        Me.ToolStripButton_test.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_test.Text = "T&est"
        Me.ToolStripButton_test.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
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
        'Tag_Amount
        '
        Me.Tag_Amount.AutoSize = False
        Me.Tag_Amount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tag_Amount.Name = "Tag_Amount"
        Me.Tag_Amount.Size = New System.Drawing.Size(250, 51)
        Me.Tag_Amount.Text = "Tagged Amount = 0"
        Me.Tag_Amount.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'developer_label
        '
        Me.developer_label.AutoSize = True
        Me.developer_label.BackColor = System.Drawing.Color.WhiteSmoke
        Me.developer_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.developer_label.ForeColor = System.Drawing.Color.Navy
        Me.developer_label.Location = New System.Drawing.Point(664, 0)
        Me.developer_label.Name = "developer_label"
        Me.developer_label.Size = New System.Drawing.Size(147, 25)
        Me.developer_label.TabIndex = 40
        Me.developer_label.Text = "Debug Edition"
        Me.developer_label.Visible = False
        '
        'Main_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 640)
        Me.Controls.Add(Me.developer_label)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Email_List)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "106"
        Me.Text = "Pastoral Care Email Queue"
        CType(Me.Email_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Email_List As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Exit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_ReLoad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Send As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Tagall As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_UntagAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents developer_label As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownDelete As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Delete1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Delete2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Delete3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAllEmailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAllEmailsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1_Ready As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MakeHighlightedSmsAReadyStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tag_Amount As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton_test As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
End Class
