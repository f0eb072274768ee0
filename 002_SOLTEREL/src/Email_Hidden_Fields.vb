''' <summary>
''' Lets the user pick which contact and personal fields to hide, storing each choice as a shared
''' flag that other code reads. Closing the form copies every checkbox into its flag, using -1 for
''' checked and 0 for unchecked. It also sets pass14 to -1 when at least one box is checked.
''' Disposing the form resets all of those flags to 0, so they must be read before then.
''' </summary>
Public Class Email_Hidden_Fields

    ''' <summary>
    ''' Clears the same 17 flags that test_hidden sets, so a disposed form leaves no field marked
    ''' hidden.
    ''' </summary>
    Private Sub Email_Hidden_Fields_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Hidden_bussiness_phone = 0
        Hidden_personal_phone = 0
        Hidden_family_mobile = 0
        hidden_family_phone = 0
        Hidden_bussiness_fax = 0
        Hidden_Family_Fax = 0
        Hidden_Bussiness_email = 0
        Hidden_Family_Email = 0
        Hidden_personal_email = 0
        Hidden_postal_address = 0
        Hidden_Res_address = 0
        Hidden_occupation = 0
        Hidden_Other_surname = 0
        Hidden_middle = 0
        Hidden_Birth = 0
        Hidden_Title = 0
        Hidden_Prefer_Given = 0
    End Sub

    Private Sub Email_Hidden_Fields_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles Btn_close.Click
        ' The reset is needed because test_hidden only ever raises pass14 to -1 and never lowers
        ' it. Without it, a -1 from an earlier close would stay even when every box is now
        ' unchecked.
        pass14 = 0
        test_hidden()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Every flag is written on each call, so unchecking a box clears a flag set earlier. pass14
    ''' ends as -1 when any box is checked, e.g. only h_birth checked gives Hidden_Birth = -1 and
    ''' pass14 = -1.
    ''' </summary>
    Public Sub test_hidden()
        If h_preffer_name.Checked = True Then
            pass14 = -1
            Hidden_Prefer_Given = -1
        Else
            Hidden_Prefer_Given = 0
        End If
        If h_title.Checked = True Then
            pass14 = -1
            Hidden_Title = -1
        Else
            Hidden_Title = 0
        End If
        If h_birth.Checked = True Then
            pass14 = -1
            Hidden_Birth = -1
        Else
            Hidden_Birth = 0
        End If
        If h_middle.Checked = True Then
            pass14 = -1
            Hidden_middle = -1
        Else
            Hidden_middle = 0
        End If
        If h_other_surname.Checked = True Then
            pass14 = -1
            Hidden_Other_surname = -1
        Else
            Hidden_Other_surname = 0
        End If
        If h_occupation.Checked = True Then
            pass14 = -1
            Hidden_occupation = -1
        Else
            Hidden_occupation = 0
        End If
        If h_res_address.Checked = True Then
            pass14 = -1
            Hidden_Res_address = -1
        Else
            Hidden_Res_address = 0
        End If
        If h_postal_address.Checked = True Then
            pass14 = -1
            Hidden_postal_address = -1
        Else
            Hidden_postal_address = 0
        End If
        If h_p_email.Checked = True Then
            pass14 = -1
            Hidden_personal_email = -1
        Else
            Hidden_personal_email = 0
        End If
        If h_f_email.Checked = True Then
            pass14 = -1
            Hidden_Family_Email = -1
        Else
            Hidden_Family_Email = 0
        End If
        If h_B_email.Checked = True Then
            pass14 = -1
            Hidden_Bussiness_email = -1
        Else

            Hidden_Bussiness_email = 0
        End If
        If h_f_fax.Checked = True Then
            pass14 = -1
            Hidden_Family_Fax = -1
        Else

            Hidden_Family_Fax = 0
        End If
        If h_b_fax.Checked = True Then
            pass14 = -1
            Hidden_bussiness_fax = -1
        Else

            Hidden_bussiness_fax = 0
        End If
        If h_f_phone.Checked = True Then
            pass14 = -1
            hidden_family_phone = -1
        Else
            hidden_family_phone = 0
        End If

        If h_f_mobile.Checked = True Then
            pass14 = -1
            Hidden_family_mobile = -1
        Else
            Hidden_family_mobile = 0
        End If
        ' The mobile checkboxes h_p_mobile and h_b_mobile set the personal and business phone
        ' flags.
        If h_p_mobile.Checked = True Then
            pass14 = -1
            Hidden_personal_phone = -1
        Else
            Hidden_personal_phone = 0
        End If
        If h_b_mobile.Checked = True Then
            pass14 = -1
            Hidden_bussiness_phone = -1
        Else
            Hidden_bussiness_phone = 0
        End If
    End Sub
End Class
