<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Getting_started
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Getting_started))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_previous = New System.Windows.Forms.Button()
        Me.btn_new = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Documents = New System.Windows.Forms.ListBox()
        Me.Btn_open = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btn_Upgrade = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(466, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Choose the appropiate option to find out more about Getting Started..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(449, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Welcome to Pastoral Care"
        '
        'btn_previous
        '
        Me.btn_previous.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_previous.Image = CType(resources.GetObject("btn_previous.Image"), System.Drawing.Image)
        Me.btn_previous.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_previous.Location = New System.Drawing.Point(349, 77)
        Me.btn_previous.Name = "btn_previous"
        Me.btn_previous.Size = New System.Drawing.Size(155, 56)
        Me.btn_previous.TabIndex = 1
        Me.btn_previous.Text = "Previous User "
        Me.btn_previous.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_previous.UseVisualStyleBackColor = True
        '
        'btn_new
        '
        Me.btn_new.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_new.Image = CType(resources.GetObject("btn_new.Image"), System.Drawing.Image)
        Me.btn_new.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_new.Location = New System.Drawing.Point(188, 77)
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Size = New System.Drawing.Size(155, 56)
        Me.btn_new.TabIndex = 0
        Me.btn_new.Text = "New User"
        Me.btn_new.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_new.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(18, 422)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox1.Size = New System.Drawing.Size(295, 20)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Display this Window on Pastoral Care Startup"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(349, 403)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(155, 56)
        Me.Btn_close.TabIndex = 2
        Me.Btn_close.Text = "&Close"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(18, 174)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(309, 36)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "For users needing to upgrade a previous version's data press the Upgrade Data but" & _
    "ton."
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(21, 146)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(476, 2)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 254)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(449, 22)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Important Documents to read..."
        '
        'Documents
        '
        Me.Documents.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Documents.FormattingEnabled = True
        Me.Documents.ItemHeight = 20
        Me.Documents.Location = New System.Drawing.Point(21, 284)
        Me.Documents.Name = "Documents"
        Me.Documents.Size = New System.Drawing.Size(322, 84)
        Me.Documents.TabIndex = 7
        '
        'Btn_open
        '
        Me.Btn_open.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_open.Image = CType(resources.GetObject("Btn_open.Image"), System.Drawing.Image)
        Me.Btn_open.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_open.Location = New System.Drawing.Point(349, 284)
        Me.Btn_open.Name = "Btn_open"
        Me.Btn_open.Size = New System.Drawing.Size(155, 56)
        Me.Btn_open.TabIndex = 8
        Me.Btn_open.Text = "Open Document"
        Me.Btn_open.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_open.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(20, 384)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(476, 2)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(20, 243)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(476, 2)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        '
        'btn_Upgrade
        '
        Me.btn_Upgrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Upgrade.Image = CType(resources.GetObject("btn_Upgrade.Image"), System.Drawing.Image)
        Me.btn_Upgrade.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Upgrade.Location = New System.Drawing.Point(349, 165)
        Me.btn_Upgrade.Name = "btn_Upgrade"
        Me.btn_Upgrade.Size = New System.Drawing.Size(155, 56)
        Me.btn_Upgrade.TabIndex = 11
        Me.btn_Upgrade.Text = "Upgrade Data"
        Me.btn_Upgrade.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Upgrade.UseVisualStyleBackColor = True
        '
        'Getting_started
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(516, 469)
        Me.Controls.Add(Me.btn_Upgrade)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Btn_open)
        Me.Controls.Add(Me.Documents)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Btn_close)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btn_previous)
        Me.Controls.Add(Me.btn_new)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Getting_started"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Getting Started"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_previous As System.Windows.Forms.Button
    Friend WithEvents btn_new As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_close As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Documents As System.Windows.Forms.ListBox
    Friend WithEvents Btn_open As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Upgrade As System.Windows.Forms.Button
End Class
