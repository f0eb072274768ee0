''' <summary>
''' Helpers shared by section reports: they hide or show every control in the GroupHeader1 or
''' Detail1 section of the report passed in, signal end of data during a fetch by comparing a row
''' cursor with Master_Table, and apply font, colour and alignment settings to text boxes and
''' labels. The two font routines use the same logic and fall back to a plain Arial font if any step
''' throws. Visibility is changed control by control, so a failure on one control never stops the
''' loop.
''' </summary>
Module Reports_Common
    Public Sub Make_All_Group_Header_Objects_Invisible(ByVal frm As GrapeCity.ActiveReports.SectionReport)

        'change all the defaults to invisible.

        For Each ctrl As GrapeCity.ActiveReports.SectionReportModel.ARControl In frm.Sections("GroupHeader1").Controls

            ' Each control is set on its own and a failure is swallowed, so the rest of the group
            ' header is still hidden.
            Try
                ctrl.Visible = False
            Catch ex As Exception

            End Try

        Next

    End Sub
    Public Sub Make_All_Objects_Invisible(ByVal frm As GrapeCity.ActiveReports.SectionReport)

        'change all the defaults to invisible.

        For Each ctrl As GrapeCity.ActiveReports.SectionReportModel.ARControl In frm.Sections("Detail1").Controls

            ' As in the group header routine, one failing control does not stop the rest of
            ' Detail1 being hidden.
            Try
                ctrl.Visible = False
            Catch ex As Exception

            End Try

        Next


    End Sub
    Public Sub Make_All_Objects_visible(ByVal frm As GrapeCity.ActiveReports.SectionReport)

        'change all the defaults to visible.

        For Each ctrl As GrapeCity.ActiveReports.SectionReportModel.ARControl In frm.Sections("Detail1").Controls

            ' Failures are swallowed per control here too, so every other control in Detail1 is
            ' still shown.
            Try
                ctrl.Visible = True
            Catch ex As Exception

            End Try

        Next


    End Sub


    Public Sub Retrieve_Report_End(ByRef pos As Integer, ByRef eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs)

        ' pos is a zero-based row index that this routine only reads, so the caller must advance
        ' it. Once it passes the last row (Count - 1) the fetch ends; with an empty table Count -
        ' 1 is -1, so pos 0 ends the report at once.
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If

    End Sub
    Public Sub Setup_Report_font(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal font_name As String, ByVal font_Size As Integer, ByVal Font_bold As Integer, ByVal font_italic As Integer, ByVal font_underline As Integer, ByVal text_alignment As Integer, Optional text_colour As String = "")

        Try
            'add font Formatting
            Dim Fcolour As System.Drawing.Color

            ' An empty colour keeps the existing fore colour; otherwise the string is looked up as
            ' a colour name such as Red.
            If Len(text_colour) > 0 Then
                Fcolour = System.Drawing.Color.FromName(text_colour)
                Current_Object.ForeColor = Fcolour
            End If

            Dim FS As New System.Drawing.FontStyle()
            FS = FontStyle.Regular

            ' The flag is an Integer compared with True, which VB treats as -1, so only -1 adds
            ' bold and 0 or 1 leave it off. Italic and underline follow the same rule, and the
            ' styles combine with Or.
            If Font_bold = True Then
                FS = FS Or FontStyle.Bold
            End If

            If font_italic = True Then
                FS = FS Or FontStyle.Italic
            End If

            If font_underline = True Then
                FS = FS Or FontStyle.Underline
            End If

            ' A size of 0 becomes 10 and an empty name becomes Arial, so passing 0 and an empty
            ' string gives 10 point Arial.
            If font_Size = 0 Then font_Size = 10

            If Len(font_name) = 0 Then
                font_name = "Arial"
            End If
            Current_Object.Font = New System.Drawing.Font(font_name, font_Size, FS)

            ' Values other than 0, 1 and 2 leave the current alignment as it is.
            Select Case text_alignment

                'format_text_horizontal_alignment
                Case 0
                    Current_Object.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Left
                Case 1
                    Current_Object.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
                Case 2
                    Current_Object.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            End Select
        Catch ex As Exception
            ' Reached when any step above throws; a colour already applied stays, the style flags
            ' are dropped, and alignment is not set if the font step failed.
            Try
                'probably general font - just change it.
                Current_Object.Font = New System.Drawing.Font("Arial", format_add_alphabetical_font_size)
            Catch ex2 As Exception

            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Same steps as Setup_Report_font but for a Label, with the same -1 flag rule, defaults and
    ''' Arial fallback.
    ''' </summary>
    Public Sub Setup_Report_Label_font(ByRef Current_Object As GrapeCity.ActiveReports.SectionReportModel.Label, ByVal font_name As String, ByVal font_Size As Integer, ByVal Font_bold As Integer, ByVal font_italic As Integer, ByVal font_underline As Integer, ByVal text_alignment As Integer, Optional text_colour As String = "")

        Try
            'add font Formatting
            Dim Fcolour As System.Drawing.Color

            If Len(text_colour) > 0 Then
                Fcolour = System.Drawing.Color.FromName(text_colour)
                Current_Object.ForeColor = Fcolour
            End If

            Dim FS As New System.Drawing.FontStyle()
            FS = FontStyle.Regular

            If Font_bold = True Then
                FS = FS Or FontStyle.Bold
            End If

            If font_italic = True Then
                FS = FS Or FontStyle.Italic
            End If

            If font_underline = True Then
                FS = FS Or FontStyle.Underline
            End If

            If font_Size = 0 Then font_Size = 10

            If Len(font_name) = 0 Then
                font_name = "Arial"
            End If
            Current_Object.Font = New System.Drawing.Font(font_name, font_Size, FS)

            ' Only 0, 1 and 2 change the label alignment; any other value keeps the current one.
            Select Case text_alignment

                'format_text_horizontal_alignment
                Case 0
                    Current_Object.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Left
                Case 1
                    Current_Object.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
                Case 2
                    Current_Object.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Center
            End Select
        Catch ex As Exception
            Try
                'probably general font - just change it.
                Current_Object.Font = New System.Drawing.Font("Arial", format_add_alphabetical_font_size)
            Catch ex2 As Exception

            End Try

        End Try

    End Sub
End Module
