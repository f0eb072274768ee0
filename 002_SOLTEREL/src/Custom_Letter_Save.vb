' Asks the user for a custom letter file name and passes the choice back through the shared values
' pass1 and PassA. Typing is limited to a narrow character set, and Save asks before replacing an
' existing .CsL file. A confirmed save sets pass1 to -1 and PassA to the trimmed name, while
' Cancel leaves pass1 at 0.
Imports System.IO
Public Class Custom_Letter_Save
    Dim save_mode As Integer
    Private Sub Custom_save_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Custom_save_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Starting at 0 means closing the form any other way reads as cancelled.
        pass1 = 0
    End Sub
    Private Sub File_name_KeyDown(sender As Object, e As KeyEventArgs) Handles File_name.KeyDown
        If e.KeyCode = Keys.Enter Then
            btn_save.PerformClick()
        End If
    End Sub
    Private Sub File_name_KeyPress(sender As Object, e As KeyPressEventArgs) Handles File_name.KeyPress
        ' Codes 8, 32, 45 and 95 pass through. Other keys are upper-cased and kept only if they
        ' are A to Z or 0 to 9, so "b" passes and "." is dropped.
        If Asc(e.KeyChar) = 8 Then
        ElseIf Asc(e.KeyChar) = 32 Then
        ElseIf Asc(e.KeyChar) = 45 Then
        ElseIf Asc(e.KeyChar) = 95 Then
        Else
            Dim search_key As String = UCase(e.KeyChar)
            If (search_key < "A") Or (search_key > "Z") Then
                If (search_key < "0") Or (search_key > "9") Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub
    Private Sub File_name_TextChanged(sender As Object, e As EventArgs) Handles File_name.TextChanged
        ' Spaces alone still enable Save, so the click handler checks the trimmed text again.
        If Len(File_name.Text) > 0 Then
            btn_save.Enabled = True
        Else
            btn_save.Enabled = False
        End If
    End Sub
    Private Sub btn_group_edit_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If Len(Trim(File_name.Text)) = 0 Then
            MsgBox("Please enter a file name first", vbInformation, Pc)
            Exit Sub
        End If
        ' For example, " Memo " is checked as Custom_Letter_Path & "Memo.CsL".
        If File.Exists(Custom_Letter_Path & Trim(File_name.Text) & ".CsL") Then
            Dim yesno As Integer
            yesno = MsgBox("A file name already exists under this name, do you wish to replace it with this new letter?", vbQuestion + vbYesNo, Pc)
            If yesno = vbNo Then Exit Sub
        End If
        pass1 = -1
        PassA = Trim(File_name.Text)
        Me.Close()
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub
End Class
