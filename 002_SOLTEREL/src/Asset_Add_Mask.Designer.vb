<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Add_Mask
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Add_Mask))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mask_Location = New System.Windows.Forms.CheckBox()
        Me.mask_Acquisition = New System.Windows.Forms.CheckBox()
        Me.mask_Used_By = New System.Windows.Forms.CheckBox()
        Me.mask_compliance = New System.Windows.Forms.CheckBox()
        Me.mask_Category = New System.Windows.Forms.CheckBox()
        Me.mask_Status = New System.Windows.Forms.CheckBox()
        Me.mask_Warranty = New System.Windows.Forms.CheckBox()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Mask_Notes = New System.Windows.Forms.CheckBox()
        Me.Mask_Image = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 53)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The Mask function allows after adding a new Asset for the fields chosen below not" &
    " to be cleared, this way you can quickly enter multiple new Assets."
        '
        'mask_Location
        '
        Me.mask_Location.AutoSize = True
        Me.mask_Location.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Location.Location = New System.Drawing.Point(141, 117)
        Me.mask_Location.Name = "mask_Location"
        Me.mask_Location.Size = New System.Drawing.Size(78, 20)
        Me.mask_Location.TabIndex = 2
        Me.mask_Location.Text = "Location"
        Me.mask_Location.UseVisualStyleBackColor = True
        '
        'mask_Acquisition
        '
        Me.mask_Acquisition.AutoSize = True
        Me.mask_Acquisition.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Acquisition.Location = New System.Drawing.Point(141, 169)
        Me.mask_Acquisition.Name = "mask_Acquisition"
        Me.mask_Acquisition.Size = New System.Drawing.Size(92, 20)
        Me.mask_Acquisition.TabIndex = 4
        Me.mask_Acquisition.Text = "Acquisition"
        Me.mask_Acquisition.UseVisualStyleBackColor = True
        '
        'mask_Used_By
        '
        Me.mask_Used_By.AutoSize = True
        Me.mask_Used_By.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Used_By.Location = New System.Drawing.Point(141, 143)
        Me.mask_Used_By.Name = "mask_Used_By"
        Me.mask_Used_By.Size = New System.Drawing.Size(79, 20)
        Me.mask_Used_By.TabIndex = 3
        Me.mask_Used_By.Text = "Used By"
        Me.mask_Used_By.UseVisualStyleBackColor = True
        '
        'mask_compliance
        '
        Me.mask_compliance.AutoSize = True
        Me.mask_compliance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_compliance.Location = New System.Drawing.Point(141, 221)
        Me.mask_compliance.Name = "mask_compliance"
        Me.mask_compliance.Size = New System.Drawing.Size(129, 20)
        Me.mask_compliance.TabIndex = 6
        Me.mask_compliance.Text = "Next Compliance"
        Me.mask_compliance.UseVisualStyleBackColor = True
        '
        'mask_Category
        '
        Me.mask_Category.AutoSize = True
        Me.mask_Category.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Category.Location = New System.Drawing.Point(141, 65)
        Me.mask_Category.Name = "mask_Category"
        Me.mask_Category.Size = New System.Drawing.Size(82, 20)
        Me.mask_Category.TabIndex = 0
        Me.mask_Category.Text = "Category"
        Me.mask_Category.UseVisualStyleBackColor = True
        '
        'mask_Status
        '
        Me.mask_Status.AutoSize = True
        Me.mask_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Status.Location = New System.Drawing.Point(141, 91)
        Me.mask_Status.Name = "mask_Status"
        Me.mask_Status.Size = New System.Drawing.Size(64, 20)
        Me.mask_Status.TabIndex = 1
        Me.mask_Status.Text = "Status"
        Me.mask_Status.UseVisualStyleBackColor = True
        '
        'mask_Warranty
        '
        Me.mask_Warranty.AutoSize = True
        Me.mask_Warranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mask_Warranty.Location = New System.Drawing.Point(141, 195)
        Me.mask_Warranty.Name = "mask_Warranty"
        Me.mask_Warranty.Size = New System.Drawing.Size(121, 20)
        Me.mask_Warranty.TabIndex = 5
        Me.mask_Warranty.Text = "Warranty Expiry"
        Me.mask_Warranty.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(284, 304)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 9
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Mask_Notes
        '
        Me.Mask_Notes.AutoSize = True
        Me.Mask_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mask_Notes.Location = New System.Drawing.Point(141, 247)
        Me.Mask_Notes.Name = "Mask_Notes"
        Me.Mask_Notes.Size = New System.Drawing.Size(63, 20)
        Me.Mask_Notes.TabIndex = 7
        Me.Mask_Notes.Text = "Notes"
        Me.Mask_Notes.UseVisualStyleBackColor = True
        '
        'Mask_Image
        '
        Me.Mask_Image.AutoSize = True
        Me.Mask_Image.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mask_Image.Location = New System.Drawing.Point(142, 273)
        Me.Mask_Image.Name = "Mask_Image"
        Me.Mask_Image.Size = New System.Drawing.Size(65, 20)
        Me.Mask_Image.TabIndex = 8
        Me.Mask_Image.Text = "Image"
        Me.Mask_Image.UseVisualStyleBackColor = True
        '
        'Asset_Add_Mask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 359)
        Me.ControlBox = False
        Me.Controls.Add(Me.Mask_Image)
        Me.Controls.Add(Me.Mask_Notes)
        Me.Controls.Add(Me.mask_Warranty)
        Me.Controls.Add(Me.mask_Status)
        Me.Controls.Add(Me.mask_Category)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.mask_compliance)
        Me.Controls.Add(Me.mask_Used_By)
        Me.Controls.Add(Me.mask_Acquisition)
        Me.Controls.Add(Me.mask_Location)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Add_Mask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Asset Item Mask"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents mask_Location As CheckBox
    Friend WithEvents mask_Acquisition As CheckBox
    Friend WithEvents mask_Used_By As CheckBox
    Friend WithEvents mask_compliance As CheckBox
    Friend WithEvents Btn_Close As Button
    Friend WithEvents mask_Category As CheckBox
    Friend WithEvents mask_Status As CheckBox
    Friend WithEvents mask_Warranty As CheckBox
    Friend WithEvents Mask_Notes As CheckBox
    Friend WithEvents Mask_Image As CheckBox
End Class
