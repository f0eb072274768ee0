<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sms_Retrieve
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sms_Retrieve))
        Me.Available_Records = New System.Windows.Forms.ListBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Retrieve = New System.Windows.Forms.Button()
        Me.Preview = New TXTextControl.TextControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Clear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Available_Records
        '
        Me.Available_Records.ColumnWidth = 300
        Me.Available_Records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Records.FormattingEnabled = True
        Me.Available_Records.HorizontalScrollbar = True
        Me.Available_Records.ItemHeight = 16
        Me.Available_Records.Location = New System.Drawing.Point(12, 28)
        Me.Available_Records.MultiColumn = True
        Me.Available_Records.Name = "Available_Records"
        Me.Available_Records.Size = New System.Drawing.Size(851, 324)
        Me.Available_Records.TabIndex = 0
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(753, 477)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Retrieve
        '
        Me.btn_Retrieve.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Retrieve.Image = CType(resources.GetObject("btn_Retrieve.Image"), System.Drawing.Image)
        Me.btn_Retrieve.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Retrieve.Location = New System.Drawing.Point(637, 477)
        Me.btn_Retrieve.Name = "btn_Retrieve"
        Me.btn_Retrieve.Size = New System.Drawing.Size(110, 43)
        Me.btn_Retrieve.TabIndex = 3
        Me.btn_Retrieve.Text = "Retrieve"
        Me.btn_Retrieve.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Retrieve.UseVisualStyleBackColor = True
        '
        'Preview
        '
        Me.Preview.EditMode = TXTextControl.EditMode.ReadOnly
        Me.Preview.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Preview.Location = New System.Drawing.Point(11, 380)
        Me.Preview.Name = "Preview"
        Me.Preview.Size = New System.Drawing.Size(851, 91)
        Me.Preview.TabIndex = 1
        Me.Preview.ViewMode = TXTextControl.ViewMode.Normal
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 16)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Available SMS Messages"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 361)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Preview"
        '
        'btn_Clear
        '
        Me.btn_Clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.Image = CType(resources.GetObject("btn_Clear.Image"), System.Drawing.Image)
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.Location = New System.Drawing.Point(521, 477)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(110, 43)
        Me.btn_Clear.TabIndex = 4
        Me.btn_Clear.Text = "&Delete"
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.UseVisualStyleBackColor = True
        '
        'Sms_Retrieve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 528)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Preview)
        Me.Controls.Add(Me.btn_Retrieve)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Available_Records)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sms_Retrieve"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve SMS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Available_Records As ListBox
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_Retrieve As Button
    Friend WithEvents Preview As TXTextControl.TextControl
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btn_Clear As Button
End Class
