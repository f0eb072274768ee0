<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roll_Kiosk2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roll_Kiosk2))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.with_att = New System.Windows.Forms.ListBox()
        Me.with_none = New System.Windows.Forms.ListBox()
        Me.Data_panel = New System.Windows.Forms.Panel()
        Me.family11 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Append_records = New System.Windows.Forms.CheckBox()
        Me.family10 = New System.Windows.Forms.Button()
        Me.family9 = New System.Windows.Forms.Button()
        Me.family8 = New System.Windows.Forms.Button()
        Me.family7 = New System.Windows.Forms.Button()
        Me.family6 = New System.Windows.Forms.Button()
        Me.family5 = New System.Windows.Forms.Button()
        Me.family4 = New System.Windows.Forms.Button()
        Me.family3 = New System.Windows.Forms.Button()
        Me.family2 = New System.Windows.Forms.Button()
        Me.family1 = New System.Windows.Forms.Button()
        Me.attendance = New System.Windows.Forms.CheckedListBox()
        Me.btn_continue = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.without_total = New System.Windows.Forms.Label()
        Me.with_total = New System.Windows.Forms.Label()
        Me.Portrait_background = New System.Windows.Forms.PictureBox()
        Me.family_portrait = New System.Windows.Forms.PictureBox()
        Me.Btn_Attach_all = New System.Windows.Forms.Button()
        Me.temp_box = New System.Windows.Forms.ListBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Data_panel.SuspendLayout()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1719, 722)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(122, 129)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(23, 646)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(410, 39)
        Me.Label3.TabIndex = 304
        Me.Label3.Text = "People WITH  attendance"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(23, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(474, 39)
        Me.Label2.TabIndex = 303
        Me.Label2.Text = "People WITHOUT attendance"
        '
        'with_att
        '
        Me.with_att.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.with_att.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.with_att.FormattingEnabled = True
        Me.with_att.ItemHeight = 72
        Me.with_att.Location = New System.Drawing.Point(27, 688)
        Me.with_att.Name = "with_att"
        Me.with_att.Size = New System.Drawing.Size(1176, 292)
        Me.with_att.TabIndex = 3
        '
        'with_none
        '
        Me.with_none.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.with_none.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.with_none.FormattingEnabled = True
        Me.with_none.ItemHeight = 72
        Me.with_none.Location = New System.Drawing.Point(27, 50)
        Me.with_none.Name = "with_none"
        Me.with_none.Size = New System.Drawing.Size(1176, 580)
        Me.with_none.TabIndex = 2
        '
        'Data_panel
        '
        Me.Data_panel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Data_panel.Controls.Add(Me.family11)
        Me.Data_panel.Controls.Add(Me.Label7)
        Me.Data_panel.Controls.Add(Me.Append_records)
        Me.Data_panel.Controls.Add(Me.family10)
        Me.Data_panel.Controls.Add(Me.family9)
        Me.Data_panel.Controls.Add(Me.family8)
        Me.Data_panel.Controls.Add(Me.family7)
        Me.Data_panel.Controls.Add(Me.family6)
        Me.Data_panel.Controls.Add(Me.family5)
        Me.Data_panel.Controls.Add(Me.family4)
        Me.Data_panel.Controls.Add(Me.family3)
        Me.Data_panel.Controls.Add(Me.family2)
        Me.Data_panel.Controls.Add(Me.family1)
        Me.Data_panel.Controls.Add(Me.attendance)
        Me.Data_panel.Enabled = False
        Me.Data_panel.Location = New System.Drawing.Point(1227, -1)
        Me.Data_panel.Name = "Data_panel"
        Me.Data_panel.Size = New System.Drawing.Size(665, 696)
        Me.Data_panel.TabIndex = 322
        '
        'family11
        '
        Me.family11.Location = New System.Drawing.Point(11, 641)
        Me.family11.Name = "family11"
        Me.family11.Size = New System.Drawing.Size(147, 42)
        Me.family11.TabIndex = 321
        Me.family11.UseVisualStyleBackColor = True
        Me.family11.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(4, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 39)
        Me.Label7.TabIndex = 320
        Me.Label7.Text = "Family"
        '
        'Append_records
        '
        Me.Append_records.AutoSize = True
        Me.Append_records.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Append_records.Location = New System.Drawing.Point(359, 3)
        Me.Append_records.Name = "Append_records"
        Me.Append_records.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Append_records.Size = New System.Drawing.Size(293, 43)
        Me.Append_records.TabIndex = 13
        Me.Append_records.Text = "Append Records"
        Me.Append_records.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Append_records.UseVisualStyleBackColor = True
        '
        'family10
        '
        Me.family10.Location = New System.Drawing.Point(11, 585)
        Me.family10.Name = "family10"
        Me.family10.Size = New System.Drawing.Size(147, 42)
        Me.family10.TabIndex = 14
        Me.family10.UseVisualStyleBackColor = True
        Me.family10.Visible = False
        '
        'family9
        '
        Me.family9.Location = New System.Drawing.Point(11, 529)
        Me.family9.Name = "family9"
        Me.family9.Size = New System.Drawing.Size(147, 42)
        Me.family9.TabIndex = 13
        Me.family9.UseVisualStyleBackColor = True
        Me.family9.Visible = False
        '
        'family8
        '
        Me.family8.Location = New System.Drawing.Point(11, 471)
        Me.family8.Name = "family8"
        Me.family8.Size = New System.Drawing.Size(147, 42)
        Me.family8.TabIndex = 12
        Me.family8.UseVisualStyleBackColor = True
        Me.family8.Visible = False
        '
        'family7
        '
        Me.family7.Location = New System.Drawing.Point(11, 414)
        Me.family7.Name = "family7"
        Me.family7.Size = New System.Drawing.Size(147, 42)
        Me.family7.TabIndex = 11
        Me.family7.UseVisualStyleBackColor = True
        Me.family7.Visible = False
        '
        'family6
        '
        Me.family6.Location = New System.Drawing.Point(11, 356)
        Me.family6.Name = "family6"
        Me.family6.Size = New System.Drawing.Size(147, 42)
        Me.family6.TabIndex = 10
        Me.family6.UseVisualStyleBackColor = True
        Me.family6.Visible = False
        '
        'family5
        '
        Me.family5.Location = New System.Drawing.Point(11, 296)
        Me.family5.Name = "family5"
        Me.family5.Size = New System.Drawing.Size(147, 42)
        Me.family5.TabIndex = 9
        Me.family5.UseVisualStyleBackColor = True
        Me.family5.Visible = False
        '
        'family4
        '
        Me.family4.Location = New System.Drawing.Point(11, 236)
        Me.family4.Name = "family4"
        Me.family4.Size = New System.Drawing.Size(147, 42)
        Me.family4.TabIndex = 8
        Me.family4.UseVisualStyleBackColor = True
        Me.family4.Visible = False
        '
        'family3
        '
        Me.family3.Location = New System.Drawing.Point(11, 179)
        Me.family3.Name = "family3"
        Me.family3.Size = New System.Drawing.Size(147, 42)
        Me.family3.TabIndex = 7
        Me.family3.UseVisualStyleBackColor = True
        Me.family3.Visible = False
        '
        'family2
        '
        Me.family2.Location = New System.Drawing.Point(11, 121)
        Me.family2.Name = "family2"
        Me.family2.Size = New System.Drawing.Size(147, 42)
        Me.family2.TabIndex = 6
        Me.family2.UseVisualStyleBackColor = True
        Me.family2.Visible = False
        '
        'family1
        '
        Me.family1.Location = New System.Drawing.Point(11, 61)
        Me.family1.Name = "family1"
        Me.family1.Size = New System.Drawing.Size(147, 42)
        Me.family1.TabIndex = 5
        Me.family1.UseVisualStyleBackColor = True
        Me.family1.Visible = False
        '
        'attendance
        '
        Me.attendance.CheckOnClick = True
        Me.attendance.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attendance.FormattingEnabled = True
        Me.attendance.Location = New System.Drawing.Point(166, 50)
        Me.attendance.Name = "attendance"
        Me.attendance.Size = New System.Drawing.Size(486, 642)
        Me.attendance.TabIndex = 4
        '
        'btn_continue
        '
        Me.btn_continue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_continue.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_continue.Image = CType(resources.GetObject("btn_continue.Image"), System.Drawing.Image)
        Me.btn_continue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_continue.Location = New System.Drawing.Point(1676, 921)
        Me.btn_continue.Name = "btn_continue"
        Me.btn_continue.Size = New System.Drawing.Size(203, 58)
        Me.btn_continue.TabIndex = 0
        Me.btn_continue.Text = "Return"
        Me.btn_continue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_continue.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(1676, 857)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(203, 58)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Full Size"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'without_total
        '
        Me.without_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.without_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.without_total.Location = New System.Drawing.Point(965, 12)
        Me.without_total.Name = "without_total"
        Me.without_total.Size = New System.Drawing.Size(236, 32)
        Me.without_total.TabIndex = 324
        Me.without_total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'with_total
        '
        Me.with_total.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.with_total.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.with_total.Location = New System.Drawing.Point(983, 646)
        Me.with_total.Name = "with_total"
        Me.with_total.Size = New System.Drawing.Size(236, 39)
        Me.with_total.TabIndex = 325
        Me.with_total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Portrait_background
        '
        Me.Portrait_background.Location = New System.Drawing.Point(1343, 778)
        Me.Portrait_background.Name = "Portrait_background"
        Me.Portrait_background.Size = New System.Drawing.Size(183, 141)
        Me.Portrait_background.TabIndex = 327
        Me.Portrait_background.TabStop = False
        Me.Portrait_background.Visible = False
        '
        'family_portrait
        '
        Me.family_portrait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.family_portrait.Cursor = System.Windows.Forms.Cursors.Hand
        Me.family_portrait.Enabled = False
        Me.family_portrait.Location = New System.Drawing.Point(1227, 701)
        Me.family_portrait.Name = "family_portrait"
        Me.family_portrait.Size = New System.Drawing.Size(434, 279)
        Me.family_portrait.TabIndex = 326
        Me.family_portrait.TabStop = False
        '
        'Btn_Attach_all
        '
        Me.Btn_Attach_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Attach_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Attach_all.Location = New System.Drawing.Point(534, 9)
        Me.Btn_Attach_all.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Attach_all.Name = "Btn_Attach_all"
        Me.Btn_Attach_all.Size = New System.Drawing.Size(140, 35)
        Me.Btn_Attach_all.TabIndex = 329
        Me.Btn_Attach_all.Text = "Attach to All"
        Me.Btn_Attach_all.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btn_Attach_all.UseVisualStyleBackColor = True
        '
        'temp_box
        '
        Me.temp_box.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.temp_box.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.temp_box.FormattingEnabled = True
        Me.temp_box.ItemHeight = 16
        Me.temp_box.Location = New System.Drawing.Point(841, 469)
        Me.temp_box.Name = "temp_box"
        Me.temp_box.Size = New System.Drawing.Size(222, 52)
        Me.temp_box.TabIndex = 330
        Me.temp_box.Visible = False
        '
        'Roll_Kiosk2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1904, 991)
        Me.Controls.Add(Me.temp_box)
        Me.Controls.Add(Me.Btn_Attach_all)
        Me.Controls.Add(Me.Portrait_background)
        Me.Controls.Add(Me.family_portrait)
        Me.Controls.Add(Me.with_total)
        Me.Controls.Add(Me.without_total)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_continue)
        Me.Controls.Add(Me.Data_panel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.with_att)
        Me.Controls.Add(Me.with_none)
        Me.Controls.Add(Me.PictureBox1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Roll_Kiosk2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Roll Kiosk"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Data_panel.ResumeLayout(False)
        Me.Data_panel.PerformLayout()
        CType(Me.Portrait_background, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.family_portrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents with_att As System.Windows.Forms.ListBox
    Friend WithEvents with_none As System.Windows.Forms.ListBox
    Friend WithEvents Data_panel As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Append_records As System.Windows.Forms.CheckBox
    Friend WithEvents family10 As System.Windows.Forms.Button
    Friend WithEvents family9 As System.Windows.Forms.Button
    Friend WithEvents family8 As System.Windows.Forms.Button
    Friend WithEvents family7 As System.Windows.Forms.Button
    Friend WithEvents family6 As System.Windows.Forms.Button
    Friend WithEvents family5 As System.Windows.Forms.Button
    Friend WithEvents family4 As System.Windows.Forms.Button
    Friend WithEvents family3 As System.Windows.Forms.Button
    Friend WithEvents family2 As System.Windows.Forms.Button
    Friend WithEvents family1 As System.Windows.Forms.Button
    Friend WithEvents attendance As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_continue As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents without_total As System.Windows.Forms.Label
    Friend WithEvents with_total As System.Windows.Forms.Label
    Friend WithEvents Portrait_background As System.Windows.Forms.PictureBox
    Friend WithEvents family_portrait As System.Windows.Forms.PictureBox
    Friend WithEvents family11 As System.Windows.Forms.Button
    Friend WithEvents Btn_Attach_all As System.Windows.Forms.Button
    Friend WithEvents temp_box As System.Windows.Forms.ListBox
End Class
