Partial Class Dashboard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard))
        Me.btn_group_report.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_report.Image = CType(resources.GetObject("btn_group_report.Image"), System.Drawing.Image)
        Me.btn_group_report.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_report.Location = New System.Drawing.Point(312, 7)
        Me.btn_group_report.Name = "btn_group_report"
        Me.btn_group_report.Size = New System.Drawing.Size(96, 43)
        Me.btn_group_report.TabIndex = 9
        Me.btn_group_report.Text = "&Report"
        Me.btn_group_report.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_report.UseVisualStyleBackColor = True
        '
        'Menu12
        '
        Me.Menu12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu12.ForeColor = System.Drawing.Color.Black
        Me.Menu12.Image = CType(resources.GetObject("Menu12.Image"), System.Drawing.Image)
        Me.Menu12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu12.Location = New System.Drawing.Point(6, 430)
        Me.Menu12.Name = "Menu12"
        Me.Menu12.Size = New System.Drawing.Size(114, 39)
        Me.Menu12.TabIndex = 82
        Me.Menu12.Text = "Venue"
        Me.Menu12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu10
        '
        Me.Menu10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu10.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu10.ForeColor = System.Drawing.Color.Black
        Me.Menu10.Image = CType(resources.GetObject("Menu10.Image"), System.Drawing.Image)
        Me.Menu10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu10.Location = New System.Drawing.Point(6, 352)
        Me.Menu10.Name = "Menu10"
        Me.Menu10.Size = New System.Drawing.Size(114, 39)
        Me.Menu10.TabIndex = 80
        Me.Menu10.Text = "Library"
        Me.Menu10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu11
        '
        Me.Menu11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu11.ForeColor = System.Drawing.Color.Black
        Me.Menu11.Image = CType(resources.GetObject("Menu11.Image"), System.Drawing.Image)
        Me.Menu11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu11.Location = New System.Drawing.Point(6, 391)
        Me.Menu11.Name = "Menu11"
        Me.Menu11.Size = New System.Drawing.Size(114, 39)
        Me.Menu11.TabIndex = 81
        Me.Menu11.Text = "Registry"
        Me.Menu11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu9
        '
        Me.Menu9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu9.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu9.ForeColor = System.Drawing.Color.Black
        Me.Menu9.Image = CType(resources.GetObject("Menu9.Image"), System.Drawing.Image)
        Me.Menu9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu9.Location = New System.Drawing.Point(6, 313)
        Me.Menu9.Name = "Menu9"
        Me.Menu9.Size = New System.Drawing.Size(114, 39)
        Me.Menu9.TabIndex = 79
        Me.Menu9.Text = "Child Safe"
        Me.Menu9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu7
        '
        Me.Menu7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu7.ForeColor = System.Drawing.Color.Black
        Me.Menu7.Image = CType(resources.GetObject("Menu7.Image"), System.Drawing.Image)
        Me.Menu7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu7.Location = New System.Drawing.Point(6, 235)
        Me.Menu7.Name = "Menu7"
        Me.Menu7.Size = New System.Drawing.Size(114, 39)
        Me.Menu7.TabIndex = 77
        Me.Menu7.Text = "Weekly"
        Me.Menu7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu8
        '
        Me.Menu8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu8.ForeColor = System.Drawing.Color.Black
        Me.Menu8.Image = CType(resources.GetObject("Menu8.Image"), System.Drawing.Image)
        Me.Menu8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu8.Location = New System.Drawing.Point(6, 274)
        Me.Menu8.Name = "Menu8"
        Me.Menu8.Size = New System.Drawing.Size(114, 39)
        Me.Menu8.TabIndex = 78
        Me.Menu8.Text = "Roster"
        Me.Menu8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu6
        '
        Me.Menu6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu6.ForeColor = System.Drawing.Color.Black
        Me.Menu6.Image = CType(resources.GetObject("Menu6.Image"), System.Drawing.Image)
        Me.Menu6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu6.Location = New System.Drawing.Point(6, 196)
        Me.Menu6.Name = "Menu6"
        Me.Menu6.Size = New System.Drawing.Size(114, 39)
        Me.Menu6.TabIndex = 76
        Me.Menu6.Text = "Finance"
        Me.Menu6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu4
        '
        Me.Menu4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu4.ForeColor = System.Drawing.Color.Black
        Me.Menu4.Image = CType(resources.GetObject("Menu4.Image"), System.Drawing.Image)
        Me.Menu4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu4.Location = New System.Drawing.Point(6, 118)
        Me.Menu4.Name = "Menu4"
        Me.Menu4.Size = New System.Drawing.Size(114, 39)
        Me.Menu4.TabIndex = 74
        Me.Menu4.Text = "Groups"
        Me.Menu4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu5
        '
        Me.Menu5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu5.ForeColor = System.Drawing.Color.Black
        Me.Menu5.Image = CType(resources.GetObject("Menu5.Image"), System.Drawing.Image)
        Me.Menu5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu5.Location = New System.Drawing.Point(6, 157)
        Me.Menu5.Name = "Menu5"
        Me.Menu5.Size = New System.Drawing.Size(114, 39)
        Me.Menu5.TabIndex = 75
        Me.Menu5.Text = "Roll"
        Me.Menu5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu3
        '
        Me.Menu3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu3.ForeColor = System.Drawing.Color.Black
        Me.Menu3.Image = CType(resources.GetObject("Menu3.Image"), System.Drawing.Image)
        Me.Menu3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu3.Location = New System.Drawing.Point(6, 79)
        Me.Menu3.Name = "Menu3"
        Me.Menu3.Size = New System.Drawing.Size(114, 39)
        Me.Menu3.TabIndex = 73
        Me.Menu3.Text = "Dates"
        Me.Menu3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu1
        '
        Me.Menu1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Menu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu1.ForeColor = System.Drawing.Color.Black
        Me.Menu1.Image = CType(resources.GetObject("Menu1.Image"), System.Drawing.Image)
        Me.Menu1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu1.Location = New System.Drawing.Point(6, 1)
        Me.Menu1.Name = "Menu1"
        Me.Menu1.Size = New System.Drawing.Size(114, 39)
        Me.Menu1.TabIndex = 0
        Me.Menu1.Text = "Alerts"
        Me.Menu1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Menu2
        '
        Me.Menu2.BackColor = System.Drawing.Color.Ivory
        Me.Menu2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Menu2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu2.ForeColor = System.Drawing.Color.Black
        Me.Menu2.Image = CType(resources.GetObject("Menu2.Image"), System.Drawing.Image)
        Me.Menu2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Menu2.Location = New System.Drawing.Point(6, 40)
        Me.Menu2.Name = "Menu2"
        Me.Menu2.Size = New System.Drawing.Size(114, 39)
        Me.Menu2.TabIndex = 72
        Me.Menu2.Text = "People"
        Me.Menu2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Dashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 691)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.Program_Selection)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "Dashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "223"
        Me.Text = "Pastoral Care Dashboard"
        CType(Me.Church_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Program_Selection.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Adult_Age_Begins_at, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dates_unknown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Family_Condition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.In_Condition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Age_info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.fam_date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.In_date, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.group_total_grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.Roll_Analysis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Roll_Day_Other, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Roll_Day_Absent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Roll_Day_Event, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.Finance_Records, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.dummy_grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Att_Cat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Finance_Cat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.attend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.Loan_Current, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Loan_OverDue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.Registry_Funeral_Directors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registry_Funeral_Officiating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registry_Funeral_Location, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registry_Marriage_Officiating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registry_Marriage_Location, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registry_Commitment_officiating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registry_Commitment_locations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Registry_Commitment_type, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        CType(Me.Asset_Alert_Display, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reminder_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Conflict_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CarePlus_Cover.ResumeLayout(False)
        Me.Alert_panel.ResumeLayout(False)
        CType(Me.Alert_Names, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Alert_Displays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Alert_Displays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.Booking_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Booking_Type_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Room_Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.CarePlus_Comment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Event, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Procedure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Status, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Risk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CarePlus_Review, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
