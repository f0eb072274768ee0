' Fills an eleven-slot portrait sheet from the shared report arrays: each person's id can point to
' a JPEG under Portrait_Path, and their given position decides which picture and name box they
' land in. ReportStart runs first and hides slots 6 to 8 and 9 to 11 when there are too few people
' to need them. FetchData then clears every slot and places each person in array order.
' Retrieve_Portrait puts the photo into a picture control, or a numbered blank silhouette resource
' when there is no file.
Imports System.IO
Imports System.Drawing.Bitmap
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

Public Class Portrait_Details11

    Private Sub Portrait_Deatils11_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim person_id_path As String
        Dim search_pos As Integer

        ' pos_1 holds the slot chosen for the current person. pos_2 to pos_11 are occupancy flags,
        ' 0 while free and -1 once filled, and they start at 0 on each call. pos_2 marks slot 1,
        ' not slot 2.
        Dim pos_1 As Integer, pos_2 As Integer, pos_3 As Integer, pos_4 As Integer, pos_5 As Integer, pos_6 As Integer, pos_7 As Integer, pos_8 As Integer, pos_9 As Integer, pos_10 As Integer, pos_11 As Integer

        'empty the form
        Me.Portrait1.Image = Nothing
        Me.Portrait2.Image = Nothing
        Me.Portrait3.Image = Nothing
        Me.Portrait4.Image = Nothing
        Me.Portrait5.Image = Nothing
        Me.Portrait6.Image = Nothing
        Me.Portrait7.Image = Nothing
        Me.Portrait8.Image = Nothing
        Me.Portrait9.Image = Nothing
        Me.Portrait10.Image = Nothing
        Me.Portrait11.Image = Nothing

        Me.Name1.Text = ""
        Me.Name2.Text = ""
        Me.Name3.Text = ""
        Me.Name4.Text = ""
        Me.Name5.Text = ""
        Me.Name6.Text = ""
        Me.Name7.Text = ""
        Me.Name8.Text = ""
        Me.Name9.Text = ""
        Me.Name10.Text = ""
        Me.Name11.Text = ""

        'find the first availble position to display
        For search_pos = 0 To UBound(Report_person_id)
            ' A missing file leaves the path empty, which makes Retrieve_Portrait use a silhouette
            ' instead.
            If File.Exists(Portrait_Path & Report_person_id(search_pos) & ".jpg") = True Then
                person_id_path = Portrait_Path & Report_person_id(search_pos) & ".jpg"
            Else
                person_id_path = ""
            End If

            pos_1 = Report_Given_Position(search_pos)
            ' The first person given position 2 takes slot 1 while slot 1 is still free, and later
            ' ones go to slot 2. For example, given positions 2, 2 land in slots 1 and 2, and so
            ' do given positions 1, 2.
            If pos_1 = 2 And pos_2 = 0 Then
                pos_1 = 1
            End If
            ' Any position above 2 moves to the lowest free slot from 3 to 11, so given positions
            ' 5, 5, 3 fill slots 3, 4 and 5 in that order. If 3 to 11 are all taken, the given
            ' value is kept: it either replaces that slot or, above 11, matches no case below.
            If pos_1 > 2 Then
                If pos_3 = 0 Then
                    pos_1 = 3
                ElseIf pos_4 = 0 Then
                    pos_1 = 4
                ElseIf pos_5 = 0 Then
                    pos_1 = 5
                ElseIf pos_6 = 0 Then
                    pos_1 = 6
                ElseIf pos_7 = 0 Then
                    pos_1 = 7
                ElseIf pos_8 = 0 Then
                    pos_1 = 8
                ElseIf pos_9 = 0 Then
                    pos_1 = 9
                ElseIf pos_10 = 0 Then
                    pos_1 = 10
                ElseIf pos_11 = 0 Then
                    pos_1 = 11
                End If
            End If

            ' Positions of 0 or below match no case, and that person is not shown. Slot 2 sets no
            ' flag, so a second person placed there replaces the first.
            Select Case pos_1
                Case 1
                    Retrieve_Portrait(person_id_path, Me.Portrait1)
                    Me.Name1.Text = Report_Given_Name(search_pos)
                    pos_2 = -1
                Case 2
                    Retrieve_Portrait(person_id_path, Me.Portrait2)
                    Me.Name2.Text = Report_Given_Name(search_pos)
                Case 3
                    Retrieve_Portrait(person_id_path, Me.Portrait3)
                    Me.Name3.Text = Report_Given_Name(search_pos)
                    pos_3 = -1
                Case 4
                    Retrieve_Portrait(person_id_path, Me.Portrait4)
                    Me.Name4.Text = Report_Given_Name(search_pos)
                    pos_4 = -1
                Case 5
                    Retrieve_Portrait(person_id_path, Me.Portrait5)
                    Me.Name5.Text = Report_Given_Name(search_pos)
                    pos_5 = -1
                Case 6
                    Retrieve_Portrait(person_id_path, Me.Portrait6)
                    Me.Name6.Text = Report_Given_Name(search_pos)
                    pos_6 = -1
                Case 7
                    Retrieve_Portrait(person_id_path, Me.Portrait7)
                    Me.Name7.Text = Report_Given_Name(search_pos)
                    pos_7 = -1
                Case 8
                    Retrieve_Portrait(person_id_path, Me.Portrait8)
                    Me.Name8.Text = Report_Given_Name(search_pos)
                    pos_8 = -1
                Case 9
                    Retrieve_Portrait(person_id_path, Me.Portrait9)
                    Me.Name9.Text = Report_Given_Name(search_pos)
                    pos_9 = -1
                Case 10
                    Retrieve_Portrait(person_id_path, Me.Portrait10)
                    Me.Name10.Text = Report_Given_Name(search_pos)
                    pos_10 = -1
                Case 11
                    Retrieve_Portrait(person_id_path, Me.Portrait11)
                    Me.Name11.Text = Report_Given_Name(search_pos)
                    pos_11 = -1
            End Select

        Next
    End Sub

    ''' <summary>
    ''' Loads the file fl into Portrait, or chooses a silhouette when fl is empty.
    ''' </summary>
    Function Retrieve_Portrait(ByVal fl As String, ByRef Portrait As GrapeCity.ActiveReports.SectionReportModel.Picture) As Integer
        If Len(fl) > 0 Then
            ' Any load failure, such as an unreadable or non-image file, is swallowed, and the
            ' picture keeps the Nothing that FetchData set.
            Try
                Dim m_disposableBitMap As System.Drawing.Bitmap = New System.Drawing.Bitmap(fl)
                ' Copying the pixels into a fresh bitmap and disposing the one opened from the
                ' file lets GDI+ release the file. The JPEG is then not held locked while the
                ' report keeps the image.
                m_Bitmap = New System.Drawing.Bitmap(m_disposableBitMap.Width, m_disposableBitMap.Height)
                Using m_Graphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(m_Bitmap)
                    m_Graphics.DrawImage(m_disposableBitMap, 0, 0, m_disposableBitMap.Width, m_disposableBitMap.Height)
                End Using
                m_disposableBitMap.Dispose()

                Portrait.Image = m_Bitmap

            Catch ex As Exception

            End Try

        Else
            ' Portrait_Silouette_to_use selects one of nine blank resources. Values above 9 match
            ' no case and leave the picture as it is, while 0 or below clears it.
            If Portrait_Silouette_to_use > 0 Then
                Select Case Portrait_Silouette_to_use
                    Case 1
                        Portrait.Image = My.Resources.Blank_1
                    Case 2
                        Portrait.Image = My.Resources.Blank_2
                    Case 3
                        Portrait.Image = My.Resources.Blank_3
                    Case 4
                        Portrait.Image = My.Resources.Blank_4
                    Case 5
                        Portrait.Image = My.Resources.Blank_5
                    Case 6
                        Portrait.Image = My.Resources.Blank_6
                    Case 7
                        Portrait.Image = My.Resources.Blank_7
                    Case 8
                        Portrait.Image = My.Resources.Blank_8
                    Case 9
                        Portrait.Image = My.Resources.Blank_9
                End Select
            Else
                Portrait.Image = Nothing
            End If

        End If
    End Function

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Portrait_Details11_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' UBound gives the last index, so adding 1 gives the person count. An empty array, where
        ' UBound is -1, gives 0.
        Dim max_person As Integer = UBound(Report_person_id) + 1

        ' Slots 1 to 5 keep their designed visibility. Slots 6 to 8 appear only from six people
        ' upward, so 7 people show slots 6 to 8 and hide 9 to 11.
        If max_person > 5 Then
            Me.Portrait6.Visible = True
            Me.Portrait7.Visible = True
            Me.Portrait8.Visible = True
            Me.Name6.Visible = True
            Me.Name7.Visible = True
            Me.Name8.Visible = True
        Else
            Me.Portrait6.Visible = False
            Me.Portrait7.Visible = False
            Me.Portrait8.Visible = False
            Me.Name6.Visible = False
            Me.Name7.Visible = False
            Me.Name8.Visible = False
        End If

        ' Slots 9 to 11 appear only from nine people upward, so 8 people still hide them.
        If max_person > 8 Then
            Me.Portrait9.Visible = True
            Me.Portrait10.Visible = True
            Me.Portrait11.Visible = True
            Me.Name9.Visible = True
            Me.Name10.Visible = True
            Me.Name11.Visible = True
        Else
            Me.Portrait9.Visible = False
            Me.Portrait10.Visible = False
            Me.Portrait11.Visible = False
            Me.Name9.Visible = False
            Me.Name10.Visible = False
            Me.Name11.Visible = False
        End If

    End Sub
End Class
