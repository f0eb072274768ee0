<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Import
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Import))
        Me.Export_list = New System.Windows.Forms.CheckedListBox()
        Me.Dr = New System.Windows.Forms.Label()
        Me.rp = New System.Windows.Forms.Label()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_File_import = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Export_list
        '
        Me.Export_list.CheckOnClick = True
        Me.Export_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Export_list.FormattingEnabled = True
        Me.Export_list.Location = New System.Drawing.Point(13, 85)
        Me.Export_list.Name = "Export_list"
        Me.Export_list.Size = New System.Drawing.Size(408, 361)
        Me.Export_list.TabIndex = 0
        '
        'Dr
        '
        Me.Dr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dr.Location = New System.Drawing.Point(10, 9)
        Me.Dr.Name = "Dr"
        Me.Dr.Size = New System.Drawing.Size(418, 81)
        Me.Dr.TabIndex = 2
        Me.Dr.Text = resources.GetString("Dr.Text")
        Me.Dr.Visible = False
        '
        'rp
        '
        Me.rp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rp.Location = New System.Drawing.Point(10, 9)
        Me.rp.Name = "rp"
        Me.rp.Size = New System.Drawing.Size(418, 73)
        Me.rp.TabIndex = 3
        Me.rp.Text = resources.GetString("rp.Text")
        Me.rp.Visible = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(195, 452)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_File_import
        '
        Me.Btn_File_import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_File_import.Image = CType(resources.GetObject("Btn_File_import.Image"), System.Drawing.Image)
        Me.Btn_File_import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_File_import.Location = New System.Drawing.Point(311, 452)
        Me.Btn_File_import.Name = "Btn_File_import"
        Me.Btn_File_import.Size = New System.Drawing.Size(110, 43)
        Me.Btn_File_import.TabIndex = 1
        Me.Btn_File_import.Text = "Import"
        Me.Btn_File_import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_File_import.UseVisualStyleBackColor = True
        '
        'Custom_Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 504)
        Me.Controls.Add(Me.Export_list)
        Me.Controls.Add(Me.Btn_File_import)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.rp)
        Me.Controls.Add(Me.Dr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Import"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Export_list As CheckedListBox
    Friend WithEvents Dr As Label
    Friend WithEvents rp As Label
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents Btn_File_import As Button
End Class
