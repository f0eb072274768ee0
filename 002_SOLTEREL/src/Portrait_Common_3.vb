' Fills a three-slot portrait section of an ActiveReports section report from the rows of
' Startup_Shutdown.Master_Table2, putting each row's names and image into the slot matching its
' position. ReportStart clears every slot and rearms the Finished flag. The first Detail1 format
' pass fills the slots and sets the flag, so later passes change nothing. A nonzero pass26 swaps
' which name goes into which box.
Imports System.IO
Imports GrapeCity.ActiveReports
Public Class Portrait_Common_3
    ''' <summary>
    ''' Set to 0 by ReportStart and to -1 after the first fill, so the slots are filled at most once
    ''' per report run.
    ''' </summary>
    Dim Finished As Integer
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim bmp3 As System.Drawing.Bitmap
        Dim G As System.Drawing.Graphics
        Dim image_location, Full_Name, Name, Surname As String
        Dim i, Face As Integer


        'the portrait and the name details are filled
        Report_Portrait.Portrait_Report_Monitor_Progress()
        ' Any later format events find Finished at -1 and keep the controls already filled.
        If Finished = -1 Then Exit Sub
        Finished = -1
        Face = 1
        ' Face is the 1-based slot for row i: row 0 goes to slot 1 and row 2 to slot 3. Row 3 and
        ' beyond match no Case, so only the first three rows appear.
        For i = 0 To Startup_Shutdown.Master_Table2.Rows.Count - 1
            Name = Startup_Shutdown.Master_Table2.Rows(i).Item("Name")
            Surname = Startup_Shutdown.Master_Table2.Rows(i).Item("Surname")
            image_location = Startup_Shutdown.Master_Table2.Rows(i).Item("Path")
            Select Case Face
                Case 1
                    ' When pass26 is 0, Surname goes into the surname box; any other value puts
                    ' Name there and Surname in the given box.
                    If pass26 = 0 Then
                        Surname1.Text = Surname
                        Given1.Text = Name
                    Else
                        Surname1.Text = Name
                        Given1.Text = Surname
                    End If
                    ' With no file at the path, the portrait stays hidden, as Reset_all left it.
                    If File.Exists(image_location) = True Then
                        Portrait1.Visible = True
                        ' The image is copied onto a new bitmap and the file bitmap is disposed,
                        ' so the file is released while the copy stays on the control.
                        bmp3 = New System.Drawing.Bitmap(image_location)
                        m_Bitmap = New System.Drawing.Bitmap(bmp3.Width, bmp3.Height)
                        G = Graphics.FromImage(m_Bitmap)
                        G.DrawImage(bmp3, 0, 0, bmp3.Width, bmp3.Height)
                        bmp3.Dispose()
                        G.Dispose()
                        Portrait1.Image = m_Bitmap
                    End If
                ' Same steps as slot 1, for the second row.
                Case 2
                    If pass26 = 0 Then
                        Surname2.Text = Surname
                        Given2.Text = Name
                    Else
                        Surname2.Text = Name
                        Given2.Text = Surname
                    End If
                    If File.Exists(image_location) = True Then
                        Portrait2.Visible = True
                        bmp3 = New System.Drawing.Bitmap(image_location)
                        m_Bitmap = New System.Drawing.Bitmap(bmp3.Width, bmp3.Height)
                        G = Graphics.FromImage(m_Bitmap)
                        G.DrawImage(bmp3, 0, 0, bmp3.Width, bmp3.Height)
                        bmp3.Dispose()
                        G.Dispose()
                        Portrait2.Image = m_Bitmap
                    End If
                ' Same steps again, for the third row.
                Case 3
                    If pass26 = 0 Then
                        Surname3.Text = Surname
                        Given3.Text = Name
                    Else
                        Surname3.Text = Name
                        Given3.Text = Surname
                    End If
                    If File.Exists(image_location) = True Then
                        Portrait3.Visible = True
                        bmp3 = New System.Drawing.Bitmap(image_location)
                        m_Bitmap = New System.Drawing.Bitmap(bmp3.Width, bmp3.Height)
                        G = Graphics.FromImage(m_Bitmap)
                        G.DrawImage(bmp3, 0, 0, bmp3.Width, bmp3.Height)
                        bmp3.Dispose()
                        G.Dispose()
                        Portrait3.Image = m_Bitmap
                    End If
            End Select
            Face = Face + 1
        Next

    End Sub

    Private Sub Directory_family_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    End Sub

    ''' <summary>
    ''' Runs before the detail is formatted, so each run starts from empty slots and can fill them
    ''' again.
    ''' </summary>
    Private Sub Directory_family_details_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Reset_all()
        Finished = 0
    End Sub
    Sub Reset_all()
        Surname1.Text = ""
        Surname2.Text = ""
        Surname3.Text = ""
        Given1.Text = ""
        Given2.Text = ""
        Given3.Text = ""
        Portrait1.Visible = False
        Portrait2.Visible = False
        Portrait3.Visible = False
    End Sub

End Class
