''' <summary>
''' Feeds a report that shows portraits in rows of three slots. Each FetchData call fills up to
''' three image slots and then says whether a row exists. In family mode it first tries up to three
''' surname-level photos, named A, B or C followed by Report_surname_id. It then tries one photo per
''' Report_person_id entry, labelled with the matching Report_Given_Name. Outside family mode it
''' uses only the person photos, and missing files are skipped by jumping back to GK. The fields pos
''' and Family_Portrait carry progress between calls and return to their start values once a call
''' finds no photo.
''' </summary>
Public Class Family_Photo_Sub
    ''' <summary>
    ''' Index of the last person entry tried; -1 means none yet, so the first increment reaches
    ''' entry 0.
    ''' </summary>
    Private pos As Integer = -1
    ''' <summary>
    ''' How many of the A, B and C family photos have been tried, from 0 to 3; at 3 only person
    ''' photos remain.
    ''' </summary>
    Private Family_Portrait As Integer = 0
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Family_Photo_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        On Error Resume Next
        Dim PRows As Integer = 0
        Dim CRows As Integer = 0
        ' Slot being filled, from 1 to 3; it only ever moves forward within one call.
        Dim X As Integer = 1
        ' Becomes nonzero once any slot in this call gets a photo, and stays so even if later
        ' slots find nothing, so a partly filled row is still emitted.
        Dim Q As Integer = 0

        ' Slots are cleared first so a row short of photos shows blanks instead of the previous
        ' row's images.
        Portrait1.Image = Nothing
        Portrait2.Image = Nothing
        Portrait3.Image = Nothing
        P_Name1.Text = ""
        P_Name2.Text = ""
        P_Name3.Text = ""
GK:
        Dim image_path As String
        If Family_Portrait <> 3 And Format_Family_Mode = True Then
            Family_Portrait += 1
            Select Case Family_Portrait
                Case 1 ' If the insert is a jpg 
                    If My.Computer.FileSystem.FileExists(Portrait_Path & "A" & Report_surname_id & ".jpg") = False Then
                        ' When the file is missing, jump back with X unchanged, which moves on to
                        ' the next family photo or, after C, to the person list.
                        GoTo GK
                    End If
                    image_path = Portrait_Path & "A" & Report_surname_id & ".jpg"
                    If X = 1 Then
                        Portrait1.Image = Gdip_GetImageFromFile(image_path)
                        P_Name1.Text = "Family Portrait 1"
                    End If
                    If X = 2 Then
                        Portrait2.Image = Gdip_GetImageFromFile(image_path)
                        P_Name2.Text = "Family Portrait 1"
                    End If
                    If X = 3 Then
                        Portrait3.Image = Gdip_GetImageFromFile(image_path)
                        P_Name3.Text = "Family Portrait 1"
                    End If
                    Q = True
                Case 2 ' If the insert is a jpg 
                    If My.Computer.FileSystem.FileExists(Portrait_Path & "B" & Report_surname_id & ".jpg") = False Then
                        GoTo GK
                    End If
                    image_path = Portrait_Path & "B" & Report_surname_id & ".jpg"
                    If X = 1 Then
                        Portrait1.Image = Gdip_GetImageFromFile(image_path)
                        P_Name1.Text = "Family Portrait 2"
                    End If
                    If X = 2 Then
                        Portrait2.Image = Gdip_GetImageFromFile(image_path)
                        P_Name2.Text = "Family Portrait 2"
                    End If
                    If X = 3 Then
                        Portrait3.Image = Gdip_GetImageFromFile(image_path)
                        P_Name3.Text = "Family Portrait 2"
                    End If
                    Q = True
                Case 3 ' If the insert is a jpg 
                    If My.Computer.FileSystem.FileExists(Portrait_Path & "C" & Report_surname_id & ".jpg") = False Then
                        GoTo GK
                    End If
                    image_path = Portrait_Path & "C" & Report_surname_id & ".jpg"
                    If X = 1 Then
                        Portrait1.Image = Gdip_GetImageFromFile(image_path)
                        P_Name1.Text = "Family Portrait 3"
                    End If
                    If X = 2 Then
                        Portrait2.Image = Gdip_GetImageFromFile(image_path)
                        P_Name2.Text = "Family Portrait 3"
                    End If
                    If X = 3 Then
                        Portrait3.Image = Gdip_GetImageFromFile(image_path)
                        P_Name3.Text = "Family Portrait 3"
                    End If
                    Q = True
                Case Else
GL:
            End Select
        Else
            pos = pos + 1
            ' Once pos passes the last index nothing is loaded, and the current slot stays empty.
            If pos < UBound(Report_person_id) + 1 Then
                If My.Computer.FileSystem.FileExists(Portrait_Path & "" & Report_person_id(pos) & ".jpg") = False Then
                    GoTo GK
                End If
                image_path = Portrait_Path & "" & Report_person_id(pos) & ".jpg"
                If X = 1 Then
                    Portrait1.Image = Gdip_GetImageFromFile(image_path)
                    If Format_Family_Mode = True Then
                        P_Name1.Text = Report_Given_Name(pos) & " Portrait"
                    End If
                End If
                If X = 2 Then
                    Portrait2.Image = Gdip_GetImageFromFile(image_path)
                    If Format_Family_Mode = True Then
                        P_Name2.Text = Report_Given_Name(pos) & " Portrait"
                    End If
                End If
                If X = 3 Then
                    Portrait3.Image = Gdip_GetImageFromFile(image_path)
                    If Format_Family_Mode = True Then
                        P_Name3.Text = Report_Given_Name(pos) & " Portrait"
                    End If
                End If
                Q = True
            End If
        End If
        ' No photo in any slot means the list is used up, so the report data ends and both
        ' counters reset. Example: with four person photos and no family photos, the first call
        ' fills persons 0 to 2, the second fills person 3 and leaves two blanks, and the third
        ' sets EOF.
        If Q = False Then
            eArgs.EOF = True
            pos = -1
            Family_Portrait = 0
            Exit Sub
        Else
            ' PRows and CRows let the steps to slot 2 and slot 3 each happen once per call, so the
            ' GK loop ends after the third slot.
            If PRows = 0 Then
                If X = 1 Then
                    X = X + 1
                    PRows = True
                    GoTo GK
                End If
            End If
        End If
        If CRows = 0 Then
            If X = 2 Then
                X = X + 1
                CRows = True
                GoTo GK
            End If
        End If
        eArgs.EOF = False
    End Sub

    Private Sub Family_Photo_Sub_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Keeps the three-portrait detail section from splitting across pages.
        Me.Detail1.KeepTogether = True
    End Sub
End Class
