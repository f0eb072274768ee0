<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Roster_Auto_Build_Progress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Auto_Build_Progress))
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.not_in_church = New System.Windows.Forms.ListBox()
        Me.not_filled_amount = New System.Windows.Forms.ListBox()
        Me.not_filled_duty = New System.Windows.Forms.ListBox()
        Me.not_filled_date = New System.Windows.Forms.ListBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.p_amount = New System.Windows.Forms.ListBox()
        Me.priority = New System.Windows.Forms.ListBox()
        Me.roster_do_do = New System.Windows.Forms.ListBox()
        Me.roster_do_find = New System.Windows.Forms.ListBox()
        Me.memory_find = New System.Windows.Forms.ListBox()
        Me.total_times_added = New System.Windows.Forms.ListBox()
        Me.available_people = New System.Windows.Forms.ListBox()
        Me.date_list = New System.Windows.Forms.ListBox()
        Me.Progress_Label = New System.Windows.Forms.Label()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(11, 17)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(490, 17)
        Me.Progress.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(387, 388)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(120, 18)
        Me.Label16.TabIndex = 396
        Me.Label16.Text = "not_in_church"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(261, 388)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 18)
        Me.Label15.TabIndex = 395
        Me.Label15.Text = "not_filled_amount"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(135, 388)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 18)
        Me.Label14.TabIndex = 394
        Me.Label14.Text = "not_filled_duty"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 388)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 18)
        Me.Label13.TabIndex = 393
        Me.Label13.Text = "not_filled_date"
        '
        'not_in_church
        '
        Me.not_in_church.FormattingEnabled = True
        Me.not_in_church.Location = New System.Drawing.Point(384, 409)
        Me.not_in_church.Name = "not_in_church"
        Me.not_in_church.Size = New System.Drawing.Size(117, 95)
        Me.not_in_church.TabIndex = 392
        '
        'not_filled_amount
        '
        Me.not_filled_amount.FormattingEnabled = True
        Me.not_filled_amount.Location = New System.Drawing.Point(261, 409)
        Me.not_filled_amount.Name = "not_filled_amount"
        Me.not_filled_amount.Size = New System.Drawing.Size(117, 95)
        Me.not_filled_amount.TabIndex = 391
        '
        'not_filled_duty
        '
        Me.not_filled_duty.FormattingEnabled = True
        Me.not_filled_duty.Location = New System.Drawing.Point(138, 409)
        Me.not_filled_duty.Name = "not_filled_duty"
        Me.not_filled_duty.Size = New System.Drawing.Size(117, 95)
        Me.not_filled_duty.TabIndex = 390
        '
        'not_filled_date
        '
        Me.not_filled_date.FormattingEnabled = True
        Me.not_filled_date.Location = New System.Drawing.Point(15, 409)
        Me.not_filled_date.Name = "not_filled_date"
        Me.not_filled_date.Size = New System.Drawing.Size(117, 95)
        Me.not_filled_date.TabIndex = 389
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(259, 260)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 18)
        Me.Label12.TabIndex = 388
        Me.Label12.Text = "P amount"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(133, 260)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 18)
        Me.Label11.TabIndex = 387
        Me.Label11.Text = "Priority"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 260)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 18)
        Me.Label10.TabIndex = 386
        Me.Label10.Text = "Roster To Do"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(511, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 18)
        Me.Label9.TabIndex = 385
        Me.Label9.Text = "Roster Do find"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(385, 105)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 18)
        Me.Label8.TabIndex = 384
        Me.Label8.Text = "Memory find"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(259, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 18)
        Me.Label7.TabIndex = 383
        Me.Label7.Text = "Total times Added"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(133, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 18)
        Me.Label6.TabIndex = 382
        Me.Label6.Text = "Available People"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 18)
        Me.Label5.TabIndex = 381
        Me.Label5.Text = "Date List"
        '
        'p_amount
        '
        Me.p_amount.FormattingEnabled = True
        Me.p_amount.Location = New System.Drawing.Point(259, 281)
        Me.p_amount.Name = "p_amount"
        Me.p_amount.Size = New System.Drawing.Size(117, 95)
        Me.p_amount.TabIndex = 380
        '
        'priority
        '
        Me.priority.FormattingEnabled = True
        Me.priority.Location = New System.Drawing.Point(136, 281)
        Me.priority.Name = "priority"
        Me.priority.Size = New System.Drawing.Size(117, 95)
        Me.priority.TabIndex = 379
        '
        'roster_do_do
        '
        Me.roster_do_do.FormattingEnabled = True
        Me.roster_do_do.Location = New System.Drawing.Point(13, 281)
        Me.roster_do_do.Name = "roster_do_do"
        Me.roster_do_do.Size = New System.Drawing.Size(117, 95)
        Me.roster_do_do.TabIndex = 378
        '
        'roster_do_find
        '
        Me.roster_do_find.FormattingEnabled = True
        Me.roster_do_find.Location = New System.Drawing.Point(507, 135)
        Me.roster_do_find.Name = "roster_do_find"
        Me.roster_do_find.Size = New System.Drawing.Size(117, 95)
        Me.roster_do_find.TabIndex = 377
        '
        'memory_find
        '
        Me.memory_find.FormattingEnabled = True
        Me.memory_find.Location = New System.Drawing.Point(384, 135)
        Me.memory_find.Name = "memory_find"
        Me.memory_find.Size = New System.Drawing.Size(117, 95)
        Me.memory_find.TabIndex = 376
        '
        'total_times_added
        '
        Me.total_times_added.FormattingEnabled = True
        Me.total_times_added.Location = New System.Drawing.Point(259, 135)
        Me.total_times_added.Name = "total_times_added"
        Me.total_times_added.Size = New System.Drawing.Size(117, 95)
        Me.total_times_added.TabIndex = 375
        '
        'available_people
        '
        Me.available_people.FormattingEnabled = True
        Me.available_people.Location = New System.Drawing.Point(136, 135)
        Me.available_people.Name = "available_people"
        Me.available_people.Size = New System.Drawing.Size(117, 95)
        Me.available_people.TabIndex = 374
        '
        'date_list
        '
        Me.date_list.FormattingEnabled = True
        Me.date_list.Location = New System.Drawing.Point(13, 135)
        Me.date_list.Name = "date_list"
        Me.date_list.Size = New System.Drawing.Size(117, 95)
        Me.date_list.TabIndex = 373
        '
        'Progress_Label
        '
        Me.Progress_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Progress_Label.Location = New System.Drawing.Point(12, 37)
        Me.Progress_Label.Name = "Progress_Label"
        Me.Progress_Label.Size = New System.Drawing.Size(489, 37)
        Me.Progress_Label.TabIndex = 397
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Enabled = False
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(508, 17)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 0
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Roster_Auto_Build_Progress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 70)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Progress_Label)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.not_in_church)
        Me.Controls.Add(Me.not_filled_amount)
        Me.Controls.Add(Me.not_filled_duty)
        Me.Controls.Add(Me.not_filled_date)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.p_amount)
        Me.Controls.Add(Me.priority)
        Me.Controls.Add(Me.roster_do_do)
        Me.Controls.Add(Me.roster_do_find)
        Me.Controls.Add(Me.memory_find)
        Me.Controls.Add(Me.total_times_added)
        Me.Controls.Add(Me.available_people)
        Me.Controls.Add(Me.date_list)
        Me.Controls.Add(Me.Progress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Auto_Build_Progress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auto Build Progress"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Progress As ProgressBar
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents not_in_church As ListBox
    Friend WithEvents not_filled_amount As ListBox
    Friend WithEvents not_filled_duty As ListBox
    Friend WithEvents not_filled_date As ListBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents p_amount As ListBox
    Friend WithEvents priority As ListBox
    Friend WithEvents roster_do_do As ListBox
    Friend WithEvents roster_do_find As ListBox
    Friend WithEvents memory_find As ListBox
    Friend WithEvents total_times_added As ListBox
    Friend WithEvents available_people As ListBox
    Friend WithEvents date_list As ListBox
    Friend WithEvents Progress_Label As Label
    Friend WithEvents btn_Cancel As Button
End Class
