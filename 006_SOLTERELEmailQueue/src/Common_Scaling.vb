''' <summary>
''' Detects the screen DPI once and shrinks fonts so forms laid out at 96 DPI still fit at 120 or
''' 144 DPI. Scale_Mode_Determine must run before the other routines, because it stores the level in
''' Windows_ReScale (0 none, 1 for 120, 2 for 144), and every other routine does nothing at level 0.
''' A form then has automatic scaling switched off and its control fonts reduced by fixed factors.
''' </summary>
Module Common_Scaling

    Public Sub Scale_Mode_Determine()

        On Error Resume Next

        ' Reset first, so any DPI other than 120 or 144, or an error while measuring, leaves level
        ' 0.
        Windows_ReScale = 0

        ' A throwaway Load_Emails form supplies a Graphics object to read the DPI from; it is
        ' disposed afterwards.
        Dim Dummy_form As Form = New Load_Emails

        Using newGraphics As Graphics = Dummy_form.CreateGraphics()

            Select Case CInt(newGraphics.DpiX)

                Case 120
                    Windows_ReScale = 1
                Case 144
                    Windows_ReScale = 2

            End Select

        End Using

        Dummy_form.Dispose()

    End Sub

    Public Sub SetResolution(ByVal ctrl As Control)

        If Windows_ReScale = 0 Then Exit Sub

        On Error Resume Next

        Dim c As Control
        Dim Font_size As Integer

        ' Recurses depth-first into every child before resizing it; the control passed in keeps
        ' its own font.
        For Each c In ctrl.Controls
            ' hope that it has been copied without taking a pointer !!
            SetResolution(c)

            If Windows_ReScale = 1 Then

                If c.Font.Size < 8 Then
                    Font_size = 8
                Else
                    ' Sizes are whole points: at level 1 a 12pt font becomes CInt(9.36) = 9; at
                    ' level 2, CInt(8.16) = 8.
                    Font_size = CInt(c.Font.Size * 0.78)
                End If

            End If

            If Windows_ReScale = 2 Then

                If c.Font.Size < 8 Then
                    Font_size = 7
                Else
                    Font_size = CInt(c.Font.Size * 0.68)
                End If

            End If

            c.Font = New Font(c.Font.FontFamily, CSng(Font_size), c.Font.Style)


        Next c

    End Sub


    Public Sub Change_To_Arial_10_Font(ByVal ctrl As Control)

        On Error Resume Next

        ' Arial 10 then scales to CInt(7.8) = 8 at level 1 and CInt(6.666) = 7 at level 2.
        ctrl.Font = New Font("Arial", Single.Parse("10"))

        If Windows_ReScale = 0 Then Exit Sub

        Dim Font_size As Integer

        If Windows_ReScale = 1 Then

            If ctrl.Font.Size < 8 Then
                Font_size = 8
            Else
                Font_size = CInt(ctrl.Font.Size * 0.78)
            End If

        End If

        If Windows_ReScale = 2 Then

            If ctrl.Font.Size < 8 Then
                Font_size = 6
            Else
                Font_size = CInt(ctrl.Font.Size * 0.6666)
            End If

        End If

        ctrl.Font = New Font(ctrl.Font.FontFamily, Font_size, ctrl.Font.Style)

    End Sub

    Public Sub Scale_Mode_Auto_Set(ByVal frm As Form)

        Try

            If Windows_ReScale > 0 Then

                ' Automatic scaling is switched off so WinForms does not enlarge the form on top
                ' of the font reduction.
                frm.AutoScaleMode = AutoScaleMode.None

            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Sub Scale_Mode_Rescale_Set(ByVal frm As Form)

        Try

            If Windows_ReScale > 0 Then

                SetResolution(frm)

            End If

        Catch ex As Exception

        End Try

    End Sub


End Module
