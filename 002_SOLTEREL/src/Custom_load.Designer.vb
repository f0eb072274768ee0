<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Custom_load
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_load))
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.btn_Retrieve = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Available_Records = New System.Windows.Forms.ListBox()
        Me.btn_import = New System.Windows.Forms.Button()
        Me.Available_Templates = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_File_import = New System.Windows.Forms.Button()
        Me.btn_export = New System.Windows.Forms.Button()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_Clear
        '
        Me.btn_Clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.Image = CType(resources.GetObject("btn_Clear.Image"), System.Drawing.Image)
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.Location = New System.Drawing.Point(375, 482)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(110, 43)
        Me.btn_Clear.TabIndex = 4
        Me.btn_Clear.Text = "&Delete"
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.UseVisualStyleBackColor = True
        '
        'btn_Retrieve
        '
        Me.btn_Retrieve.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Retrieve.Image = CType(resources.GetObject("btn_Retrieve.Image"), System.Drawing.Image)
        Me.btn_Retrieve.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Retrieve.Location = New System.Drawing.Point(491, 482)
        Me.btn_Retrieve.Name = "btn_Retrieve"
        Me.btn_Retrieve.Size = New System.Drawing.Size(110, 43)
        Me.btn_Retrieve.TabIndex = 3
        Me.btn_Retrieve.Text = "&Load"
        Me.btn_Retrieve.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Retrieve.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(607, 482)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 16)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Available Custom Directory"
        '
        'Available_Records
        '
        Me.Available_Records.ColumnWidth = 240
        Me.Available_Records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Records.FormattingEnabled = True
        Me.Available_Records.HorizontalScrollbar = True
        Me.Available_Records.ItemHeight = 16
        Me.Available_Records.Location = New System.Drawing.Point(11, 55)
        Me.Available_Records.MultiColumn = True
        Me.Available_Records.Name = "Available_Records"
        Me.Available_Records.Size = New System.Drawing.Size(706, 276)
        Me.Available_Records.TabIndex = 0
        '
        'btn_import
        '
        Me.btn_import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_import.Image = CType(resources.GetObject("btn_import.Image"), System.Drawing.Image)
        Me.btn_import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_import.Location = New System.Drawing.Point(12, 482)
        Me.btn_import.Name = "btn_import"
        Me.btn_import.Size = New System.Drawing.Size(192, 43)
        Me.btn_import.TabIndex = 6
        Me.btn_import.Text = "Import Custom Directory"
        Me.btn_import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_import.UseVisualStyleBackColor = True
        Me.btn_import.Visible = False
        '
        'Available_Templates
        '
        Me.Available_Templates.ColumnWidth = 340
        Me.Available_Templates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Templates.FormattingEnabled = True
        Me.Available_Templates.HorizontalScrollbar = True
        Me.Available_Templates.ItemHeight = 16
        Me.Available_Templates.Location = New System.Drawing.Point(11, 356)
        Me.Available_Templates.MultiColumn = True
        Me.Available_Templates.Name = "Available_Templates"
        Me.Available_Templates.Size = New System.Drawing.Size(706, 116)
        Me.Available_Templates.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 337)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(232, 16)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Available Custom Directory templates"
        '
        'Btn_File_import
        '
        Me.Btn_File_import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_File_import.Image = CType(resources.GetObject("Btn_File_import.Image"), System.Drawing.Image)
        Me.Btn_File_import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_File_import.Location = New System.Drawing.Point(607, 6)
        Me.Btn_File_import.Name = "Btn_File_import"
        Me.Btn_File_import.Size = New System.Drawing.Size(110, 43)
        Me.Btn_File_import.TabIndex = 8
        Me.Btn_File_import.Text = "Import"
        Me.Btn_File_import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_File_import.UseVisualStyleBackColor = True
        '
        'btn_export
        '
        Me.btn_export.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_export.Image = CType(resources.GetObject("btn_export.Image"), System.Drawing.Image)
        Me.btn_export.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_export.Location = New System.Drawing.Point(491, 6)
        Me.btn_export.Name = "btn_export"
        Me.btn_export.Size = New System.Drawing.Size(110, 43)
        Me.btn_export.TabIndex = 7
        Me.btn_export.Text = "Export"
        Me.btn_export.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_export.UseVisualStyleBackColor = True
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"), System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(259, 482)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 5
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = True
        '
        'Custom_load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 536)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.btn_export)
        Me.Controls.Add(Me.Btn_File_import)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Available_Templates)
        Me.Controls.Add(Me.btn_import)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Available_Records)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.btn_Retrieve)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_load"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "100"
        Me.Text = "Custom Directory Open..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Clear As Windows.Forms.Button
    Friend WithEvents btn_Retrieve As Windows.Forms.Button
    Friend WithEvents btn_Cancel As Windows.Forms.Button
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Available_Records As Windows.Forms.ListBox
    Friend WithEvents btn_import As Windows.Forms.Button
    Friend WithEvents Available_Templates As Windows.Forms.ListBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents Btn_File_import As Windows.Forms.Button
    Friend WithEvents btn_export As Windows.Forms.Button
    Friend WithEvents btn_help As Windows.Forms.Button
End Class
