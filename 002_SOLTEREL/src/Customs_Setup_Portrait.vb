' Chooses and loads the portrait image for a report entry into an ActiveReports Picture control,
' following the portrait settings held in Objects(8). Custom_Portrait_find is the entry point: it
' raises Custom_Portrait_Active for the lookup and hands off to Retrieve_Custom_Portrait or
' Retrieve_Portrait depending on Portrait_Force_settings. It passes their TRUE result back and
' saves the label text in alp_mem. Retrieve_Custom_Portrait looks for a .jpg under Portrait_Path,
' copies it into the shared m_Bitmap, and otherwise falls back to a built-in silhouette or an
' empty image.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Module Customs_Setup_Portrait
   
    ''' <summary>
    ''' Returns TRUE only when Objects(8) is enabled and the chosen retrieval returns TRUE, and
    ''' every exit resets Custom_Portrait_Active to FALSE. alp_mem keeps its old value when the
    ''' label text is empty.
    ''' </summary>
    Public Function Custom_Portrait_find(ByRef Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByRef alp_mem As String, ByRef pos As Integer, ByRef Portrait As GrapeCity.ActiveReports.SectionReportModel.Picture) As Integer

        
        Custom_Portrait_Active = TRUE

        If Objects(8).status = TRUE Then
            If Objects(8).Portrait_Force_settings = TRUE Then
                If Retrieve_Custom_Portrait(pos, Report_surname_id, Portrait) = TRUE Then
                    If Len(Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Custom_Portrait_Active = FALSE
                    Custom_Portrait_find = TRUE
                    Exit Function
                End If
            Else
                If Retrieve_Portrait(pos, Report_surname_id, Portrait) = TRUE Then
                    If Len(Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Custom_Portrait_Active = FALSE
                    Custom_Portrait_find = TRUE
                    Exit Function
                End If
            End If
        End If

        Custom_Portrait_Active = FALSE
        Custom_Portrait_find = FALSE

    End Function


    ''' <summary>
    ''' Returns TRUE when pos is past the last row of Master_Table, or when no-portrait-no-print is
    ''' set and no matching file exists; pos is used only for that range check. All other paths
    ''' return FALSE after setting Portrait.Image or leaving it unchanged.
    ''' </summary>
    Public Function Retrieve_Custom_Portrait(ByVal pos As Integer, ByVal Surname_Id As Integer, ByRef Portrait As GrapeCity.ActiveReports.SectionReportModel.Picture) As Integer
        Try


            Dim flres As Integer
            Dim person_id_str As String = ""
            Dim g As Bitmap

            If pos > Master_Table.Rows.Count - 1 Then
                Retrieve_Custom_Portrait = TRUE
                Exit Function
            End If

            ' In family mode the file name is Portrait_Path, then A, B or C for object number 0, 1
            ' or 2, then the surname id and ".jpg". Portrait_Object_Position orders the three
            ' slots, and only active slots are checked.
            If Format_Family_Mode = TRUE Then
                If Objects(8).Portrait_No_Portrait_No_print = TRUE Then
                    ' Existence pass for the no-portrait-no-print option: any active slot with a
                    ' file sets flres, and if none does, the function returns TRUE without
                    ' touching the image.
                    For k = 0 To 2
                        For m = 0 To 2
                            If Objects(8).Portrait_Object_Position(m) = k Then
                                If Objects(8).Portrait_Object_Active(m) = TRUE Then
                                    Select Case Objects(8).Portrait_Object_Number(m)
                                        Case 0
                                            If System.IO.File.Exists(Portrait_Path & "A" & Surname_Id & ".jpg") Then
                                                flres = True
                                                GoTo next_present
                                            End If
                                        Case 1
                                            If System.IO.File.Exists(Portrait_Path & "B" & Surname_Id & ".jpg") Then
                                                flres = True
                                                GoTo next_present
                                            End If
                                        Case 2
                                            If System.IO.File.Exists(Portrait_Path & "C" & Surname_Id & ".jpg") Then
                                                flres = True
                                                GoTo next_present
                                            End If
                                    End Select
                                End If
                            End If
                        Next m
next_present:
                    Next k
                    If flres <> True Then
                        Retrieve_Custom_Portrait = TRUE
                        Exit Function
                    End If
                End If

                For k = 0 To 2
                    For m = 0 To 2
                        If Objects(8).Portrait_Object_Position(m) = k Then
                            If Objects(8).Portrait_Object_Active(m) = TRUE Then
                                Select Case Objects(8).Portrait_Object_Number(m)
                                    Case 0
                                        If System.IO.File.Exists(Portrait_Path & "A" & Surname_Id & ".jpg") Then
                                            person_id_str = Portrait_Path & "A" & Surname_Id & ".jpg"
                                            ' The jump lands on Next k, so it stops only the slot
                                            ' scan for the current position and later positions
                                            ' are still checked. The last position in order that
                                            ' has an existing file decides person_id_str.
                                            GoTo next_retrieve
                                        End If
                                    Case 1
                                        If System.IO.File.Exists(Portrait_Path & "B" & Surname_Id & ".jpg") Then
                                            person_id_str = Portrait_Path & "B" & Surname_Id & ".jpg"
                                            GoTo next_retrieve
                                        End If
                                    Case 2
                                        If System.IO.File.Exists(Portrait_Path & "C" & Surname_Id & ".jpg") Then
                                            person_id_str = Portrait_Path & "C" & Surname_Id & ".jpg"
                                            GoTo next_retrieve
                                        End If
                                End Select
                            End If
                        End If
                    Next m
next_retrieve:
                Next k

            Else
                ' Outside family mode, only the first entry of Report_person_id names the file,
                ' with no letter prefix.
                If Objects(8).Portrait_No_Portrait_No_print = TRUE Then
                    If Not System.IO.File.Exists(Portrait_Path & Report_person_id(0) & ".jpg") Then
                        Retrieve_Custom_Portrait = TRUE
                        Exit Function
                    End If
                End If
                If System.IO.File.Exists(Portrait_Path & Report_person_id(0) & ".jpg") Then
                    person_id_str = Portrait_Path & Report_person_id(0) & ".jpg"
                End If
            End If

            ' The file is drawn into a new m_Bitmap and the loaded bitmap is disposed at once, so
            ' the image held by the report does not keep the file open through GDI+. The inner
            ' Finally disposes it even if the copy fails.
            If Len(person_id_str) > 0 Then
                ' A load error clears Portrait.Image.
                Try
                    g = New Bitmap(person_id_str)
                    Try
                        m_Bitmap = New Bitmap(g.Width, g.Height)
                        Using gr As Graphics = Graphics.FromImage(m_Bitmap)
                            gr.DrawImage(g, 0, 0, g.Width, g.Height)
                        End Using
                    Finally
                        g.Dispose()
                    End Try
                    Portrait.Image = m_Bitmap
                Catch ex As Exception
                    Portrait.Image = Nothing
                End Try
            ElseIf Portrait_Silouette_to_use > 0 Then
                Select Case Objects(8).Portrait_Silouette
                    Case Is = 1 : Portrait.Image = My.Resources.Blank_1
                    Case Is = 2 : Portrait.Image = My.Resources.Blank_2
                    Case Is = 3 : Portrait.Image = My.Resources.Blank_3
                    Case Is = 4 : Portrait.Image = My.Resources.Blank_4
                    Case Is = 5 : Portrait.Image = My.Resources.Blank_5
                    Case Is = 6 : Portrait.Image = My.Resources.Blank_6
                    Case Is = 7 : Portrait.Image = My.Resources.Blank_7
                    Case Is = 8 : Portrait.Image = My.Resources.Blank_8
                    Case Is = 9 : Portrait.Image = My.Resources.Blank_9
                End Select
            Else
                Portrait.Image = Nothing
            End If
        Catch ex As Exception
        End Try

        ' Also reached after any error caught by the outer Try, so a failure still reports FALSE.
        Retrieve_Custom_Portrait = FALSE

    End Function

End Module
