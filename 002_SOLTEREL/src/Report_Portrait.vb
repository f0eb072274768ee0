''' <summary>
''' Chooses and loads the portrait image for a report section. Retrieve_Portrait picks a JPEG under
''' Portrait_Path and copies it into the shared m_Bitmap for the picture control. In family mode it
''' uses one of three lettered surname files, taken in slot order; otherwise it uses the file named
''' after the first person id. With no file it falls back to a numbered silhouette resource or no
''' image. Reset_Portrait_Image_Holder closes and disposes Report_Portrait_Image, and
''' Portrait_Exists reports whether any candidate file is present.
''' </summary>
Module Report_Portrait

    Public Sub Portrait_Report_Monitor_Progress()
        ' Uses -1 as the true value, as the rest of the module does, and counts each call.
        Portrait_Error_Check_Active = -1
        Portrait_Error_Check_Count = Portrait_Error_Check_Count + 1
    End Sub

    Public Sub Reset_Portrait_Image_Holder()
        ' Errors from closing are ignored unless exceptions are thrown, and a custom portrait is left alone.
        If Throw_Exceptions = 0 Then
            On Error Resume Next
        End If
        If Custom_Portrait_Active = 0 Then
            Report_Portrait_Image.Close()
            Report_Portrait_Image.Dispose()
        End If
    End Sub

    Public Function Retrieve_Portrait(ByVal pos As Integer,
                                      ByVal Surname_Id As Integer,
                                      ByRef Portrait As GrapeCity.ActiveReports.SectionReportModel.Picture) As Integer

        Dim Error_Counter, i As Integer
        Dim File_Name As String
        Try
            File_Name = ""
            ' pos is only checked against the row count of Master_Table, and a pos past the last
            ' row returns -1 before any file is looked at.
            If pos > Master_Table.Rows.Count - 1 Then Return -1

            If Format_Family_Mode = -1 Then
                ' When Portrait_do_not_add is -1, a missing file makes the function return -1 and
                ' leave the control untouched. Error_Counter only marks that some active portrait
                ' file was found.
                If Portrait_do_not_add = -1 Then
                    Error_Counter = 0
                    ' i walks slot positions 0 to 2 and tests whichever of A, B or C is configured
                    ' at that slot, so the lowest-slot active file that exists wins.
                    For i = 0 To 2
                        If Portrait_1_position = i AndAlso Portrait_1_Active = -1 AndAlso
                            System.IO.File.Exists(Portrait_Path & "A" & Surname_Id & ".jpg") Then
                            Error_Counter = -1
                            Exit For
                        End If

                        If Portrait_2_position = i AndAlso Portrait_2_Active = -1 AndAlso
                            System.IO.File.Exists(Portrait_Path & "B" & Surname_Id & ".jpg") Then
                            Error_Counter = -1
                            Exit For
                        End If

                        If Portrait_3_position = i AndAlso Portrait_3_Active = -1 AndAlso
                            System.IO.File.Exists(Portrait_Path & "C" & Surname_Id & ".jpg") Then
                            Error_Counter = -1
                            Exit For
                        End If
                    Next i
                    If Error_Counter = 0 Then Return -1
                End If

                ' This repeats the same search to record the path. For example, with
                ' Portrait_2_position 0, Portrait_1_position 1, both active and both files
                ' present, the B file is chosen at i = 0.
                For i = 0 To 2
                    If Portrait_1_position = i AndAlso Portrait_1_Active = -1 AndAlso
                        System.IO.File.Exists(Portrait_Path & "A" & Surname_Id & ".jpg") Then
                        File_Name = Portrait_Path & "A" & Surname_Id & ".jpg"
                        Exit For
                    End If

                    If Portrait_2_position = i AndAlso Portrait_2_Active = -1 AndAlso
                        System.IO.File.Exists(Portrait_Path & "B" & Surname_Id & ".jpg") Then
                        File_Name = Portrait_Path & "B" & Surname_Id & ".jpg"
                        Exit For
                    End If

                    If Portrait_3_position = i AndAlso Portrait_3_Active = -1 AndAlso
                        System.IO.File.Exists(Portrait_Path & "C" & Surname_Id & ".jpg") Then
                        File_Name = Portrait_Path & "C" & Surname_Id & ".jpg"
                        Exit For
                    End If
                Next i
            Else
                If Portrait_do_not_add = -1 Then
                    ' Outside family mode only Report_person_id(0) is considered, and Surname_Id
                    ' is not used.
                    If Not System.IO.File.Exists(Portrait_Path & Report_person_id(0) & ".jpg") Then Return -1
                End If

                If System.IO.File.Exists(Portrait_Path & Report_person_id(0) & ".jpg") Then File_Name = Portrait_Path & Report_person_id(0) & ".jpg"
            End If

            If Len(File_Name) > 0 Then
                Try
                    ' Drawing into a new bitmap and disposing the one built from the file releases
                    ' the file, which GDI+ keeps locked while a bitmap loaded from it lives.
                    Dim ImageHolder As New Bitmap(File_Name)

                    m_Bitmap = New Bitmap(ImageHolder.Width, ImageHolder.Height)
                    Dim g As Graphics = Graphics.FromImage(m_Bitmap)
                    g.DrawImage(ImageHolder, 0, 0, ImageHolder.Width, ImageHolder.Height)
                    g.Dispose()
                    ImageHolder.Dispose()
                    ' If loading fails, the inner catch swallows the exception and the control
                    ' keeps whatever image it had.
                    Portrait.Image = m_Bitmap
                Catch ex As Exception

                End Try
            Else
                ' If we have a silouette to use
                If Portrait_Silouette_to_use > 0 Then
                    ' Values 1 to 9 select Blank_1 to Blank_9, and any other positive value leaves
                    ' the image unchanged.
                    Select Case Portrait_Silouette_to_use
                        Case 1
                            Portrait.Image = My.Resources.Resources.Blank_1
                        Case 2
                            Portrait.Image = My.Resources.Resources.Blank_2
                        Case 3
                            Portrait.Image = My.Resources.Resources.Blank_3
                        Case 4
                            Portrait.Image = My.Resources.Resources.Blank_4
                        Case 5
                            Portrait.Image = My.Resources.Resources.Blank_5
                        Case 6
                            Portrait.Image = My.Resources.Resources.Blank_6
                        Case 7
                            Portrait.Image = My.Resources.Resources.Blank_7
                        Case 8
                            Portrait.Image = My.Resources.Resources.Blank_8
                        Case 9
                            Portrait.Image = My.Resources.Resources.Blank_9
                    End Select
                Else
                    ' A silhouette setting of zero or less clears the picture.
                    Portrait.Image = Nothing
                End If
            End If
        Catch ex As Exception

        End Try
        ' The function returns 0 whether an image, a silhouette or nothing was assigned, including
        ' after a caught exception.
        Return 0
    End Function

    Public Function Portrait_Exists() As Integer
        Dim pos As Integer
        Dim i As Integer

        ' pos keeps its default of 0, so this returns 0 only when Master_Table has no rows.
        If pos > Master_Table.Rows.Count - 1 Then Return 0
        ' In family mode any of the three lettered files for Report_surname_id counts, whatever
        ' the active flags and slot positions are. So does the file for any entry of
        ' Report_person_id.
        If Format_Family_Mode = -1 Then
            If System.IO.File.Exists(Portrait_Path & "A" & Report_surname_id & ".jpg") Then Return -1
            If System.IO.File.Exists(Portrait_Path & "B" & Report_surname_id & ".jpg") Then Return -1
            If System.IO.File.Exists(Portrait_Path & "C" & Report_surname_id & ".jpg") Then Return -1
            For i = 0 To UBound(Report_person_id)
                If System.IO.File.Exists(Portrait_Path & Report_person_id(i) & ".jpg") Then Return -1
            Next i
        Else
            ' Otherwise only the first person's file counts, matching the non-family branch of
            ' Retrieve_Portrait.
            If System.IO.File.Exists(Portrait_Path & Report_person_id(0) & ".jpg") Then Return -1
        End If
        Return 0
    End Function

End Module
