<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Set_Dafault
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Set_Dafault))
        Me.Available_Records = New System.Windows.Forms.ListBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Retrieve = New System.Windows.Forms.Button()
        Me.Preview = New TXTextControl.TextControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Subject = New System.Windows.Forms.Label()
        Me.btn_Deactivate = New System.Windows.Forms.Button()
        Me.Default_Label = New System.Windows.Forms.Label()
        Me.btn_help = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout
        '
        'Available_Records
        '
        Me.Available_Records.ColumnWidth = 300
        Me.Available_Records.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Available_Records.FormattingEnabled = true
        Me.Available_Records.HorizontalScrollbar = true
        Me.Available_Records.ItemHeight = 16
        Me.Available_Records.Location = New System.Drawing.Point(12, 28)
        Me.Available_Records.MultiColumn = true
        Me.Available_Records.Name = "Available_Records"
        Me.Available_Records.Size = New System.Drawing.Size(851, 244)
        Me.Available_Records.TabIndex = 1
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"),System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(753, 473)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 0
        Me.btn_Cancel.Text = "&Close"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = true
        '
        'btn_Retrieve
        '
        Me.btn_Retrieve.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btn_Retrieve.Image = CType(resources.GetObject("btn_Retrieve.Image"),System.Drawing.Image)
        Me.btn_Retrieve.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Retrieve.Location = New System.Drawing.Point(637, 473)
        Me.btn_Retrieve.Name = "btn_Retrieve"
        Me.btn_Retrieve.Size = New System.Drawing.Size(110, 43)
        Me.btn_Retrieve.TabIndex = 2
        Me.btn_Retrieve.Text = "&Activate"
        Me.btn_Retrieve.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Retrieve.UseVisualStyleBackColor = true
        '
        'Preview
        '
        Me.Preview.BorderStyle = TXTextControl.BorderStyle.FixedSingle
        Me.Preview.EditMode = TXTextControl.EditMode.ReadOnly
        Me.Preview.Font = New System.Drawing.Font("Arial", 10!)
        Me.Preview.Location = New System.Drawing.Point(12, 304)
        Me.Preview.Name = "Preview"
        Me.Preview.Size = New System.Drawing.Size(851, 163)
        Me.Preview.TabIndex = 4
        Me.Preview.ViewMode = TXTextControl.ViewMode.Normal
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Available Documents"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Preview"
        '
        'Subject
        '
        Me.Subject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Subject.Location = New System.Drawing.Point(111, 277)
        Me.Subject.Name = "Subject"
        Me.Subject.Size = New System.Drawing.Size(752, 24)
        Me.Subject.TabIndex = 69
        Me.Subject.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_Deactivate
        '
        Me.btn_Deactivate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btn_Deactivate.Image = CType(resources.GetObject("btn_Deactivate.Image"),System.Drawing.Image)
        Me.btn_Deactivate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Deactivate.Location = New System.Drawing.Point(521, 473)
        Me.btn_Deactivate.Name = "btn_Deactivate"
        Me.btn_Deactivate.Size = New System.Drawing.Size(110, 43)
        Me.btn_Deactivate.TabIndex = 3
        Me.btn_Deactivate.Text = "&Deactivate"&Global.Microsoft.VisualBasic.ChrW(13)
        Me.btn_Deactivate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Deactivate.UseVisualStyleBackColor = true
        '
        'Default_Label
        '
        Me.Default_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Default_Label.ForeColor = System.Drawing.Color.Navy
        Me.Default_Label.Location = New System.Drawing.Point(452, 7)
        Me.Default_Label.Name = "Default_Label"
        Me.Default_Label.Size = New System.Drawing.Size(410, 16)
        Me.Default_Label.TabIndex = 72
        Me.Default_Label.Text = "Default"
        Me.Default_Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn_help
        '
        Me.btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btn_help.Image = CType(resources.GetObject("btn_help.Image"),System.Drawing.Image)
        Me.btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_help.Location = New System.Drawing.Point(405, 473)
        Me.btn_help.Name = "btn_help"
        Me.btn_help.Size = New System.Drawing.Size(110, 43)
        Me.btn_help.TabIndex = 4
        Me.btn_help.Text = "&Help"
        Me.btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_help.UseVisualStyleBackColor = true
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 476)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(368, 43)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "To create Signature Documents that are used here return to the Main Menu, choose "& _ 
    "Utilities then Signature Designer"
        '
        'Set_Dafault
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 528)
        Me.ControlBox = false
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btn_help)
        Me.Controls.Add(Me.Default_Label)
        Me.Controls.Add(Me.btn_Deactivate)
        Me.Controls.Add(Me.Subject)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Preview)
        Me.Controls.Add(Me.btn_Retrieve)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Available_Records)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Set_Dafault"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "286"
        Me.Text = "Choose a Default Signature Document"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Available_Records As ListBox
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_Retrieve As Button
    Friend WithEvents Preview As TXTextControl.TextControl
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Subject As Label
    Friend WithEvents btn_Deactivate As Button
    Friend WithEvents Default_Label As Label
    Friend WithEvents btn_help As Button
    Friend WithEvents Label3 As Label
End Class
