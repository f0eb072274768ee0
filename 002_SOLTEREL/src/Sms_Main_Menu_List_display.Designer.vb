<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sms_Main_Menu_List_display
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sms_Main_Menu_List_display))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.members = New System.Windows.Forms.ListBox()
        Me.list_name = New System.Windows.Forms.Label()
        Me.record_no = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(671, 423)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'members
        '
        Me.members.ColumnWidth = 192
        Me.members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.members.FormattingEnabled = True
        Me.members.ItemHeight = 16
        Me.members.Location = New System.Drawing.Point(12, 29)
        Me.members.MultiColumn = True
        Me.members.Name = "members"
        Me.members.Size = New System.Drawing.Size(768, 388)
        Me.members.TabIndex = 0
        '
        'list_name
        '
        Me.list_name.AutoSize = True
        Me.list_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.list_name.Location = New System.Drawing.Point(12, 9)
        Me.list_name.Name = "list_name"
        Me.list_name.Size = New System.Drawing.Size(49, 16)
        Me.list_name.TabIndex = 49
        Me.list_name.Text = "Label1"
        '
        'record_no
        '
        Me.record_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.record_no.Location = New System.Drawing.Point(539, 8)
        Me.record_no.Name = "record_no"
        Me.record_no.Size = New System.Drawing.Size(241, 17)
        Me.record_no.TabIndex = 50
        Me.record_no.Text = "Label1"
        Me.record_no.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Sms_Main_Menu_List_display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 472)
        Me.Controls.Add(Me.record_no)
        Me.Controls.Add(Me.list_name)
        Me.Controls.Add(Me.members)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sms_Main_Menu_List_display"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS List Members"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents members As System.Windows.Forms.ListBox
    Friend WithEvents list_name As System.Windows.Forms.Label
    Friend WithEvents record_no As System.Windows.Forms.Label
End Class
