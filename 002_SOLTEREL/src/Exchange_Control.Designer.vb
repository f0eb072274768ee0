<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exchange_Control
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exchange_Control))
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Activate_Reports = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Month_in = New System.Windows.Forms.TextBox()
        Me.Alt_Margins = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(780, 380)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 2
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Activate_Reports
        '
        Me.Activate_Reports.AutoSize = True
        Me.Activate_Reports.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Activate_Reports.Location = New System.Drawing.Point(187, 12)
        Me.Activate_Reports.Name = "Activate_Reports"
        Me.Activate_Reports.Size = New System.Drawing.Size(522, 20)
        Me.Activate_Reports.TabIndex = 3
        Me.Activate_Reports.Text = "Activate Exchange Reports (You need to exit this area then renenter to access the" &
    "m)"
        Me.Activate_Reports.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(238, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(503, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "For Mobile Directory - (Portrait Directory 13) - Add Month of Release eg - March " &
    "2021"
        '
        'Month_in
        '
        Me.Month_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Month_in.Location = New System.Drawing.Point(241, 132)
        Me.Month_in.Name = "Month_in"
        Me.Month_in.Size = New System.Drawing.Size(178, 22)
        Me.Month_in.TabIndex = 5
        '
        'Alt_Margins
        '
        Me.Alt_Margins.AutoSize = True
        Me.Alt_Margins.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Alt_Margins.Location = New System.Drawing.Point(241, 62)
        Me.Alt_Margins.Name = "Alt_Margins"
        Me.Alt_Margins.Size = New System.Drawing.Size(333, 20)
        Me.Alt_Margins.TabIndex = 6
        Me.Alt_Margins.Text = "Deactivate Alternating Margins for Portrait Report 12"
        Me.Alt_Margins.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(29, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(438, 29)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Exchange Contact Directories to Make..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(312, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "EC Contact Directory Option 1 = Portrait Directory 12"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(48, 274)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(530, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "EC Contact Directory Option 2 = Portrait Directory 12 with Alternating Margins De" &
    "activated"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 302)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(824, 16)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "EC Contact Directory Option 3 = Church Booklet Directory 7 (Note - Need to print " &
    "in Booklet Format and send to Windows PDF printer driver)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(48, 330)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(516, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "EC Contact Directory Option 4 = Portrait Directory 13  (Add Release Month First " &
    "Above)"
        '
        'Exchange_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(902, 435)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Alt_Margins)
        Me.Controls.Add(Me.Month_in)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Activate_Reports)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Exchange_Control"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exchange Control"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_close As Button
    Friend WithEvents Activate_Reports As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Month_in As TextBox
    Friend WithEvents Alt_Margins As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
