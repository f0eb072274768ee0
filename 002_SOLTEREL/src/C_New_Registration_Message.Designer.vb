<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class C_New_Registration_Message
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(C_New_Registration_Message))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Return = New System.Windows.Forms.Button
        Me.btn_continue = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(764, 156)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btn_Return
        '
        Me.btn_Return.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Return.Image = CType(resources.GetObject("btn_Return.Image"), System.Drawing.Image)
        Me.btn_Return.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Return.Location = New System.Drawing.Point(12, 231)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(133, 58)
        Me.btn_Return.TabIndex = 1
        Me.btn_Return.Text = "Back"
        Me.btn_Return.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Return.UseVisualStyleBackColor = True
        '
        'btn_continue
        '
        Me.btn_continue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_continue.Image = CType(resources.GetObject("btn_continue.Image"), System.Drawing.Image)
        Me.btn_continue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_continue.Location = New System.Drawing.Point(641, 231)
        Me.btn_continue.Name = "btn_continue"
        Me.btn_continue.Size = New System.Drawing.Size(133, 58)
        Me.btn_continue.TabIndex = 0
        Me.btn_continue.Text = "Con&tinue"
        Me.btn_continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_continue.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(764, 40)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "You have chosen the ‘Create Registration’ option. This option is for the church " & _
            "who has not created a registration before and has not received their permanent re" & _
            "gistration key. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'C_New_Registration_Message
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 306)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_continue)
        Me.Controls.Add(Me.btn_Return)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "C_New_Registration_Message"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Registration"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Return As System.Windows.Forms.Button
    Friend WithEvents btn_continue As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
