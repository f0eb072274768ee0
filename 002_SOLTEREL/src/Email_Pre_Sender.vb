''' <summary>
''' Dialog that collects a sender name and email address, using the globals PassA and PassB as both
''' input and output. Loading fills the two fields from PassA and PassB and offers saved senders
''' from the email setup and security tables in the Sender_Name combo. Picking a sender copies the
''' value ComboItemD3 gives for it into the address box. Process writes the trimmed values back and
''' closes; Cancel sets Pass1 to -1 and closes without changing PassA or PassB.
''' </summary>
Public Class Email_Pre_Sender

    Private Sub Email_Pre_Sender_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Email_Pre_Sender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any exception ends loading quietly, so the combo keeps only the entries added before it.
        Try
            Sender_Name.Text = PassA
            email_address.Text = PassB
            Dim X1 As String
            Dim X2 As String
            Call OpenGSV("Tbl_Email_Setup")
            X1 = ViewGSV("Email_Address", 0)
            X2 = ViewGSV("Your_Name", 0)
            ' An entry is added only when both name and address are non-empty, starting with the
            ' first setup row.
            If Len(X1) > 0 And Len(X2) > 0 Then Call ComboBuild3(Sender_Name, X2, X1)
            Call OpenSE("tbl_security")
            ' The loop bound is inclusive, so row MaxRowSE is read too.
            For i = 0 To MaxRowSE
                X1 = ViewSE("email_address", i)
                X2 = ViewSE("email_name", i)
                If Len(X1) > 0 And Len(X2) > 0 Then Call ComboBuild3(Sender_Name, X2, X1)
            Next i
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        If Len(Trim(Sender_Name.Text)) = 0 Then
            MsgBox("Please enter the name of the person sending the email before attempting to send it", MsgBoxStyle.Information, Pc)
            Sender_Name.Focus()
            Exit Sub
        End If
        If Test_Email_Format(Trim(email_address.Text), 0) = 0 Then
            email_address.Focus()
            Exit Sub
        End If
        If Len(Trim(email_address.Text)) = 0 Then
            MsgBox("Please enter a email address before attempting to send it", MsgBoxStyle.Information, Pc)
            email_address.Focus()
            Exit Sub
        End If
        ' The globals are updated only when the format test gives a non-zero result.
        If Test_Email_Format(Trim(email_address.Text), 0) Then
            PassA = Trim(Sender_Name.Text)
            PassB = Trim(email_address.Text)
            Me.Close()
        End If
    End Sub

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Pass1 = -1
        Me.Close()
    End Sub

    Private Sub Sender_Name_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sender_Name.SelectedIndexChanged
        ' Typed text leaves the index at -1, so no lookup is made.
        If Sender_Name.SelectedIndex > -1 Then
            email_address.Text = ComboItemD3(Sender_Name, Sender_Name.SelectedIndex)
            Call btn_Process.Focus()
        End If
    End Sub

End Class
