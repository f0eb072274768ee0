' The properties of a student held in the church database (online): the alerts and notes of their
' Tbl_Sign_Student_Online row and their portrait. pass1 is the person id and PassA the name
' (Obtain_Student_Online_Name); closing saves the changes and raises the CRM_Student_* flags the
' callers refresh by.
Public Class Property_Student_OnLine
    Dim person_id As Integer
    Dim loaded As Integer
    Dim change As Integer
    Dim Image_Change As Integer
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Property_Student_OnLine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        person_id = pass1
        Details_Label.Text = PassA & " Properties..."
        OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [person_id]=" & person_id & ";")
        If MaxRowSV > -1 Then
            Medical.Checked = ViewSV("Medical", 0)
            Custody_Alert.Checked = ViewSV("Custody_Alert", 0)
            Protection.Checked = ViewSV("Protection_Order", 0)
            Violence.Checked = ViewSV("Family_Violence", 0)
            Comments.Text = ViewSV("Notes", 0)
        End If
        If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then load_Asset_Image(Preview_image, Portrait_Path & person_id & ".jpg")
        change = 0
        Image_Change = 0
        loaded = -1
    End Sub

    Private Sub Alert_CheckedChanged(sender As Object, e As EventArgs) Handles Medical.CheckedChanged, Custody_Alert.CheckedChanged, Protection.CheckedChanged, Violence.CheckedChanged
        If loaded = -1 Then change = -1 : CRM_Student_Alert_Change = -1
    End Sub

    Private Sub Comments_TextChanged(sender As Object, e As EventArgs) Handles Comments.TextChanged
        If loaded = -1 Then change = -1 : CRM_Student_Notes_Change = -1
    End Sub

    Private Sub Btn_Image_Click(sender As Object, e As EventArgs) Handles Btn_Image.Click
        If System.IO.File.Exists(local_setting_path & "Asset_Image_Temp.jpg") Then System.IO.File.Delete(local_setting_path & "Asset_Image_Temp.jpg")
        If System.IO.File.Exists(Portrait_Path & person_id & ".jpg") Then System.IO.File.Copy(Portrait_Path & person_id & ".jpg", local_setting_path & "Asset_Image_Temp.jpg")
        Common_Image_Editor.ShowDialog()
        If pass16 = -1 Then
            load_Asset_Image(Preview_image, local_setting_path & "Asset_Image_Temp.jpg")
            Image_Change = -1
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Property_Student_OnLine_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If change = -1 Then
            OpenSE("SELECT * FROM [Tbl_Sign_Student_Online] Where [person_id]=" & person_id & ";")
            If MaxRowSE > -1 Then
                EditSE("Medical", 0, Medical.Checked)
                EditSE("Custody_Alert", 0, Custody_Alert.Checked)
                EditSE("Protection_Order", 0, Protection.Checked)
                EditSE("Family_Violence", 0, Violence.Checked)
                EditSE("Notes", 0, Class_Notes_Test(Comments.Text))
                SaveSE()
                CRM_Student_Properties_Change = -1
            End If
        End If
        ' Preview_image.Image is Nothing only when no portrait was ever loaded; the new picture was.
        If Image_Change = -1 Then Save_Data_Online_Student_person_image(person_id, Image_Change, Preview_image)
        Dispose()
    End Sub
End Class
