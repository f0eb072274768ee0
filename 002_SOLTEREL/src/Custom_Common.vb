' Helpers for the custom report designer: a silhouette backdrop for a portrait, the on-screen page
' and printable area sized from paper, orientation and centimetre margins, scroll bars fitted to
' that page, and font, colour and alignment on labels. Set_Custom_Scroll_Bars reads the Work_page
' size, so its ranges follow whatever Custom_Report_Page_Size last set. Reset_Text_Properties
' applies stored text settings, through Set_Font, to the label at the same index in another array.
Imports System.Drawing.Text
Module Custom_Common

    Public Sub Load_Portrait_Silouette(ByVal Silouette_to_use As Integer, ByVal Portrait_on_display As PictureBox, ByVal Portrait_background As PictureBox)
        ' Errors are skipped only when Developer_Edition is 0; otherwise they are raised to the
        ' caller.
        If Developer_Edition = 0 Then On Error Resume Next
        Select Case Silouette_to_use
            ' Code 0 clears both boxes, 1 to 9 pick a background, and any other value leaves the
            ' images as they were.
            Case 0 : Portrait_on_display.Image = Nothing : Portrait_background.Image = Nothing
            Case 1 : Portrait_background.Image = My.Resources.Blank_1
            Case 2 : Portrait_background.Image = My.Resources.Blank_2
            Case 3 : Portrait_background.Image = My.Resources.Blank_3
            Case 4 : Portrait_background.Image = My.Resources.Blank_4
            Case 5 : Portrait_background.Image = My.Resources.Blank_5
            Case 6 : Portrait_background.Image = My.Resources.Blank_6
            Case 7 : Portrait_background.Image = My.Resources.Blank_7
            Case 8 : Portrait_background.Image = My.Resources.Blank_8
            Case 9 : Portrait_background.Image = My.Resources.Blank_9
        End Select
        ' Any positive code runs the blank loader, including codes above 9 that set no background
        ' here.
        If Silouette_to_use > 0 Then load_portrait_blank_main_menu(Portrait_on_display, Portrait_background)
    End Sub

    Public Sub Custom_Report_Page_Size(ByVal Page_setting As Integer, ByRef C_width As Single, ByRef C_Height As Single, ByRef C_column As Integer, ByRef C_Gap As Single, _
                                        ByRef L_Margin As Single, ByRef R_Margin As Single, ByRef T_Margin As Single, ByRef B_Margin As Single, ByVal work_page As Panel, ByVal work_area As Panel, ByVal ruler As PictureBox, ByVal Button_Panel As Panel, ByVal C_Portrait As Integer, ByVal C_Custom_width As Single, ByVal C_Custom_Height As Single)
        Try
            Select Case Page_setting
                ' Setting 1 is 21 x 29.7 and swaps itself when C_Portrait is 0; settings 10 to 16
                ' are swapped by the next line instead.
                Case 1 : C_width = 21.0F : C_Height = 29.7F : If C_Portrait = 0 Then C_width = 29.7F : C_Height = 21.0F
                Case 10 : C_width = 29.7F : C_Height = 42.0F 'A3
                Case 11 : C_width = 21.0F : C_Height = 29.7F 'A4
                Case 12 : C_width = 14.8F : C_Height = 21.0F 'A5
                Case 13 : C_width = 21.6F : C_Height = 28.0F 'Letter 
                Case 14 : C_width = 21.6F : C_Height = 35.6F ' Legal
                Case 15 : C_width = 22.0F : C_Height = 11.0F 'Envelope
                Case 16 : C_width = C_Custom_width : C_Height = C_Custom_Height 'Custom setting
            End Select
            ' Everything after Then on this line belongs to the If, so only settings above 9 with
            ' C_Portrait 0 swap: A5 becomes 21.0 wide by 14.8 high.
            If Page_setting > 9 Then If C_Portrait = 0 Then Dim x As Single = C_width : Dim Y As Single = C_Height : C_width = Y : C_Height = x
            Dim Mirror_Gutter As Single
            ' Mirror_Margins of -1 (True) adds the gutter, converted to pixels at 96.3 per inch
            ' like every other measure here.
            If Custom.Mirror_Margins = -1 Then Mirror_Gutter = CentimetersToInches(Custom.Mirror_Gutter) * 96.3 Else Mirror_Gutter = 0
            work_page.Top = ruler.Top + ruler.Height : work_page.Left = Button_Panel.Left + Button_Panel.Width
            work_page.Width = CentimetersToInches(C_width) * 96.3
            work_page.Height = CentimetersToInches(C_Height) * 96.3
            work_area.Width = CInt(work_page.Width - (CentimetersToInches(L_Margin) * 96.3) - (CentimetersToInches(R_Margin) * 96.3) - Mirror_Gutter)
            Header_Footer_Work_Area = work_area.Width
            ' C_column counts extra columns: with a 600 pixel area, C_column 2 and a 20 pixel gap,
            ' each column is 600 / 3 - 2 x 20 = 160 pixels.
            If C_column > 0 Then work_area.Width = CInt((work_area.Width / (C_column + 1)) - (C_column * (CentimetersToInches(C_Gap) * 96.3)))
            work_area.Height = CInt(work_page.Height - (CentimetersToInches(T_Margin) * 96.3) - (CentimetersToInches(B_Margin) * 96.3))
            ' The area is offset by the top margin only when the margins shrink it; otherwise it
            ' sits at the page top.
            If work_area.Height < work_page.Height Then work_area.Top = CentimetersToInches(T_Margin) * 96.3 Else work_area.Top = 0
            If work_area.Width < work_page.Width Then work_area.Left = CentimetersToInches(L_Margin) * 96.3 + Mirror_Gutter Else work_area.Left = 0
        Catch ex As Exception : Dim Process_name As String = "" : err("Custom Report Set Page Size", ex, Process_name, 0)
        End Try
    End Sub

    Public Sub Set_Custom_Scroll_Bars(ByVal V_Scroll As VScrollBar, ByVal H_Scroll As HScrollBar, ByVal Ruler As PictureBox, ByVal Work_page As Panel)
        Try
            ' Range is how far ruler plus page reach past the bar's own height; a negative value
            ' disables the bar.
            V_Scroll.Maximum = Ruler.Top + Ruler.Height + Work_page.Height - V_Scroll.Height
            If V_Scroll.Maximum < 0 Then V_Scroll.Enabled = False Else V_Scroll.Enabled = True
            V_Scroll.Minimum = 0
            ' Steps are a tenth and a twentieth of the range, so a Maximum of 1000 gives 100 and
            ' 50.
            V_Scroll.LargeChange = V_Scroll.Maximum / 10
            V_Scroll.SmallChange = V_Scroll.Maximum / 10 / 2
            H_Scroll.Maximum = V_Scroll.Left + V_Scroll.Width + Work_page.Width - (H_Scroll.Width / 2)
            If H_Scroll.Maximum < 0 Then H_Scroll.Enabled = False Else H_Scroll.Enabled = True
            H_Scroll.Minimum = 0
            H_Scroll.LargeChange = H_Scroll.Maximum / 10
            H_Scroll.SmallChange = H_Scroll.Maximum / 10 / 2
        Catch ex As Exception : Dim Process_name As String = "" : err("Custom Report Set Scroll Bars", ex, Process_name, 0)
        End Try
    End Sub

    Public Sub Set_Font(ByVal Current_Object As Label, ByVal font_name As String, ByVal font_Size As Integer, ByVal Font_bold As Integer, ByVal font_italic As Integer, ByVal font_underline As Integer, ByVal Auto_Height As Integer, ByVal text_alignment As Integer)
        Try
            Dim temp_size As Integer
            Dim style As New FontStyle
            style = FontStyle.Regular
            ' A flag of -1 (True) adds its style bit, so bold and underline together give Bold Or
            ' Underline.
            If Font_bold = -1 Then style = style Or FontStyle.Bold
            If font_italic = -1 Then style = style Or FontStyle.Italic
            If font_underline = -1 Then style = style Or FontStyle.Underline
            If font_Size = 0 Then font_Size = 10
            If Len(font_name) = 0 Then font_name = "Arial"
            Current_Object.Font = New Font(font_name, font_Size, style)
            ' Auto height measures one line of text in the new font and only ever grows the label,
            ' never shrinks it.
            If Auto_Height = -1 Then
                Using g As Graphics = Current_Object.CreateGraphics()
                    temp_size = CInt(g.MeasureString("XX", Current_Object.Font).Height)
                End Using
                If temp_size > Current_Object.Height Then Current_Object.Height = temp_size
            End If
            ' Codes 0 to 5 map to top and middle alignments; any other code leaves TextAlign
            ' unchanged.
            Select Case text_alignment
                Case 0 : Current_Object.TextAlign = ContentAlignment.TopLeft
                Case 1 : Current_Object.TextAlign = ContentAlignment.TopCenter
                Case 2 : Current_Object.TextAlign = ContentAlignment.TopRight
                Case 3 : Current_Object.TextAlign = ContentAlignment.MiddleLeft
                Case 4 : Current_Object.TextAlign = ContentAlignment.MiddleCenter
                Case 5 : Current_Object.TextAlign = ContentAlignment.MiddleRight
            End Select
        Catch ex As Exception : Dim Process_name As String = "" : err("Custom Report Set Font", ex, Process_name, 0)
        End Try
    End Sub

    Public Sub Reset_Text_Properties(ByVal pos As Integer, ByRef Objects As Object, ByRef ObjectArray As Object())
        On Error Resume Next
        Dim font_cl As String = Objects(pos).ForColor
        If Len(font_cl) = 0 Then font_cl = "Black"
        Dim color = System.Drawing.Color.FromName(font_cl)
        ObjectArray(pos).ForeColor = color
        ' True converts to -1 here, so auto height always applies when settings are reset.
        Set_Font(ObjectArray(pos), Objects(pos).Font, Objects(pos).Font_Size, Objects(pos).Font_Bold, Objects(pos).Font_Italic, Objects(pos).Font_Underline, True, Objects(pos).Font_Alignment)
    End Sub

End Module
