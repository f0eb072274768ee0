' Asks for a Child Safe password and reports the result through the shared pass1 value. Load
' copies up to 200 user rows from tbl_careplus_security into parallel arrays, picks which label to
' show from pass1 and then resets pass1 to 0. The OK button matches the typed password
' case-insensitively against those arrays and sets pass1 to 22 when the matching row has authority
' 1, or to 1 when it does not; Cancel also sets 1. The form closes after any matching password and
' stays open for a retry otherwise.
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Security.AccessControl
Imports System.Data.OleDb
Imports System.Math
Imports System.Globalization.CultureInfo

Public Class Editor_CarePlus_Security
    Dim security_User_name() As String
    Dim security_Password() As String
    ''' <summary>
    ''' Seven columns per user: index 0 to 4 hold available1 to available5, index 5 holds authority
    ''' and index 6 holds available6.
    ''' </summary>
    Dim security_level(,) As Integer
    ''' <summary>
    ''' When st is 1 the prompts use the family file delete wording; any other value uses the
    ''' delete, edit or move wording.
    ''' </summary>
    Dim st As Integer
    Private Sub Editor_CarePlus_Security_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Editor_CarePlus_Security_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ReDim security_User_name(200)
            ReDim security_Password(200)
            ReDim security_level(200, 6)
            Call OpenSV("tbl_careplus_security")
            Dim x As Integer = 0
            ' The loop still reads rows past the 200th, but x stops the copy at index 199, so
            ' those rows are not stored.
            For fa = 0 To MaxRowSV
                If x < 200 Then
                    security_User_name(x) = ViewSV("user_name", fa)
                    security_Password(x) = ViewSV("user_password", fa)
                    security_level(x, 0) = ViewSV("available1", fa)
                    security_level(x, 1) = ViewSV("available2", fa)
                    security_level(x, 2) = ViewSV("available3", fa)
                    security_level(x, 3) = ViewSV("available4", fa)
                    security_level(x, 4) = ViewSV("available5", fa)
                    security_level(x, 5) = ViewSV("authority", fa)
                    security_level(x, 6) = ViewSV("available6", fa)
                    x = x + 1
                End If
            Next
            ' pass1 is read here before it is cleared, so a value of 1 left by an earlier refusal
            ' or cancel shows Label1 instead of Label3.
            If pass1 = 1 Then
                Label1.Visible = True
                Label3.Visible = False
            Else
                Label1.Visible = False
                Label3.Visible = True
            End If
            pass1 = 0
        Catch ex As Exception                                                                                                                 'vers 14
            Call err("Editor Child Safe Security load event", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_OK_Click(sender As Object, e As EventArgs) Handles Btn_OK.Click
        Try
            Dim part As Integer
            If Len(Trim(password.Text)) = 0 Then
                If st = 1 Then
                    part = MsgBox("Please enter your Child Safe Password to access the delete function within the family file", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Else
                    part = MsgBox("Please enter your Child Safe Password to be able to delete, edit or move this person", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                End If
                password.Focus()
                Exit Sub
            End If
            Dim correct_ps As Integer = 0
            ' The scan stops at the first empty stored password, so users after a blank row in the
            ' table are never compared.
            For s = 0 To 200
                If Len(security_Password(s)) = 0 Then Exit For
                ' The typed text is trimmed and upper-cased, but the stored value is only
                ' upper-cased, so input " abc " matches stored "ABC" but not stored "ABC ".
                If UCase(Trim(password.Text)) = UCase(security_Password(s)) Then
                    ' Only an authority value of 1 grants access; a matching password with any
                    ' other authority still closes the form, with pass1 set to 1.
                    If security_level(s, 5) = 1 Then
                        pass1 = 22                                                                                                                           'vers 14a
                    Else
                        If st = 1 Then
                            part = MsgBox("Your Child Safe password does not allow you access the delete function within the family file", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                        Else
                            part = MsgBox("Your Child Safe password does not allow you to delete, edit or move this person", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                        End If
                        pass1 = 1
                    End If
                    ' A matching password counts as correct whether or not access was granted, so
                    ' the form closes in both cases.
                    correct_ps = -1
                    Exit For
                End If
            Next
            If correct_ps = 0 Then
                part = MsgBox("An incorrect Password has been entered", MsgBoxStyle.OkOnly + vbInformation, Pc)
                password.Text = ""
                password.Focus()
            Else
                Me.Close()
            End If
        Catch ex As Exception                                                                                                                 'vers 14a
            Call err("Editor Child Safe Security Btn_ok", ex, "", 0)
        End Try
    End Sub
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' Cancelling reports the same value as a refused password.
        pass1 = 1                                                                                                                     'vers 14a
        Me.Close()
    End Sub
    Private Sub password_KeyDown(sender As Object, e As KeyEventArgs) Handles password.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Suppressing the key stops the Return keystroke from reaching the text box, and the
            ' click runs the same check as the OK button.
            e.SuppressKeyPress = True
            Btn_OK.PerformClick()
        End If
    End Sub
    Private Sub password_TextChanged(sender As Object, e As EventArgs) Handles password.TextChanged

    End Sub
    Private Sub Editor_CarePlus_Security_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        password.Focus()
    End Sub
End Class
