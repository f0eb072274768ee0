<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Absence_Review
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Absence_Review))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_stats = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.date_finish = New System.Windows.Forms.DateTimePicker()
        Me.date_start = New System.Windows.Forms.DateTimePicker()
        Me.date_list = New System.Windows.Forms.ListBox()
        Me.duty_label = New System.Windows.Forms.Label()
        Me.Person = New System.Windows.Forms.Label()
        Me.Date_Final = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(645, 480)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_stats
        '
        Me.btn_stats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_stats.Image = CType(resources.GetObject("btn_stats.Image"), System.Drawing.Image)
        Me.btn_stats.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_stats.Location = New System.Drawing.Point(529, 480)
        Me.btn_stats.Name = "btn_stats"
        Me.btn_stats.Size = New System.Drawing.Size(110, 43)
        Me.btn_stats.TabIndex = 4
        Me.btn_stats.Text = "Re Do"
        Me.btn_stats.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_stats.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(257, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 19)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "To"
        '
        'date_finish
        '
        Me.date_finish.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_finish.Location = New System.Drawing.Point(291, 56)
        Me.date_finish.Name = "date_finish"
        Me.date_finish.Size = New System.Drawing.Size(233, 22)
        Me.date_finish.TabIndex = 1
        '
        'date_start
        '
        Me.date_start.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_start.Location = New System.Drawing.Point(12, 56)
        Me.date_start.Name = "date_start"
        Me.date_start.Size = New System.Drawing.Size(233, 22)
        Me.date_start.TabIndex = 0
        '
        'date_list
        '
        Me.date_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.date_list.FormattingEnabled = True
        Me.date_list.ItemHeight = 16
        Me.date_list.Location = New System.Drawing.Point(168, 274)
        Me.date_list.Name = "date_list"
        Me.date_list.Size = New System.Drawing.Size(297, 164)
        Me.date_list.TabIndex = 167
        Me.date_list.Visible = False
        '
        'duty_label
        '
        Me.duty_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.duty_label.Location = New System.Drawing.Point(12, 31)
        Me.duty_label.Name = "duty_label"
        Me.duty_label.Size = New System.Drawing.Size(512, 16)
        Me.duty_label.TabIndex = 169
        '
        'Person
        '
        Me.Person.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Person.Location = New System.Drawing.Point(12, 9)
        Me.Person.Name = "Person"
        Me.Person.Size = New System.Drawing.Size(512, 16)
        Me.Person.TabIndex = 168
        '
        'Date_Final
        '
        Me.Date_Final.ColumnWidth = 145
        Me.Date_Final.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Final.FormattingEnabled = True
        Me.Date_Final.ItemHeight = 16
        Me.Date_Final.Location = New System.Drawing.Point(12, 86)
        Me.Date_Final.MultiColumn = True
        Me.Date_Final.Name = "Date_Final"
        Me.Date_Final.Size = New System.Drawing.Size(743, 388)
        Me.Date_Final.TabIndex = 2
        '
        'Roster_Absence_Review
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 531)
        Me.Controls.Add(Me.date_list)
        Me.Controls.Add(Me.Date_Final)
        Me.Controls.Add(Me.duty_label)
        Me.Controls.Add(Me.Person)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.date_finish)
        Me.Controls.Add(Me.date_start)
        Me.Controls.Add(Me.btn_stats)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Absence_Review"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Absence Review"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_stats As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents date_finish As System.Windows.Forms.DateTimePicker
    Friend WithEvents date_start As System.Windows.Forms.DateTimePicker
    Friend WithEvents date_list As System.Windows.Forms.ListBox
    Friend WithEvents duty_label As System.Windows.Forms.Label
    Friend WithEvents Person As System.Windows.Forms.Label
    Friend WithEvents Date_Final As System.Windows.Forms.ListBox
End Class
