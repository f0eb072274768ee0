' Fills a report section with up to five portrait slots, each a surname box, a given-name box and
' a picture, taken from the rows of Master_Table2 in table order. ReportStart clears every slot
' and re-arms the Finished flag, then the first Detail1 Format event writes all the slots in one
' pass. Later Format events in the same run only report progress, because Finished stays at -1
' until the next ReportStart. Rows beyond the fifth are read but have no slot, and pass26 decides
' which name column lands in which box.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel


Public Class Portrait_Common_1


    ''' <summary>
    ''' Run guard shared by the two event handlers: ReportStart sets it to 0, and the first Format
    ''' sets it to -1 so the table is written into the slots only once per run.
    ''' </summary>
    Dim Finished As Integer
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Called on every Format event, including those that come after the slots are already
        ' filled.
        Report_Portrait.Portrait_Report_Monitor_Progress()
        'DISPLAY DATA ONE TABLE AT A TIME
        If Finished <> -1 Then
            ' Set before the loop, so a later Format event skips the fill even if this pass throws
            ' partway through.
            Finished = -1
            Dim name As String = ""
            Dim Surname As String = ""
            Dim Path As String
            Dim rowcount As Integer
            rowcount = 1
            Dim limit As Integer
            ' For an empty table this is -1, so the loop never runs and every slot keeps the
            ' blank, hidden state set by Reset_all.
            limit = Master_Table2.Rows.Count - 1
            Dim Pointer As Integer = 0
            While (Pointer <= limit)
                name = CStr(Master_Table2.Rows(Pointer).Item("Name"))
                Surname = CStr(Master_Table2.Rows(Pointer).Item("Surname"))
                Path = CStr(Master_Table2.Rows(Pointer).Item("Path"))

                ' rowcount always equals Pointer + 1, so the third row (Pointer 2) goes to Case 3,
                ' and a sixth or later row matches no case and is dropped.
                Select Case rowcount
                    Case 1
                        ' With pass26 at 0 the Surname column goes to the surname box; any other
                        ' value swaps the two columns between the boxes.
                        If pass26 = 0 Then
                            Surname1.Text = Surname
                            Given1.Text = name
                        Else
                            Surname1.Text = name
                            Given1.Text = Surname
                        End If

                        ' If the file is missing the picture stays hidden, as Reset_all left it,
                        ' while the names are still shown.
                        If System.IO.File.Exists(Path) Then
                            Portrait1.Visible = True
                            'CREATE A NEW COPY OF THE JPEG IMAGE
                            Dim bmImage As New Bitmap(Path)
                            ' The image is redrawn into a fresh bitmap of the same size, so the
                            ' picture no longer depends on the loaded file once bmImage is
                            ' disposed.
                            m_Bitmap = New Bitmap(bmImage.Width, bmImage.Height)
                            Dim Grfx As Graphics = Graphics.FromImage(m_Bitmap)
                            Grfx.DrawImage(bmImage, 0, 0, bmImage.Width, bmImage.Height)
                            bmImage.Dispose()
                            Grfx.Dispose()
                            ' m_Bitmap is replaced in every case, so after the loop it refers only
                            ' to the last picture drawn, while each slot keeps its own image.
                            Portrait1.Image = m_Bitmap
                        End If
                    Case 2
                        If pass26 = 0 Then
                            Surname2.Text = Surname
                            Given2.Text = name
                        Else
                            Surname2.Text = name
                            Given2.Text = Surname
                        End If
                        ' Cases 2 to 5 repeat Case 1's steps for their own boxes, so a change to
                        ' one case must be made in all five.
                        If System.IO.File.Exists(Path) Then
                            Portrait2.Visible = True
                            Dim bmImage As New Bitmap(Path)
                            m_Bitmap = New Bitmap(bmImage.Width, bmImage.Height)
                            Dim Grfx As Graphics = Graphics.FromImage(m_Bitmap)
                            Grfx.DrawImage(bmImage, 0, 0, bmImage.Width, bmImage.Height)
                            bmImage.Dispose()
                            Grfx.Dispose()
                            Portrait2.Image = m_Bitmap
                        End If
                    Case 3
                        If pass26 = 0 Then
                            Surname3.Text = Surname
                            Given3.Text = name
                        Else
                            Surname3.Text = name
                            Given3.Text = Surname
                        End If
                        If System.IO.File.Exists(Path) Then
                            Portrait3.Visible = True
                            Dim bmImage As New Bitmap(Path)
                            m_Bitmap = New Bitmap(bmImage.Width, bmImage.Height)
                            Dim Grfx As Graphics = Graphics.FromImage(m_Bitmap)
                            Grfx.DrawImage(bmImage, 0, 0, bmImage.Width, bmImage.Height)
                            bmImage.Dispose()
                            Grfx.Dispose()
                            Portrait3.Image = m_Bitmap
                        End If
                    Case 4
                        If pass26 = 0 Then
                            Surname4.Text = Surname
                            Given4.Text = name
                        Else
                            Surname4.Text = name
                            Given4.Text = Surname
                        End If
                        If System.IO.File.Exists(Path) Then
                            Portrait4.Visible = True
                            Dim bmImage As New Bitmap(Path)
                            m_Bitmap = New Bitmap(bmImage.Width, bmImage.Height)
                            Dim Grfx As Graphics = Graphics.FromImage(m_Bitmap)
                            Grfx.DrawImage(bmImage, 0, 0, bmImage.Width, bmImage.Height)
                            bmImage.Dispose()
                            Grfx.Dispose()
                            Portrait4.Image = m_Bitmap
                        End If
                    Case 5
                        If pass26 = 0 Then
                            Surname5.Text = Surname
                            Given5.Text = name
                        Else
                            Surname5.Text = name
                            Given5.Text = Surname
                        End If
                        If System.IO.File.Exists(Path) Then
                            Portrait5.Visible = True
                            Dim bmImage As New Bitmap(Path)
                            m_Bitmap = New Bitmap(bmImage.Width, bmImage.Height)
                            Dim Grfx As Graphics = Graphics.FromImage(m_Bitmap)
                            Grfx.DrawImage(bmImage, 0, 0, bmImage.Width, bmImage.Height)
                            bmImage.Dispose()
                            Grfx.Dispose()
                            Portrait5.Image = m_Bitmap
                        End If

                End Select
                rowcount += 1
                Pointer += 1

            End While
        End If
    End Sub

    ''' <summary>
    ''' Handles FetchData but has no body.
    ''' </summary>
    Private Sub Directory_family_details_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
    End Sub

    Private Sub Directory_family_details_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Slots are cleared before Finished is reset, so the next Format event starts filling from
        ' a blank layout.
        Reset_all()
        Finished = 0
    End Sub
    ''' <summary>
    ''' Clears the text of all five name pairs and hides the pictures; each picture's Image is left
    ''' as it was and is only hidden.
    ''' </summary>
    Public Sub Reset_all()
        Surname1.Text = ""
        Surname2.Text = ""
        Surname3.Text = ""
        Surname4.Text = ""
        Surname5.Text = ""
        Given1.Text = ""
        Given2.Text = ""
        Given3.Text = ""
        Given4.Text = ""
        Given5.Text = ""
        Portrait1.Visible = False
        Portrait2.Visible = False
        Portrait3.Visible = False
        Portrait4.Visible = False
        Portrait5.Visible = False
    End Sub


End Class
