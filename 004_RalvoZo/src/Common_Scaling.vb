''' <summary>
''' Shrinks control fonts when Windows runs at a high DPI. Scale_Mode_Determine must run first: it
''' reads the screen DPI into the shared Windows_ReScale mode (1 for 120, 2 for 144, otherwise 0),
''' and the other routines skip their rescaling while that mode is 0. For a form,
''' Scale_Mode_Auto_Set turns off automatic scaling, and Scale_Mode_Rescale_Set walks its controls
''' and gives each a smaller whole-number font size.
''' </summary>
Module Common_Scaling

    Public Sub Scale_Mode_Determine()

        On Error Resume Next

        Windows_ReScale = 0

        Dim tFrm As New Exception_Error

        Using g As Drawing.Graphics = tFrm.CreateGraphics

            Dim dpiX As Integer = CInt(g.DpiX)

            If dpiX = 120 Then Windows_ReScale = 1
            If dpiX = 144 Then Windows_ReScale = 2

        End Using

        tFrm.Dispose()

    End Sub

    Public Sub SetResolution(ByVal ctrl As Control)

        If Windows_ReScale = 0 Then Exit Sub

        On Error Resume Next

        Dim ctl As Control

        Dim nwf As Integer

        For Each ctl In ctrl.Controls
            ' Children are resized depth-first, and the control passed in keeps its own font; only
            ' its descendants change.
            SetResolution(ctl)

            If Windows_ReScale = 1 Then
                If ctl.Font.Size < 8 Then
                    nwf = 8
                Else
                    ' Example: a 10 pt font becomes CInt(10 × 0.78) = 8 here, and CInt(10 × 0.68)
                    ' = 7 at mode 2.
                    nwf = CInt(ctl.Font.Size * (1.95 / 2.5))
                End If
            End If

            If Windows_ReScale = 2 Then
                If ctl.Font.Size < 8 Then
                    nwf = 7
                Else
                    nwf = CInt(ctl.Font.Size * (1.7 / 2.5))
                End If
            End If

            ctl.Font = New Font(ctl.Font.FontFamily, nwf, ctl.Font.Style)


        Next ctl

    End Sub

    Public Sub Change_To_Arial_10_Font(ByVal ctrl As Control)

        On Error Resume Next

        ' The font is forced to size 10 first, so the result is 8 at mode 1 and CInt(6.666) = 7 at
        ' mode 2.
        ctrl.Font = New Font("Arial", 10)

        If Windows_ReScale = 0 Then Exit Sub
        Dim nwf As Integer
        If Windows_ReScale = 1 Then
            If ctrl.Font.Size < 8 Then
                nwf = 8
            Else
                nwf = CInt(ctrl.Font.Size * (1.95 / 2.5))
            End If
        End If

        If Windows_ReScale = 2 Then
            If ctrl.Font.Size < 8 Then
                nwf = 6
            Else
                nwf = CInt(ctrl.Font.Size * 0.6666)
            End If
        End If

        ctrl.Font = New Font(ctrl.Font.FontFamily, nwf, ctrl.Font.Style)

    End Sub

    Public Sub Scale_Mode_Auto_Set(ByVal frm As System.Windows.Forms.Form)
        Try
            If Windows_ReScale > 0 Then
                frm.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Scale_Mode_Rescale_Set(ByVal frm As System.Windows.Forms.Form)
        Try
            If Windows_ReScale > 0 Then SetResolution(frm)
        Catch ex As Exception
        End Try
    End Sub

End Module
