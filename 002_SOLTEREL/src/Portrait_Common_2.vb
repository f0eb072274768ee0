''' <summary>
''' Fills four numbered slots of a portrait report from the rows of Master_Table2, writing each
''' row's surname and given name into text boxes and loading the picture file at its path into the
''' matching picture control. ReportStart clears every slot and rearms the Finished flag. The first
''' Detail1 format then fills the slots, and later formats do nothing. The pass26 value decides
''' whether the two names go into their own boxes or are swapped.
''' </summary>
Public Class Portrait_Common_2
    ''' <summary>
    ''' Set once the slots have been filled, and cleared only in ReportStart.
    ''' </summary>
    Private Finished As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Called on every format, before the Finished check, so it also runs on passes that print
        ' nothing.
        Report_Portrait.Portrait_Report_Monitor_Progress()

        If Finished = True Then Exit Sub '  no more printing to do

        ' Set before the loop so any later Format event for this section returns at once instead
        ' of filling the slots again.
        Finished = True
        ' intX is the slot number, one ahead of the row index. Rows past the fourth match no Case
        ' and are skipped, so with six rows only rows 0 to 3 appear. With two rows, slots 3 and 4
        ' keep the blanks that Reset_all set.
        Dim intX As Integer = 1
        Dim Surname As String
        Dim Given As String
        Dim Path As String

        For i As Integer = 0 To Master_Table2.Rows.Count - 1 Step 1
            Given = Master_Table2.Rows(i)("Name")
            Surname = Master_Table2.Rows(i)("Surname")
            Path = Master_Table2.Rows(i)("Path")

            Select Case intX
                Case 1
                    ' When pass26 is 0 the surname goes into the Surname box; any other value puts
                    ' each name into the other box.
                    If pass26 = 0 Then
                        Surname1.Text = Surname
                        Given1.Text = Given
                    Else
                        Surname1.Text = Given
                        Given1.Text = Surname
                    End If

                    ' A missing file leaves this picture hidden, as Reset_all left it.
                    If IO.File.Exists(Path) Then
                        Portrait1.Visible = True
                        ' The loaded image is drawn onto a new bitmap of the same size and then
                        ' disposed, so the control holds an in-memory copy rather than the bitmap
                        ' opened from the file, which GDI+ keeps locked while that bitmap lives.
                        Dim Temp_Bitmap As New Bitmap(Path)
                        m_Bitmap = New Bitmap(Temp_Bitmap.Width, Temp_Bitmap.Height)
                        Dim m_Graphic As Graphics = Graphics.FromImage(m_Bitmap)
                        m_Graphic.DrawImage(Temp_Bitmap, 0, 0, Temp_Bitmap.Width, Temp_Bitmap.Height)
                        m_Graphic.Dispose()
                        Temp_Bitmap.Dispose()
                        Portrait1.Image = m_Bitmap
                    End If
                Case 2
                    If pass26 = 0 Then
                        Surname2.Text = Surname
                        Given2.Text = Given
                    Else
                        Surname2.Text = Given
                        Given2.Text = Surname
                    End If
                    If IO.File.Exists(Path) Then
                        Portrait2.Visible = True
                        Dim Temp_Bitmap As New Bitmap(Path)
                        ' m_Bitmap is reassigned for every slot, but each picture control keeps
                        ' the bitmap it was given, so earlier slots keep their images.
                        m_Bitmap = New Bitmap(Temp_Bitmap.Width, Temp_Bitmap.Height)
                        Dim m_Graphic As Graphics = Graphics.FromImage(m_Bitmap)
                        m_Graphic.DrawImage(Temp_Bitmap, 0, 0, Temp_Bitmap.Width, Temp_Bitmap.Height)
                        m_Graphic.Dispose()
                        Temp_Bitmap.Dispose()
                        Portrait2.Image = m_Bitmap
                    End If
                Case 3
                    If pass26 = 0 Then
                        Surname3.Text = Surname
                        Given3.Text = Given
                    Else
                        Surname3.Text = Given
                        Given3.Text = Surname
                    End If
                    If IO.File.Exists(Path) Then
                        Portrait3.Visible = True
                        Dim Temp_Bitmap As New Bitmap(Path)
                        m_Bitmap = New Bitmap(Temp_Bitmap.Width, Temp_Bitmap.Height)
                        Dim m_Graphic As Graphics = Graphics.FromImage(m_Bitmap)
                        m_Graphic.DrawImage(Temp_Bitmap, 0, 0, Temp_Bitmap.Width, Temp_Bitmap.Height)
                        m_Graphic.Dispose()
                        Temp_Bitmap.Dispose()
                        Portrait3.Image = m_Bitmap
                    End If
                Case 4
                    If pass26 = 0 Then
                        Surname4.Text = Surname
                        Given4.Text = Given
                    Else
                        Surname4.Text = Given
                        Given4.Text = Surname
                    End If
                    If IO.File.Exists(Path) Then
                        Portrait4.Visible = True
                        Dim Temp_Bitmap As New Bitmap(Path)
                        m_Bitmap = New Bitmap(Temp_Bitmap.Width, Temp_Bitmap.Height)
                        Dim m_Graphic As Graphics = Graphics.FromImage(m_Bitmap)
                        m_Graphic.DrawImage(Temp_Bitmap, 0, 0, Temp_Bitmap.Width, Temp_Bitmap.Height)
                        m_Graphic.Dispose()
                        Temp_Bitmap.Dispose()
                        Portrait4.Image = m_Bitmap
                    End If
            End Select
            intX = intX + 1
        Next
    End Sub

    Private Sub Directory_family_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

    End Sub

    Private Sub Directory_family_details_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Clears the texts and hides the pictures before Finished is cleared, so each run starts
        ' with empty slots.
        Reset_all()
        Finished = False
    End Sub


    ''' <summary>
    ''' Resets only the name texts and the picture visibility; any images already assigned stay on
    ''' the controls but are hidden.
    ''' </summary>
    Public Sub Reset_all()
        Surname1.Text = ""
        Surname2.Text = ""
        Surname3.Text = ""
        Surname4.Text = ""

        Given1.Text = ""
        Given2.Text = ""
        Given3.Text = ""
        Given4.Text = ""

        Portrait1.Visible = False
        Portrait2.Visible = False
        Portrait3.Visible = False
        Portrait4.Visible = False

    End Sub

End Class
