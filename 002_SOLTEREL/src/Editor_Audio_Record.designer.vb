<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Audio_Record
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Audio_Record))
        Me.Btn_Record = New System.Windows.Forms.Button
        Me.btn_Stop = New System.Windows.Forms.Button
        Me.Audio_Description = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btn_close = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Btn_Play = New System.Windows.Forms.Button
        Me.Btn_Save = New System.Windows.Forms.Button
        Me.ServiceController1 = New System.ServiceProcess.ServiceController
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Record
        '
        Me.Btn_Record.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Record.Image = CType(resources.GetObject("Btn_Record.Image"), System.Drawing.Image)
        Me.Btn_Record.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Record.Location = New System.Drawing.Point(15, 48)
        Me.Btn_Record.Name = "Btn_Record"
        Me.Btn_Record.Size = New System.Drawing.Size(99, 43)
        Me.Btn_Record.TabIndex = 0
        Me.Btn_Record.Text = "Record"
        Me.Btn_Record.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Record.UseVisualStyleBackColor = True
        '
        'btn_Stop
        '
        Me.btn_Stop.Enabled = False
        Me.btn_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Stop.Image = CType(resources.GetObject("btn_Stop.Image"), System.Drawing.Image)
        Me.btn_Stop.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Stop.Location = New System.Drawing.Point(120, 48)
        Me.btn_Stop.Name = "btn_Stop"
        Me.btn_Stop.Size = New System.Drawing.Size(99, 43)
        Me.btn_Stop.TabIndex = 1
        Me.btn_Stop.Text = "Stop"
        Me.btn_Stop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Stop.UseVisualStyleBackColor = True
        '
        'Audio_Description
        '
        Me.Audio_Description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Audio_Description.Location = New System.Drawing.Point(130, 3)
        Me.Audio_Description.MaxLength = 40
        Me.Audio_Description.Name = "Audio_Description"
        Me.Audio_Description.Size = New System.Drawing.Size(293, 22)
        Me.Audio_Description.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 16)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "Audio Description"
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(330, 148)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(99, 43)
        Me.btn_close.TabIndex = 6
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(225, 148)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(99, 43)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Btn_Play
        '
        Me.Btn_Play.Enabled = False
        Me.Btn_Play.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Play.Image = CType(resources.GetObject("Btn_Play.Image"), System.Drawing.Image)
        Me.Btn_Play.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Play.Location = New System.Drawing.Point(225, 48)
        Me.Btn_Play.Name = "Btn_Play"
        Me.Btn_Play.Size = New System.Drawing.Size(99, 43)
        Me.Btn_Play.TabIndex = 2
        Me.Btn_Play.Text = "Play"
        Me.Btn_Play.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Play.UseVisualStyleBackColor = True
        '
        'Btn_Save
        '
        Me.Btn_Save.Enabled = False
        Me.Btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Save.Image = CType(resources.GetObject("Btn_Save.Image"), System.Drawing.Image)
        Me.Btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Save.Location = New System.Drawing.Point(330, 48)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(99, 43)
        Me.Btn_Save.TabIndex = 3
        Me.Btn_Save.Text = "Save"
        Me.Btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Audio_Description)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(5, 107)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(433, 33)
        Me.Panel2.TabIndex = 157
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 16)
        Me.Label1.TabIndex = 159
        Me.Label1.Text = "Now Recording"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 28)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(413, 12)
        Me.ProgressBar1.TabIndex = 161
        '
        'Editor_Audio_Record
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 199)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Btn_Play)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btn_Stop)
        Me.Controls.Add(Me.Btn_Record)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Audio_Record"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "42"
        Me.Text = "Audio Note Recorder"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Record As System.Windows.Forms.Button
    Friend WithEvents btn_Stop As System.Windows.Forms.Button
    Friend WithEvents Audio_Description As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Btn_Play As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents ServiceController1 As System.ServiceProcess.ServiceController
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
End Class
