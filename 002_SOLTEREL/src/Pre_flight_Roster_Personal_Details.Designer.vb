<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_flight_Roster_Personal_Details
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_flight_Roster_Personal_Details))
        Me.date_label = New System.Windows.Forms.Label()
        Me.Name_label = New System.Windows.Forms.Label()
        Me.duty_List = New System.Windows.Forms.ListBox()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'date_label
        '
        Me.date_label.AutoSize = True
        Me.date_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_label.Location = New System.Drawing.Point(8, 14)
        Me.date_label.Name = "date_label"
        Me.date_label.Size = New System.Drawing.Size(152, 16)
        Me.date_label.TabIndex = 354
        Me.date_label.Text = "Rostered On Duties for..."
        '
        'Name_label
        '
        Me.Name_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name_label.ForeColor = System.Drawing.Color.Navy
        Me.Name_label.Location = New System.Drawing.Point(8, 35)
        Me.Name_label.Name = "Name_label"
        Me.Name_label.Size = New System.Drawing.Size(491, 16)
        Me.Name_label.TabIndex = 355
        '
        'duty_List
        '
        Me.duty_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duty_List.FormattingEnabled = True
        Me.duty_List.ItemHeight = 16
        Me.duty_List.Location = New System.Drawing.Point(11, 54)
        Me.duty_List.Name = "duty_List"
        Me.duty_List.Size = New System.Drawing.Size(497, 132)
        Me.duty_List.TabIndex = 0
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(398, 200)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 1
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Pre_flight_Roster_Personal_Details
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 251)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.duty_List)
        Me.Controls.Add(Me.Name_label)
        Me.Controls.Add(Me.date_label)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_flight_Roster_Personal_Details"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roster Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents date_label As Label
    Friend WithEvents Name_label As Label
    Friend WithEvents duty_List As ListBox
    Friend WithEvents btn_close As Button
End Class
