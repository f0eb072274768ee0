<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Tag_Group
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Tag_Group))
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.Btn_Find_People = New System.Windows.Forms.Button()
        Me.btn_Compliance = New System.Windows.Forms.Button()
        Me.btn_warranty = New System.Windows.Forms.Button()
        Me.Btn_acquisition = New System.Windows.Forms.Button()
        Me.Asset_Compliance = New System.Windows.Forms.TextBox()
        Me.Asset_Warranty = New System.Windows.Forms.TextBox()
        Me.Asset_Aquisition = New System.Windows.Forms.TextBox()
        Me.Btn_Add_Location = New System.Windows.Forms.Button()
        Me.Btn_Add_Status = New System.Windows.Forms.Button()
        Me.Btn_Add_Category = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Asset_Location = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Asset_Status = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Asset_Used_By = New System.Windows.Forms.TextBox()
        Me.Asset_Category = New System.Windows.Forms.ComboBox()
        Me.Asset_Date = New System.Windows.Forms.TextBox()
        Me.Btn_Added = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(56, 285)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 10
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(172, 285)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 9
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'btn_Ok
        '
        Me.btn_Ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Ok.Image = CType(resources.GetObject("btn_Ok.Image"), System.Drawing.Image)
        Me.btn_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Ok.Location = New System.Drawing.Point(288, 285)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(110, 43)
        Me.btn_Ok.TabIndex = 8
        Me.btn_Ok.Text = "&OK"
        Me.btn_Ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Ok.UseVisualStyleBackColor = True
        '
        'Btn_Find_People
        '
        Me.Btn_Find_People.Image = CType(resources.GetObject("Btn_Find_People.Image"), System.Drawing.Image)
        Me.Btn_Find_People.Location = New System.Drawing.Point(364, 134)
        Me.Btn_Find_People.Name = "Btn_Find_People"
        Me.Btn_Find_People.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Find_People.TabIndex = 14
        Me.Btn_Find_People.UseVisualStyleBackColor = True
        '
        'btn_Compliance
        '
        Me.btn_Compliance.Location = New System.Drawing.Point(230, 247)
        Me.btn_Compliance.Name = "btn_Compliance"
        Me.btn_Compliance.Size = New System.Drawing.Size(34, 24)
        Me.btn_Compliance.TabIndex = 18
        Me.btn_Compliance.Text = "- - -"
        Me.btn_Compliance.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Compliance.UseVisualStyleBackColor = True
        '
        'btn_warranty
        '
        Me.btn_warranty.Location = New System.Drawing.Point(230, 219)
        Me.btn_warranty.Name = "btn_warranty"
        Me.btn_warranty.Size = New System.Drawing.Size(34, 24)
        Me.btn_warranty.TabIndex = 17
        Me.btn_warranty.Text = "- - -"
        Me.btn_warranty.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_warranty.UseVisualStyleBackColor = True
        '
        'Btn_acquisition
        '
        Me.Btn_acquisition.Location = New System.Drawing.Point(230, 191)
        Me.Btn_acquisition.Name = "Btn_acquisition"
        Me.Btn_acquisition.Size = New System.Drawing.Size(34, 24)
        Me.Btn_acquisition.TabIndex = 16
        Me.Btn_acquisition.Text = "- - -"
        Me.Btn_acquisition.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_acquisition.UseVisualStyleBackColor = True
        '
        'Asset_Compliance
        '
        Me.Asset_Compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Compliance.Location = New System.Drawing.Point(130, 248)
        Me.Asset_Compliance.MaxLength = 10
        Me.Asset_Compliance.Name = "Asset_Compliance"
        Me.Asset_Compliance.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Compliance.TabIndex = 7
        '
        'Asset_Warranty
        '
        Me.Asset_Warranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Warranty.Location = New System.Drawing.Point(130, 220)
        Me.Asset_Warranty.MaxLength = 10
        Me.Asset_Warranty.Name = "Asset_Warranty"
        Me.Asset_Warranty.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Warranty.TabIndex = 6
        '
        'Asset_Aquisition
        '
        Me.Asset_Aquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Aquisition.Location = New System.Drawing.Point(130, 192)
        Me.Asset_Aquisition.MaxLength = 10
        Me.Asset_Aquisition.Name = "Asset_Aquisition"
        Me.Asset_Aquisition.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Aquisition.TabIndex = 5
        '
        'Btn_Add_Location
        '
        Me.Btn_Add_Location.Location = New System.Drawing.Point(364, 105)
        Me.Btn_Add_Location.Name = "Btn_Add_Location"
        Me.Btn_Add_Location.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Add_Location.TabIndex = 13
        Me.Btn_Add_Location.Text = "- - -"
        Me.Btn_Add_Location.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Add_Location.UseVisualStyleBackColor = True
        '
        'Btn_Add_Status
        '
        Me.Btn_Add_Status.Location = New System.Drawing.Point(364, 75)
        Me.Btn_Add_Status.Name = "Btn_Add_Status"
        Me.Btn_Add_Status.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Add_Status.TabIndex = 12
        Me.Btn_Add_Status.Text = "- - -"
        Me.Btn_Add_Status.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Add_Status.UseVisualStyleBackColor = True
        '
        'Btn_Add_Category
        '
        Me.Btn_Add_Category.Location = New System.Drawing.Point(364, 45)
        Me.Btn_Add_Category.Name = "Btn_Add_Category"
        Me.Btn_Add_Category.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Add_Category.TabIndex = 11
        Me.Btn_Add_Category.Text = "- - -"
        Me.Btn_Add_Category.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Add_Category.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 250)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 200
        Me.Label10.Text = "Next Compliance"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(22, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 16)
        Me.Label9.TabIndex = 199
        Me.Label9.Text = "Warranty Expiry"
        '
        'Asset_Location
        '
        Me.Asset_Location.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Location.FormattingEnabled = True
        Me.Asset_Location.Location = New System.Drawing.Point(130, 105)
        Me.Asset_Location.Name = "Asset_Location"
        Me.Asset_Location.Size = New System.Drawing.Size(228, 24)
        Me.Asset_Location.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(65, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 16)
        Me.Label5.TabIndex = 198
        Me.Label5.Text = "Location"
        '
        'Asset_Status
        '
        Me.Asset_Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Status.FormattingEnabled = True
        Me.Asset_Status.Location = New System.Drawing.Point(130, 75)
        Me.Asset_Status.Name = "Asset_Status"
        Me.Asset_Status.Size = New System.Drawing.Size(228, 24)
        Me.Asset_Status.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(79, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 16)
        Me.Label6.TabIndex = 197
        Me.Label6.Text = "Status"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(51, 195)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 196
        Me.Label4.Text = "Acquisition"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(61, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 16)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "Category"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(64, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 16)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "Used By"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(75, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 16)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Added"
        '
        'Asset_Used_By
        '
        Me.Asset_Used_By.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Used_By.Location = New System.Drawing.Point(130, 135)
        Me.Asset_Used_By.MaxLength = 40
        Me.Asset_Used_By.Name = "Asset_Used_By"
        Me.Asset_Used_By.Size = New System.Drawing.Size(228, 22)
        Me.Asset_Used_By.TabIndex = 3
        '
        'Asset_Category
        '
        Me.Asset_Category.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Asset_Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Category.FormattingEnabled = True
        Me.Asset_Category.Location = New System.Drawing.Point(130, 45)
        Me.Asset_Category.Name = "Asset_Category"
        Me.Asset_Category.Size = New System.Drawing.Size(228, 24)
        Me.Asset_Category.TabIndex = 0
        '
        'Asset_Date
        '
        Me.Asset_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Asset_Date.Location = New System.Drawing.Point(130, 163)
        Me.Asset_Date.MaxLength = 10
        Me.Asset_Date.Name = "Asset_Date"
        Me.Asset_Date.Size = New System.Drawing.Size(94, 22)
        Me.Asset_Date.TabIndex = 4
        '
        'Btn_Added
        '
        Me.Btn_Added.Location = New System.Drawing.Point(230, 163)
        Me.Btn_Added.Name = "Btn_Added"
        Me.Btn_Added.Size = New System.Drawing.Size(34, 24)
        Me.Btn_Added.TabIndex = 15
        Me.Btn_Added.Text = "- - -"
        Me.Btn_Added.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btn_Added.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(372, 16)
        Me.Label7.TabIndex = 203
        Me.Label7.Text = "All tagged Assets will be added the infomation added below..."
        '
        'Asset_Tag_Group
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 335)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Btn_Added)
        Me.Controls.Add(Me.Asset_Date)
        Me.Controls.Add(Me.Btn_Find_People)
        Me.Controls.Add(Me.btn_Compliance)
        Me.Controls.Add(Me.btn_warranty)
        Me.Controls.Add(Me.Btn_acquisition)
        Me.Controls.Add(Me.Asset_Compliance)
        Me.Controls.Add(Me.Asset_Warranty)
        Me.Controls.Add(Me.Asset_Aquisition)
        Me.Controls.Add(Me.Btn_Add_Location)
        Me.Controls.Add(Me.Btn_Add_Status)
        Me.Controls.Add(Me.Btn_Add_Category)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Asset_Location)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Asset_Status)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Asset_Used_By)
        Me.Controls.Add(Me.Asset_Category)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.btn_Ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Tag_Group"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "318"
        Me.Text = "Asset Group Tag"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Help As Button
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents btn_Ok As Button
    Friend WithEvents Btn_Find_People As Button
    Friend WithEvents btn_Compliance As Button
    Friend WithEvents btn_warranty As Button
    Friend WithEvents Btn_acquisition As Button
    Friend WithEvents Asset_Compliance As TextBox
    Friend WithEvents Asset_Warranty As TextBox
    Friend WithEvents Asset_Aquisition As TextBox
    Friend WithEvents Btn_Add_Location As Button
    Friend WithEvents Btn_Add_Status As Button
    Friend WithEvents Btn_Add_Category As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Asset_Location As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Asset_Status As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Asset_Used_By As TextBox
    Friend WithEvents Asset_Category As ComboBox
    Friend WithEvents Asset_Date As TextBox
    Friend WithEvents Btn_Added As Button
    Friend WithEvents Label7 As Label
End Class
