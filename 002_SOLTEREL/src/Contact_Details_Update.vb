' The phone numbers and email addresses the SMS and email lists offer for a person (pass3, their
' tbl_personal_details row) and their family (pass1, the tbl_address row). Save writes them back and
' sets pass2 to -1, which tells the caller to reload its lists; Close leaves pass2 at 0.
Public Class Contact_Details_Update
    Dim person_id As Integer
    Dim family_id As Integer
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Contact_Details_Update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        person_id = pass3
        family_id = pass1
        pass2 = 0
        OpenSV("SELECT * FROM [tbl_personal_details] Where [Person_ID]=" & person_id & ";")
        If MaxRowSV > -1 Then
            Mobile_Phone.Text = ViewSV("Mobile_Phone", 0)
            Personal_Email.Text = ViewSV("Personal_Email", 0)
            Business_Phone.Text = ViewSV("Business_Phone", 0)
            Business_Email.Text = ViewSV("Business_Email", 0)
        End If
        OpenSV("SELECT * FROM [tbl_address] Where [surname_id]=" & family_id & ";")
        If MaxRowSV > -1 Then
            family_Mobile.Text = ViewSV("family_Mobile", 0)
            phone.Text = ViewSV("phone", 0)
        End If
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        OpenSE("SELECT * FROM [tbl_personal_details] Where [Person_ID]=" & person_id & ";")
        If MaxRowSE > -1 Then
            EditSE("Mobile_Phone", 0, Trim(Mobile_Phone.Text))
            EditSE("Personal_Email", 0, Trim(Personal_Email.Text))
            EditSE("Business_Phone", 0, Trim(Business_Phone.Text))
            EditSE("Business_Email", 0, Trim(Business_Email.Text))
            SaveSE()
        End If
        OpenSE("SELECT * FROM [tbl_address] Where [surname_id]=" & family_id & ";")
        If MaxRowSE > -1 Then
            EditSE("family_Mobile", 0, Trim(family_Mobile.Text))
            EditSE("phone", 0, Trim(phone.Text))
            SaveSE()
        End If
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
