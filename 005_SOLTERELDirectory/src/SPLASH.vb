''' <summary>
''' Splash screen form that fades itself in and out by stepping Opacity from a timer, steered by
''' shared flags where -1 means on. Load chooses the mode and starts Timer1. Timer1_Tick then raises
''' the opacity until Splash_loaded is set. Once unload_Splash becomes -1, it lowers the opacity and
''' disposes the form. MakeRegion separately turns a bitmap into a window shape.
''' </summary>
Public Class Splash

    Private Sub Splash_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub



    ''' <summary>
    ''' Scaling helpers run before and after InitializeComponent, so the order of these three calls
    ''' matters.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        Me.InitializeComponent()
        Scale_Mode_Rescale_Set(Me)


    End Sub

    Dim loaded As Boolean = False
    Private Sub Splash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load


        If Pre_Release = -1 Then Pre_Release_Label.Visible = True

        If Developer_Edition = -1 Then
            Label2.Visible = True
        Else
            Label2.Visible = False
        End If


        ' On a server session the form stays opaque and the timer is never started, so Timer1_Tick
        ' never runs and nothing fades.
        If Server_Session_Active = -1 Then
            AllowTransparency = False
            Exit Sub
        End If

        ' The normal case starts fully transparent and gains 0.05 per 17 ms tick, so it takes
        ' about 20 ticks (roughly 340 ms) to reach 1. Developer edition or XP skips the
        ' transparent start and ticks every 1 ms.
        If Developer_Edition = 0 And Windows_XP_Active = 0 Then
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


    Private Sub Splash_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub



    ''' <summary>
    ''' Builds a region that covers each pixel whose colour differs from the top-left pixel, using
    ''' one rectangle one pixel high per horizontal run. A null bitmap gives Nothing, and On Error
    ''' Resume Next skips any failing line rather than throwing.
    ''' </summary>
    Function MakeRegion(skinBmp As Bitmap) As Region
        On Error Resume Next
        If skinBmp Is Nothing Then
            Return Nothing
        End If

        Dim Tmp As Region, Final As Region
        Tmp = New Region
        Dim PrevTransparencyFlag As Boolean = False
        Dim LastX As Integer = 0, CurrColor As Color
        Dim Y As Integer, X As Integer

        ' защита от преобразования null'а в 0
        Y = 0 : X = 0
        ' Starts from a zero-width rectangle at the origin, so Final is already a region that
        ' Union can extend.
        Final = New Region(New Rectangle(LastX, Y, (X - LastX), 1))

        CurrColor = skinBmp.GetPixel(0, 0)

        For Y = 0 To skinBmp.Height - 1
            For X = 0 To skinBmp.Width - 1
                If skinBmp.GetPixel(X, Y).ToArgb = CurrColor.ToArgb Then   'трансп. цвет
                    If PrevTransparencyFlag Then
                        PrevTransparencyFlag = False
                        ' A run closes at the first background pixel. For a row T T O O T, LastX
                        ' is 2 and the rectangle is (2, Y, 2, 1).
                        Tmp = New Region(New Rectangle(LastX, Y, (X - LastX), 1))
                        If Final Is Nothing Then Final = Tmp Else Final.Union(Tmp)
                    End If
                Else  'непрозрачный цвет
                    If Not PrevTransparencyFlag Then
                        PrevTransparencyFlag = True
                        LastX = X
                    End If
                End If
            Next
            ' A run still open at the end of the row extends to the bitmap's right edge.
            If PrevTransparencyFlag Then
                PrevTransparencyFlag = False
                Tmp = New Region(New Rectangle(LastX, Y, (skinBmp.Width - LastX), 1))
                If Final Is Nothing Then Final = Tmp Else Final.Union(Tmp)
            End If
        Next

        Return Final
    End Function

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick




        ' Fade-out phase, which starts once unload_Splash has been set to -1.
        If unload_Splash = -1 Then
            If Server_Session_Active = -1 Then
                Me.Dispose()
                Exit Sub
            End If

            If Windows_XP_Active = -1 Then
                Me.Dispose()
                Exit Sub
            End If

            Opacity = Opacity - 0.05
            ' Developer edition disposes on the first fade-out tick instead of fading.
            If Developer_Edition = 0 Then
                Timer1.Interval = 17
            Else
                Me.Dispose()
            End If

            If (Opacity <= 0) Then

                ' 99 records that the fade-out ran to completion.
                unload_Splash = 99

                Me.Dispose()
            End If


        Else


            ' On XP the form is shown at once and reported loaded, with no fade-in. Elsewhere,
            ' Splash_loaded becomes -1 once opacity reaches 1.
            If Windows_XP_Active = -1 Then
                Splash_loaded = -1
                Me.Opacity = 100
                Me.Show()

            Else
                Me.Opacity = Me.Opacity + 0.05

                If Me.Opacity >= 1 Then Splash_loaded = -1

            End If

        End If
    End Sub
End Class
