<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wi_Fi_Error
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wi_Fi_Error))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Shutdown = New System.Windows.Forms.Button
        Me.btn_continue = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(568, 133)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btn_Shutdown
        '
        Me.btn_Shutdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Shutdown.Image = CType(resources.GetObject("btn_Shutdown.Image"), System.Drawing.Image)
        Me.btn_Shutdown.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Shutdown.Location = New System.Drawing.Point(272, 156)
        Me.btn_Shutdown.Name = "btn_Shutdown"
        Me.btn_Shutdown.Size = New System.Drawing.Size(146, 43)
        Me.btn_Shutdown.TabIndex = 1
        Me.btn_Shutdown.Text = "Forced Shutdown"
        Me.btn_Shutdown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Shutdown.UseVisualStyleBackColor = True
        '
        'btn_continue
        '
        Me.btn_continue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_continue.Image = CType(resources.GetObject("btn_continue.Image"), System.Drawing.Image)
        Me.btn_continue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_continue.Location = New System.Drawing.Point(424, 156)
        Me.btn_continue.Name = "btn_continue"
        Me.btn_continue.Size = New System.Drawing.Size(146, 43)
        Me.btn_continue.TabIndex = 0
        Me.btn_continue.Text = "Continue..."
        Me.btn_continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_continue.UseVisualStyleBackColor = True
        '
        'Wi_Fi_Error
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Shutdown)
        Me.Controls.Add(Me.btn_continue)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wi_Fi_Error"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wi-Fi Connection Issue"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Shutdown As System.Windows.Forms.Button
    Friend WithEvents btn_continue As System.Windows.Forms.Button
End Class
