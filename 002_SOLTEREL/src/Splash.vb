' Shows the startup splash window. It resolves the global data folder and reads optional settings
' files that disable the fade or supply the registered church name. A timer then fades the form in
' and sets Splash_loaded; once unload_Splash is set, it fades the form out and disposes it. Server
' sessions, Windows XP, the developer edition or a disabled transition skip fading. MakeRegion
' builds a Region from a bitmap's non-background pixels.
Imports System.IO

Public Class Splash
    Dim path_to_load As String

    Private Sub Splash_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Dispose()
    End Sub

    Private Sub Splash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Sub find_global_path()
        Dim tdl As String
        'if there is a saved network drive then read this in
        If File.Exists(Local_Path & "local_settings\Network.dat") And Restart_Program <> 9 Then
            Dim reader As New StreamReader(Local_Path & "local_settings\Network.dat")
            tdl = reader.ReadLine()
            reader.Close()
            reader.Dispose()
        Else
            tdl = local_data_drive & local_PC_Data_Folder
        End If
        If Restart_Program = 8 Then
            path_to_load = tdl & "\Training\Global\"
        Else
            path_to_load = tdl & "\Global\"
        End If
    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Cloud_Active = True Then Cloud_image.Visible = True
        ' With cross-thread checks off, other threads can touch this form's controls without an
        ' exception being raised.
        Control.CheckForIllegalCrossThreadCalls = False
        label_version.Text = "Version: " & Application.ProductVersion

        find_global_path()
        ' The fade is disabled when Splash_Transition.dat exists in the global folder or Windows
        ' XP is flagged.
        If File.Exists(path_to_load & "\Splash_Transition.dat") = False And Windows_XP_Active = 0 Then
            Disable_splash_transition = 0
        Else
            Disable_splash_transition = True
        End If

        Dim tstr As String = ""
        ' The first trimmed line of Envelop.dat is shown on the splash and kept as the
        ' registration name; without the file, the label is hidden and the name is empty.
        If File.Exists(local_setting_path & "Envelop.dat") = True Then
            Dim reader As New StreamReader(local_setting_path & "Envelop.dat")
            tstr = Trim(reader.ReadLine())
            reader.Close()
            reader.Dispose()
            Church_Name.Text = "Registered To : " & tstr
            Church_Registration_name = tstr
        Else
            Church_Name.Visible = False
            Church_Registration_name = ""
        End If

        If Server_Session_active = True Then Me.AllowTransparency = False
        ' Fading starts fully transparent with a 17 ms tick; otherwise the timer ticks every
        ' millisecond and the tick handler simply sets Splash_loaded.
        If Developer_Edition = 0 And Disable_splash_transition = 0 Then
            Me.Opacity = 0
            Timer1.Interval = 17
            Timer1.Start()
        Else
            Timer1.Interval = 1
            Timer1.Start()
        End If

3:
4:
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Splash_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub

    Function MakeRegion(skinBmp As System.Drawing.Bitmap) As Region
        On Error Resume Next
        If (skinBmp Is Nothing) Then Return Nothing
        Dim resultRegion As New Region()
        Dim transparentColor As Color
        Dim rowTransparent As Boolean = False
        Dim beginX As Integer = 0
        Dim beginY As Object = 0
        Dim endY As Object = 0
        ' This starting rectangle has zero width because endY and beginX are both 0, so it adds no
        ' area and only serves as the region that runs are unioned into.
        Dim currentRecentRegion As Region = New Region(New System.Drawing.Rectangle() With {
            .X = beginX,
            .Y = beginY,
            .Width = endY - beginX,
            .Height = 1})
        ' The colour of pixel (0,0) is treated as background. Each run of other-coloured pixels in
        ' a row becomes a one-pixel-high rectangle, and rowTransparent is true while such a run is
        ' open. If row 3 has non-background pixels at x=2 to 5, reaching x=6 adds X=2, Y=3,
        ' Width=4.
        transparentColor = skinBmp.GetPixel(0, 0)
        For y As Integer = 0 To skinBmp.Height - 1
            For x As Integer = 0 To skinBmp.Width - 1
                If skinBmp.GetPixel(x, y).ToArgb() = transparentColor.ToArgb() Then
                    If rowTransparent Then
                        rowTransparent = False
                        resultRegion = New Region(New System.Drawing.Rectangle() With {
                        .X = beginX,
                        .Y = y,
                        .Width = x - beginX,
                        .Height = 1})
                        If (currentRecentRegion Is Nothing) Then
                            currentRecentRegion = resultRegion
                        Else
                            currentRecentRegion.Union(resultRegion)
                            resultRegion.Dispose()
                        End If
                    End If
                Else
                    If Not rowTransparent Then
                        rowTransparent = True
                        beginX = x
                    End If
                End If
            Next
            ' A run still open at the end of a row extends to the bitmap's right edge.
            If rowTransparent Then
                rowTransparent = False
                resultRegion = New Region(New System.Drawing.Rectangle() With {
                .X = beginX,
                .Y = y,
                .Width = skinBmp.Width - beginX,
                .Height = 1})
                currentRecentRegion.Union(resultRegion)
                resultRegion.Dispose()
            End If
        Next
        Return currentRecentRegion
    End Function

    Private Sub Timer1_Disposed(sender As Object, e As EventArgs) Handles Timer1.Disposed

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If unload_Splash = True Then
            If Server_Session_active = True Then
                Dispose()
            ElseIf Windows_XP_Active = True Then
                Dispose()
            Else
                ' Fading out removes 0.05 per tick, 20 ticks from full opacity (about 340 ms at 17
                ' ms); the developer edition or a disabled transition disposes the form on the
                ' first unload tick.
                Opacity -= 0.05
                If Developer_Edition = 0 And Disable_splash_transition = 0 Then
                    Timer1.Interval = 17
                Else
                    Dispose()
                End If
                If Me.Opacity <= 0 Then Dispose()
            End If
        Else
            If Disable_splash_transition = 0 Then
                ' Fading in mirrors this, and Splash_loaded becomes true once opacity reaches 1;
                ' without the transition it is set on the first tick.
                Opacity += 0.05
                If Opacity >= 1 Then Splash_loaded = True
            Else
                Splash_loaded = True
            End If

        End If
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub label_version_Click(sender As Object, e As EventArgs) Handles label_version.Click

    End Sub

    Private Sub Church_Name_Click(sender As Object, e As EventArgs) Handles Church_Name.Click

    End Sub
End Class
