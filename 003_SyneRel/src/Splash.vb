' Shows a splash form that fades in and out on a timer, steered by shared flags set here and by
' other code. The constructor wraps InitializeComponent between two scaling calls. Load fills the
' version and registration labels, resets unload_Splash to 0 and picks the timer interval. Each
' tick raises opacity until the form is fully shown and sets Splash_loaded to -1. Once
' unload_Splash becomes -1, ticks lower opacity and dispose the form, leaving unload_Splash at 99.
' MakeRegion builds a window region from a bitmap, treating the top-left pixel's colour as
' transparent.
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography

Public Class Splash
    Dim loaded As Boolean = False

    ''' <summary>
    ''' Disposing on close frees the form's resources as soon as it is closed.
    ''' </summary>
    Private Sub Splash_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Public Sub New()
        ' Now here comes the code we want to execute
        ' *before* any other had a change to interfer
        ' All instance will start too small before they
        ' are resized, so we set AutoScaleMode to None
        ' before InitializeComponents.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' We are done executing code before
        ' InitializeComponent is called.
        ' Now resize this and all other instances.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing statement below is skipped, so Load always runs to its end and the timer
        ' still starts.
        On Error Resume Next

        ' Zero sends Timer1_Tick down its fade-in branch until other code sets the flag to -1.
        unload_Splash = 0
        label_version.Text = "Version: " + Application.ProductVersion
        If edition_mode = 0 Then
            Church_Name.Text = "Registered To : " + church_Reg_name
        Else
            Church_Name.Text = "Evaluation Edition"
        End If

        Dim Pre_Release_Edition As Integer
        If Pre_Release_Edition = -1 Then
            Pre_Release_Label.Visible = True
        End If

        If Developer_Edition = -1 Then
            Label2.Visible = True
        Else
            Label2.Visible = False
        End If

        ' In a server session the form is drawn without transparency, and the timer later disposes
        ' it without a fade-out.
        If Server_Session_Active = -1 Then
            Me.AllowTransparency = False
        End If

        ' The fade runs only when neither flag is set. At 0.05 per tick, a fade from 0 to 1 takes
        ' 20 ticks, about 340 ms at 17 ms each. Otherwise the interval is 1 ms and opacity is left
        ' at its designed value.
        If Developer_Edition = 0 And Windows_XP_Active = 0 Then
            Me.Opacity = 0.00 'for fade in effect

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

    Public Function MakeRegion(ByVal skinBmp As Bitmap) As Region

        On Error Resume Next
        If (skinBmp Is Nothing) Then
            Return Nothing
        End If
        Dim tempRgn As New Region()
        Dim resultRgn As Region
        Dim transparencyKey As Color
        Dim firstPixelFound As Boolean = False
        Dim i As Integer = 0
        Dim bottom As Object = 0
        Dim top As Object = 0
        Dim first As Integer = 0

        resultRgn = New Region(New Rectangle(first, bottom, top - first, 1))

        ' The colour of pixel (0,0) is the key. Every pixel of exactly that ARGB value is left out
        ' of the region.
        transparencyKey = skinBmp.GetPixel(0, 0)
        For i = 0 To skinBmp.Height - 1
            For j As Integer = 0 To skinBmp.Width - 1
                ' A key-coloured pixel closes any open run of opaque pixels. The run becomes a
                ' rectangle one row high from first up to, but not including, j. For example, with
                ' opaque pixels 3 to 6, the run closes at j = 7 as (3, i, 4, 1).
                If (skinBmp.GetPixel(j, i).ToArgb() = transparencyKey.ToArgb()) Then
                    If firstPixelFound Then
                        firstPixelFound = False

                        tempRgn = New Region(New Rectangle(first, i, j - first, 1))

                        If (resultRgn Is Nothing) Then
                            resultRgn = tempRgn
                        Else
                            resultRgn.Union(tempRgn)
                            ' Union copies the area into resultRgn, so the temporary region can be
                            ' released at once.
                            tempRgn.Dispose()
                        End If
                    End If
                Else
                    ' The first opaque pixel after a key pixel, or at the row start, opens a run
                    ' at column j.
                    If Not firstPixelFound Then
                        firstPixelFound = True
                        first = j
                    End If
                End If
            Next
            ' A run still open at the row's end reaches the right edge. Its width is Width -
            ' first, so a run starting at 8 in a 10-pixel row gives width 2.
            If firstPixelFound Then
                firstPixelFound = False

                tempRgn = New Region(New Rectangle(first, i, skinBmp.Width - first, 1))

                If (resultRgn Is Nothing) Then
                    resultRgn = tempRgn
                Else
                    resultRgn.Union(tempRgn)
                    tempRgn.Dispose()
                End If
            End If
        Next
        Return resultRgn
    End Function 'MakeRegion

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' A value of -1 is the request from other code to close the splash.
        If unload_Splash = -1 Then ' if the timer is unload the splash screen

            If Server_Session_Active = -1 Then
                Me.Dispose()
                Exit Sub
            Else
                If Windows_XP_Active = -1 Then
                    Me.Dispose()
                Else
                    Me.Opacity -= 0.05 'for fade out effects
                    If Developer_Edition = 0 Then
                        Timer1.Interval = 17
                    Else
                        Me.Dispose()
                    End If

                    If Me.Opacity <= 0.0 Then
                        ' 99 marks the splash as gone. It differs from both 0 and -1, so a
                        ' finished splash is not faded again.
                        unload_Splash = 99
                        Me.Dispose()
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' With this flag set there is no fade. Each tick shows the form at full opacity and
            ' reports it loaded.
            If Windows_XP_Active = -1 Then
                Me.Opacity = 100
                Me.Show()
                Splash_loaded = -1
            Else
                Me.Opacity += 0.05 'for fade in effect

                ' Splash_loaded stays -1 from here on. The timer keeps ticking until an unload is
                ' requested.
                If Me.Opacity >= 1.0 Then
                    Splash_loaded = -1
                End If
            End If
        End If
    End Sub


    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Church_Name_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub Church_Name_Click_1(sender As Object, e As EventArgs) Handles Church_Name.Click

    End Sub

    Private Sub PictureBox1_Click_1(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
