<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class X_DB_To_Load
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(X_DB_To_Load))
        Me.Church_Load = New System.Windows.Forms.ListBox()
        Me.btn_Load = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Church_Load
        '
        Me.Church_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Church_Load.FormattingEnabled = True
        Me.Church_Load.ItemHeight = 20
        Me.Church_Load.Location = New System.Drawing.Point(12, 12)
        Me.Church_Load.Name = "Church_Load"
        Me.Church_Load.Size = New System.Drawing.Size(279, 164)
        Me.Church_Load.TabIndex = 0
        '
        'btn_Load
        '
        Me.btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Load.Image = CType(resources.GetObject("btn_Load.Image"), System.Drawing.Image)
        Me.btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Load.Location = New System.Drawing.Point(181, 182)
        Me.btn_Load.Name = "btn_Load"
        Me.btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.btn_Load.TabIndex = 1
        Me.btn_Load.Text = "&Load"
        Me.btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Load.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.Image = CType(resources.GetObject("btn_cancel.Image"), System.Drawing.Image)
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_cancel.Location = New System.Drawing.Point(65, 182)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_cancel.TabIndex = 2
        Me.btn_cancel.Text = "E&xit"
        Me.btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'X_DB_To_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 231)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_Load)
        Me.Controls.Add(Me.Church_Load)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "X_DB_To_Load"
        Me.Text = "Which Church Database to Load"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Church_Load As System.Windows.Forms.ListBox
    Friend WithEvents btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
End Class
