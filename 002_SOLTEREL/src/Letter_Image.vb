' Lets the user load a JPEG or GIF, adjust it and save the result as a new numbered file in
' Email_Current_Edit_Path. Master_image keeps the file as loaded, HiddenImage holds the working
' copy sized by Set_Hidden_Image_Size, Family_Portrait shows it in a fixed 562 by 362 or 362 by
' 562 frame, and Undo_picture keeps one earlier state for Btn_undo. Crop, flips, greyscale and
' brightness edit HiddenImage and then refresh the display. Rotation and quality changes rebuild
' HiddenImage from Master_image, so they drop earlier edits. Work_Out_Size writes HiddenImage to a
' temporary file after loading, cropping, undo, a quality change or a reset, and shows the size a
' save would have.
Imports System.IO
Imports System.Drawing.Imaging
Public Class Letter_Image
    ''' <summary>
    ''' Start point and extent of the crop drag, in Family_Portrait pixels. Width and height are end
    ''' minus start, so a drag up or to the left leaves them negative.
    ''' </summary>
    Dim cropX As Integer
    Dim cropY As Integer
    Dim cropWidth As Integer
    Dim cropHeight As Integer
    Dim oCropX As Integer
    Dim oCropY As Integer
    ''' <summary>
    ''' Result of the last completed drag, shown in PreviewPictureBox until btn_crop applies it.
    ''' </summary>
    Dim cropBitmap As Bitmap
    ''' <summary>
    ''' Pen for the drag outline, rebuilt on each left press from cropPenColor and cropPenSize. Its
    ''' dash style is then set to DashDotDot, so cropDashStyle is not applied to it.
    ''' </summary>
    Public cropPen As Pen
    Public cropPenSize As Integer = 1
    Public cropDashStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public cropPenColor As Color = Color.Yellow
    Dim tempCnt As Boolean
    ''' <summary>
    ''' Crop mode flag. At 0, mouse drags are ignored. btn_crop_activate sets it to True, which an
    ''' Integer stores as -1.
    ''' </summary>
    Dim activate_crop As Integer
    ''' <summary>
    ''' Ratio of HiddenImage size to Family_Portrait size, set in Set_Hidden_Image_Size. Crop
    ''' coordinates are multiplied by it to map a drag on screen onto the working image.
    ''' </summary>
    Dim Size_Factor As Single
    ''' <summary>
    ''' Set to -1 once Brightness_track has taken its snapshot of HiddenImage. Each other edit sets
    ''' it back to 0, so the next focus takes a fresh snapshot.
    ''' </summary>
    Dim brightness_image_loaded As Integer
    ''' <summary>
    ''' -1 (True) when the display frame is landscape, 0 (False) when it is portrait.
    ''' </summary>
    Dim Portrait_Landscape As Integer
    ''' <summary>
    ''' While this is -1, Brightness_track_Scroll returns at once. btn_original raises it around its
    ''' reset of the slider.
    ''' </summary>
    Dim resetting_brightness As Integer
    ''' <summary>
    ''' Counts rotation clicks since the last Fix_display, which resets it to 0. The next rotation
    ''' turns the master by one more quarter turn than this count.
    ''' </summary>
    Dim rotate_amount As Integer
    ''' <summary>
    ''' -1 once HiddenImage holds edits that a rebuild from Master_image would discard, and 0
    ''' otherwise. It decides whether a quality change or rotation shows its warning.
    ''' </summary>
    Dim image_change As Integer
    ''' <summary>
    ''' Last three characters of the loaded path in upper case, such as JPG, GIF or PEG for a .jpeg
    ''' file. It picks both the save format and the file extension.
    ''' </summary>
    Dim File_type As String
    ''' <summary>
    ''' Compared with -1 in Image_Quality_SelectedIndexChanged to decide whether to warn, and reset
    ''' to 0 there.
    ''' </summary>
    Dim Rotation_used As Integer
    Private Sub Image_ControlForm1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub
    Private Sub Email_Image_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls and Scale_Mode_Rescale_Set
    ''' runs after, so InitializeComponent must stay between the two calls.
    ''' </summary>
    Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadHelp(Me)
            ' pass1 is not a field of this class. It is cleared here and set to -1 only by
            ' Btn_Save_Click, which also puts the saved path in PassA.
            pass1 = 0
            'populate image quality combobox
            Image_Quality.Items.Add("Quality Factor 1 (Recommended)")
            Image_Quality.Items.Add("Quality Factor 2")
            Image_Quality.Items.Add("Quality Factor 3")
            Image_Quality.Items.Add("Quality Factor 4")
            Image_Quality.Items.Add("Quality Factor 5 (Large file size)")
            ' Setting SelectedIndex raises Image_Quality_SelectedIndexChanged. With no master
            ' image loaded, that call only resets the display frame and the hidden image size.
            Image_Quality.SelectedIndex = 0

            File_Size.Text = ""
            Original_Size.Text = ""
        Catch Ex As Exception
            err("Email Image load", Ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Saves HiddenImage under the lowest free Internal_Image_N name, for N from 1 to 10000, in the
    ''' format matching File_type. The form then closes, whether or not an image was saved, unless
    ''' an exception is raised first.
    ''' </summary>
    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Try
            If Not HiddenImage.Image Is Nothing Then
                Dim File_ext As String = ""
                ' A .jpeg file yields PEG from the three-character check, so JPG and PEG both map
                ' to .jpg. For example, photo.jpeg is saved as Internal_Image_1.jpg if that name
                ' is free.
                If File_type = "JPG" Or File_type = "PEG" Then File_ext = ".jpg"
                If File_type = "PNG" Then File_ext = ".png"
                If File_type = "BMP" Then File_ext = ".bmp"
                If File_type = "GIF" Then File_ext = ".gif"
                If File_type = "WMF" Then File_ext = ".wmf"

                Dim New_file_name As String = ""
                ' Probes names in order and stops at the first one that does not exist. With
                ' Internal_Image_1 and Internal_Image_2 present, the new file is Internal_Image_3.
                For X As Integer = 1 To 10000
                    If Not System.IO.File.Exists(Email_Current_Edit_Path & "Internal_Image_" & X & File_ext) Then
                        New_file_name = Email_Current_Edit_Path & "Internal_Image_" & X & File_ext
                        Exit For
                    End If
                Next

                pass1 = -1
                PassA = New_file_name

                If File_type = "JPG" Or File_type = "PEG" Then HiddenImage.Image.Save(PassA, Imaging.ImageFormat.Jpeg)
                If File_type = "PNG" Then HiddenImage.Image.Save(PassA, Imaging.ImageFormat.Png)
                If File_type = "BMP" Then HiddenImage.Image.Save(PassA, Imaging.ImageFormat.Bmp)
                If File_type = "GIF" Then HiddenImage.Image.Save(PassA, Imaging.ImageFormat.Gif)
                If File_type = "WMF" Then HiddenImage.Image.Save(PassA, Imaging.ImageFormat.Wmf)
            Else
                MsgBox("Currently no images are available for adding", vbInformation, pc)
            End If

            ' Also reached after the no-image message, so the form closes either way. An exception
            ' skips this line and leaves the form open.
            Close()

        Catch Ex As Exception
            Dim addn As String = ""
            err("Add Image", Ex, addn, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a chosen JPEG or GIF into Master_image and records its size and type. It then rebuilds
    ''' the working image through Image_Quality_SelectedIndexChanged and enables the editing
    ''' controls.
    ''' </summary>
    Private Sub Btn_load_Click(sender As Object, e As EventArgs) Handles btn_load.Click
        Try
            Dim MyFilePath As String = ""
            Dim originalheight As Integer

            Dim Dialog As OpenFileDialog = New OpenFileDialog
            Dialog.Filter = "Image Files (*.Jpg;*.Jpeg;*.Gif)|*.jpg;*.jpeg;*.gif"
            If Dialog.ShowDialog() = DialogResult.Cancel Then Exit Sub

            If Not (Dialog.FileName Is Nothing) Then
                MyFilePath = Dialog.FileName
                'determine the type of file
                File_type = UCase(CommonFunction.Right1(MyFilePath, 3))
            Else
                Exit Sub
            End If

            If Len(MyFilePath) = 0 Then Exit Sub
            Try
                If Not System.IO.File.Exists(MyFilePath) Then
                    MsgBox("Please Choose a suitable file to load first", vbInformation, pc)
                    Exit Sub
                Else

                    Try
                        Master_image.Load(MyFilePath)

                    Catch ex As Exception
                        MsgBox("Unable to load the file that was chosen, please choose a different image file", vbInformation, pc)
                        Exit Sub
                    End Try
                    'first original size
                    Original_Size.Text = CInt(GetImageFileSize(MyFilePath) / 1000) & "K Bytes"
                    ' These resets come before Image_Quality_SelectedIndexChanged, so a fresh load
                    ' shows no discard warning and the slider starts at zero.
                    rotate_amount = 0
                    image_change = 0
                    Brightness_track.Value = 0
                    resetting_brightness = 0

                    Fix_display()

                    ' Called directly because the quality index may be unchanged on a new load, in
                    ' which case the event would not fire. It reloads HiddenImage and
                    ' Family_Portrait from the master and refreshes File_Size.
                    Image_Quality_SelectedIndexChanged(sender, e)



                    Cursor.Current = Cursors.WaitCursor
                    Work_Out_Size()
                    Cursor.Current = Cursors.Default

                    If Family_Portrait.Height < originalheight And Family_Portrait.Height < Master_image.Width Then
                        Image_Quality.Enabled = False ' because the image is smaller than the display, no point in having it enabled, as enlarging wont gain any quality
                    Else
                        Image_Quality.Enabled = True
                    End If


                    ' Undo, crop and reset start disabled because nothing has been edited or
                    ' selected yet. Cropping needs btn_crop_activate first.
                    Btn_Save.Enabled = True
                    Btn_Horizontal_flip.Enabled = True
                    Btn_Vertical_Flip.Enabled = True
                    Btn_Rotate.Enabled = True
                    Btn_GreyScale.Enabled = True
                    Btn_undo.Enabled = False
                    btn_crop.Enabled = False
                    btn_crop_activate.Enabled = True
                    btn_original.Enabled = False
                    Image_Quality.Enabled = True
                    Brightness_track.Enabled = True
                    Label_saved_size.Enabled = True
                    Label_Original_saved.Enabled = True
                    Label_Bight.Enabled = True

                    image_change = 0
                End If
            Catch ex As Exception
                MsgBox("Unable to load the file that was chosen, please choose a different image file", vbInformation, pc)
                Exit Sub
            End Try

        Catch Ex As Exception
            Dim addn As String = ""
            err("Image Load", Ex, addn, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Chooses the Family_Portrait frame from Master_image's width and height. Wider than tall
    ''' gives the 562 by 362 landscape frame at 152,165; otherwise, including square, it gives the
    ''' 362 by 562 portrait frame at 250,67. Resetting rotate_amount makes the next rotation start
    ''' again from the master's own orientation.
    ''' </summary>
    Private Sub Fix_display()
        Try
            Dim frame_width As Integer = 562
            Dim frame_height As Integer = 362

            Dim original_width As Integer = Master_image.Width
            Dim originalheight As Integer = Master_image.Height

            If original_width > originalheight Then
                'using landscape
                Portrait_Landscape = TRUE
                Family_Portrait.Width = frame_width
                Family_Portrait.Height = frame_height
                Family_Portrait.Top = 165
                Family_Portrait.Left = 152
            Else
                'using portrait
                Portrait_Landscape = FALSE
                Family_Portrait.Width = frame_height
                Family_Portrait.Height = frame_width
                Family_Portrait.Top = 67
                Family_Portrait.Left = 250

            End If
            rotate_amount = 0
        Catch Ex As Exception
            err("Email Image fix display", Ex, "", 0)
        End Try

    End Sub
    Private Sub Family_Portrait_LocationChanged(sender As Object, e As EventArgs) Handles Family_Portrait.LocationChanged
    End Sub
    ''' <summary>
    ''' A left press in crop mode starts a new selection at the pointer and clears the old extent.
    ''' Refresh repaints the box, which wipes any outline drawn earlier.
    ''' </summary>
    Private Sub Family_Portrait_MouseDown(sender As Object, e As MouseEventArgs) Handles Family_Portrait.MouseDown
        'activate crop; 0 is disabled, 1 is enabled
        If activate_crop = 0 Then
            Exit Sub

        End If
        Try
            'capture only left mouse events and disregard other mouse buttons
            If e.Button = MouseButtons.Left Then
                cropWidth = 0
                cropHeight = 0
                cropX = e.X
                cropY = e.Y

                cropPen = New Pen(cropPenColor, cropPenSize)
                cropPen.DashStyle = Drawing2D.DashStyle.DashDotDot
                Cursor = Cursors.Cross
            End If
            Family_Portrait.Refresh()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' While the left button is held, this repaints Family_Portrait to erase the last outline and
    ''' draws the current one. It also draws the same rectangle, scaled by Size_Factor, on
    ''' HiddenImage. These outlines go straight to the screen and vanish on the next repaint, so
    ''' they never become part of either image.
    ''' </summary>
    Private Sub Family_Portrait_MouseMove(sender As Object, e As MouseEventArgs) Handles Family_Portrait.MouseMove
        Try
            If activate_crop = 0 Then Exit Sub
            'cropping can only happen within the range of the picture box
            If Family_Portrait.Image Is Nothing Then Exit Sub
            If e.Button = MouseButtons.Left Then
                Family_Portrait.Refresh()
                ' With a start of 10,20 and the pointer at 110,70, the box is 100 by 50. Dragging
                ' left or up makes these values negative.
                cropWidth = e.X - cropX
                cropHeight = e.Y - cropY
                Using gPortrait As Graphics = Family_Portrait.CreateGraphics
                    gPortrait.DrawRectangle(cropPen, cropX, cropY, cropWidth, cropHeight)
                End Using
                Using gHidden As Graphics = HiddenImage.CreateGraphics
                    gHidden.DrawRectangle(cropPen, cropX * Size_Factor, cropY * Size_Factor, cropWidth * Size_Factor, cropHeight * Size_Factor)
                End Using
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' On release, copies the selected region of HiddenImage into cropBitmap and shows it in
    ''' PreviewPictureBox. btn_crop later makes it the working image.
    ''' </summary>
    Private Sub Family_Portrait_MouseUp(sender As Object, e As MouseEventArgs) Handles Family_Portrait.MouseUp
        'activate crop; 0 is disabled, 1 is enabled
        If activate_crop = 0 Then
            Exit Sub
        End If
        Try
            'capture mouse up
            'will get error if cropwidth is greater than screen area
            Try
                'copy the selected portion of the image to the bit map
                If cropWidth < 1 Then
                    Exit Sub
                End If

                ' Maps the on-screen selection into HiddenImage pixels: with Size_Factor 2, the
                ' selection 10,20,100,50 becomes 20,40,200,100.
                Dim cb As Rectangle = New Rectangle(cropX * Size_Factor, cropY * Size_Factor, cropWidth * Size_Factor, cropHeight * Size_Factor)
                ' A copy of HiddenImage.Image at the HiddenImage box's size, so the mapped
                ' rectangle indexes pixels at the same scale used in the mapping.
                Dim originalImage = New Bitmap(HiddenImage.Image, HiddenImage.Width, HiddenImage.Height)
                Dim w As Integer = cropWidth * Size_Factor
                Dim h As Integer = cropHeight * Size_Factor

                cropBitmap = New Bitmap(w, h)

                Dim grphx As Graphics = Graphics.FromImage(cropBitmap)
                grphx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                grphx.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                grphx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                ' Draws only the cb region of the copy into cropBitmap at 0,0, so cropBitmap holds
                ' exactly the w by h selected pixels.
                grphx.DrawImage(originalImage, 0, 0, cb, GraphicsUnit.Pixel)
                grphx.Dispose()
                originalImage.Dispose()

                'place the clone image inside the display picture box this acts as a preview for the user
                PreviewPictureBox.Image = cropBitmap

            Catch ex2 As Exception
                Exit Sub
                ' cropping can only be executed if the shape is still whithin the bounds of the image
            End Try

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Applies the previewed crop. The current image goes to Undo_picture, the preview becomes
    ''' HiddenImage, and the display and size are refreshed. Crop mode is then turned off, so new
    ''' drags are ignored until btn_crop_activate is clicked again.
    ''' </summary>
    Private Sub btn_crop_Click(sender As Object, e As EventArgs) Handles btn_crop.Click
        'carries out the cropping
        Try
            If Not HiddenImage.Image Is Nothing Then
                ' A zero or negative extent means the last drag produced no valid preview to
                ' apply.
                If cropWidth < 1 Or cropHeight < 1 Then
                    MsgBox("Please select an area to crop first", vbInformation, pc)
                    Exit Sub
                End If
                'backup the original picture
                Undo_picture.Image = HiddenImage.Image
                'copy the cropped image from the preview picture box to th original picture box
                load_portrait_from_picture_box(HiddenImage, PreviewPictureBox)

                'make sure the cropped image is visible on display
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)

                Work_Out_Size()
                btn_original.Enabled = True
                Btn_undo.Enabled = True
                btn_crop_activate.Enabled = True
                btn_crop.Enabled = False
                'turn crop off
                activate_crop = 0
                ' Marks the image as edited, so a later quality change or rotation warns before
                ' rebuilding from the master.
                image_change = -1
            End If
        Catch Ex As Exception
            Dim addn As String = ""
            err("Image Crop", Ex, addn, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Turns crop mode on. brightness_image_loaded is cleared so that a brightness change after
    ''' cropping snapshots the cropped image rather than an older one.
    ''' </summary>
    Private Sub btn_crop_activate_Click(sender As Object, e As EventArgs) Handles btn_crop_activate.Click
        'enables crop by changing the cursor to a cross
        Try
            If Not HiddenImage.Image Is Nothing Then
                activate_crop = True
                brightness_image_loaded = 0
                btn_crop_activate.Enabled = False
                btn_crop.Enabled = True
            End If
        Catch Ex As Exception
            Dim addn As String = ""
            err("Image Crop Activate", Ex, addn, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Restores the single saved state from Undo_picture. Btn_undo is then disabled, so only one
    ''' step back is possible until another edit saves a new state.
    ''' </summary>
    Private Sub Btn_undo_Click(sender As Object, e As EventArgs) Handles Btn_undo.Click
        Try
            If Not HiddenImage.Image Is Nothing Then
                brightness_image_loaded = 0
                HiddenImage.Image = Undo_picture.Image
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Work_Out_Size()
                Btn_undo.Enabled = False
                Reset_Crop()
                image_change = -1
            End If
        Catch Ex As Exception
            Dim addn As String = ""
            err("Image Undo", Ex, addn, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Clears the selection extent so btn_crop sees no area, and returns the buttons to the state
    ''' where crop must be activated again. activate_crop itself is not changed here.
    ''' </summary>
    Sub Reset_Crop()
        cropWidth = 0
        cropHeight = 0
        btn_crop_activate.Enabled = True
        btn_crop.Enabled = False
    End Sub
    ''' <summary>
    ''' Rotate180FlipX gives the same result as RotateNoneFlipY, a top-to-bottom mirror. RotateFlip
    ''' changes the image object in place, and nothing is saved to Undo_picture here.
    ''' </summary>
    Private Sub Btn_Vertical_Flip_Click_1(sender As Object, e As EventArgs) Handles Btn_Vertical_Flip.Click
        Try
            'perform the vertical flip

            If Not HiddenImage.Image Is Nothing Then
                brightness_image_loaded = 0
                Dim img As Image = HiddenImage.Image
                img.RotateFlip(RotateFlipType.Rotate180FlipX)
                HiddenImage.Image = img

                'make sure the flipped image is visible on display
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Reset_Crop()
                image_change = -1
            End If
        Catch Ex As Exception
            Dim addn As String = ""
            err("Image V. Flip", Ex, addn, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds HiddenImage from Master_image turned by one more quarter turn than last time, after
    ''' a warning if other edits would be lost. The loop runs rotate_amount + 1 times, so clicks one
    ''' to four give 90, 180, 270 and 360 degrees from the master.
    ''' </summary>
    Private Sub Btn_Rotate_Click(sender As Object, e As EventArgs) Handles Btn_Rotate.Click
        Try
            'perform the rotation

            If Not HiddenImage.Image Is Nothing Then
                If image_change = -1 Then
                    MsgBox("To preserve the quality of making this image as small as possible while keeping the quality the original image is going to be reloaded which will undo any changes done so far to the image." & vbLf & vbCr & vbLf & vbCr & _
                           "It is recommended that before any changes are done that you use the 'Rotation' function first", vbInformation, pc)
                    image_change = 0
                End If
                'save the portrait display width and height
                Dim family_portrait_width As Integer = 562
                Dim family_portrait_height As Integer = 362
                Dim hidden_width As Integer

                Dim original_width As Integer = HiddenImage.Width
                Dim originalheight As Integer = HiddenImage.Height

                ' Decides orientation from HiddenImage's current width and height. hidden_width
                ' keeps the longer side so that Rotate_image can be a square that fits the image
                ' in either orientation.
                If original_width > originalheight Then
                    'using landscape
                    Portrait_Landscape = TRUE

                    hidden_width = original_width

                Else
                    'using portrait
                    Portrait_Landscape = FALSE
                    hidden_width = originalheight


                End If

                ' Swaps the frame: a landscape HiddenImage yields the 362 by 562 frame and a
                ' portrait one the 562 by 362 frame, matching the shape after a quarter turn.
                If Portrait_Landscape = 0 Then
                    ' set image for portrait
                    Portrait_Landscape = TRUE
                    Family_Portrait.Width = family_portrait_width
                    Family_Portrait.Height = family_portrait_height
                    Family_Portrait.Top = 165
                    Family_Portrait.Left = 152
                Else
                    ' set image for landscape
                    Portrait_Landscape = FALSE
                    Family_Portrait.Width = family_portrait_height
                    Family_Portrait.Height = family_portrait_width
                    Family_Portrait.Top = 67
                    Family_Portrait.Left = 250
                End If

                ' Sizes HiddenImage from the swapped frame before the rotated image is passed to
                ' it.
                Set_Hidden_Image_Size(Image_Quality.SelectedIndex)
                Rotate_image.Width = hidden_width
                Rotate_image.Height = hidden_width

                load_portrait_from_picture_box(Rotate_image, Master_image)
                brightness_image_loaded = 0

                Dim img As Image = Rotate_image.Image
                For i As Integer = 0 To rotate_amount
                    img.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Next
                rotate_amount = rotate_amount + 1
                'dont set the new picturebox dim to the rotated image. as this means the border and all will be rotated
                Rotate_image.Image = img
                ' Rotate_image takes HiddenImage's new size before its image is handed on to
                ' HiddenImage.
                Rotate_image.Width = HiddenImage.Width
                Rotate_image.Height = HiddenImage.Height

                Reset_Crop()
                load_portrait_from_picture_box(HiddenImage, Rotate_image)
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Btn_undo.Enabled = False

            End If
        Catch Ex As Exception
            Dim addn As String = ""
            err("Image Rotate", Ex, addn, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the image left to right in place. Like the vertical flip, it saves no undo state and
    ''' does not update File_Size.
    ''' </summary>
    Private Sub Btn_Horizontal_flip_Click(sender As Object, e As EventArgs) Handles Btn_Horizontal_flip.Click
        Try
            'perform the horizontal flip

            If Not HiddenImage.Image Is Nothing Then
                brightness_image_loaded = 0
                Dim img As Image = HiddenImage.Image
                img.RotateFlip(RotateFlipType.RotateNoneFlipX)
                HiddenImage.Image = img
                'make sure the flipped image is visible on display
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Reset_Crop()
                image_change = -1
            End If
        Catch Ex As Exception
            Dim addn As String = ""
            err("Image H. Flip", Ex, addn, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Converts HiddenImage to grey by averaging R, G and B for each pixel: 30, 60 and 90 give 180
    ''' \ 3 = 60. Color.FromArgb with three values sets alpha to 255, so transparency is lost. The
    ''' previous image goes to Undo_picture first.
    ''' </summary>
    Private Sub Btn_GreyScale_Click(sender As Object, e As EventArgs) Handles Btn_GreyScale.Click
        Try
            If Not HiddenImage.Image Is Nothing Then
                brightness_image_loaded = 0
                Cursor.Current = Cursors.WaitCursor
                'copy to undo image
                Undo_picture.Image = HiddenImage.Image
                Btn_GreyScale.Enabled = False

                Dim Bmp As New Bitmap(HiddenImage.Image)

                For X As Integer = 0 To Bmp.Width - 1
                    For Y As Integer = 0 To Bmp.Height - 1
                        ' CInt on R makes the whole sum Integer, so 200 + 200 + 200 = 600 is held
                        ' without overflow before the integer division.
                        Dim GS As Integer = (CInt(Bmp.GetPixel(X, Y).R) + Bmp.GetPixel(X, Y).G + Bmp.GetPixel(X, Y).B) \ 3
                        'Set new pixel value
                        Bmp.SetPixel(X, Y, Color.FromArgb(GS, GS, GS))
                    Next
                Next

                'set the grey scale picture into the preview window
                HiddenImage.Image = Bmp
                Cursor.Current = Cursors.Default
                'make sure the grey scale image is visible on display
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)
                Btn_GreyScale.Enabled = True
                Btn_undo.Enabled = True
                btn_original.Enabled = True
                Reset_Crop()
                image_change = -1

            End If

        Catch Ex As Exception
            Dim addn As String = ""
            err("Image Grey Scale", Ex, addn, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the file length in bytes through FileInfo.Length, which throws FileNotFoundException
    ''' if the file does not exist.
    ''' </summary>
    Private Function GetImageFileSize(ByVal MyFilePath As String) _
As Long
        Dim MyFile As New System.IO.FileInfo(MyFilePath)
        Return MyFile.Length
    End Function
    ''' <summary>
    ''' Sets HiddenImage's size and Size_Factor from the frame size. The Select picks a scale of 1,
    ''' 1.5, 2, 2.5 or 3 by quality index. The in_dim lines that follow then set width, height and
    ''' Size_Factor again, so in_dim decides the result.
    ''' </summary>
    Sub Set_Hidden_Image_Size(ind As Integer)
        Select Case ind
            Case 0 ' "Quality Factor 1 (Recommended)"
                HiddenImage.Width = Family_Portrait.Width
                HiddenImage.Height = Family_Portrait.Height
                Size_Factor = 1
            Case 1 ' "Quality Factor 2"
                HiddenImage.Width = Family_Portrait.Width * 1.5
                HiddenImage.Height = Family_Portrait.Height * 1.5
                Size_Factor = 1.5
            Case 2 ' "Quality Factor 3"
                HiddenImage.Width = Family_Portrait.Width * 2
                HiddenImage.Height = Family_Portrait.Height * 2
                Size_Factor = 2
            Case 3 ' "Quality Factor 4"
                HiddenImage.Width = Family_Portrait.Width * 2.5
                HiddenImage.Height = Family_Portrait.Height * 2.5
                Size_Factor = 2.5
            Case 4 ' "Quality Factor 5"
                HiddenImage.Width = Family_Portrait.Width * 3
                HiddenImage.Height = Family_Portrait.Height * 3
                Size_Factor = 3

        End Select
        ' Val of empty or non-numeric text is 0, so any value below 1 is replaced by 1 before use.
        If Val(in_dim.Text) < 1 Then in_dim.Text = "1"
        Dim Temp1 As Single = CSng(Val(in_dim.Text))
        Dim Temp2 As Single = CSng(Val(in_dim.Text))
        ' For example, an in_dim of 3 gives 3 / 14.8695833, about 0.2018. A 562 by 362 frame then
        ' yields a HiddenImage of about 113 by 73, and crop coordinates are scaled by the same
        ' 0.2018.
        HiddenImage.Width = Family_Portrait.Width * (Temp1 / 14.8695833)
        HiddenImage.Height = Family_Portrait.Height * (Temp2 / 14.8695833)
        Size_Factor = Temp1 / 14.8695833

    End Sub
    ''' <summary>
    ''' Rebuilds the working image from Master_image at the size for the current settings, warning
    ''' first when edits or a rotation would be lost. Fix_display resets the frame and rotate_amount
    ''' before Set_Hidden_Image_Size reads the frame size, so these calls must stay in this order.
    ''' </summary>
    Private Sub Image_Quality_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Image_Quality.SelectedIndexChanged
        Try
            If image_change = -1 Or Rotation_used = -1 Then
                MsgBox("To preserve the quality of making this image as small as possible while keeping the quality the original image is going to be reloaded which will undo any changes done so far to the image." & vbLf & vbCr & vbLf & vbCr & _
                       "It is recommended that before any changes are done that you use the 'Quality Factor' function first", vbInformation, pc)
            End If
            image_change = 0
            Rotation_used = 0
            brightness_image_loaded = 0
            Cursor.Current = Cursors.WaitCursor
            'make sure the image is correct
            Fix_display()
            Set_Hidden_Image_Size(Image_Quality.SelectedIndex)
            'reload the ORIGINAL MASTER IMAGE to the hidden image display
            If Not Master_image.Image Is Nothing Then
                load_portrait_from_picture_box(HiddenImage, Master_image)

                'create resized image  
                load_portrait_from_picture_box(Family_Portrait, HiddenImage)

                Work_Out_Size()
            End If
            Cursor.Current = Cursors.Default

        Catch Ex As Exception
            Dim addn As String = ""
            err("Image Quality", Ex, addn, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Saves HiddenImage as Temp.Img in Email_Current_Edit_Path, using the File_type format, and
    ''' shows its length in File_Size as an estimate of a real save. Any old temp file is deleted
    ''' first. HiddenImage.Image must not be Nothing when this runs.
    ''' </summary>
    Sub Work_Out_Size()

        Dim Temp_output As String
        If System.IO.File.Exists(Email_Current_Edit_Path & "Temp.Img") Then System.IO.File.Delete(Email_Current_Edit_Path & "Temp.Img")
        Temp_output = Email_Current_Edit_Path & "Temp.Img"

        If File_type = "JPG" Or File_type = "PEG" Then HiddenImage.Image.Save(Temp_output, Imaging.ImageFormat.Jpeg)
        If File_type = "PNG" Then HiddenImage.Image.Save(Temp_output, Imaging.ImageFormat.Png)
        If File_type = "BMP" Then HiddenImage.Image.Save(Temp_output, Imaging.ImageFormat.Bmp)
        If File_type = "GIF" Then HiddenImage.Image.Save(Temp_output, Imaging.ImageFormat.Gif)
        If File_type = "WMF" Then HiddenImage.Image.Save(Temp_output, Imaging.ImageFormat.Wmf)

        'now work out file size
        File_Size.Text = CInt(GetImageFileSize(Temp_output) / 1000) & "K Bytes"

    End Sub
    Private Sub Family_Portrait_Click(sender As Object, e As EventArgs) Handles Family_Portrait.Click

    End Sub

    ''' <summary>
    ''' Returns to the master. The slider is set to 0 under the resetting_brightness guard,
    ''' HiddenImage and the display are reloaded from Master_image, the size is refreshed, the
    ''' selection is cleared and image_change goes back to 0. Unlike a quality change, it does not
    ''' call Fix_display or Set_Hidden_Image_Size.
    ''' </summary>
    Private Sub btn_original_Click(sender As Object, e As EventArgs) Handles btn_original.Click
        Try
            If Not HiddenImage.Image Is Nothing Then
                brightness_image_loaded = 0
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
        Catch Ex As Exception
            Dim addn As String = ""
            err("Email Image Original", Ex, addn, 0)
        End Try
        'Reset button to return to the original image
    End Sub

    ''' <summary>
    ''' Snapshots HiddenImage into Brightness_image the first time the slider gains focus after an
    ''' edit. Every scroll then works from that snapshot, so moving the slider back to 0 restores
    ''' the snapshot's brightness rather than compounding changes.
    ''' </summary>
    Private Sub Brightness_track_GotFocus(sender As Object, e As EventArgs) Handles Brightness_track.GotFocus
        ' This is the key to our undo...
        If brightness_image_loaded = 0 Then
            brightness_image_loaded = -1
            Brightness_image.Width = HiddenImage.Width
            Brightness_image.Height = HiddenImage.Height
            load_portrait_from_picture_box(Brightness_image, HiddenImage)
        End If
    End Sub
    Private Sub Brightness_track_Scroll(sender As Object, e As EventArgs) Handles Brightness_track.Scroll

        Try
            If resetting_brightness = -1 Then Exit Sub
            ' This technique adds value to each basic pixel in the image so the G, R and B bytes 
            ' are essentially independently adjusted.

            If Not HiddenImage.Image Is Nothing Then
                ' The slider value becomes an offset in the 0 to 1 colour range. A value of 25
                ' gives 0.25, about 64 of 255 added to each channel, and -25 subtracts the same
                ' amount. GDI+ clamps the results.
                Dim cb As Double = CInt(Brightness_track.Value) * 0.01F

                Dim ptsArray As Single()() = New Single(4)() {}

                'The ptsArray is the ColorMatric that allows for adjusting image attributes. 
                'Each row represents red, green, blue and alpha (transparency) components

                ptsArray(0) = New Single() {1.0F, 0, 0, 0, 0}
                ptsArray(1) = New Single() {0, 1.0F, 0, 0, 0}
                ptsArray(2) = New Single() {0, 0, 1.0F, 0, 0}
                ptsArray(3) = New Single() {0, 0, 0, 1.0F, 0}
                ' The fifth row is the translation row: it adds cb to red, green and blue and
                ' leaves alpha unchanged.
                ptsArray(4) = New Single() {CSng(cb), CSng(cb), CSng(cb), 0, 1}

                ' create a colormatrix object
                Dim clrMatrix As New ColorMatrix(ptsArray)
                ' create image attributes 
                Dim imgAttributes As New ImageAttributes()

                ' Set color matrix 
                imgAttributes.SetColorMatrix(clrMatrix, ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)

                ' Draw image with image attributes
                Dim imgGs As Image = Brightness_image.Image

                Dim new_bitmap As New Bitmap(imgGs.Width, imgGs.Height)

                Dim grfBrightness As Graphics = Graphics.FromImage(new_bitmap)

                'Creates a new Rectangle structure with the specified location and size.
                Dim rect As New Rectangle(0, 0, new_bitmap.Width + 1, new_bitmap.Height + 1)

                'Illustrates the copy
                grfBrightness.DrawImage(imgGs, rect, 0, 0, new_bitmap.Width + 1, new_bitmap.Height + 1, GraphicsUnit.Pixel, imgAttributes)
                ' The source and destination rectangles have the same size, so the draw copies at
                ' 1:1 while applying the matrix.
                grfBrightness.Dispose()
                imgAttributes.Dispose()

                HiddenImage.Image = new_bitmap

                load_portrait_from_picture_box(Family_Portrait, HiddenImage)

                ' Undo after a brightness change returns to the snapshot taken when the slider got
                ' focus, not to the previous slider position.
                Undo_picture.Image = Brightness_image.Image
                btn_original.Enabled = True
                Btn_undo.Enabled = True

            End If
        Catch Ex As Exception
            Dim addn As String = ""
            err("Email Image Brightness", Ex, addn, 0)
        End Try
    End Sub

    Private Sub btn_accept_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Family_Portrait_MouseHover(sender As Object, e As EventArgs) Handles Family_Portrait.MouseHover
        ' Comparing the Integer flag with True works because True converts to -1, the value
        ' btn_crop_activate stores.
        If activate_crop = TRUE Then Cursor = Cursors.Cross

    End Sub

    Private Sub Family_Portrait_MouseLeave(sender As Object, e As EventArgs) Handles Family_Portrait.MouseLeave
        If activate_crop = TRUE Then Cursor = Cursors.Default

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub in_dim_KeyDown(sender As Object, e As KeyEventArgs) Handles in_dim.KeyDown

    End Sub

    Private Sub in_dim_KeyPress(sender As Object, e As KeyPressEventArgs) Handles in_dim.KeyPress
        'make sure is a numerical value
        Numbers_Only(e, -1)
    End Sub
    Private Sub in_dim_TextChanged(sender As Object, e As EventArgs) Handles in_dim.TextChanged

    End Sub
End Class
