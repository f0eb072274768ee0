<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_Team_Members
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_Team_Members))
		Me.Visit_Team = New System.Windows.Forms.CheckedListBox()
		Me.Btn_Cancel = New System.Windows.Forms.Button()
		Me.Btn_ok = New System.Windows.Forms.Button()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Page_break = New System.Windows.Forms.CheckBox()
		Me.SuspendLayout()
		'
		'Visit_Team
		'
		Me.Visit_Team.CheckOnClick = True
		Me.Visit_Team.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Visit_Team.FormattingEnabled = True
		Me.Visit_Team.Location = New System.Drawing.Point(15, 27)
		Me.Visit_Team.Name = "Visit_Team"
		Me.Visit_Team.Size = New System.Drawing.Size(314, 344)
		Me.Visit_Team.TabIndex = 0
		'
		'Btn_Cancel
		'
		Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
		Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Btn_Cancel.Location = New System.Drawing.Point(103, 400)
		Me.Btn_Cancel.Name = "Btn_Cancel"
		Me.Btn_Cancel.Size = New System.Drawing.Size(110, 42)
		Me.Btn_Cancel.TabIndex = 3
		Me.Btn_Cancel.Text = "C&ancel"
		Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btn_Cancel.UseVisualStyleBackColor = True
		'
		'Btn_ok
		'
		Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
		Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.Btn_ok.Location = New System.Drawing.Point(219, 400)
		Me.Btn_ok.Name = "Btn_ok"
		Me.Btn_ok.Size = New System.Drawing.Size(110, 42)
		Me.Btn_ok.TabIndex = 2
		Me.Btn_ok.Text = "Con&tinue"
		Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.Btn_ok.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(12, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(111, 16)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "Available Teams"
		'
		'Page_break
		'
		Me.Page_break.AutoSize = True
		Me.Page_break.Checked = True
		Me.Page_break.CheckState = System.Windows.Forms.CheckState.Checked
		Me.Page_break.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Page_break.Location = New System.Drawing.Point(15, 377)
		Me.Page_break.Name = "Page_break"
		Me.Page_break.Size = New System.Drawing.Size(234, 20)
		Me.Page_break.TabIndex = 1
		Me.Page_break.Text = "Allow Page Break between Teams"
		Me.Page_break.UseVisualStyleBackColor = True
		Me.Page_break.Visible = False
		'
		'Pre_Flight_Team_Members
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(345, 450)
		Me.ControlBox = False
		Me.Controls.Add(Me.Page_break)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Btn_Cancel)
		Me.Controls.Add(Me.Btn_ok)
		Me.Controls.Add(Me.Visit_Team)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Pre_Flight_Team_Members"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Report Option"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Visit_Team As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Page_break As System.Windows.Forms.CheckBox
End Class
