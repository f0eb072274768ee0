' Saves and restores the selection's formatting on a TX Text Control, and lets the user pick a
' text, text background or control background colour through a colour dialog.
' TX_Get_Pargraph_Change_Values copies font, style, size and colours into shared TX_Memory_*
' globals and sets TX_Text_Control_Paragraph_Change to -1. TX_Restore_Pargraph_Change_Values
' writes those values back and sets the flag to 0, so a get must come before its restore.
' Set_TextControl_Colour keeps the dialog's custom colours between runs in Colour_Settings.dat
' under local_setting_path.
Imports TXTextControl


Module Common_TXText_Control

    Public Sub TX_Restore_Pargraph_Change_Values(TX As TextControl)
        ' A property that fails to set is skipped and the rest are still applied; the flag is
        ' cleared even then.
        On Error Resume Next
        TX.Selection.FontName = TX_Memory_font
        TX.Selection.Bold = TX_Memory_Bold
        TX.Selection.Italic = TX_Memory_italic
        TX.Selection.Underline = TX_Memory_underline
        TX.Selection.FontSize = TX_Memory_size
        TX.Selection.ForeColor = TX_Memory_Forecolour
        TX.Selection.TextBackColor = TX_Memory_Backcolour
        TX_Text_Control_Paragraph_Change = 0
    End Sub

    Public Sub TX_Get_Pargraph_Change_Values(TX As TextControl)
        On Error Resume Next

        ' The flag is raised before the reads, so it is -1 even if some reads fail; a failed read
        ' leaves the earlier TX_Memory_* value in place.
        TX_Text_Control_Paragraph_Change = -1

        TX_Memory_font = TX.Selection.FontName
        TX_Memory_Bold = TX.Selection.Bold
        TX_Memory_italic = TX.Selection.Italic
        TX_Memory_size = TX.Selection.FontSize
        TX_Memory_underline = TX.Selection.Underline
        TX_Memory_Forecolour = TX.Selection.ForeColor
        TX_Memory_Backcolour = TX.Selection.TextBackColor

    End Sub


    Public Sub Set_TextControl_Colour(TX As TextControl, typ As Integer)

        Dim ini As Integer, ChangeColour

        Dim CustomColor(0 To 15) As Integer

        Try
            ' Next we load each person's custom color to the screen.
            'Yep this sub program jusy gets list of previous colours then inserts them back the the dialog box if possible
            If System.IO.File.Exists(local_setting_path & "Colour_Settings.dat") Then
                Dim objReader As New System.IO.StreamReader(local_setting_path & "Colour_Settings.dat")
                Dim vJJ As Integer = 0
                ' ini becomes -1 as soon as the file exists, before any line is read, so the
                ' stored colours go into the dialog even if reading stops early; with no file, ini
                ' stays 0 and the dialog keeps its own custom colours.
                ini = -1
                Do While objReader.Peek() <> -1
                    ' Each line is converted to Integer; a line that won't convert throws, and the
                    ' Catch leaves the remaining entries at 0.
                    CustomColor(vJJ) = objReader.ReadLine()
                    vJJ = vJJ + 1
                    If vJJ = 16 Then Exit Do
                Loop
                objReader.Close()
                objReader.Dispose()
            End If
        Catch ex As Exception
        End Try

        Dim ColourFound As New List(Of Integer)()

        ChangeColour = New System.Windows.Forms.ColorDialog

        Select Case typ
            Case 0
                If ini = -1 Then ChangeColour.CustomColors() = CustomColor
                ChangeColour.Color = TX.Selection.ForeColor
                If ChangeColour.ShowDialog = DialogResult.OK Then TX.Selection.ForeColor = ChangeColour.Color
            Case 1
                ChangeColour = New System.Windows.Forms.ColorDialog
                If ini = -1 Then ChangeColour.CustomColors() = CustomColor
                ChangeColour.Color = TX.Selection.TextBackColor
                ' Reopens the dialog until the user picks a colour that is not black or cancels.
                Do
100:                If ChangeColour.ShowDialog = DialogResult.OK Then
                        If ColorToBGR(ChangeColour.Color) = ColorToBGR(Color.Black) Then
                            MsgBox("Black is a reserved colour for text and cannot be used as a background colour, please choose another background colour.", MsgBoxStyle.Information, Pc)
                        Else
                            TX.Selection.TextBackColor = ChangeColour.Color
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop

            Case 2
                ChangeColour = New System.Windows.Forms.ColorDialog
                If ini = -1 Then ChangeColour.CustomColors() = CustomColor
                ChangeColour.Color = TX.BackColor
                If ChangeColour.ShowDialog = DialogResult.OK Then TX.BackColor = ChangeColour.Color
            Case Else
                ' An unknown typ returns here, so the colours file is not rewritten.
                Exit Sub
        End Select

        Try

            Dim Colourvariable = ChangeColour.CustomColors

            ' Overwrites the file with every custom colour, one per line, whether or not the user
            ' pressed OK; a write error is ignored.
            Dim CDialog As New System.IO.StreamWriter(local_setting_path & "Colour_Settings.dat")
            For vJJ = 0 To (UBound(Colourvariable))
                CDialog.WriteLine(Colourvariable(vJJ))
            Next
            CDialog.Close()
            CDialog.Dispose()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Packs blue, green and red into one integer and ignores alpha, e.g. R=255, G=128, B=0 gives
    ''' 0*65536 + 128*256 + 255 = 33023; every colour with all three at 0 gives 0, as black does.
    ''' </summary>
    Private Function ColorToBGR(ByVal color As Color) As Integer
        Return (color.B * 65536 + color.G * 256 + color.R)
    End Function

End Module
