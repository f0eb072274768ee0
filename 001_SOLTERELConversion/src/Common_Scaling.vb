''' <summary>
''' Reads the screen DPI into the shared Windows_ReScale (0 unscaled, 1 for 120 dpi, 2 for 144 dpi)
''' and shrinks control fonts to match. Scale_Mode_Determine must run first. A form calls
''' Scale_Mode_Auto_Set before building its controls, to turn off automatic scaling, and
''' Scale_Mode_Rescale_Set afterwards, which walks every control through SetResolution.
''' </summary>
Module Common_Scaling
    Public Sub Scale_Mode_Determine()
        On Error Resume Next

        ' Any other DPI, or a failure skipped by On Error Resume Next, leaves the value at 0, and
        ' then no font is changed.
        Windows_ReScale = 0
        ' This form exists only to supply a Graphics object for reading the DPI, and it is
        ' disposed below.
        Dim Blank_Form1 As New Exception_Error
        Using objGraphics As System.Drawing.Graphics = Blank_Form1.CreateGraphics()
            Dim dpiX As Integer = objGraphics.DpiX
            If dpiX = 120 Then Windows_ReScale = 1      '120 dpi 125%
            If dpiX = 144 Then Windows_ReScale = 2      '144 dpi 150%
        End Using
        Blank_Form1.Dispose()
    End Sub

    Public Sub SetResolution(ByVal ctrl As Control)
        If Windows_ReScale = 0 Then Exit Sub

        On Error Resume Next

        Dim NewFontSiz As Int32
        For Each c As Control In ctrl.Controls
            ' Recursion reaches every nested control, but the control passed in keeps its own
            ' font.
            SetResolution(c)
            If Windows_ReScale = 1 Then
                If c.Font.Size < 8 Then
                    NewFontSiz = 8
                Else
                    ' Assigning to Int32 rounds the result: at 125% a 10pt font gives 7.8, stored
                    ' as 8, and 12pt gives 9.36, stored as 9.
                    NewFontSiz = c.Font.Size * 0.78
                End If
            End If
            If Windows_ReScale = 2 Then
                If c.Font.Size < 8 Then
                    NewFontSiz = 7
                Else
                    NewFontSiz = c.Font.Size * 0.68
                End If
            End If
            c.Font = New System.Drawing.Font(c.Font.FontFamily, NewFontSiz, c.Font.Style)
        Next
    End Sub

    Public Sub Change_To_Arial_10_Font(ByVal ctrl As Control)
        On Error Resume Next

        ctrl.Font = New System.Drawing.Font("Arial", 10)
        If Windows_ReScale = 0 Then Exit Sub
        Dim NewFontSiz As Int32
        If Windows_ReScale = 1 Then     'if here it will be 125%
            If ctrl.Font.Size < 8 Then 'font size is not allowed to be less than 8 in size
                NewFontSiz = 8
            Else
                NewFontSiz = ctrl.Font.Size * 0.78
            End If
        End If
        If Windows_ReScale = 2 Then     'if here it will be 150%
            If ctrl.Font.Size < 8 Then  'font size is not allowed to be less than 6 in size
                NewFontSiz = 6
            Else
                ' The font was just set to 10, so at 150% the result 6.666 rounds to 7.
                NewFontSiz = ctrl.Font.Size * 0.6666
            End If
        End If
        ctrl.Font = New System.Drawing.Font(ctrl.Font.FontFamily, NewFontSiz, ctrl.Font.Style)
    End Sub

    Public Sub Scale_Mode_Auto_Set(ByVal frm As System.Windows.Forms.Form)
        Try
            If Windows_ReScale > 0 Then
                'I make sure to do Autoscalemode first so the form sets ok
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
