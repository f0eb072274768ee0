<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Logo_Image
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Logo_Image))
        Me.Image_Quality = New System.Windows.Forms.ComboBox()
        Me.File_Size = New System.Windows.Forms.Label()
        Me.Brightness_track = New System.Windows.Forms.TrackBar()
        Me.Original_Size = New System.Windows.Forms.Label()
        Me.Label_saved_size = New System.Windows.Forms.Label()
        Me.Label_Original_saved = New System.Windows.Forms.Label()
        Me.Label_Bight = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Rotate_image = New System.Windows.Forms.PictureBox()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Brightness_image = New System.Windows.Forms.PictureBox()
        Me.btn_original = New System.Windows.Forms.Button()
        Me.Master_image = New System.Windows.Forms.PictureBox()
        Me.Btn_GreyScale = New System.Windows.Forms.Button()
        Me.Btn_Horizontal_flip = New System.Windows.Forms.Button()
        Me.Btn_Vertical_Flip = New System.Windows.Forms.Button()
        Me.Btn_Rotate = New System.Windows.Forms.Button()
        Me.Undo_picture = New System.Windows.Forms.PictureBox()
        Me.Btn_undo = New System.Windows.Forms.Button()
        Me.btn_crop_activate = New System.Windows.Forms.Button()
        Me.btn_crop = New System.Windows.Forms.Button()
        Me.PreviewPictureBox = New System.Windows.Forms.PictureBox()
        Me.HiddenImage = New System.Windows.Forms.PictureBox()
        Me.btn_load = New System.Windows.Forms.Button()
        Me.Family_Portrait = New System.Windows.Forms.PictureBox()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Logo_name = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.Brightness_track, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rotate_image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Brightness_image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Master_image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Undo_picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HiddenImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Image_Quality
        '
        Me.Image_Quality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Image_Quality.Enabled = False
        Me.Image_Quality.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Image_Quality.FormattingEnabled = True
        Me.Image_Quality.Location = New System.Drawing.Point(475, 28)
        Me.Image_Quality.Name = "Image_Quality"
        Me.Image_Quality.Size = New System.Drawing.Size(239, 24)
        Me.Image_Quality.TabIndex = 3
        '
        'File_Size
        '
        Me.File_Size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File_Size.Location = New System.Drawing.Point(317, 642)
        Me.File_Size.Name = "File_Size"
        Me.File_Size.Size = New System.Drawing.Size(143, 18)
        Me.File_Size.TabIndex = 102
        Me.File_Size.Text = "File Size Output"
        '
        'Brightness_track
        '
        Me.Brightness_track.Enabled = False
        Me.Brightness_track.Location = New System.Drawing.Point(733, 499)
        Me.Brightness_track.Maximum = 31
        Me.Brightness_track.Minimum = -31
        Me.Brightness_track.Name = "Brightness_track"
        Me.Brightness_track.Size = New System.Drawing.Size(127, 45)
        Me.Brightness_track.TabIndex = 12
        '
        'Original_Size
        '
        Me.Original_Size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Original_Size.Location = New System.Drawing.Point(605, 642)
        Me.Original_Size.Name = "Original_Size"
        Me.Original_Size.Size = New System.Drawing.Size(143, 18)
        Me.Original_Size.TabIndex = 107
        Me.Original_Size.Text = "Master File Output"
        '
        'Label_saved_size
        '
        Me.Label_saved_size.Enabled = False
        Me.Label_saved_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_saved_size.Location = New System.Drawing.Point(122, 642)
        Me.Label_saved_size.Name = "Label_saved_size"
        Me.Label_saved_size.Size = New System.Drawing.Size(198, 18)
        Me.Label_saved_size.TabIndex = 108
        Me.Label_saved_size.Text = "File size after adding logo:"
        Me.Label_saved_size.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Original_saved
        '
        Me.Label_Original_saved.Enabled = False
        Me.Label_Original_saved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Original_saved.Location = New System.Drawing.Point(466, 642)
        Me.Label_Original_saved.Name = "Label_Original_saved"
        Me.Label_Original_saved.Size = New System.Drawing.Size(143, 18)
        Me.Label_Original_saved.TabIndex = 109
        Me.Label_Original_saved.Text = "Original file size:"
        Me.Label_Original_saved.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label_Bight
        '
        Me.Label_Bight.Enabled = False
        Me.Label_Bight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Bight.Location = New System.Drawing.Point(739, 478)
        Me.Label_Bight.Name = "Label_Bight"
        Me.Label_Bight.Size = New System.Drawing.Size(99, 18)
        Me.Label_Bight.TabIndex = 111
        Me.Label_Bight.Text = "Brightness"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(869, 669)
        Me.ShapeContainer1.TabIndex = 155
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.Location = New System.Drawing.Point(148, 63)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(569, 570)
        '
        'Rotate_image
        '
        Me.Rotate_image.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rotate_image.Location = New System.Drawing.Point(761, 694)
        Me.Rotate_image.Name = "Rotate_image"
        Me.Rotate_image.Size = New System.Drawing.Size(292, 155)
        Me.Rotate_image.TabIndex = 156
        Me.Rotate_image.TabStop = False
        Me.Rotate_image.Visible = False
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(12, 591)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(120, 43)
        Me.btn_Help.TabIndex = 14
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(733, 591)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(120, 43)
        Me.Btn_Close.TabIndex = 13
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Brightness_image
        '
        Me.Brightness_image.Location = New System.Drawing.Point(698, 694)
        Me.Brightness_image.Name = "Brightness_image"
        Me.Brightness_image.Size = New System.Drawing.Size(229, 121)
        Me.Brightness_image.TabIndex = 106
        Me.Brightness_image.TabStop = False
        Me.Brightness_image.Visible = False
        '
        'btn_original
        '
        Me.btn_original.Enabled = False
        Me.btn_original.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_original.Image = CType(resources.GetObject("btn_original.Image"), System.Drawing.Image)
        Me.btn_original.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_original.Location = New System.Drawing.Point(733, 406)
        Me.btn_original.Name = "btn_original"
        Me.btn_original.Size = New System.Drawing.Size(120, 43)
        Me.btn_original.TabIndex = 11
        Me.btn_original.Text = "Original"
        Me.btn_original.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_original.UseVisualStyleBackColor = True
        '
        'Master_image
        '
        Me.Master_image.Location = New System.Drawing.Point(-14, 706)
        Me.Master_image.Name = "Master_image"
        Me.Master_image.Size = New System.Drawing.Size(686, 339)
        Me.Master_image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Master_image.TabIndex = 101
        Me.Master_image.TabStop = False
        Me.Master_image.Visible = False
        '
        'Btn_GreyScale
        '
        Me.Btn_GreyScale.Enabled = False
        Me.Btn_GreyScale.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_GreyScale.Image = CType(resources.GetObject("Btn_GreyScale.Image"), System.Drawing.Image)
        Me.Btn_GreyScale.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_GreyScale.Location = New System.Drawing.Point(733, 308)
        Me.Btn_GreyScale.Name = "Btn_GreyScale"
        Me.Btn_GreyScale.Size = New System.Drawing.Size(120, 43)
        Me.Btn_GreyScale.TabIndex = 9
        Me.Btn_GreyScale.Text = "Grey Scale"
        Me.Btn_GreyScale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_GreyScale.UseVisualStyleBackColor = True
        '
        'Btn_Horizontal_flip
        '
        Me.Btn_Horizontal_flip.Enabled = False
        Me.Btn_Horizontal_flip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Horizontal_flip.Image = CType(resources.GetObject("Btn_Horizontal_flip.Image"), System.Drawing.Image)
        Me.Btn_Horizontal_flip.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Horizontal_flip.Location = New System.Drawing.Point(733, 112)
        Me.Btn_Horizontal_flip.Name = "Btn_Horizontal_flip"
        Me.Btn_Horizontal_flip.Size = New System.Drawing.Size(120, 43)
        Me.Btn_Horizontal_flip.TabIndex = 5
        Me.Btn_Horizontal_flip.Text = "H. Flip"
        Me.Btn_Horizontal_flip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Horizontal_flip.UseVisualStyleBackColor = True
        '
        'Btn_Vertical_Flip
        '
        Me.Btn_Vertical_Flip.Enabled = False
        Me.Btn_Vertical_Flip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Vertical_Flip.Image = CType(resources.GetObject("Btn_Vertical_Flip.Image"), System.Drawing.Image)
        Me.Btn_Vertical_Flip.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Vertical_Flip.Location = New System.Drawing.Point(733, 161)
        Me.Btn_Vertical_Flip.Name = "Btn_Vertical_Flip"
        Me.Btn_Vertical_Flip.Size = New System.Drawing.Size(120, 43)
        Me.Btn_Vertical_Flip.TabIndex = 6
        Me.Btn_Vertical_Flip.Text = "V. Flip"
        Me.Btn_Vertical_Flip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Vertical_Flip.UseVisualStyleBackColor = True
        '
        'Btn_Rotate
        '
        Me.Btn_Rotate.Enabled = False
        Me.Btn_Rotate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Rotate.Image = CType(resources.GetObject("Btn_Rotate.Image"), System.Drawing.Image)
        Me.Btn_Rotate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Rotate.Location = New System.Drawing.Point(733, 63)
        Me.Btn_Rotate.Name = "Btn_Rotate"
        Me.Btn_Rotate.Size = New System.Drawing.Size(120, 43)
        Me.Btn_Rotate.TabIndex = 4
        Me.Btn_Rotate.Text = "Rotate"
        Me.Btn_Rotate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Rotate.UseVisualStyleBackColor = True
        '
        'Undo_picture
        '
        Me.Undo_picture.Location = New System.Drawing.Point(916, 664)
        Me.Undo_picture.Name = "Undo_picture"
        Me.Undo_picture.Size = New System.Drawing.Size(334, 263)
        Me.Undo_picture.TabIndex = 95
        Me.Undo_picture.TabStop = False
        Me.Undo_picture.Visible = False
        '
        'Btn_undo
        '
        Me.Btn_undo.Enabled = False
        Me.Btn_undo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_undo.Image = CType(resources.GetObject("Btn_undo.Image"), System.Drawing.Image)
        Me.Btn_undo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_undo.Location = New System.Drawing.Point(733, 357)
        Me.Btn_undo.Name = "Btn_undo"
        Me.Btn_undo.Size = New System.Drawing.Size(120, 43)
        Me.Btn_undo.TabIndex = 10
        Me.Btn_undo.Text = "Undo"
        Me.Btn_undo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_undo.UseVisualStyleBackColor = True
        '
        'btn_crop_activate
        '
        Me.btn_crop_activate.Enabled = False
        Me.btn_crop_activate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_crop_activate.Image = CType(resources.GetObject("btn_crop_activate.Image"), System.Drawing.Image)
        Me.btn_crop_activate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_crop_activate.Location = New System.Drawing.Point(733, 210)
        Me.btn_crop_activate.Name = "btn_crop_activate"
        Me.btn_crop_activate.Size = New System.Drawing.Size(120, 43)
        Me.btn_crop_activate.TabIndex = 7
        Me.btn_crop_activate.Text = "Crop"
        Me.btn_crop_activate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_crop_activate.UseVisualStyleBackColor = True
        '
        'btn_crop
        '
        Me.btn_crop.Enabled = False
        Me.btn_crop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_crop.Image = CType(resources.GetObject("btn_crop.Image"), System.Drawing.Image)
        Me.btn_crop.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_crop.Location = New System.Drawing.Point(733, 259)
        Me.btn_crop.Name = "btn_crop"
        Me.btn_crop.Size = New System.Drawing.Size(120, 43)
        Me.btn_crop.TabIndex = 8
        Me.btn_crop.Text = "Crop Now"
        Me.btn_crop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_crop.UseVisualStyleBackColor = True
        '
        'PreviewPictureBox
        '
        Me.PreviewPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PreviewPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PreviewPictureBox.Location = New System.Drawing.Point(26, 682)
        Me.PreviewPictureBox.Name = "PreviewPictureBox"
        Me.PreviewPictureBox.Size = New System.Drawing.Size(59, 50)
        Me.PreviewPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PreviewPictureBox.TabIndex = 90
        Me.PreviewPictureBox.TabStop = False
        Me.PreviewPictureBox.Visible = False
        '
        'HiddenImage
        '
        Me.HiddenImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HiddenImage.Location = New System.Drawing.Point(943, 621)
        Me.HiddenImage.Name = "HiddenImage"
        Me.HiddenImage.Size = New System.Drawing.Size(1124, 724)
        Me.HiddenImage.TabIndex = 89
        Me.HiddenImage.TabStop = False
        Me.HiddenImage.Visible = False
        '
        'btn_load
        '
        Me.btn_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_load.Image = CType(resources.GetObject("btn_load.Image"), System.Drawing.Image)
        Me.btn_load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_load.Location = New System.Drawing.Point(12, 63)
        Me.btn_load.Name = "btn_load"
        Me.btn_load.Size = New System.Drawing.Size(120, 43)
        Me.btn_load.TabIndex = 1
        Me.btn_load.Text = "&Load"
        Me.btn_load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_load.UseVisualStyleBackColor = True
        '
        'Family_Portrait
        '
        Me.Family_Portrait.Location = New System.Drawing.Point(152, 165)
        Me.Family_Portrait.Name = "Family_Portrait"
        Me.Family_Portrait.Size = New System.Drawing.Size(562, 362)
        Me.Family_Portrait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Family_Portrait.TabIndex = 87
        Me.Family_Portrait.TabStop = False
        '
        'Btn_Save
        '
        Me.Btn_Save.Enabled = False
        Me.Btn_Save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Save.Image = CType(resources.GetObject("Btn_Save.Image"), System.Drawing.Image)
        Me.Btn_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Save.Location = New System.Drawing.Point(12, 112)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(120, 43)
        Me.Btn_Save.TabIndex = 2
        Me.Btn_Save.Text = "Add"
        Me.Btn_Save.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Save.UseVisualStyleBackColor = True
        '
        'Logo_name
        '
        Me.Logo_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Logo_name.Location = New System.Drawing.Point(148, 30)
        Me.Logo_name.MaxLength = 30
        Me.Logo_name.Name = "Logo_name"
        Me.Logo_name.Size = New System.Drawing.Size(203, 22)
        Me.Logo_name.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(145, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 18)
        Me.Label1.TabIndex = 158
        Me.Label1.Text = "Logo Name..."
        '
        'Logo_Image
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 669)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Logo_name)
        Me.Controls.Add(Me.Rotate_image)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Label_Bight)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label_Original_saved)
        Me.Controls.Add(Me.Label_saved_size)
        Me.Controls.Add(Me.Original_Size)
        Me.Controls.Add(Me.Brightness_image)
        Me.Controls.Add(Me.Brightness_track)
        Me.Controls.Add(Me.btn_original)
        Me.Controls.Add(Me.File_Size)
        Me.Controls.Add(Me.Master_image)
        Me.Controls.Add(Me.Image_Quality)
        Me.Controls.Add(Me.Btn_GreyScale)
        Me.Controls.Add(Me.Btn_Horizontal_flip)
        Me.Controls.Add(Me.Btn_Vertical_Flip)
        Me.Controls.Add(Me.Btn_Rotate)
        Me.Controls.Add(Me.Undo_picture)
        Me.Controls.Add(Me.Btn_undo)
        Me.Controls.Add(Me.btn_crop_activate)
        Me.Controls.Add(Me.btn_crop)
        Me.Controls.Add(Me.PreviewPictureBox)
        Me.Controls.Add(Me.HiddenImage)
        Me.Controls.Add(Me.btn_load)
        Me.Controls.Add(Me.Family_Portrait)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Logo_Image"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "68"
        Me.Text = "Add Logo Image"
        CType(Me.Brightness_track, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rotate_image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Brightness_image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Master_image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Undo_picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HiddenImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Family_Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Family_Portrait As System.Windows.Forms.PictureBox
    Friend WithEvents btn_load As System.Windows.Forms.Button
    Friend WithEvents HiddenImage As System.Windows.Forms.PictureBox
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents btn_crop As System.Windows.Forms.Button
    Friend WithEvents btn_crop_activate As System.Windows.Forms.Button
    Friend WithEvents Btn_undo As System.Windows.Forms.Button
    Friend WithEvents Undo_picture As System.Windows.Forms.PictureBox
    Friend WithEvents Btn_Rotate As System.Windows.Forms.Button
    Friend WithEvents Btn_Vertical_Flip As System.Windows.Forms.Button
    Friend WithEvents Btn_Horizontal_flip As System.Windows.Forms.Button
    Friend WithEvents Btn_GreyScale As System.Windows.Forms.Button
    Friend WithEvents Image_Quality As System.Windows.Forms.ComboBox
    Friend WithEvents Master_image As System.Windows.Forms.PictureBox
    Friend WithEvents File_Size As System.Windows.Forms.Label
    Friend WithEvents btn_original As System.Windows.Forms.Button
    Friend WithEvents Brightness_track As System.Windows.Forms.TrackBar
    Friend WithEvents Brightness_image As System.Windows.Forms.PictureBox
    Friend WithEvents Original_Size As System.Windows.Forms.Label
    Friend WithEvents Label_saved_size As System.Windows.Forms.Label
    Friend WithEvents Label_Original_saved As System.Windows.Forms.Label
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label_Bight As System.Windows.Forms.Label
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Rotate_image As System.Windows.Forms.PictureBox
    Friend WithEvents Logo_name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
