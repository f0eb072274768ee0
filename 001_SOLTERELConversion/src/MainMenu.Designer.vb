<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainMenu))
        Me.btn_conversion = New System.Windows.Forms.Button()
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Path_Setting = New System.Windows.Forms.TextBox()
        Me.btn_manually = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_conversion
        '
        Me.btn_conversion.Enabled = False
        Me.btn_conversion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_conversion.Image = CType(resources.GetObject("btn_conversion.Image"), System.Drawing.Image)
        Me.btn_conversion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_conversion.Location = New System.Drawing.Point(306, 121)
        Me.btn_conversion.Name = "btn_conversion"
        Me.btn_conversion.Size = New System.Drawing.Size(110, 43)
        Me.btn_conversion.TabIndex = 0
        Me.btn_conversion.Text = "Convert"
        Me.btn_conversion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_conversion.UseVisualStyleBackColor = True
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(422, 121)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_close.TabIndex = 1
        Me.Btn_close.Text = "E&xit"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'Path_Setting
        '
        Me.Path_Setting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Path_Setting.Location = New System.Drawing.Point(14, 84)
        Me.Path_Setting.Name = "Path_Setting"
        Me.Path_Setting.Size = New System.Drawing.Size(518, 22)
        Me.Path_Setting.TabIndex = 3
        '
        'btn_manually
        '
        Me.btn_manually.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_manually.Image = CType(resources.GetObject("btn_manually.Image"), System.Drawing.Image)
        Me.btn_manually.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_manually.Location = New System.Drawing.Point(15, 12)
        Me.btn_manually.Name = "btn_manually"
        Me.btn_manually.Size = New System.Drawing.Size(179, 43)
        Me.btn_manually.TabIndex = 2
        Me.btn_manually.Text = "Manually Select Folder"
        Me.btn_manually.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_manually.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Previous versions data files Location"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(314, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 9
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(549, 176)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_manually)
        Me.Controls.Add(Me.Path_Setting)
        Me.Controls.Add(Me.Btn_close)
        Me.Controls.Add(Me.btn_conversion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pastoral Care 14 Conversion"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_conversion As Button
    Friend WithEvents Btn_close As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Path_Setting As TextBox
    Friend WithEvents btn_manually As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
