<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class USB_Deployment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(USB_Deployment))
        Me.btn_deploy = New System.Windows.Forms.Button()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Drive_List = New System.Windows.Forms.ListBox()
        Me.Dot_Net = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.church_selection = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Chk_Portraits = New System.Windows.Forms.CheckBox()
        Me.Chk_Notes = New System.Windows.Forms.CheckBox()
        Me.opt_auto = New System.Windows.Forms.RadioButton()
        Me.opt_manual = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.deploy_data = New System.Windows.Forms.RadioButton()
        Me.deploy_all = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_deploy
        '
        Me.btn_deploy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_deploy.Image = CType(resources.GetObject("btn_deploy.Image"), System.Drawing.Image)
        Me.btn_deploy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_deploy.Location = New System.Drawing.Point(317, 262)
        Me.btn_deploy.Name = "btn_deploy"
        Me.btn_deploy.Size = New System.Drawing.Size(110, 43)
        Me.btn_deploy.TabIndex = 10
        Me.btn_deploy.Text = "Deploy"
        Me.btn_deploy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_deploy.UseVisualStyleBackColor = True
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(317, 311)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 9
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Drive_List
        '
        Me.Drive_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Drive_List.FormattingEnabled = True
        Me.Drive_List.ItemHeight = 16
        Me.Drive_List.Location = New System.Drawing.Point(29, 139)
        Me.Drive_List.Name = "Drive_List"
        Me.Drive_List.Size = New System.Drawing.Size(233, 68)
        Me.Drive_List.TabIndex = 4
        '
        'Dot_Net
        '
        Me.Dot_Net.AutoSize = True
        Me.Dot_Net.Checked = True
        Me.Dot_Net.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Dot_Net.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dot_Net.Location = New System.Drawing.Point(29, 360)
        Me.Dot_Net.Name = "Dot_Net"
        Me.Dot_Net.Size = New System.Drawing.Size(189, 20)
        Me.Dot_Net.TabIndex = 6
        Me.Dot_Net.Text = "Deploy ...... Dot Net on USB"
        Me.Dot_Net.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(317, 164)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 43)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Specs"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(317, 213)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 11
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "USB Flash Drive to Deploy to..."
        '
        'church_selection
        '
        Me.church_selection.CheckOnClick = True
        Me.church_selection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.church_selection.FormattingEnabled = True
        Me.church_selection.Location = New System.Drawing.Point(29, 231)
        Me.church_selection.Name = "church_selection"
        Me.church_selection.Size = New System.Drawing.Size(233, 123)
        Me.church_selection.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(26, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Church DataBase to Deploy"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(287, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Deploy with Family Database..."
        '
        'Chk_Portraits
        '
        Me.Chk_Portraits.AutoSize = True
        Me.Chk_Portraits.Checked = True
        Me.Chk_Portraits.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Portraits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Portraits.Location = New System.Drawing.Point(322, 138)
        Me.Chk_Portraits.Name = "Chk_Portraits"
        Me.Chk_Portraits.Size = New System.Drawing.Size(119, 20)
        Me.Chk_Portraits.TabIndex = 8
        Me.Chk_Portraits.Text = "Family Portraits"
        Me.Chk_Portraits.UseVisualStyleBackColor = True
        '
        'Chk_Notes
        '
        Me.Chk_Notes.AutoSize = True
        Me.Chk_Notes.Checked = True
        Me.Chk_Notes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chk_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Notes.Location = New System.Drawing.Point(322, 113)
        Me.Chk_Notes.Name = "Chk_Notes"
        Me.Chk_Notes.Size = New System.Drawing.Size(106, 20)
        Me.Chk_Notes.TabIndex = 7
        Me.Chk_Notes.Text = "Family Notes"
        Me.Chk_Notes.UseVisualStyleBackColor = True
        '
        'opt_auto
        '
        Me.opt_auto.AutoSize = True
        Me.opt_auto.Checked = True
        Me.opt_auto.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_auto.Location = New System.Drawing.Point(29, 113)
        Me.opt_auto.Name = "opt_auto"
        Me.opt_auto.Size = New System.Drawing.Size(95, 20)
        Me.opt_auto.TabIndex = 2
        Me.opt_auto.TabStop = True
        Me.opt_auto.Text = "Auto Detect"
        Me.opt_auto.UseVisualStyleBackColor = True
        '
        'opt_manual
        '
        Me.opt_manual.AutoSize = True
        Me.opt_manual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_manual.Location = New System.Drawing.Point(133, 113)
        Me.opt_manual.Name = "opt_manual"
        Me.opt_manual.Size = New System.Drawing.Size(129, 20)
        Me.opt_manual.TabIndex = 3
        Me.opt_manual.Text = "Manual Selection"
        Me.opt_manual.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.deploy_data)
        Me.Panel1.Controls.Add(Me.deploy_all)
        Me.Panel1.Location = New System.Drawing.Point(23, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(448, 34)
        Me.Panel1.TabIndex = 24
        '
        'deploy_data
        '
        Me.deploy_data.AutoSize = True
        Me.deploy_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deploy_data.Location = New System.Drawing.Point(267, 11)
        Me.deploy_data.Name = "deploy_data"
        Me.deploy_data.Size = New System.Drawing.Size(164, 20)
        Me.deploy_data.TabIndex = 1
        Me.deploy_data.Text = "Deploy Data Files Only"
        Me.deploy_data.UseVisualStyleBackColor = True
        '
        'deploy_all
        '
        Me.deploy_all.AutoSize = True
        Me.deploy_all.Checked = True
        Me.deploy_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deploy_all.Location = New System.Drawing.Point(6, 11)
        Me.deploy_all.Name = "deploy_all"
        Me.deploy_all.Size = New System.Drawing.Size(201, 20)
        Me.deploy_all.TabIndex = 0
        Me.deploy_all.TabStop = True
        Me.deploy_all.Text = "Deploy Program && Data Files"
        Me.deploy_all.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(500, 392)
        Me.ShapeContainer1.TabIndex = 25
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 23
        Me.LineShape1.X2 = 474
        Me.LineShape1.Y1 = 63
        Me.LineShape1.Y2 = 63
        '
        'USB_Deployment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 392)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.opt_manual)
        Me.Controls.Add(Me.opt_auto)
        Me.Controls.Add(Me.Chk_Portraits)
        Me.Controls.Add(Me.Chk_Notes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.church_selection)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.btn_deploy)
        Me.Controls.Add(Me.Dot_Net)
        Me.Controls.Add(Me.Drive_List)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "USB_Deployment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "3"
        Me.Text = "USB Deployment"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_deploy As Button
    Friend WithEvents btn_close As Button
    Friend WithEvents Drive_List As ListBox
    Friend WithEvents Dot_Net As CheckBox
    Friend WithEvents Button1 As Button
    Friend WithEvents btn_help As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents church_selection As CheckedListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Chk_Portraits As CheckBox
    Friend WithEvents Chk_Notes As CheckBox
    Friend WithEvents opt_auto As RadioButton
    Friend WithEvents opt_manual As RadioButton
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents FolderBrowserDialog2 As FolderBrowserDialog
    Friend WithEvents Panel1 As Panel
    Friend WithEvents deploy_data As RadioButton
    Friend WithEvents deploy_all As RadioButton
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
