' Lets an admin relock pastoral care so that pickup P.I.N.s are hidden again, or close the form
' without changing anything.
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class Sign_Admin_Cancel
    Private Sub Btn_Unlock_Click(sender As Object, e As EventArgs) Handles Btn_Unlock.Click
        ' Zero in the shared flag is the locked state that the following message reports.
        Sign_Pin_Admin_Active = 0
        MsgBox("Pastoral Care is now locked so that the Pickup Persons P.I.N. is now hidden", MsgBoxStyle.Information, Pc)
        Me.Close()
    End Sub
    Private Sub Sign_Admin_Cancel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Private Sub Sign_Admin_Cancel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
End Class
