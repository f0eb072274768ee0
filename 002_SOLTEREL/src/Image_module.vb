Module Image_module
    ''' <summary>
    ''' Scales an image file to fit inside the box and keeps its aspect ratio. The ratio starts at 1
    ''' and is only ever lowered, so small images are never enlarged.
    ''' </summary>
    Sub load_Image_file(ByVal PictureBox1 As PictureBox, ByVal fl As String)
        Dim img As Image
        Dim x_dimension As Integer
        Dim y_dimension As Integer
        Dim x_new As Integer
        Dim y_new As Integer
        Dim ratio As Single
        Dim bm As Bitmap
        Dim bm2 As Bitmap

        PictureBox1.SizeMode = PictureBoxSizeMode.Normal

        ' Get the PictureBox control's size.
        y_dimension = PictureBox1.Height
        x_dimension = PictureBox1.Width

        ' Make an Image object to hold the file.
        img = Image.FromFile(fl)

        'use image width and height for inital ratio
        y_new = img.Height
        x_new = img.Width
        ratio = 1

        ' Rescale y if the image is too tall.
        If (y_new > y_dimension) Then
            ' Example: a 200x100 box and a 400x400 image give a ratio of 100/400 = 0.25, which
            ' makes the copy 100x100.
            ratio = y_dimension / y_new
        End If

        ' Now rescale x if necessary.
        If ((x_new * ratio) > x_dimension) Then
            ' Width is tested after the height scaling. A smaller ratio here still keeps the
            ' height inside the box.
            ratio = x_dimension / x_new
        End If

        ' Display the image.
        PictureBox1.Image = img

        bm = New Bitmap(PictureBox1.Image)
        ' CType rounds the scaled size to the nearest whole pixel.
        bm2 = New Bitmap(CType((bm.Width * ratio), Integer),
            CType((bm.Height * ratio), Integer))
        Dim g As Graphics = Graphics.FromImage(bm2)
        g.DrawImage(bm, 0, 0, bm2.Width + 1,
           bm2.Height + 1)

        g.Dispose()
        bm.Dispose()

        PictureBox1.Image = bm2
        img.Dispose()
        ' CenterImage centres the smaller copy inside the box.
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage

    End Sub
    ''' <summary>
    ''' Same fit as load_image_file, but the ratio is taken from the source control's size. The copy
    ''' is scaled from the image's own pixel size.
    ''' </summary>
    Sub load_portrait_from_picture_box(ByVal PictureBox1 As PictureBox, load_from As PictureBox)
        Dim x_dimension As Integer
        Dim y_dimension As Integer
        Dim x_new As Integer
        Dim y_new As Integer
        Dim ratio As Single
        Dim bm As Bitmap
        Dim bm2 As Bitmap

        PictureBox1.SizeMode = PictureBoxSizeMode.Normal

        ' Get the PictureBox control's size.
        y_dimension = PictureBox1.Height
        x_dimension = PictureBox1.Width

        ' Get the image's dimensions.
        y_new = load_from.Height
        x_new = load_from.Width
        ratio = 1

        ' Rescale y if the image is too tall.
        If (y_new > y_dimension) Then
            ratio = y_dimension / y_new
        End If

        ' Now rescale x if necessary.
        If ((x_new * ratio) > x_dimension) Then
            ratio = x_dimension / x_new
        End If

        ' Display the image.
        PictureBox1.Image = load_from.Image

        bm = New Bitmap(PictureBox1.Image)
        bm2 = New Bitmap(CType((bm.Width * ratio), Integer),
            CType((bm.Height * ratio), Integer))
        Dim g As Graphics = Graphics.FromImage(bm2)
        g.DrawImage(bm, 0, 0, bm2.Width + 1,
           bm2.Height + 1)

        g.Dispose()
        bm.Dispose()

        PictureBox1.Image = bm2
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub

End Module
