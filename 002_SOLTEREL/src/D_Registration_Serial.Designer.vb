<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class D_Registration_Serial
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(D_Registration_Serial))
        Me.btn_Return = New System.Windows.Forms.Button()
        Me.serial = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_continue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_Return
        '
        Me.btn_Return.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Return.Image = CType(resources.GetObject("btn_Return.Image"), System.Drawing.Image)
        Me.btn_Return.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Return.Location = New System.Drawing.Point(12, 194)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(133, 58)
        Me.btn_Return.TabIndex = 2
        Me.btn_Return.Text = "Back"
        Me.btn_Return.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Return.UseVisualStyleBackColor = True
        '
        'serial
        '
        Me.serial.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.serial.Location = New System.Drawing.Point(197, 69)
        Me.serial.Name = "serial"
        Me.serial.Size = New System.Drawing.Size(226, 26)
        Me.serial.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(37, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 25)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Enter the Pastoral Care serial number provided to you by email after purchasing t" & _
    "he program"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(194, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Serial Number:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(95, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(451, 55)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'btn_continue
        '
        Me.btn_continue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_continue.Image = CType(resources.GetObject("btn_continue.Image"), System.Drawing.Image)
        Me.btn_continue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_continue.Location = New System.Drawing.Point(476, 194)
        Me.btn_continue.Name = "btn_continue"
        Me.btn_continue.Size = New System.Drawing.Size(133, 58)
        Me.btn_continue.TabIndex = 1
        Me.btn_continue.Text = "Con&tinue"
        Me.btn_continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_continue.UseVisualStyleBackColor = True
        '
        'D_Registration_Serial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(621, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_continue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.serial)
        Me.Controls.Add(Me.btn_Return)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "D_Registration_Serial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration Serial Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Return As System.Windows.Forms.Button
    Friend WithEvents serial As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_continue As System.Windows.Forms.Button
End Class
