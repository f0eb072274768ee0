<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Find_Used_By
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Find_Used_By))
        Me.Available_Members = New System.Windows.Forms.ListBox()
        Me.btn_Connect = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Available_Members
        '
        Me.Available_Members.ColumnWidth = 160
        Me.Available_Members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Members.FormattingEnabled = True
        Me.Available_Members.ItemHeight = 16
        Me.Available_Members.Location = New System.Drawing.Point(12, 11)
        Me.Available_Members.Name = "Available_Members"
        Me.Available_Members.Size = New System.Drawing.Size(273, 452)
        Me.Available_Members.TabIndex = 0
        '
        'btn_Connect
        '
        Me.btn_Connect.Enabled = False
        Me.btn_Connect.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Connect.Image = CType(resources.GetObject("btn_Connect.Image"), System.Drawing.Image)
        Me.btn_Connect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Connect.Location = New System.Drawing.Point(291, 420)
        Me.btn_Connect.Name = "btn_Connect"
        Me.btn_Connect.Size = New System.Drawing.Size(105, 43)
        Me.btn_Connect.TabIndex = 2
        Me.btn_Connect.Text = "&OK"
        Me.btn_Connect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Connect.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(291, 371)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(105, 43)
        Me.Btn_Cancel.TabIndex = 3
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Asset_Find_Used_By
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 470)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Connect)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Available_Members)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Find_Used_By"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "All people attached to an Asset"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Available_Members As System.Windows.Forms.ListBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Connect As System.Windows.Forms.Button
End Class
