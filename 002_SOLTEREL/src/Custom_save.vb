' Asks the user for a custom file name and returns it to the caller through the shared variables
' pass1 and PassA. On load, pass1 set to 1 selects directory mode and any other value selects
' report mode; pass1 is then reset to 0. Keystrokes in the name box are limited to letters,
' digits, space, dash and underscore, and Save is only enabled for a non-blank name. Saving checks
' Custom_Report_Path for existing files with the mode's extensions and asks before replacing. It
' then sets pass1 to -1 and PassA to the trimmed name, while Cancel sets pass1 to 0.
Imports System.IO
Public Class Custom_save
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Copy of the mode passed in pass1, kept because pass1 is reset on load.
    ''' </summary>
    Dim save_mode As Integer
    Private Sub Custom_save_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        save_mode = pass1

        If save_mode = 1 Then
            Me.Text = "Save Custom Directory as..."
        Else
            Me.Text = "Save Custom Report as..."
        End If
        ' Resetting here means closing from the title bar also leaves 0, which the caller reads as
        ' a cancel.
        pass1 = 0
    End Sub

    Private Sub File_name_KeyDown(sender As Object, e As KeyEventArgs) Handles File_name.KeyDown
        ' Enter goes through btn_save so the same name and overwrite checks apply.
        If e.KeyCode = Keys.Enter Then btn_save.PerformClick()
    End Sub

    Private Sub File_name_KeyPress(sender As Object, e As KeyPressEventArgs) Handles File_name.KeyPress
        ' Backspace (8) always passes; for example "a" becomes "A" and is kept, while "." fails
        ' both ranges and is dropped.
        If Asc(e.KeyChar) <> 8 Then
            ' Not <Backspace>   
            If (Asc(e.KeyChar) <> 32) And (Asc(e.KeyChar) <> 45) And (Asc(e.KeyChar) <> 95) Then
                ' Not <space> or dash or underscore and not <0> thru <9>
                Dim jDx As String
                jDx = UCase(e.KeyChar)
                If ((jDx < "A") Or (jDx > "Z")) And ((jDx < "0") Or (jDx > "9")) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    Private Sub File_name_TextChanged(sender As Object, e As EventArgs) Handles File_name.TextChanged
        ' A name of only spaces counts as empty and keeps Save disabled.
        If Len(Trim(File_name.Text)) > 0 Then
            btn_save.Enabled = True
        Else
            btn_save.Enabled = False
        End If
    End Sub

    Private Sub btn_group_edit_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        If Len(Trim(File_name.Text)) = 0 Then
            MsgBox("Please enter a file name first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If save_mode = 1 Then
            ' Directory mode only checks the .CsD name.
            If File.Exists(Custom_Report_Path & Trim(File_name.Text) & ".CsD") Then
                If MsgBox("A file name already exists under this name, do you wish to replace it with this new report?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        Else
            If File.Exists(Custom_Report_Path & Trim(File_name.Text) & ".CsR") Then
                If MsgBox("A file name already exists under this name, do you wish to replace it with this new report?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' Report mode checks both the .CsR and .CFR names, so the user can be asked twice and
            ' a No to either one stops the save.
            If File.Exists(Custom_Report_Path & Trim(File_name.Text) & ".CFR") Then
                If MsgBox("A file name already exists under this name, do you wish to replace it with this new report?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

        End If

        ' -1 marks a confirmed save; PassA carries the name without folder or extension.
        pass1 = -1
        PassA = Trim(File_name.Text)
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub
End Class
