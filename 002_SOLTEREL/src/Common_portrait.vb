' Shows a portrait for the current person. load_portrait_Image searches Portrait_Path for a
' matching .jpg and loads it, or falls back to a blank photo, while Portrait_Blank_Photos paints
' one of nine built-in backgrounds. The shared portrait_blank_active flag blocks repeated blank
' fills until a real image load clears it, and portrait_last_file_loaded prevents reloading the
' same file.
Imports System.IO

Module Common_portrait
Public Sub Portrait_Blank_Photos(ByVal Family_Portrait As PictureBox, ByVal Portrait_background As PictureBox)

    'Fills the empty family/single portrait with a standard background image from the picture gallery.

    If portrait_blank_active = -1 Then Exit Sub
    ' The flag is raised here and cleared by load_portrait_Image after it loads a file.
    portrait_blank_active = -1
    ' Outside the developer edition, errors in this routine are skipped instead of raised.
    If Developer_Edition = 0 Then On Error Resume Next

    ' Values outside 1–9 leave the background image as it was.
    Select Case Current_Blank_Photo
        Case 1
            Portrait_background.Image = My.Resources.Blank_1
        Case 2
            Portrait_background.Image = My.Resources.Blank_2
        Case 3
            Portrait_background.Image = My.Resources.Blank_3
        Case 4
            Portrait_background.Image = My.Resources.Blank_4
        Case 5
            Portrait_background.Image = My.Resources.Blank_5
        Case 6
            Portrait_background.Image = My.Resources.Blank_6
        Case 7
            Portrait_background.Image = My.Resources.Blank_7
        Case 8
            Portrait_background.Image = My.Resources.Blank_8
        Case 9
            Portrait_background.Image = My.Resources.Blank_9
    End Select
    load_portrait_blank_main_menu(Family_Portrait, Portrait_background)


End Sub
Public Sub load_portrait_Image(ByVal Family_Portrait As PictureBox, ByVal Portrait_background As PictureBox, ByVal family_id As Integer, ByVal person_id As Integer)

    'Loads the main people portrait picture, trapping for errors and flipping through
    ' different permutations of possible image names if necessary.

    Dim useF_path As String
    Dim FCount As Integer
Dim errmsg As Integer
    Try

        ' For person 42 in family 7 the order is "42.jpg", then "A7.jpg", "B7.jpg" and "C7.jpg";
        ' the first file that exists is used.
        useF_path = Portrait_Path & person_id & ".jpg"
        If File.Exists(useF_path) = True Then
            FCount = -1
        Else
            If File.Exists(Portrait_Path & "A" & family_id & ".jpg") = True Then 'First adult
                useF_path = Portrait_Path & "A" & family_id & ".jpg"
                FCount = -1
            ElseIf File.Exists(Portrait_Path & "B" & family_id & ".jpg") = True Then ' 2nd adult
                useF_path = Portrait_Path & "B" & family_id & ".jpg"
                FCount = -1
            ElseIf FCount = 0 Then 'other children
                If File.Exists(Portrait_Path & "C" & family_id & ".jpg") = True Then
                    useF_path = Portrait_Path & "C" & family_id & ".jpg"
                    FCount = -1
                End If
            End If
        End If

        errmsg = 100
        If FCount = 0 Then
            Address_book_Blank_Photos(Family_Portrait, Portrait_background)
        ElseIf portrait_last_file_loaded = useF_path Then
            Exit Sub
        Else
            portrait_last_file_loaded = useF_path
            load_portrait(Family_Portrait, useF_path)
            portrait_blank_active = 0
        End If
    Catch ex As Exception

    End Try
End Sub
End Module
