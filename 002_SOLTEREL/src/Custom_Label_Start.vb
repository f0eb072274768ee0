' Dialog that collects text for a label, with results passed back through shared variables.
' Loading sets pass1 to 0, and closing through the second button sets it to -1. Continuing leaves
' pass1 at 0 and stores the trimmed text in PassA. Callers read these values after the form
' closes.
Imports System.Runtime.InteropServices
Public Class Custom_Label_Start
    <DllImport("user32", EntryPoint:="SendMessageA", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function SendMessageAsLong(ByVal hWnd As IntPtr, ByVal wMsg As IntPtr, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function
    Private Sub Custom_Label_Start_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Custom_Label_Start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        pass1 = 0
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pass1 = -1
        Me.Close()
    End Sub
    Private Sub Btn_Continue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Continue.Click
        ' Whitespace-only input counts as empty, which matches the TextChanged rule that enables
        ' this button.
        If Len(Trim(Input_text.Text)) = 0 Then
            MsgBox("Please enter the text you would like to display in the label first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' &HBA is the Win32 EM_GETLINECOUNT message, which returns the edit control's line count.
        ' More than one line only warns; it does not stop the text being accepted.
        If CDbl(SendMessageAsLong(Input_text.Handle, &HBA, IntPtr.Zero, IntPtr.Zero).ToString) > 1 Then
            MsgBox("Please note for multi line labels you will need to resize the label to display all the text", MsgBoxStyle.Information, Pc)
        End If
        PassA = Trim(Input_text.Text)
        Me.Close()
    End Sub
    Private Sub Input_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Input_text.TextChanged
        ' The button stays disabled until the box holds some non-blank text.
        If Len(Trim(Input_text.Text)) > 0 Then
            Btn_Continue.Enabled = True
        Else
            Btn_Continue.Enabled = False
        End If
    End Sub
End Class
