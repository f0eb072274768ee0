' A Windows Forms dialog loads a picture file, lets the user edit it, and saves the result as a
' JPEG under a user-chosen name as either a logo (.plg) or a watermark (.pwt). Master_image always
' keeps the untouched loaded picture, HiddenImage holds the working copy at the resolution picked
' in Image_Quality, and Family_Portrait shows that working copy in a fixed-size display box. Every
' edit (crop, flip, rotate, greyscale, brightness) changes HiddenImage and then refreshes
' Family_Portrait from it, and most edits also re-measure the JPEG size through Work_Out_Size.
' Changing quality or rotating rebuilds HiddenImage from Master_image, which discards earlier
' edits, so image_change and Rotation_used track whether the user must be warned first. Integer
' flags use -1 for on and 0 for off throughout.
Imports System.ComponentModel
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Drawing.Imaging
Public Class Logo_Image
    Inherits Form

    ''' <summary>
    ''' Crop rectangle in Family_Portrait display coordinates; it is multiplied by Size_Factor to
    ''' address the same area in HiddenImage.
    ''' </summary>
    Dim cropX As Integer
    Dim cropY As Integer
    Dim cropWidth As Integer
    Dim cropHeight As Integer

    Dim oCropX As Integer
    Dim oCropY As Integer

    ''' <summary>
    ''' Result of the latest drag; shown in PreviewPictureBox and copied into HiddenImage only when
    ''' the crop button is pressed.
    ''' </summary>
    Dim cropBitmap As Bitmap
    ''' <summary>
    ''' Recreated on every crop mouse-down from cropPenColor and cropPenSize; the dash style is set
    ''' to DashDotDot there rather than taken from cropDashStyle.
    ''' </summary>
    Public cropPen As Pen
    Public cropPenSize As Integer = 1
    Public cropDashStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public cropPenColor As Color = Color.Yellow

    Dim tempCnt As Boolean

    ''' <summary>
    ''' Disposes the form as it closes, so a new instance is needed each time the dialog is shown.
    ''' </summary>
    Private Sub Image_ControlForm1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Email_Image_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' The two Common_Scaling calls bracket InitializeComponent; keep them before and after it in
    ''' this order.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent() ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' -1 while crop selection mode is on; the mouse handlers on Family_Portrait do nothing while
    ''' it is 0.
    ''' </summary>
    Private activate_crop As Integer
    ''' <summary>
    ''' Ratio of HiddenImage size to Family_Portrait size, from 1 to 3, set by
    ''' Set_Hidden_Image_Size.
    ''' </summary>
    Private Size_Factor As Single
    ''' <summary>
    ''' -1 once Brightness_image holds a snapshot of HiddenImage; each other edit resets it to 0 so
    ''' the next slider focus takes a fresh snapshot.
    ''' </summary>
    Private brightness_image_loaded As Integer
    Private Portrait_Landscape As Integer
    Private resetting_brightness As Integer
    ''' <summary>
    ''' Counts rotate clicks since the last reload; Btn_Rotate_Click uses it to decide how many
    ''' quarter turns to apply to a fresh copy of Master_image.
    ''' </summary>
    Private rotate_amount As Integer
    ''' <summary>
    ''' -1 after any edit that a reload from Master_image would lose; drives the warning shown
    ''' before quality changes and rotation.
    ''' </summary>
    Private image_change As Integer
    Private File_type As String
    Private Rotation_used As Integer
    Private water_mark_active As Integer
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The caller sets Startup_Shutdown.pass1 to 1 to open the dialog in watermark mode; it
            ' is cleared straight after so the next opening defaults to logo mode.
            If Startup_Shutdown.pass1 = 1 Then
                water_mark_active = -1
                Me.Text = "Add Watermark Image"
                Label1.Text = "Watermark Name"
                Label_saved_size.Text = "File size after adding watermark:"
            End If
            Help_Setup.LoadHelp(Me)
            Startup_Shutdown.pass1 = 0
            ' The recommended quality differs by mode: index 0 (factor 1) for logos, index 3
            ' (factor 2.5) for watermarks. Setting SelectedIndex fires the quality handler, which
            ' does nothing visible until Master_image holds a picture.
            If water_mark_active = 0 Then
                Image_Quality.Items.Add("Quality Factor 1 (Recommended)")
                Image_Quality.Items.Add("Quality Factor 2")
                Image_Quality.Items.Add("Quality Factor 3")
                Image_Quality.Items.Add("Quality Factor 4")
                Image_Quality.Items.Add("Quality Factor 5 (Large file size)")
                Image_Quality.SelectedIndex = 0
            Else
                Image_Quality.Items.Add("Quality Factor 1")
                Image_Quality.Items.Add("Quality Factor 2")
                Image_Quality.Items.Add("Quality Factor 3")
                Image_Quality.Items.Add("Quality Factor 4 (Recommended)")
                Image_Quality.Items.Add("Quality Factor 5")
                Image_Quality.SelectedIndex = 3
            End If
            File_Size.Text = ""
            Original_Size.Text = ""
        Catch ex As Exception
            err("logo Image load", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Saves only when there is a working image and a non-blank, unused name; each refusal returns
    ''' early and keeps the dialog open, while a successful save or the no-image message closes it.
    ''' </summary>
    Private Sub Btn_Save_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Save.Click
        Try
            If HiddenImage.Image IsNot Nothing Then
                If Len(Trim(Logo_name.Text)) = 0 Then
                    If water_mark_active = 0 Then
                        MsgBox("Please enter a logo name before adding it", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Please enter a watermark name before adding it", MsgBoxStyle.Information, Pc)
                    End If
                    Logo_name.Focus()
                    Exit Sub
                End If
                Dim file_path As String
                ' The name is trimmed and given the mode's extension; the file is written in JPEG
                ' format whatever that extension is.
                If water_mark_active = 0 Then file_path = Logo_Path & Trim(Logo_name.Text) & ".plg" Else file_path = Logo_Path & Trim(Logo_name.Text) & ".pwt"
                If System.IO.File.Exists(file_path) Then
                    If water_mark_active = 0 Then
                        MsgBox("A logo already exists under this name, please enter a different logo name", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("A watermark already exists under this name, please enter a different watermark name", MsgBoxStyle.Information, Pc)
                    End If
                    Logo_name.Focus()
                    Exit Sub
                End If
                HiddenImage.Image.Save(file_path, System.Drawing.Imaging.ImageFormat.Jpeg)
            Else
                MsgBox("Currently no images are available for adding", MsgBoxStyle.Information, Pc)
            End If
            Me.Close()
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Add Image", ex, FilePath, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a picture into Master_image, resets all edit state, builds the working copy at the
    ''' current quality, measures it, and enables the editing controls.
    ''' </summary>
    Private Sub Btn_load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_load.Click
        Dim newHeight As Integer
        Try
            Dim File_path As String = ""
            Dim openFileDialog1 As New OpenFileDialog
            openFileDialog1.Filter = "Image Files (*.Jpg;*.Jpeg;*.Bmp;*.Wmf;*.Gif;*.Png)|*.jpg;*.jpeg;*.bmp;*.wmf;*.gif;*.png"
            If openFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
            If (openFileDialog1.FileName IsNot Nothing) Then
                File_path = openFileDialog1.FileName
                ' Records the upper-cased tail of the path as the file type; it is not consulted
                ' elsewhere in this class.
                File_type = UCase$(Right1(File_path, 3))
            Else
                Exit Sub
            End If
            If Len(File_path) = 0 Then
                Exit Sub
            End If
            Try
                If File.Exists(File_path) = False Then
                    MsgBox("Please Choose a suitable file to load first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' A file that exists but is not a readable image is reported here and the previous
                ' picture stays in place.
                Try
                    Master_image.Load(File_path)
                Catch ex As Exception
                    MsgBox("Unable to load the file that was chosen, please choose a different image file", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End Try
                ' File size in thousands of bytes, rounded by CInt; for example 153600 bytes gives
                ' 153.6, shown as 154K Bytes.
                Original_Size.Text = CInt(GetImageFileSize(File_path) / 1000) & "K Bytes"
                rotate_amount = 0
                ' Edits are cleared before the quality handler runs so its reload warning is not
                ' raised on account of image_change.
                image_change = 0
                brightness_image_loaded = 0
                Brightness_track.Value = 0
                resetting_brightness = 0
                Fix_display()
                ' Called directly so HiddenImage and Family_Portrait are rebuilt from the new
                ' Master_image at the selected quality.
                Image_Quality_SelectedIndexChanged(sender, e)
                Cursor.Current = Cursors.WaitCursor
                Work_Out_Size()
                Cursor.Current = Cursors.Default
                If Family_Portrait.Height < newHeight And Family_Portrait.Height < Master_image.Width Then Image_Quality.Enabled = False Else Image_Quality.Enabled = True
                Btn_Save.Enabled = True
                Label1.Enabled = True
                Logo_name.Enabled = True
                Btn_Horizontal_flip.Enabled = True
                Btn_Vertical_Flip.Enabled = True
                Btn_Rotate.Enabled = True
                Btn_GreyScale.Enabled = True
                Btn_undo.Enabled = False
                btn_crop.Enabled = False
                btn_crop_activate.Enabled = True
                btn_original.Enabled = False
                ' Quality is enabled unconditionally here, so the choice made two lines earlier
                ' does not last.
                Image_Quality.Enabled = True
                Brightness_track.Enabled = True
                Label_saved_size.Enabled = True
                Label_Original_saved.Enabled = True
                Label_Bight.Enabled = True
                image_change = 0
            Catch ex As Exception
                MsgBox("Unable to load the file that was chosen, please choose a different image file", MsgBoxStyle.Information, Pc)
                Exit Sub
            End Try
            Logo_name.Focus()
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image Load", ex, FilePath, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Picks the display box layout from Master_image's shape: wider than tall gives a 562 by 362
    ''' landscape box, otherwise (including square) a 362 by 562 portrait box at a different
    ''' position. It also resets rotate_amount, because the layout now matches an unrotated image.
    ''' </summary>
    Private Sub Fix_display()
        Try
            Dim w As Integer = 562
            Dim h As Integer = 362
            Dim TempWidth As Integer = Master_image.Width
            Dim TempHeight As Integer = Master_image.Height
            If TempWidth > TempHeight Then
                Portrait_Landscape = -1
                Family_Portrait.Width = w
                Family_Portrait.Height = h
                Family_Portrait.Top = 165
                Family_Portrait.Left = 152
            Else
                Portrait_Landscape = 0
                Family_Portrait.Width = h
                Family_Portrait.Height = w
                Family_Portrait.Top = 67
                Family_Portrait.Left = 250
            End If
            rotate_amount = 0
        Catch ex As Exception
            err("logo Image fix display", ex, "", 0)
        End Try
    End Sub

    Private Sub Family_Portrait_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_Portrait.LocationChanged

    End Sub

    ''' <summary>
    ''' Starts a new selection on a left press: clears the old size, anchors the corner at the press
    ''' point, and replaces the pen so the previous one is released.
    ''' </summary>
    Private Sub Family_Portrait_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Family_Portrait.MouseDown
        If activate_crop = 0 Then Exit Sub
        Try
            If e.Button = MouseButtons.Left Then
                cropWidth = 0
                cropHeight = 0
                cropX = e.X
                cropY = e.Y
                If cropPen IsNot Nothing Then cropPen.Dispose()
                cropPen = New Pen(cropPenColor, cropPenSize)
                cropPen.DashStyle = Drawing2D.DashStyle.DashDotDot
                Me.Cursor = Cursors.Cross
            End If
            Family_Portrait.Refresh()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' While the left button is held, redraws the selection from the anchor to the pointer. Refresh
    ''' erases the previous outline first, and the outline is painted straight onto the control
    ''' surfaces, so it is not part of either image.
    ''' </summary>
    Private Sub Family_Portrait_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Family_Portrait.MouseMove
        Try
            If activate_crop = 0 Then Exit Sub
            If Me.Family_Portrait.Image Is Nothing Then Exit Sub
            If e.Button = MouseButtons.Left Then
                Family_Portrait.Refresh()
                cropWidth = e.X - cropX
                cropHeight = e.Y - cropY
                Using g As Graphics = Family_Portrait.CreateGraphics
                    g.DrawRectangle(cropPen, cropX, cropY, cropWidth, cropHeight)
                End Using
                Using g2 As Graphics = HiddenImage.CreateGraphics
                    ' The same outline scaled into HiddenImage coordinates; HiddenImage is a
                    ' separate box from the one the user drags on.
                    g2.DrawRectangle(cropPen, cropX * Size_Factor, cropY * Size_Factor, cropWidth * Size_Factor, cropHeight * Size_Factor)
                End Using
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' On release, cuts the selected area out of HiddenImage at full working resolution into
    ''' cropBitmap and shows it as a preview; HiddenImage itself is unchanged until btn_crop is
    ''' clicked.
    ''' </summary>
    Private Sub Family_Portrait_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Family_Portrait.MouseUp
        If activate_crop = 0 Then Exit Sub
        Try
            Try
                ' A click without a drag, or a drag to the left of the anchor, gives a width below
                ' 1, and no preview is made.
                If cropWidth < 1 Then Exit Sub
                ' Scales display coordinates to HiddenImage pixels with Single-to-Integer
                ' rounding. For example, with Size_Factor 2 a drag from (10,20) to (110,70) gives
                ' width 100 and height 50, so the area is (20,40) sized 200 by 100, and cropBitmap
                ' is 200 by 100.
                Dim cropArea As New Rectangle(cropX * Size_Factor, cropY * Size_Factor, cropWidth * Size_Factor, cropHeight * Size_Factor)
                ' Draws HiddenImage's picture at HiddenImage's current box size so the scaled
                ' coordinates line up with its pixels.
                Dim bmpDest As New Bitmap(HiddenImage.Image, HiddenImage.Width, HiddenImage.Height)
                Dim bmpW As Integer = cropWidth * Size_Factor
                Dim bmpH As Integer = cropHeight * Size_Factor
                cropBitmap = New Bitmap(bmpW, bmpH)
                Dim dst As Graphics = Graphics.FromImage(cropBitmap)
                dst.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                dst.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                dst.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                dst.DrawImage(bmpDest, 0, 0, cropArea, GraphicsUnit.Pixel)
                PreviewPictureBox.Image = cropBitmap
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Commits the previewed crop: the old working image goes to Undo_picture, the preview becomes
    ''' HiddenImage, the display and size label are refreshed, and crop mode is switched off.
    ''' </summary>
    Private Sub btn_crop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_crop.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                ' Both sides must be positive; a zero or negative width or height here means no
                ' usable drag has been made since the last reset.
                If cropWidth < 1 Or cropHeight < 1 Then
                    MsgBox("Please select an area to crop first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                Undo_picture.Image = HiddenImage.Image
                load_portrait_from_picture_box(HiddenImage, PreviewPictureBox)
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Work_Out_Size()
                btn_original.Enabled = True
                Btn_undo.Enabled = True
                btn_crop_activate.Enabled = True
                btn_crop.Enabled = False
                activate_crop = 0
                image_change = -1
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image Crop", ex, FilePath, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Turns on crop mode; the brightness snapshot is invalidated because a crop will change
    ''' HiddenImage.
    ''' </summary>
    Private Sub btn_crop_activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_crop_activate.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                activate_crop = -1
                brightness_image_loaded = 0
                btn_crop_activate.Enabled = False
                btn_crop.Enabled = True
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image Crop Activate", ex, FilePath, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Single-level undo: restores whatever Undo_picture last saved (set by crop, greyscale and
    ''' brightness), then disables itself so the same step cannot be undone twice.
    ''' </summary>
    Private Sub Btn_undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_undo.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                brightness_image_loaded = 0
                HiddenImage.Image = Undo_picture.Image
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Work_Out_Size()
                Btn_undo.Enabled = False
                Reset_Crop()
                image_change = -1
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image Undo", ex, FilePath, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Drops any pending selection so an old rectangle cannot be applied to a changed image, and
    ''' returns the crop buttons to their idle state.
    ''' </summary>
    Sub Reset_Crop()
        cropWidth = 0
        cropHeight = 0
        btn_crop_activate.Enabled = True
        btn_crop.Enabled = False
    End Sub
    ''' <summary>
    ''' Flips the working image top to bottom in place; assigning it back to HiddenImage.Image makes
    ''' the box show the change.
    ''' </summary>
    Private Sub Btn_Vertical_Flip_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Vertical_Flip.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                brightness_image_loaded = 0
                Dim ImagesTemp As Image = HiddenImage.Image
                ImagesTemp.RotateFlip(RotateFlipType.RotateNoneFlipY)
                HiddenImage.Image = ImagesTemp
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Reset_Crop()
                image_change = -1
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image V. Flip", ex, FilePath, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rotates by rebuilding from Master_image rather than turning the edited copy, so each click
    ''' loses earlier edits, and the user is warned first if there are any.
    ''' </summary>
    Private Sub Btn_Rotate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Rotate.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                If image_change = -1 Then
                    MsgBox("To preserve the quality of making this image as small as possible while keeping the quality the original image is going to be reloaded which will undo any changes done so far to the image." & Chr(10) & Chr(13) & Chr(10) & Chr(13) & "It is recommended that before any changes are done that you use the 'Rotation' function first", MsgBoxStyle.Information, Pc)
                    image_change = 0
                End If
                Dim w As Integer = 562
                Dim h As Integer = 362
                Dim TempWidth As Integer = HiddenImage.Width
                Dim TempHeight As Integer = HiddenImage.Height
                Dim temp_portrait_landscape As Integer, size As Integer
                ' The current orientation of HiddenImage decides the new layout: a 90-degree turn
                ' swaps width and height, so a landscape working image gets the portrait display
                ' box and the reverse.
                If TempWidth > TempHeight Then
                    temp_portrait_landscape = -1
                    size = TempWidth
                Else
                    temp_portrait_landscape = 0
                    size = TempHeight
                End If
                If temp_portrait_landscape = 0 Then
                    Portrait_Landscape = -1
                    Family_Portrait.Width = w
                    Family_Portrait.Height = h
                    Family_Portrait.Top = 165
                    Family_Portrait.Left = 152
                Else
                    Portrait_Landscape = 0
                    Family_Portrait.Width = h
                    Family_Portrait.Height = w
                    Family_Portrait.Top = 67
                    Family_Portrait.Left = 250
                End If
                ' HiddenImage is resized for the new box at the current quality before the rotated
                ' picture is copied into it.
                Set_Hidden_Image_Size(Image_Quality.SelectedIndex)
                ' A square canvas as large as the longest side, so the picture fits whichever way
                ' it is turned.
                Rotate_image.Width = size
                Rotate_image.Height = size
                load_portrait_from_picture_box(Rotate_image, Master_image)
                brightness_image_loaded = 0
                Dim ImagesTemp As Image = Rotate_image.Image
                Dim intX As Integer
                ' The fresh copy is turned rotate_amount + 1 quarter turns, so the total follows
                ' the click count: first click 90 degrees, second 180, third 270, fourth a full
                ' turn back to upright.
                For intX = 0 To rotate_amount
                    ImagesTemp.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Next
                rotate_amount += 1
                Rotate_image.Image = ImagesTemp
                Rotate_image.Width = HiddenImage.Width
                Rotate_image.Height = HiddenImage.Height
                Reset_Crop()
                load_portrait_from_picture_box(HiddenImage, Rotate_image)
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                ' Marks the rotation so a later quality change warns that it will be lost; undo is
                ' disabled because Undo_picture still holds a pre-rotation image.
                Rotation_used = -1
                Btn_undo.Enabled = False
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image Rotate", ex, FilePath, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the working image left to right in place, the same way as the vertical flip.
    ''' </summary>
    Private Sub Btn_Horizontal_flip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Horizontal_flip.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                brightness_image_loaded = 0
                Dim ImagesTemp As Image = HiddenImage.Image
                ImagesTemp.RotateFlip(RotateFlipType.RotateNoneFlipX)
                HiddenImage.Image = ImagesTemp
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Reset_Crop()
                image_change = -1
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image H. Flip", ex, FilePath, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Converts the working image to grey pixel by pixel and keeps the previous image for undo; the
    ''' button is disabled while the loop runs.
    ''' </summary>
    Private Sub Btn_GreyScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_GreyScale.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                brightness_image_loaded = 0
                Cursor.Current = Cursors.WaitCursor
                Undo_picture.Image = HiddenImage.Image
                Btn_GreyScale.Enabled = False
                Dim BMP As New Bitmap(HiddenImage.Image)
                For x As Integer = 0 To BMP.Width - 1
                    For y As Integer = 0 To BMP.Height - 1
                        ' Averages the three channels with integer division, for example (200 +
                        ' 100 + 60) \ 3 = 120. R is widened to Integer first because adding Byte
                        ' values in VB stays Byte and would overflow above 255.
                        Dim c As Integer = (CInt(BMP.GetPixel(x, y).R) + BMP.GetPixel(x, y).G + BMP.GetPixel(x, y).B) \ 3
                        ' Color.FromArgb with three values makes a fully opaque colour, so any
                        ' transparency in the source pixel is lost.
                        BMP.SetPixel(x, y, Color.FromArgb(c, c, c))
                    Next
                Next
                HiddenImage.Image = BMP
                Cursor.Current = Cursors.Default
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Btn_GreyScale.Enabled = True
                Btn_undo.Enabled = True
                btn_original.Enabled = True
                Reset_Crop()
                image_change = -1
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image Grey Scale", ex, FilePath, 0)
        End Try
    End Sub

    Private Function GetImageFileSize(MyFilePath As String) As Long
        Dim MyFile As New FileInfo(MyFilePath)
        Return MyFile.Length
    End Function
    ''' <summary>
    ''' Sets the working resolution for a quality index by scaling the display box size: indexes 0
    ''' to 4 give factors 1, 1.5, 2, 2.5 and 3. For example, a 562 by 362 box at index 3 gives a
    ''' 1405 by 905 working image. Any other index, such as -1 with nothing selected, changes
    ''' nothing.
    ''' </summary>
    Sub Set_Hidden_Image_Size(ind As Integer)
        Select Case ind
            Case 0
                HiddenImage.Width = Family_Portrait.Width
                HiddenImage.Height = Family_Portrait.Height
                Size_Factor = 1
            Case 1
                HiddenImage.Width = Family_Portrait.Width * 1.5
                HiddenImage.Height = Family_Portrait.Height * 1.5
                Size_Factor = 1.5
            Case 2
                HiddenImage.Width = Family_Portrait.Width * 2
                HiddenImage.Height = Family_Portrait.Height * 2
                Size_Factor = 2
            Case 3
                HiddenImage.Width = Family_Portrait.Width * 2.5
                HiddenImage.Height = Family_Portrait.Height * 2.5
                Size_Factor = 2.5
            Case 4
                HiddenImage.Width = Family_Portrait.Width * 3
                HiddenImage.Height = Family_Portrait.Height * 3
                Size_Factor = 3
        End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the working image from Master_image at the newly chosen resolution; this discards
    ''' edits, hence the warning and the cleared flags. Fix_display runs first because it decides
    ''' the box size that Set_Hidden_Image_Size scales.
    ''' </summary>
    Private Sub Image_Quality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Image_Quality.SelectedIndexChanged
        Try
            If image_change = -1 Or Rotation_used = -1 Then
                MsgBox("To preserve the quality of making this image as small as possible while keeping the quality the original image is going to be reloaded which will undo any changes done so far to the image." & Chr(10) & Chr(13) & Chr(10) & Chr(13) & _
                    "It is recommended that before any changes are done that you use the 'Quality Factor' function first", MsgBoxStyle.Information, Pc)
            End If
            image_change = 0
            Rotation_used = 0
            Cursor.Current = Cursors.WaitCursor
            Fix_display()
            Set_Hidden_Image_Size(Me.Image_Quality.SelectedIndex)
            ' On first display there is no picture yet, so only the sizes are set.
            If Me.Master_image.Image IsNot Nothing Then
                load_portrait_from_picture_box(HiddenImage, Master_image)
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Work_Out_Size()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Dim FilePath As String = ""
            err("Image Quality", ex, FilePath, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Measures the result by writing HiddenImage as a JPEG to Temp.Img in Email_Current_Edit_Path
    ''' and reading its length, replacing any earlier temp file. HiddenImage must hold an image when
    ''' this is called.
    ''' </summary>
    Sub Work_Out_Size()
        If File.Exists(Email_Current_Edit_Path & "Temp.Img") = True Then File.Delete(Email_Current_Edit_Path & "Temp.Img")
        Dim file_path_temp As String = Email_Current_Edit_Path & "Temp.Img"
        HiddenImage.Image.Save(file_path_temp, System.Drawing.Imaging.ImageFormat.Jpeg)
        File_Size.Text = CInt(GetImageFileSize(file_path_temp) / 1000) & "K Bytes"
    End Sub

    Private Sub Family_Portrait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_Portrait.Click
    End Sub

    ''' <summary>
    ''' Discards every edit by reloading HiddenImage from Master_image at the current working size,
    ''' and puts the brightness slider back to zero.
    ''' </summary>
    Private Sub btn_original_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_original.Click
        Try
            If Me.HiddenImage.Image IsNot Nothing Then
                brightness_image_loaded = 0
                ' Raised while the slider is set back to zero so the Scroll handler does not apply
                ' a brightness change for it.
                resetting_brightness = -1
                Brightness_track.Value = 0
                resetting_brightness = 0
                load_portrait_from_picture_box(HiddenImage, Master_image)
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Cursor.Current = Cursors.WaitCursor
                Work_Out_Size()
                Cursor.Current = Cursors.Default
                Reset_Crop()
                image_change = 0
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("logo Image Original", ex, FilePath, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the brightness base snapshot when the slider gains focus, unless one is still valid,
    ''' so slider moves apply to one fixed base instead of compounding.
    ''' </summary>
    Private Sub Brightness_track_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Brightness_track.GotFocus
        If brightness_image_loaded = 0 Then
            brightness_image_loaded = -1
            Me.Brightness_image.Width = Me.HiddenImage.Width
            Me.Brightness_image.Height = Me.HiddenImage.Height
            load_portrait_from_picture_box(Brightness_image, HiddenImage)
        End If
    End Sub

    ''' <summary>
    ''' Applies brightness to the snapshot in Brightness_image and makes the result the working
    ''' image; the pre-change image is kept for undo.
    ''' </summary>
    Private Sub Brightness_track_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Brightness_track.Scroll
        Try
            If resetting_brightness = -1 Then Exit Sub
            If Me.HiddenImage.Image IsNot Nothing Then
                ' The slider value is scaled by 0.01 into the colour matrix's translation row,
                ' which adds it to the red, green and blue channels on a 0 to 1 scale. For
                ' example, a value of 20 adds 0.2, about 51 out of 255, to each channel, and
                ' negative values darken the image.
                Dim brightness As Double = Me.Brightness_track.Value * 0.01F
                Dim colorMatrixElements As Single()() = {New Single() {1, 0, 0, 0, 0}, _
                                                    New Single() {0, 1, 0, 0, 0}, _
                                                    New Single() {0, 0, 1, 0, 0}, _
                                                    New Single() {0, 0, 0, 1, 0}, _
                                                    New Single() {CType(brightness, Single), CType(brightness, Single), CType(brightness, Single), 0, 1}}
                Dim ColourMatrix As New ColorMatrix(colorMatrixElements)
                Dim cm As New ImageAttributes
                cm.SetColorMatrix(ColourMatrix, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)
                Dim oldImage As Image = Me.Brightness_image.Image
                Dim newImage As New Bitmap(oldImage.Width, oldImage.Height)
                ' Draws the whole snapshot through the matrix into a new bitmap of the same size.
                Graphics.FromImage(newImage).DrawImage(oldImage, New Rectangle(0, 0, newImage.Width + 1, newImage.Height + 1), 0, 0, newImage.Width + 1, newImage.Height + 1, GraphicsUnit.Pixel, cm)
                Me.HiddenImage.Image = newImage
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                btn_original.Enabled = True
                Undo_picture.Image = oldImage
                Btn_undo.Enabled = True
            End If
        Catch ex As Exception
            Dim FilePath As String = ""
            err("logo Image Brightness", ex, FilePath, 0)
        End Try
    End Sub

    Private Sub btn_accept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Shows a cross-hair over the display box only while crop mode is on, and MouseLeave restores
    ''' the default cursor.
    ''' </summary>
    Private Sub Family_Portrait_MouseHover(sender As Object, e As EventArgs) Handles Family_Portrait.MouseHover
        If activate_crop = -1 Then Me.Cursor = Cursors.Cross
    End Sub

    Private Sub Family_Portrait_MouseLeave(sender As Object, e As EventArgs) Handles Family_Portrait.MouseLeave
        If activate_crop = -1 Then Me.Cursor = Cursors.Default
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Logo_name_TextChanged(sender As Object, e As EventArgs) Handles Logo_name.TextChanged

    End Sub

    Private Sub RectangleShape1_Click(sender As Object, e As EventArgs) Handles RectangleShape1.Click

    End Sub
End Class
