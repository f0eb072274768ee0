''' <summary>
''' Reads the screen DPI once into Windows_ReScale (1 at 120, 2 at 144, otherwise 0) and uses that
''' level to shrink control fonts on forms whose AutoScaleMode is switched off. The other methods do
''' nothing while Windows_ReScale is 0, so Scale_Mode_Determine has to run first.
''' </summary>
Module Common_Scaling
    Public Sub Scale_Mode_Determine()
        On Error Resume Next
        Windows_ReScale = 0
        ' A throwaway form is created only to get a Graphics object for the DPI, and it is
        ' disposed after reading.
        Dim Blank_form As Form = New A_Startup_Mode
        Using g As Graphics = Blank_form.CreateGraphics()
            Dim dpi As Integer = CInt(g.DpiX)
            ' Any other DPI, for example 96 or 168, leaves the level at 0, and no rescaling
            ' happens.
            If dpi = 120 Then Windows_ReScale = 1
            If dpi = 144 Then Windows_ReScale = 2
        End Using

        Blank_form.Dispose()
    End Sub

    Public Sub SetResolution(ctrl As Control)

        If Windows_ReScale = 0 Then Exit Sub
        On Error Resume Next
        Dim ctl As Control

        ' Children are handled before their own font changes, and only controls inside ctrl
        ' change, never ctrl itself.
        For Each ctl In ctrl.Controls
            SetResolution(ctl)
            If Windows_ReScale = 1 Then 'Font is 1.3
                If ctl.Font.Size < 8 Then
                    ctl.Font = New Font(ctl.Font.FontFamily, 8, ctl.Font.Style)
                Else
                    ' For example, 10pt becomes CInt(7.8) = 8; fonts below 8pt are raised to 8.
                    ctl.Font = New Font(ctl.Font.FontFamily, CInt(ctl.Font.Size * 0.78), ctl.Font.Style)
                End If
            End If
            If Windows_ReScale = 2 Then 'Font is 1.5

                If ctl.Font.Size < 8 Then
                    ctl.Font = New Font(ctl.Font.FontFamily, 7, ctl.Font.Style)
                Else
                    ' For example, 10pt becomes CInt(6.8) = 7; fonts below 8pt become 7.
                    ctl.Font = New Font(ctl.Font.FontFamily, CInt(ctl.Font.Size * 0.68), ctl.Font.Style)
                End If
            End If

        Next
    End Sub
    Public Sub Change_To_Arial_10_Font(ctrl As Control)
        On Error Resume Next
        ' The font is first set to Arial 10 and then scaled: at level 1 it becomes CInt(7.8) = 8,
        ' and at level 2 it becomes CInt(6.666) = 7.
        ctrl.Font = New Font("Arial", 10)
        If Windows_ReScale = 0 Then Exit Sub
        Dim new_font_size As Integer
        If Windows_ReScale = 1 Then 'Font is 1.3
            If ctrl.Font.Size < 8 Then
                new_font_size = 8
            Else
                new_font_size = CInt(ctrl.Font.Size * 0.78)
            End If
        End If

        If Windows_ReScale = 2 Then 'Font is 1.5
            If ctrl.Font.Size < 8 Then
                new_font_size = 6
            Else
                new_font_size = CInt(ctrl.Font.Size * 0.6666)
            End If
        End If
        ctrl.Font = New Font(ctrl.Font.FontFamily, new_font_size, ctrl.Font.Style)
    End Sub


    Public Sub Scale_Mode_Auto_Set(frm As Form)
        Try
            If Windows_ReScale > 0 Then
                ' This has to run before InitializeComponent, as the constructor of
                ' Unlock_Global_Lock does, so the designer sizes are not auto-scaled.
                frm.AutoScaleMode = AutoScaleMode.None
            End If
        Catch ex As Exception

        End Try
    End Sub


    Public Sub Scale_Mode_Rescale_Set(frm As Form)
        Try

            If Windows_ReScale > 0 Then

                SetResolution(frm)


            End If
        Catch ex As Exception

        End Try
    End Sub
End Module
