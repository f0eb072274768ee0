' Fills an ActiveReports detail section with one family's details. ReportStart hands the report to
' Setup_Sub_Report, then each detail format looks up address and contact values using pass1 and
' copies them, along with PassA, PassB and PassC, into text boxes.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Drawing.Printing
Public Class Portrait_details6

    Private Family_Phone As String
    Private Family_email As String
    Private Family_mobile As String
    Private Family_Fax As String

    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint

    End Sub


    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Retrieve_Address_in_one_object(pass1, Address)
        Retrieve_family_contact(pass1, Family_Phone, Family_email, Family_mobile, Family_Fax)
        F_Phone.Text = Family_Phone
        F_email.Text = Family_email
        f_mobile.Text = Family_mobile
        surname.Text = PassA
        Adult_name.Text = PassB
        children_Name.Text = PassC
        ' Len returns 0 for both an empty and a Nothing string, so a missing fax leaves the box
        ' blank rather than showing a bare "Fax: " label.
        If Len(Family_Fax) > 0 Then

            f_fax.Text = "Fax: " & Family_Fax


        Else
            f_fax.Text = ""
        End If
    End Sub

    Private Sub Portrait_details6_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Setup_Sub_Report(Me)

    End Sub
End Class
