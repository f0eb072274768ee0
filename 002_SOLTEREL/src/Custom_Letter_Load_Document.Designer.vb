<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Letter_Load_Document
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Letter_Load_Document))
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.btn_Retrieve = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Available_Records = New System.Windows.Forms.ListBox()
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
        Me.btn_Clear.TabIndex = 3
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
        Me.btn_Retrieve.TabIndex = 1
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
        Me.Label1.Location = New System.Drawing.Point(8, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 16)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Available Custom Letters"
        '
        'Available_Records
        '
        Me.Available_Records.ColumnWidth = 240
        Me.Available_Records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Records.FormattingEnabled = True
        Me.Available_Records.HorizontalScrollbar = True
        Me.Available_Records.ItemHeight = 16
        Me.Available_Records.Location = New System.Drawing.Point(11, 24)
        Me.Available_Records.MultiColumn = True
        Me.Available_Records.Name = "Available_Records"
        Me.Available_Records.Size = New System.Drawing.Size(706, 452)
        Me.Available_Records.TabIndex = 0
        '
        'Custom_Letter_Load_Document
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 536)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Available_Records)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.btn_Retrieve)
        Me.Controls.Add(Me.btn_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Custom_Letter_Load_Document"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Letter Load..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Clear As System.Windows.Forms.Button
    Friend WithEvents btn_Retrieve As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Available_Records As ListBox
End Class
