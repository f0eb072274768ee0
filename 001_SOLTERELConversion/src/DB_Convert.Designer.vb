<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DB_Convert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DB_Convert))
        Me.btn_convert = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Church_Load = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_convert
        '
        Me.btn_convert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_convert.Image = CType(resources.GetObject("btn_convert.Image"), System.Drawing.Image)
        Me.btn_convert.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_convert.Location = New System.Drawing.Point(473, 118)
        Me.btn_convert.Name = "btn_convert"
        Me.btn_convert.Size = New System.Drawing.Size(110, 43)
        Me.btn_convert.TabIndex = 0
        Me.btn_convert.Text = "Convert"
        Me.btn_convert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_convert.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(357, 118)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 1
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Church_Load
        '
        Me.Church_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Church_Load.FormattingEnabled = True
        Me.Church_Load.ItemHeight = 20
        Me.Church_Load.Location = New System.Drawing.Point(12, 12)
        Me.Church_Load.Name = "Church_Load"
        Me.Church_Load.Size = New System.Drawing.Size(204, 144)
        Me.Church_Load.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(235, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 81)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Pastoral Care has up to seven completely independent databases, most churches use" & _
    " just one database which is the ‘Church 1’ position, please choose which databas" & _
    "e you wish to convert now."
        '
        'DB_Convert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(595, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Church_Load)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.btn_convert)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DB_Convert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DataBase to Convert"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_convert As Button
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents Church_Load As ListBox
    Friend WithEvents Label1 As Label
End Class
