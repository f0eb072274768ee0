''' <summary>
''' Shows a startup splash form that fades in and later fades out, driven by shared flags. The
''' constructor wraps InitializeComponent in two scaling calls. Load sets label visibility from the
''' edition flags and starts Timer1. Each tick either raises Opacity until Splash_loaded becomes
''' True, or, once other code sets unload_Splash, lowers it and disposes the form. MakeRegion builds
''' a window shape from a bitmap by treating the top-left pixel's color as transparent.
''' </summary>
Public Class Splash
    Dim loaded As Boolean = False

    ''' <summary>
    ''' Disposing on close releases the form's resources as soon as it closes.
    ''' </summary>
    Private Sub Splash_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set must run before InitializeComponent and Scale_Mode_Rescale_Set after it,
    ''' so the designer-built controls are created between the two scaling steps.
    ''' </summary>
    Public Sub New()
        ' scaling
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' scaling
    End Sub

    Private Sub Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Pre_Release = True Then
            Pre_Release_Label.Visible = True
        End If
        If Developer_Edition = True Then
            Label2.Visible = True
        Else
            Label2.Visible = False
        End If
        If Server_Session_Active = True Then
            Me.AllowTransparency = False
        End If
        ' Fade-in path: opacity starts at 0 and rises by 0.05 every 17 ms tick, so reaching 1
        ' takes 20 ticks, about 340 ms. Otherwise the timer ticks every 1 ms and opacity is left
        ' unchanged.
        If Developer_Edition = False And Windows_XP_Active = False Then
            ' setup fade in 
            Opacity = 0
            Timer1.Interval = 17
            Timer1.Start()
        Else
            Timer1.Interval = 1
            Timer1.Start()
        End If
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Splash_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint

    End Sub

    ''' <summary>
    ''' Each row is scanned for runs of pixels that differ from the key color, and each run becomes
    ''' a one-pixel-high rectangle unioned into the result. Example: in a 10-pixel row with key
    ''' pixels at 0–2 and 7–9, the run 3–6 gives a rectangle at x=3 with width 4. A Nothing bitmap
    ''' returns Nothing.
    ''' </summary>
    Public Function MakeRegion(ByVal skinBmp As Bitmap) As Region
        ' Any failing statement is skipped and execution continues with the next one.
        On Error Resume Next
        If skinBmp Is Nothing Then
            Return Nothing
        End If

        Dim region As Region
        Dim tmpRgn As New Region()
        Dim transparencyKey As Color
        Dim isRegionStarted As Boolean = False
        Dim xStartPoint As Integer = 0
        Dim x, y As Object
        y = 0
        x = 0

        ' Building from x=y=0 gives a zero-width rectangle, so region is never Nothing in the
        ' loops and every run goes through the Union branch.
        region = New Region(New Rectangle(xStartPoint, CInt(y), CInt(x - xStartPoint), 1))
        transparencyKey = skinBmp.GetPixel(0, 0)


        For yx = 0 To skinBmp.Height - 1
            For xx = 0 To skinBmp.Width - 1
                ' Current pixel is transparent
                If skinBmp.GetPixel(xx, yx).ToArgb() = transparencyKey.ToArgb() Then
                    If isRegionStarted Then
                        isRegionStarted = False
                        tmpRgn = New Region(New Rectangle(xStartPoint, yx, xx - xStartPoint, 1))
                        If region Is Nothing Then
                            region = tmpRgn
                        Else
                            region.Union(tmpRgn)
                            tmpRgn.Dispose()
                        End If
                    End If
                Else
                    ' Current pixel is not transparent
                    If Not isRegionStarted Then
                        isRegionStarted = True
                        xStartPoint = xx
                    End If
                End If
            Next
            ' A run still open at the row's end extends to the right edge, with width
            ' skinBmp.Width minus its start.
            If isRegionStarted Then
                isRegionStarted = False
                tmpRgn = New Region(New Rectangle(xStartPoint, yx, skinBmp.Width - xStartPoint, 1))
                If region Is Nothing Then
                    region = tmpRgn
                Else
                    region.Union(tmpRgn)
                    tmpRgn.Dispose()
                End If
            End If
        Next

        Return region
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' avoid error if form is closing
        If unload_Splash = True Then
            If Server_Session_Active = True Then
                MyBase.Dispose()
                Exit Sub
            End If
            If Windows_XP_Active = True Then
                MyBase.Dispose()
                Exit Sub
            End If
            ' At 0.05 per 17 ms tick, fading from 1 to 0 takes 20 ticks. The developer edition
            ' disposes on the first tick.
            Opacity -= 0.05 ' Decrement opacity (fade out)
            If Developer_Edition = False Then
                Timer1.Interval = 17
            Else
                MyBase.Dispose()
            End If
            If Opacity <= 0 Then
                unload_Splash = 99
                MyBase.Dispose()
                Exit Sub
            End If
        Else
            ' On XP there is no fade: the form is shown and Splash_loaded is set on the first
            ' tick.
            If Windows_XP_Active = True Then
                Splash_loaded = True
                Opacity = 100
                MyBase.Show()
                Exit Sub
            End If
            Opacity += 0.05 ' Increment opacity (fade in)
            ' Splash_loaded marks the fade-in as finished. The timer keeps ticking until
            ' unload_Splash is set.
            If Opacity >= 1 Then
                Splash_loaded = True
            End If
        End If

    End Sub

End Class
