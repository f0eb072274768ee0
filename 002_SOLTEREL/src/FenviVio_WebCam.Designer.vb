<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FenviVio_WebCam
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FenviVio_WebCam))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Capture = New System.Windows.Forms.Button()
        Me.btn_Restart = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Accept = New System.Windows.Forms.Button()
        Me.VideoSourcePlayer1 = New AForge.Controls.VideoSourcePlayer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WebCam_Resolution = New System.Windows.Forms.ComboBox()
        Me.WebCam_Source = New System.Windows.Forms.ComboBox()
        Me.Image_Capture = New System.Windows.Forms.PictureBox()
        Me.Video_panel = New System.Windows.Forms.Panel()
        Me.Webcam_Options_Panel = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HiddenImage = New System.Windows.Forms.PictureBox()
        Me.Master_image = New System.Windows.Forms.PictureBox()
        CType(Me.Image_Capture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Video_panel.SuspendLayout()
        Me.Webcam_Options_Panel.SuspendLayout()
        CType(Me.HiddenImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Master_image, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(575, 437)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(120, 43)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Capture
        '
        Me.btn_Capture.Enabled = False
        Me.btn_Capture.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Capture.Image = CType(resources.GetObject("btn_Capture.Image"), System.Drawing.Image)
        Me.btn_Capture.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Capture.Location = New System.Drawing.Point(575, 68)
        Me.btn_Capture.Name = "btn_Capture"
        Me.btn_Capture.Size = New System.Drawing.Size(120, 43)
        Me.btn_Capture.TabIndex = 0
        Me.btn_Capture.Text = "&Capture" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Image"
        Me.btn_Capture.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Capture.UseVisualStyleBackColor = True
        '
        'btn_Restart
        '
        Me.btn_Restart.Enabled = False
        Me.btn_Restart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Restart.Image = CType(resources.GetObject("btn_Restart.Image"), System.Drawing.Image)
        Me.btn_Restart.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Restart.Location = New System.Drawing.Point(575, 117)
        Me.btn_Restart.Name = "btn_Restart"
        Me.btn_Restart.Size = New System.Drawing.Size(120, 43)
        Me.btn_Restart.TabIndex = 2
        Me.btn_Restart.Text = "&Restart" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Webcam"
        Me.btn_Restart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Restart.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(575, 388)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(120, 43)
        Me.btn_Help.TabIndex = 4
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Accept
        '
        Me.Btn_Accept.Enabled = False
        Me.Btn_Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Accept.Image = CType(resources.GetObject("Btn_Accept.Image"), System.Drawing.Image)
        Me.Btn_Accept.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Accept.Location = New System.Drawing.Point(575, 166)
        Me.Btn_Accept.Name = "Btn_Accept"
        Me.Btn_Accept.Size = New System.Drawing.Size(120, 43)
        Me.Btn_Accept.TabIndex = 1
        Me.Btn_Accept.Text = "&Accept" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Capture"
        Me.Btn_Accept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Accept.UseVisualStyleBackColor = True
        '
        'VideoSourcePlayer1
        '
        Me.VideoSourcePlayer1.BorderColor = System.Drawing.SystemColors.Control
        Me.VideoSourcePlayer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VideoSourcePlayer1.Location = New System.Drawing.Point(8, 15)
        Me.VideoSourcePlayer1.Name = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.Size = New System.Drawing.Size(550, 412)
        Me.VideoSourcePlayer1.TabIndex = 166
        Me.VideoSourcePlayer1.Text = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.VideoSource = Nothing
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-5, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 16)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "Resolution:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 16)
        Me.Label1.TabIndex = 169
        Me.Label1.Text = "Source:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'WebCam_Resolution
        '
        Me.WebCam_Resolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WebCam_Resolution.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebCam_Resolution.FormattingEnabled = True
        Me.WebCam_Resolution.Location = New System.Drawing.Point(82, 35)
        Me.WebCam_Resolution.Name = "WebCam_Resolution"
        Me.WebCam_Resolution.Size = New System.Drawing.Size(288, 24)
        Me.WebCam_Resolution.TabIndex = 6
        '
        'WebCam_Source
        '
        Me.WebCam_Source.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WebCam_Source.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WebCam_Source.FormattingEnabled = True
        Me.WebCam_Source.Location = New System.Drawing.Point(82, 7)
        Me.WebCam_Source.Name = "WebCam_Source"
        Me.WebCam_Source.Size = New System.Drawing.Size(288, 24)
        Me.WebCam_Source.TabIndex = 5
        '
        'Image_Capture
        '
        Me.Image_Capture.Location = New System.Drawing.Point(51, 61)
        Me.Image_Capture.Name = "Image_Capture"
        Me.Image_Capture.Size = New System.Drawing.Size(550, 412)
        Me.Image_Capture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image_Capture.TabIndex = 171
        Me.Image_Capture.TabStop = False
        Me.Image_Capture.Visible = False
        '
        'Video_panel
        '
        Me.Video_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Video_panel.Controls.Add(Me.Image_Capture)
        Me.Video_panel.Controls.Add(Me.VideoSourcePlayer1)
        Me.Video_panel.Location = New System.Drawing.Point(16, 68)
        Me.Video_panel.Name = "Video_panel"
        Me.Video_panel.Size = New System.Drawing.Size(550, 412)
        Me.Video_panel.TabIndex = 172
        '
        'Webcam_Options_Panel
        '
        Me.Webcam_Options_Panel.Controls.Add(Me.Label2)
        Me.Webcam_Options_Panel.Controls.Add(Me.Label1)
        Me.Webcam_Options_Panel.Controls.Add(Me.WebCam_Resolution)
        Me.Webcam_Options_Panel.Controls.Add(Me.WebCam_Source)
        Me.Webcam_Options_Panel.Location = New System.Drawing.Point(10, 0)
        Me.Webcam_Options_Panel.Name = "Webcam_Options_Panel"
        Me.Webcam_Options_Panel.Size = New System.Drawing.Size(433, 69)
        Me.Webcam_Options_Panel.TabIndex = 173
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'HiddenImage
        '
        Me.HiddenImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HiddenImage.Location = New System.Drawing.Point(114, 517)
        Me.HiddenImage.Name = "HiddenImage"
        Me.HiddenImage.Size = New System.Drawing.Size(843, 543)
        Me.HiddenImage.TabIndex = 174
        Me.HiddenImage.TabStop = False
        Me.HiddenImage.Visible = False
        '
        'Master_image
        '
        Me.Master_image.Location = New System.Drawing.Point(298, 502)
        Me.Master_image.Name = "Master_image"
        Me.Master_image.Size = New System.Drawing.Size(686, 339)
        Me.Master_image.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Master_image.TabIndex = 175
        Me.Master_image.TabStop = False
        Me.Master_image.Visible = False
        '
        'FenviVio_WebCam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 493)
        Me.ControlBox = False
        Me.Controls.Add(Me.Master_image)
        Me.Controls.Add(Me.HiddenImage)
        Me.Controls.Add(Me.Video_panel)
        Me.Controls.Add(Me.Webcam_Options_Panel)
        Me.Controls.Add(Me.Btn_Accept)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Restart)
        Me.Controls.Add(Me.btn_Capture)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FenviVio_WebCam"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "316"
        Me.Text = "Webcam Image Capture"
        CType(Me.Image_Capture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Video_panel.ResumeLayout(False)
        Me.Webcam_Options_Panel.ResumeLayout(False)
        CType(Me.HiddenImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Master_image, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_Capture As Button
    Friend WithEvents btn_Restart As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents Btn_Accept As Button
    Friend WithEvents VideoSourcePlayer1 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents WebCam_Resolution As ComboBox
    Friend WithEvents WebCam_Source As ComboBox
    Friend WithEvents Image_Capture As PictureBox
    Friend WithEvents Video_panel As Panel
    Friend WithEvents Webcam_Options_Panel As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents HiddenImage As PictureBox
    Friend WithEvents Master_image As PictureBox
End Class
