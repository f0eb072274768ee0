' The pickup person's portrait from the sign in/out window: PassB is the picture file, pass1 to pass3 the pickup person's
' ids and mode. Change Portrait edits it in Common_Image_Editor and saves it the way the properties
' forms do; pass15 -1 tells the caller to reload it.
Public Class Sign_In_Out_Pickup_Preview
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass15 = 0
        If System.IO.File.Exists(PassB) Then load_Asset_Image(Family_Portrait, PassB)
    End Sub

    Private Sub Btn_Edit_Click(sender As Object, e As EventArgs) Handles Btn_Edit.Click
        If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
        If System.IO.File.Exists(PassB) Then System.IO.File.Copy(PassB, local_setting_path & "Asset_Image_Temp.jpg")
        Common_Image_Editor.ShowDialog()
        If pass16 <> -1 Then Exit Sub
        load_Asset_Image(Family_Portrait, local_setting_path & "Asset_Image_Temp.jpg")
        If pass3 = 1 Then
            Save_Data_Pickup_person_image(pass2, -1, Family_Portrait)
        Else
            Save_Data_Offline_Pickup_person_image(pass1, -1, Family_Portrait)
        End If
        pass15 = -1
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
