<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Import_Data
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Import_Data))
        Me.Status = New System.Windows.Forms.CheckedListBox()
        Me.Group = New System.Windows.Forms.CheckedListBox()
        Me.Ministry = New System.Windows.Forms.CheckedListBox()
        Me.Medical = New System.Windows.Forms.CheckedListBox()
        Me.Relationships = New System.Windows.Forms.CheckedListBox()
        Me.In_date = New System.Windows.Forms.CheckedListBox()
        Me.flexi = New System.Windows.Forms.CheckedListBox()
        Me.Fam_Group = New System.Windows.Forms.CheckedListBox()
        Me.Fam_Dates = New System.Windows.Forms.CheckedListBox()
        Me.title = New System.Windows.Forms.CheckedListBox()
        Me.Occupation = New System.Windows.Forms.CheckedListBox()
        Me.suburb = New System.Windows.Forms.CheckedListBox()
        Me.Btn_import = New System.Windows.Forms.Button()
        Me.Btn_Tag_all = New System.Windows.Forms.Button()
        Me.Btn_cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Flexi_description = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'Status
        '
        Me.Status.CheckOnClick = True
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(20, 74)
        Me.Status.Margin = New System.Windows.Forms.Padding(4)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(211, 106)
        Me.Status.TabIndex = 0
        '
        'Group
        '
        Me.Group.CheckOnClick = True
        Me.Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group.FormattingEnabled = True
        Me.Group.Location = New System.Drawing.Point(239, 74)
        Me.Group.Margin = New System.Windows.Forms.Padding(4)
        Me.Group.Name = "Group"
        Me.Group.Size = New System.Drawing.Size(211, 106)
        Me.Group.TabIndex = 1
        '
        'Ministry
        '
        Me.Ministry.CheckOnClick = True
        Me.Ministry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ministry.FormattingEnabled = True
        Me.Ministry.Location = New System.Drawing.Point(458, 74)
        Me.Ministry.Margin = New System.Windows.Forms.Padding(4)
        Me.Ministry.Name = "Ministry"
        Me.Ministry.Size = New System.Drawing.Size(211, 106)
        Me.Ministry.TabIndex = 2
        '
        'Medical
        '
        Me.Medical.CheckOnClick = True
        Me.Medical.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Medical.FormattingEnabled = True
        Me.Medical.Location = New System.Drawing.Point(677, 74)
        Me.Medical.Margin = New System.Windows.Forms.Padding(4)
        Me.Medical.Name = "Medical"
        Me.Medical.Size = New System.Drawing.Size(211, 106)
        Me.Medical.TabIndex = 3
        '
        'Relationships
        '
        Me.Relationships.CheckOnClick = True
        Me.Relationships.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Relationships.FormattingEnabled = True
        Me.Relationships.Location = New System.Drawing.Point(20, 211)
        Me.Relationships.Margin = New System.Windows.Forms.Padding(4)
        Me.Relationships.Name = "Relationships"
        Me.Relationships.Size = New System.Drawing.Size(211, 106)
        Me.Relationships.TabIndex = 4
        '
        'In_date
        '
        Me.In_date.CheckOnClick = True
        Me.In_date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.In_date.FormattingEnabled = True
        Me.In_date.Location = New System.Drawing.Point(239, 211)
        Me.In_date.Margin = New System.Windows.Forms.Padding(4)
        Me.In_date.Name = "In_date"
        Me.In_date.Size = New System.Drawing.Size(211, 106)
        Me.In_date.TabIndex = 5
        '
        'flexi
        '
        Me.flexi.CheckOnClick = True
        Me.flexi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flexi.FormattingEnabled = True
        Me.flexi.Location = New System.Drawing.Point(458, 211)
        Me.flexi.Margin = New System.Windows.Forms.Padding(4)
        Me.flexi.Name = "flexi"
        Me.flexi.Size = New System.Drawing.Size(211, 106)
        Me.flexi.TabIndex = 6
        '
        'Fam_Group
        '
        Me.Fam_Group.CheckOnClick = True
        Me.Fam_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Group.FormattingEnabled = True
        Me.Fam_Group.Location = New System.Drawing.Point(677, 211)
        Me.Fam_Group.Margin = New System.Windows.Forms.Padding(4)
        Me.Fam_Group.Name = "Fam_Group"
        Me.Fam_Group.Size = New System.Drawing.Size(211, 106)
        Me.Fam_Group.TabIndex = 7
        '
        'Fam_Dates
        '
        Me.Fam_Dates.CheckOnClick = True
        Me.Fam_Dates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Dates.FormattingEnabled = True
        Me.Fam_Dates.Location = New System.Drawing.Point(20, 347)
        Me.Fam_Dates.Margin = New System.Windows.Forms.Padding(4)
        Me.Fam_Dates.Name = "Fam_Dates"
        Me.Fam_Dates.Size = New System.Drawing.Size(211, 106)
        Me.Fam_Dates.TabIndex = 8
        '
        'title
        '
        Me.title.CheckOnClick = True
        Me.title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.title.FormattingEnabled = True
        Me.title.Location = New System.Drawing.Point(239, 347)
        Me.title.Margin = New System.Windows.Forms.Padding(4)
        Me.title.Name = "title"
        Me.title.Size = New System.Drawing.Size(211, 106)
        Me.title.TabIndex = 9
        '
        'Occupation
        '
        Me.Occupation.CheckOnClick = True
        Me.Occupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Occupation.FormattingEnabled = True
        Me.Occupation.Location = New System.Drawing.Point(458, 347)
        Me.Occupation.Margin = New System.Windows.Forms.Padding(4)
        Me.Occupation.Name = "Occupation"
        Me.Occupation.Size = New System.Drawing.Size(211, 106)
        Me.Occupation.TabIndex = 10
        '
        'suburb
        '
        Me.suburb.CheckOnClick = True
        Me.suburb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.suburb.FormattingEnabled = True
        Me.suburb.Location = New System.Drawing.Point(677, 347)
        Me.suburb.Margin = New System.Windows.Forms.Padding(4)
        Me.suburb.Name = "suburb"
        Me.suburb.Size = New System.Drawing.Size(211, 106)
        Me.suburb.TabIndex = 11
        '
        'Btn_import
        '
        Me.Btn_import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_import.Image = CType(resources.GetObject("Btn_import.Image"), System.Drawing.Image)
        Me.Btn_import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_import.Location = New System.Drawing.Point(659, 461)
        Me.Btn_import.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_import.Name = "Btn_import"
        Me.Btn_import.Size = New System.Drawing.Size(110, 43)
        Me.Btn_import.TabIndex = 13
        Me.Btn_import.Text = "Import"
        Me.Btn_import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_import.UseVisualStyleBackColor = True
        '
        'Btn_Tag_all
        '
        Me.Btn_Tag_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tag_all.Image = CType(resources.GetObject("Btn_Tag_all.Image"), System.Drawing.Image)
        Me.Btn_Tag_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tag_all.Location = New System.Drawing.Point(542, 461)
        Me.Btn_Tag_all.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Tag_all.Name = "Btn_Tag_all"
        Me.Btn_Tag_all.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Tag_all.TabIndex = 12
        Me.Btn_Tag_all.Text = "Tag All"
        Me.Btn_Tag_all.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tag_all.UseVisualStyleBackColor = True
        '
        'Btn_cancel
        '
        Me.Btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_cancel.Image = CType(resources.GetObject("Btn_cancel.Image"), System.Drawing.Image)
        Me.Btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_cancel.Location = New System.Drawing.Point(777, 461)
        Me.Btn_cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_cancel.Name = "Btn_cancel"
        Me.Btn_cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_cancel.TabIndex = 14
        Me.Btn_cancel.Text = "C&ancel"
        Me.Btn_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_cancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(16, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(726, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "This importing function only imports the group names, not the people attached to t" &
    "he group from the other church database."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 54)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Status"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(238, 54)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Groups"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(455, 54)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 16)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Ministry"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(674, 54)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Medical"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 191)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Relationships"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(238, 191)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 16)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Individual Dates"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(455, 191)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 16)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "Flexi Fields"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(674, 191)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 16)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Family Groups"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 327)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 16)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Family Dates"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(238, 327)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 16)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Title"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(455, 327)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 16)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "Occupation"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(674, 327)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 16)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "Suburb"
        '
        'Flexi_description
        '
        Me.Flexi_description.CheckOnClick = True
        Me.Flexi_description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flexi_description.FormattingEnabled = True
        Me.Flexi_description.Location = New System.Drawing.Point(79, 399)
        Me.Flexi_description.Margin = New System.Windows.Forms.Padding(4)
        Me.Flexi_description.Name = "Flexi_description"
        Me.Flexi_description.Size = New System.Drawing.Size(211, 106)
        Me.Flexi_description.TabIndex = 48
        Me.Flexi_description.Visible = False
        '
        'Import_Data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 511)
        Me.Controls.Add(Me.Flexi_description)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_cancel)
        Me.Controls.Add(Me.Btn_Tag_all)
        Me.Controls.Add(Me.Btn_import)
        Me.Controls.Add(Me.suburb)
        Me.Controls.Add(Me.Occupation)
        Me.Controls.Add(Me.title)
        Me.Controls.Add(Me.Fam_Dates)
        Me.Controls.Add(Me.Fam_Group)
        Me.Controls.Add(Me.flexi)
        Me.Controls.Add(Me.In_date)
        Me.Controls.Add(Me.Relationships)
        Me.Controls.Add(Me.Medical)
        Me.Controls.Add(Me.Ministry)
        Me.Controls.Add(Me.Group)
        Me.Controls.Add(Me.Status)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Import_Data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import Setups from another database"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Status As CheckedListBox
    Friend WithEvents Group As CheckedListBox
    Friend WithEvents Ministry As CheckedListBox
    Friend WithEvents Medical As CheckedListBox
    Friend WithEvents Relationships As CheckedListBox
    Friend WithEvents In_date As CheckedListBox
    Friend WithEvents flexi As CheckedListBox
    Friend WithEvents Fam_Group As CheckedListBox
    Friend WithEvents Fam_Dates As CheckedListBox
    Friend WithEvents title As CheckedListBox
    Friend WithEvents Occupation As CheckedListBox
    Friend WithEvents suburb As CheckedListBox
    Friend WithEvents Btn_import As Button
    Friend WithEvents Btn_Tag_all As Button
    Friend WithEvents Btn_cancel As Button

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Flexi_description As CheckedListBox
End Class
