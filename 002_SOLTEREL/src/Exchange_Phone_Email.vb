''' <summary>
''' Names report with phone and email (146): Names_Report's family rows with the family's phone, mobile and
''' email (Retrieve_family_contact over the address tables).
''' </summary>
Public Class Exchange_Phone_Email
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1})
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim phone As String = "", email As String = "", mobile As String = "", fax As String = ""
        Retrieve_family_contact(pos, phone, email, mobile, fax)
        Dim parts As New List(Of String)
        If Len(phone) > 0 Then parts.Add("Phone " & phone)
        If Len(mobile) > 0 Then parts.Add("Mobile " & mobile)
        If Len(email) > 0 Then parts.Add("Email " & email)
        Details.Text = String.Join("    ", parts)
    End Sub
End Class
