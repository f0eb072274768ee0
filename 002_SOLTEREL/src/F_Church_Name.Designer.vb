<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Church_Name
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Church_Name))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Return = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.c_name = New System.Windows.Forms.TextBox
        Me.btn_continue = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(765, 101)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'btn_Return
        '
        Me.btn_Return.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Return.Image = CType(resources.GetObject("btn_Return.Image"), System.Drawing.Image)
        Me.btn_Return.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Return.Location = New System.Drawing.Point(12, 192)
        Me.btn_Return.Name = "btn_Return"
        Me.btn_Return.Size = New System.Drawing.Size(133, 58)
        Me.btn_Return.TabIndex = 2
        Me.btn_Return.Text = "Back"
        Me.btn_Return.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Return.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(67, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Church Name:"
        '
        'c_name
        '
        Me.c_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_name.Location = New System.Drawing.Point(70, 143)
        Me.c_name.MaxLength = 80
        Me.c_name.Name = "c_name"
        Me.c_name.Size = New System.Drawing.Size(634, 26)
        Me.c_name.TabIndex = 0
        '
        'btn_continue
        '
        Me.btn_continue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_continue.Image = CType(resources.GetObject("btn_continue.Image"), System.Drawing.Image)
        Me.btn_continue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_continue.Location = New System.Drawing.Point(624, 192)
        Me.btn_continue.Name = "btn_continue"
        Me.btn_continue.Size = New System.Drawing.Size(133, 58)
        Me.btn_continue.TabIndex = 1
        Me.btn_continue.Text = "Con&tinue"
        Me.btn_continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_continue.UseVisualStyleBackColor = True
        '
        'F_Church_Name
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_continue)
        Me.Controls.Add(Me.c_name)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btn_Return)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_Church_Name"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Church Name To Register"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Return As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents c_name As System.Windows.Forms.TextBox
    Friend WithEvents btn_continue As System.Windows.Forms.Button
End Class
