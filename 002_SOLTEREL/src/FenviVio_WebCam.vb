' Runs a webcam capture dialog on the AForge DirectShow wrappers: it lists video input devices and
' their frame sizes, plays the chosen camera in VideoSourcePlayer1, freezes a frame into
' Image_Capture on Capture, and on Accept writes it to WebTemp.jpg in local_setting_path,
' optionally also into Master_image and Asset_Image_Temp.jpg. Load restores the last device and
' resolution from Webcam_Active.dat before the loaded flag is set, so those selections do not
' start the camera. Shown sets loaded and starts it, after which every source or resolution change
' restarts the stream and rewrites the settings file. Timer1 keeps re-reading the device list so a
' camera plugged in later is picked up. Flags use -1 for true and 0 for false.
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Imaging
Imports System.IO

Public Class FenviVio_WebCam
    ''' <summary>
    ''' Stays 0 until the first Shown run sets it to -1. After that, Load exits early, Shown takes
    ''' its re-show branch, and combo changes restart the camera and save settings.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Copied from pass2 on the first show. At -1, Accept also loads the saved JPEG into
    ''' Master_image and writes Asset_Image_Temp.jpg.
    ''' </summary>
    Dim Image_Save_mode As Integer
    ''' <summary>
    ''' Set to -1 when the last enumeration found no video input devices, 0 otherwise. It decides
    ''' whether the first Shown starts the camera.
    ''' </summary>
    Dim No_Devices As Integer
    ''' <summary>
    ''' Frame widths and heights in slots 0 to 100, in the same order as the WebCam_Resolution
    ''' items, so slot i describes item i for the first 101 sizes.
    ''' </summary>
    Dim frame_Size_width() As Integer
    Dim frame_Size_height() As Integer
    Dim frame_Size_position As Integer
    ''' <summary>
    ''' Holds -1 only during Load's first enumeration. This keeps EnumerateVideoDevices from
    ''' selecting index 0, so the saved device can be restored instead.
    ''' </summary>
    Dim Loading_Devices_FirstTime As Integer
    ''' <summary>
    ''' Makes the no-camera message appear only once per form instance.
    ''' </summary>
    Dim show_once As Integer

    Private videoDevices As FilterInfoCollection
    Private videoCapabilities As VideoCapabilities()
    Private videoDevice As VideoCaptureDevice

    Sub FenviVio_WebCam_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        CameraStop()
        CursorFree()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try



            ' Once loaded is -1, the setup below is not repeated.
            If loaded = -1 Then Exit Sub

            Webcam_active = -1
            Loading_Devices_FirstTime = -1
            'load / update the list of available Video Devices
            EnumerateVideoDevices()
            Loading_Devices_FirstTime = 0

            ' Clears a capture left from an earlier run before a new one can be saved.
            If File.Exists(local_setting_path & "WebTemp.jpg") = True Then
                File.Delete(local_setting_path & "WebTemp.jpg")
            End If

            Dim objReader As StreamReader
            Dim databaseline_name As String
            Dim databaseline_version As String
            Dim plugin_counter As Integer
            Dim Plugin_array As String
            ' The file holds the device name on its first line and the resolution text on its
            ' second, as written by Save_Settings. Both are matched case-insensitively against the
            ' item text. Selecting the source runs its SelectedIndexChanged handler, which refills
            ' WebCam_Resolution, so the resolution match must come second.
            If File.Exists(local_setting_path & "Webcam_Active.dat") Then
                objReader = New StreamReader(local_setting_path & "Webcam_Active.dat")
                databaseline_name = UCase(objReader.ReadLine)
                databaseline_version = UCase(objReader.ReadLine)

                objReader.Close()
                objReader.Dispose()
                For plugin_counter = 0 To WebCam_Source.Items.Count - 1

                    Plugin_array = UCase(WebCam_Source.Items(plugin_counter).ToString)
                    If Plugin_array = databaseline_name Then
                        WebCam_Source.SelectedIndex = plugin_counter
                        Exit For
                    End If
                Next
                For plugin_counter = 0 To WebCam_Resolution.Items.Count - 1

                    Plugin_array = UCase(WebCam_Resolution.Items(plugin_counter).ToString)
                    If Plugin_array = databaseline_version Then
                        WebCam_Resolution.SelectedIndex = plugin_counter
                        Exit For
                    End If
                Next
            End If
            ' With no saved match, the first listed size is used. The list is still empty when no
            ' source was selected, so nothing is chosen then.
            If WebCam_Resolution.Items.Count > 0 And WebCam_Resolution.SelectedIndex = -1 Then
                WebCam_Resolution.SelectedIndex = 0
            End If
            ' The busy cursor stays on here and Shown frees it after starting the camera.
            CursorBusy()

        Catch ex As Exception
            Dim strCalledFrom As String = ""
            Call err("Load Webcam", ex, strCalledFrom, 0)
        End Try
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Editor_Portrait_WebCam_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' Re-show after a close with the camera still running. The device list is rebuilt only
            ' if its count changed, and the dialog returns to live preview without restarting the
            ' camera.
            If loaded = -1 Then
                update_VideoDevices()
                If File.Exists(local_setting_path & "WebTemp.jpg") = True Then
                    File.Delete(local_setting_path & "WebTemp.jpg")
                End If
                Image_Capture.Visible = False
                btn_Restart.Enabled = False
                Btn_Accept.Enabled = False
                btn_Capture.Enabled = True
                Webcam_Options_Panel.Enabled = True
                Timer1.Enabled = True
                CursorFree()
                Exit Sub
            End If

            If pass2 = -1 Then
                Image_Save_mode = -1
            Else
                Image_Save_mode = 0
            End If
            ' Set before CameraStart so that later combo changes restart the stream.
            loaded = -1
            Application.DoEvents()
            If No_Devices = 0 Then
                CameraStart()
            Else
                btn_Capture.Enabled = False
                btn_Restart.Enabled = False
                Btn_Accept.Enabled = False
            End If
            CursorFree()
            Timer1.Enabled = True
            ' Timer1 is paused while the modal message is up so its ticks do not re-enumerate
            ' devices behind it.
            If No_Devices = -1 And show_once = 0 Then
                show_once = -1
                Timer1.Enabled = False
                MsgBox("No Web Cam is connected." & Carriage_R_D & "Please plug in a Web Cam so Pastoral Care can connect to it.", MsgBoxStyle.Information, Pc)
                Timer1.Enabled = True
            End If


        Catch ex As Exception
            Dim strCalledFrom As String = ""
            Call err("Shown Webcam", ex, strCalledFrom, 0)
        End Try
    End Sub
    Private Sub Btn_Accept_Click(sender As Object, e As EventArgs) Handles Btn_Accept.Click
        Try
            Dim ImagePath As String
            CursorBusy()
            btn_Restart.Enabled = False
            btn_Capture.Enabled = False
            Btn_Accept.Enabled = False

            If File.Exists(local_setting_path & "WebTemp.jpg") = True Then
                File.Delete(local_setting_path & "WebTemp.jpg")
            End If

            ' bmp is the still taken by Capture. If it is Nothing, Save throws and lands in the
            ' retry message below.
            Dim bmp As Bitmap = Image_Capture.Image
            Application.DoEvents()

            Try
                bmp.Save(local_setting_path & "WebTemp.jpg", ImageFormat.Jpeg)
            Catch ex As Exception
                ' Only Restart and Accept are re-enabled, so the user can retry saving the same
                ' frame or return to live preview.
                MsgBox("Pastoral Care was unable to save the image, please re capture the image", MsgBoxStyle.Information, Pc)
                btn_Restart.Enabled = True
                Btn_Accept.Enabled = True
                CursorFree()
                Exit Sub
            End Try
            If Image_Save_mode = -1 Then


                ' The JPEG just written is read back and copied into a new Bitmap. The copy does
                ' not depend on the stream, which GDI+ otherwise needs kept open, so the file can
                ' be closed and later deleted or overwritten.
                ImagePath = local_setting_path & "WebTemp.jpg"
                Dim urlString As FileStream
                ' path to the file to load
                ' using the filestream we're opening the file
                urlString = New FileStream(ImagePath, FileMode.Open, FileAccess.Read)
                ' We create a picture from the image we just loaded
                Using streamed_image As System.Drawing.Image = Bitmap.FromStream(urlString)
                    Master_image.Image = New Bitmap(streamed_image)
                End Using
                ' don't forget to close the stream
                urlString.Close()

                ' After load_portrait_from_picture_box runs on HiddenImage and Master_image,
                ' HiddenImage's image is written as Asset_Image_Temp.jpg, replacing any earlier
                ' one.
                load_portrait_from_picture_box(HiddenImage, Master_image)


                ImagePath = local_setting_path & "Asset_Image_Temp.jpg"
                If File.Exists(ImagePath) Then
                    File.Delete(ImagePath)
                End If

                HiddenImage.Image.Save(ImagePath, Drawing.Imaging.ImageFormat.Jpeg)

            End If
        Catch ex As Exception
            ' A failure here leaves pass1 unchanged and the form open, so the capture can be
            ' retried.
            Dim strCalledFrom As String = ""
            Call err("Capture Webcam", ex, strCalledFrom, 0)
            btn_Restart.Enabled = True
            Btn_Accept.Enabled = True
            CursorFree()
            Exit Sub
        End Try
        ' Marks an accepted capture; Btn_Close sets pass1 to 0 instead.
        pass1 = -1
        ' A running camera is kept by closing the form undisposed so it can be shown again.
        ' Otherwise the form is also disposed, which runs CameraStop through the Disposed handler.
        If VideoSourcePlayer1.IsRunning = True Then
            Timer1.Enabled = False
            Me.Close()
        Else
            ' Webcam_active is cleared only when the form is torn down; Load and Timer1 set it to
            ' -1.
            Webcam_active = 0
            MyBase.Close() : MyBase.Dispose()
        End If
    End Sub

    Private Sub btn_Restart_Click(sender As Object, e As EventArgs) Handles btn_Restart.Click
        Try
            CursorBusy()
            Application.DoEvents()
            ' Hides the frozen still to show the live preview again and re-enables the source and
            ' resolution options.
            Image_Capture.Visible = False
            btn_Restart.Enabled = False
            Btn_Accept.Enabled = False
            btn_Capture.Enabled = True
            Webcam_Options_Panel.Enabled = True
            CursorFree()
        Catch ex As Exception
            Dim strCalledFrom As String = ""
            Call err("Restart Webcam", ex, strCalledFrom, 0)
        End Try
    End Sub


    Private Sub btn_Capture_Click(sender As Object, e As EventArgs) Handles btn_Capture.Click
        Try
            ' GetCurrentVideoFrame returns a new bitmap, or Nothing before any frame has arrived.
            ' The still shown before is disposed once replaced, so repeated captures do not pile
            ' up bitmaps.
            Dim previous_frame As System.Drawing.Image = Image_Capture.Image
            Image_Capture.Image = VideoSourcePlayer1.GetCurrentVideoFrame
            If previous_frame IsNot Nothing Then previous_frame.Dispose()

            If Image_Capture.Image Is Nothing Then
                MsgBox("Unable to Capture the Image until the Web Cam is fully operational", MsgBoxStyle.Information, Pc)
            Else
                Image_Capture.Visible = True
                ' With the options panel disabled and the still visible, Timer1 skips
                ' re-enumeration, so the frozen frame is kept.
                btn_Capture.Enabled = False
                Btn_Accept.Enabled = True
                btn_Restart.Enabled = True
                Webcam_Options_Panel.Enabled = False
            End If
        Catch ex As Exception
            Dim strCalledFrom As String = ""
            Call err("Capture Webcam", ex, strCalledFrom, 0)
        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' Closing without accepting clears pass1, then closes the same way Accept does.
        pass1 = 0
        CursorBusy()
        Application.DoEvents()
        If VideoSourcePlayer1.IsRunning = True Then
            Timer1.Enabled = False
            Me.Close()
        Else
            Webcam_active = 0
            MyBase.Close() : MyBase.Dispose()
        End If
    End Sub

    '-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=
    ' Change of video source selection
    '-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=
    Private Sub ComboBoxSources_SelectedIndexChanged(sender As Object, e As EventArgs) Handles WebCam_Source.SelectedIndexChanged
        ' The placeholder entry shown when there are no devices has no device behind it, so
        ' nothing is created for it. Before the first Shown (loaded = 0), only the resolution list
        ' is refreshed here and Shown starts the camera later.
        If (videoDevices.Count <> 0) Then
            ' create video source
            videoDevice = New VideoCaptureDevice(videoDevices(WebCam_Source.SelectedIndex).MonikerString)
            EnumerateVideoModes(videoDevice)
        End If
        If loaded <> 0 Then
            Reactivate_video()
        End If
    End Sub

    Private Sub ComboBoxModes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles WebCam_Resolution.SelectedIndexChanged
        If loaded <> 0 Then Reactivate_video()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' While the camera runs, the list is re-read only when the options panel is disabled and
        ' no still is shown. While it is stopped, the list is re-read on every tick. Each re-read
        ' reselects index 0, which, once loaded, starts the first device through Reactivate_video.
        If VideoSourcePlayer1.IsRunning = True Then
            Webcam_active = -1
            If Webcam_Options_Panel.Enabled = False And Image_Capture.Visible = False Then
                EnumerateVideoDevices()
            End If
        Else
            EnumerateVideoDevices()
        End If
    End Sub

#Region "Web Cams"
    ''' <summary>
    ''' Clearing Items also clears the selection, so setting SelectedIndex to 0 at the end fires
    ''' SelectedIndexChanged again. With no devices, a placeholder item is listed and every capture
    ''' button is disabled.
    ''' </summary>
    Private Sub EnumerateVideoDevices()
        WebCam_Source.Items.Clear()
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)

        If (videoDevices.Count <> 0) Then
            For Each device As FilterInfo In videoDevices
                WebCam_Source.Items.Add(device.Name)
            Next
            Image_Capture.Visible = False
            btn_Capture.Enabled = True
            btn_Restart.Enabled = False
            Btn_Accept.Enabled = False
            Webcam_Options_Panel.Enabled = True
            No_Devices = 0
        Else
            WebCam_Source.Items.Add("No Web-Cams Available")
            Image_Capture.Visible = False
            btn_Capture.Enabled = False
            btn_Restart.Enabled = False
            Btn_Accept.Enabled = False
            Webcam_Options_Panel.Enabled = False
            No_Devices = -1
        End If
        If Loading_Devices_FirstTime = 0 Then WebCam_Source.SelectedIndex = 0
    End Sub
    Private Sub update_VideoDevices()
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)
        ' Only counts are compared. With no devices, the one placeholder item never equals zero,
        ' so the list is always rebuilt. Swapping one camera for another keeps the count and goes
        ' unnoticed.
        If WebCam_Source.Items.Count <> videoDevices.Count Then
            EnumerateVideoDevices()
        End If
    End Sub

    Private Sub EnumerateVideoModes(ByVal device As VideoCaptureDevice)
        Cursor = Cursors.WaitCursor

        WebCam_Resolution.Items.Clear()
        ' ReDim (100) gives 101 slots, indices 0 to 100, and drops the sizes of the previous
        ' device.
        ReDim frame_Size_width(100)
        ReDim frame_Size_height(100)
        frame_Size_position = 0
        Try
            ' Reads the videoDevice field rather than the device argument; the only caller passes
            ' that field.
            videoCapabilities = videoDevice.VideoCapabilities

            For Each capabilty As VideoCapabilities In videoCapabilities
                ' A size reported more than once is listed only at its first occurrence. The
                ' arrays are filled at the same index, so they stay aligned with the items.
                If Not WebCam_Resolution.Items.Contains(capabilty.FrameSize) Then
                    WebCam_Resolution.Items.Add(capabilty.FrameSize)
                    If frame_Size_position < 101 Then
                        frame_Size_height(frame_Size_position) = capabilty.FrameSize.Height
                        frame_Size_width(frame_Size_position) = capabilty.FrameSize.Width
                        frame_Size_position = frame_Size_position + 1
                    End If
                End If
            Next

            ' An empty capability list leaves only a text item, which CameraStart never matches to
            ' a FrameSize.
            If (videoCapabilities.Length = 0) Then
                WebCam_Resolution.Items.Add("Not supported")
            End If
            Dim loop2 As Integer
            Dim ratio As Single
            Dim select_resolution As Integer
            ' Picks the last-listed size above 630x470 whose width/height ratio lies strictly
            ' between 1.3 and 1.39. For example, 640x480 gives 1.333 and is chosen, while 1280x720
            ' gives 1.778 and is skipped. Index 0 is never tested and is the fallback when nothing
            ' matches.
            For loop2 = WebCam_Resolution.Items.Count - 1 To 1 Step -1
                If loop2 < 101 Then
                    If frame_Size_width(loop2) > 630 And frame_Size_height(loop2) > 470 Then
                        ratio = frame_Size_width(loop2) / frame_Size_height(loop2)
                        If ratio > 1.3 And ratio < 1.39 Then
                            WebCam_Resolution.SelectedIndex = loop2
                            select_resolution = -1
                            Exit For
                        End If
                    End If
                End If
            Next
            ' Setting SelectedIndex fires the resolution handler, which restarts the camera once
            ' loaded is -1.
            If select_resolution = 0 Then WebCam_Resolution.SelectedIndex = 0
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


#End Region

    Sub Save_Settings()
        ' Nothing is written before the first Shown, so the selections restored in Load do not
        ' rewrite the file. Write errors are ignored.
        If loaded <> 0 Then
            Try
                If File.Exists(local_setting_path & "Webcam_Active.dat") Then
                    File.Delete(local_setting_path & "Webcam_Active.dat")
                End If
                Dim databaseline_component As String
                Dim databaseline As String
                databaseline_component = ComboDesc(WebCam_Source, -1)
                databaseline = ComboDesc(WebCam_Resolution, -1)
                Dim objWriter As New System.IO.StreamWriter(local_setting_path & "Webcam_Active.dat")
                objWriter.WriteLine(databaseline_component)
                objWriter.WriteLine(databaseline)
                objWriter.Close()
                objWriter.Dispose()
            Catch ex As Exception

            End Try
        End If
    End Sub

    Sub Reactivate_video()
        ' The old stream is stopped and awaited before CameraStart hands the player a new source.
        ' The new choice is then saved.
        If VideoSourcePlayer1.IsRunning Then
            VideoSourcePlayer1.SignalToStop()
            VideoSourcePlayer1.WaitForStop()
        End If
        CameraStart()
        Save_Settings()
    End Sub

    Private Sub CameraStart()
        If Not videoDevice Is Nothing Then
            ' start video source

            If ((videoCapabilities IsNot Nothing) AndAlso (videoCapabilities.Length <> 0)) Then
                For Each capability As VideoCapabilities In videoCapabilities
                    If capability.FrameSize.Equals(WebCam_Resolution.SelectedItem) Then
                        videoDevice.VideoResolution = capability
                        Exit For
                    End If
                Next
            End If

            VideoSourcePlayer1.VideoSource = videoDevice
            VideoSourcePlayer1.Start()
            ' Capture is re-enabled only when no still is frozen, because Capture disables the
            ' options panel.
            If Webcam_Options_Panel.Enabled = True Then
                btn_Capture.Enabled = True
            End If
            WorkOut_Visual_Size()
        End If
    End Sub

#Region "Web Cam - Working out Capture window size"

    Sub WorkOut_Visual_Size()
        ' Any error skips to the next statement, so a failed layout step leaves that property
        ' unchanged.
        On Error Resume Next
        Dim data As String
        Dim outbound_lines As String
        Dim outbound_lines_check As String
        Dim chr_ As String
        Dim chr_count As Integer
        Dim Check_Val As Integer
        Dim Side_A As Integer
        Dim Side_B As Integer
        Dim ratio As Single
        data = ComboDesc(WebCam_Resolution, -1)
        If Len(data) > 0 Then
            outbound_lines = ""
            outbound_lines_check = ""
            chr_count = 0
            ' The first run of digits goes to outbound_lines_check (Side_B), and every digit after
            ' the character that ends it goes to outbound_lines (Side_A). Characters before the
            ' first digit are skipped. For text such as "640 x 480", Side_B is 640 and Side_A is
            ' 480.
            For loop1 = 1 To Len(data)
                chr_ = Mid(data, loop1, 1)
                If chr_count = 0 Then
                    If chr_ >= "0" And chr_ <= "9" Then
                        Check_Val = -1
                        outbound_lines_check = outbound_lines_check + chr_
                    Else
                        If Check_Val = -1 Then chr_count = -1
                    End If
                Else
                    If chr_ >= "0" And chr_ <= "9" Then outbound_lines = outbound_lines + chr_
                End If
            Next loop1
            Side_A = Val(outbound_lines)
            Side_B = Val(outbound_lines_check)
            ' Both sides must exceed 100, which rejects text without digits and avoids dividing by
            ' zero. For 640 and 480 the ratio is 1.333, so a 600-pixel-wide player gets 600 /
            ' 1.333 - 6 = 444 pixels of height.
            If Side_A > 100 And Side_B > 100 Then
                ratio = Side_B / Side_A
                VideoSourcePlayer1.Height = (VideoSourcePlayer1.Width / ratio) - 6

                ' Centres the player vertically in Video_panel. Image_Capture sits 1 pixel inside
                ' it and 2 pixels smaller, so the still covers the preview area.
                VideoSourcePlayer1.Top = ((Video_panel.Height - VideoSourcePlayer1.Height) / 2) - 1
                VideoSourcePlayer1.Left = 2
                VideoSourcePlayer1.Width = Video_panel.Width - 6
                Image_Capture.Height = VideoSourcePlayer1.Height - 2
                Image_Capture.Width = VideoSourcePlayer1.Width - 2
                Image_Capture.Top = VideoSourcePlayer1.Top + 1
                Image_Capture.Left = VideoSourcePlayer1.Left + 1
            End If
        End If
    End Sub
#End Region

    Public Sub CameraStop()
        ' Signals the stop without waiting for it. Errors are suppressed so that disposal
        ' continues.
        On Error Resume Next
        If Not VideoSourcePlayer1.VideoSource Is Nothing Then
            ' stop current video source
            VideoSourcePlayer1.SignalToStop()

            ' null video source, so camera is not actually disposed on stop
            VideoSourcePlayer1.VideoSource = Nothing
            System.Windows.Forms.Application.DoEvents()
        End If

    End Sub

End Class
