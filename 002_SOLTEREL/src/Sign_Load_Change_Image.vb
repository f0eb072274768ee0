' Lets the user replace a person's portrait through either the image editor or the webcam dialog,
' then updates a preview box and delete button from the result. All five routines share one
' working file, Asset_Image_Temp.jpg under local_setting_path, which is filled from the stored
' portrait before editing and read back afterwards. The dialogs are driven through shared globals:
' pass1 is set before each dialog, pass2 is set to -1 before the webcam, and pass16 must be -1
' afterwards for the preview to update. The routines differ in the stored file name they copy from
' and in what they flag once a change is accepted.
Imports System.IO
Module Sign_Load_Change_Image

    ''' <summary>
    ''' Offline pickup variant, where the stored portrait is named "SnP_" plus the student id. On an
    ''' accepted change it sets image_Change to -1 and CRM_Student_Portrait_Change to True.
    ''' </summary>
    Public Sub Sign_Update_Change_Offline_Image_Pickup(Student_id As Integer, ByRef image_Change As Integer, Radio_Editor As System.Windows.Forms.RadioButton, Preview_image As PictureBox, btn_Delete As Button)
        Try
            ' pass16 is cleared first so a value left by an earlier call cannot trigger the
            ' preview update.
            pass16 = 0
            If Radio_Editor.Checked Then
                ' image_Change stays 0 until a change has been accepted, so the stored portrait is
                ' copied into the working file only on the first edit. Later edits start from the
                ' earlier result instead of the original.
                If image_Change = 0 Then
                    If File.Exists(Portrait_Path & "SnP_" & Student_id & ".jpg") Then
                        ' File.Copy without overwrite fails when the target exists, so any old
                        ' working file is deleted first.
                        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        File.Copy(Portrait_Path & "SnP_" & Student_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
                    End If
                End If
                ' pass1 holds 165 only while the editor dialog is open and is reset to 0 when it
                ' returns.
                pass1 = 165
                Common_Image_Editor.ShowDialog()
                pass1 = 0
            Else
                ' For the webcam, pass1 is cleared before the dialog. If it is still 0 afterwards,
                ' the routine leaves without touching the preview or image_Change; any other value
                ' marks the result for the update below.
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = -1
            End If
            ' On the editor path pass16 is not set in this routine, so the update runs only if it
            ' is -1 when the editor returns.
            If pass16 = -1 Then
                ' If the working file exists, it is shown and deletion is allowed. Otherwise the
                ' preview is cleared and hidden and the delete button is disabled.
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    Dim Portrait_Image_Path_Source As String = local_setting_path & "Asset_Image_Temp.jpg"
                    If System.IO.File.Exists(Portrait_Image_Path_Source) Then Call Class_Common.load_Link_preview_Image(Preview_image, Portrait_Image_Path_Source, 0)
                    Preview_image.Visible = True
                    btn_Delete.Enabled = True
                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_Delete.Enabled = False

                End If
                ' Marking the change stops the next editor call from copying the stored portrait
                ' over this result.
                image_Change = -1

                CRM_Student_Portrait_Change = True
            End If

        Catch ex As Exception
            ' Any failure in copying, the dialogs or the preview goes to err with this routine's
            ' heading. image_Change keeps whatever value it had reached.
            Dim ErrorHeading As String = ""
            Call err("Pickup Offline Properties Edit Image", ex, ErrorHeading, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Online pickup variant keyed by person_id. It sets image_Change but not
    ''' CRM_Student_Portrait_Change.
    ''' </summary>
    Public Sub Sign_Update_Change_Online_Image_Pickup(person_id As Integer, ByRef image_Change As Integer, Radio_Editor As System.Windows.Forms.RadioButton, Preview_image As PictureBox, btn_Delete As Button)
        Try
            pass16 = 0
            If Radio_Editor.Checked Then
                If image_Change = 0 Then
                    If File.Exists(Portrait_Path & person_id & ".jpg") Then
                        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        File.Copy(Portrait_Path & person_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
                    End If
                End If
                pass1 = 165
                Common_Image_Editor.ShowDialog()
                pass1 = 0

            Else
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = -1
            End If
            If pass16 = -1 Then
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    Dim Portrait_Image_Path_Source As String = local_setting_path & "Asset_Image_Temp.jpg"
                    If System.IO.File.Exists(Portrait_Image_Path_Source) Then Call Class_Common.load_Link_preview_Image(Preview_image, Portrait_Image_Path_Source, 0)
                    Preview_image.Visible = True
                    btn_Delete.Enabled = True

                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_Delete.Enabled = False

                End If
                image_Change = -1

            End If
        Catch ex As Exception
            Dim ErrorHeading As String = ""
            Call err("Pickup Online Properties Edit Image", ex, ErrorHeading, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Offline student variant, where the stored portrait is named "SnS_" plus the student id.
    ''' </summary>
    Public Sub Sign_Update_Change_Offline_Image_Student(Student_id As Integer, ByRef image_Change As Integer, Radio_Editor As System.Windows.Forms.RadioButton, Preview_image As PictureBox, btn_Delete As Button)
        Try
            pass16 = 0
            If Radio_Editor.Checked Then
                If image_Change = 0 Then

                    If File.Exists(Portrait_Path & "SnS_" & Student_id & ".jpg") Then
                        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        File.Copy(Portrait_Path & "SnS_" & Student_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
                    End If

                End If
                pass1 = 165
                Common_Image_Editor.ShowDialog()
                pass1 = 0
            Else
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = -1
            End If
            If pass16 = -1 Then
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    Dim Portrait_Image_Path_Source As String = local_setting_path & "Asset_Image_Temp.jpg"
                    If System.IO.File.Exists(Portrait_Image_Path_Source) Then Call Class_Common.load_Link_preview_Image(Preview_image, Portrait_Image_Path_Source, 0)
                    Preview_image.Visible = True
                    btn_Delete.Enabled = True
                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_Delete.Enabled = False

                End If
                image_Change = -1
                CRM_Student_Portrait_Change = True
            End If
        Catch ex As Exception
            Dim ErrorHeading As String = ""
            Call err("Student offline Edit Image", ex, ErrorHeading, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Online student variant keyed by person_id. On an accepted change it also sets
    ''' CRM_Student_Portrait_Change.
    ''' </summary>
    Public Sub Sign_Update_Change_Online_Image_Student(person_id As Integer, ByRef image_Change As Integer, Radio_Editor As System.Windows.Forms.RadioButton, Preview_image As PictureBox, btn_Delete As Button)
        Try
            pass16 = 0
            If Radio_Editor.Checked Then
                If image_Change = 0 Then
                    If File.Exists(Portrait_Path & person_id & ".jpg") Then
                        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        File.Copy(Portrait_Path & person_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
                    End If
                End If
                pass1 = 165
                Common_Image_Editor.ShowDialog()
                pass1 = 0
            Else
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = -1
            End If
            If pass16 = -1 Then
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    Dim Portrait_Image_Path_Source As String = local_setting_path & "Asset_Image_Temp.jpg"
                    If System.IO.File.Exists(Portrait_Image_Path_Source) Then Call Class_Common.load_Link_preview_Image(Preview_image, Portrait_Image_Path_Source, 0)
                    Preview_image.Visible = True
                    btn_Delete.Enabled = True

                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_Delete.Enabled = False

                End If
                image_Change = -1
                CRM_Student_Portrait_Change = True


            End If
        Catch ex As Exception
            Dim ErrorHeading As String = ""
            Call err("Student online Properties Edit Image", ex, ErrorHeading, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Teacher variant keyed by person_id. Instead of setting CRM_Student_Portrait_Change, it
    ''' enables btn_update once a change is accepted.
    ''' </summary>
    Public Sub Sign_Update_Change_Online_Image_Teacher(person_id As Integer, ByRef image_Change As Integer, Radio_Editor As System.Windows.Forms.RadioButton, Preview_image As PictureBox, btn_update As Button, btn_Delete As Button)
        Try
            pass16 = 0
            If Radio_Editor.Checked Then
                If image_Change = 0 Then
                    If File.Exists(Portrait_Path & person_id & ".jpg") Then
                        If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
                        File.Copy(Portrait_Path & person_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
                    End If
                End If
                pass1 = 165
                Common_Image_Editor.ShowDialog()
                pass1 = 0
            Else
                pass1 = 0
                pass2 = -1
                FenviVio_WebCam.ShowDialog()
                If pass1 = 0 Then Exit Sub
                pass16 = -1
            End If
            If pass16 = -1 Then
                If File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then
                    Dim Portrait_Image_Path_Source As String = local_setting_path & "Asset_Image_Temp.jpg"
                    If System.IO.File.Exists(Portrait_Image_Path_Source) Then Call Class_Common.load_Link_preview_Image(Preview_image, Portrait_Image_Path_Source, 0)
                    Preview_image.Visible = True
                    btn_Delete.Enabled = True

                Else
                    Preview_image.Image = Nothing
                    Preview_image.Visible = False
                    btn_Delete.Enabled = False

                End If
                image_Change = -1
                btn_update.Enabled = True

            End If
        Catch ex As Exception
            Dim ErrorHeading As String = ""
            Call err("Student online Properties Edit Image", ex, ErrorHeading, 0)
        End Try
    End Sub
End Module
