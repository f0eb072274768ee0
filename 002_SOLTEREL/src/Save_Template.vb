''' <summary>
''' Asks for a template name and hands it back through the shared PassA; as the user types, only
''' letters, digits, space, hyphen and underscore are accepted. The pass1 values run opposite to the
''' load dialog: pass1 is 0 from load and after Cancel or a plain close, and -1 only when a name is
''' accepted. Save trims the name, refuses an empty one, and asks before reusing a name whose .Smt
''' file already exists. Enter in the name box takes the same path as Save.
''' </summary>
Public Class Save_Template
    Dim save_mode As Integer

    Private Sub Custom_save_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub


    Private Sub Custom_save_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        pass1 = 0

    End Sub

    Private Sub File_name_KeyDown(sender As Object, e As KeyEventArgs) Handles File_name.KeyDown

        If e.KeyCode = Keys.Enter Then
            btn_save.PerformClick()

        End If


    End Sub

    Private Sub File_name_KeyPress(sender As Object, e As KeyPressEventArgs) Handles File_name.KeyPress

        ' Codes 8, 32, 45 and 95 are backspace, space, hyphen and underscore. Any other key
        ' outside A-Z or 0-9 after upper-casing is swallowed, e.g. a typed '.' never reaches the
        ' box.
        If Not Asc(e.KeyChar) = 8 Then
            If Not Asc(e.KeyChar) = 32 Then
                If Not Asc(e.KeyChar) = 45 Then
                    If Not Asc(e.KeyChar) = 95 Then
                        If (UCase(e.KeyChar) < "A" Or UCase(e.KeyChar) > "Z") _
                            And (UCase(e.KeyChar) < "0" Or UCase(e.KeyChar) > "9") Then
                            e.Handled = True

                        End If


                    End If


                End If


            End If

        End If

    End Sub

    Private Sub File_name_TextChanged(sender As Object, e As EventArgs) Handles File_name.TextChanged
        ' Any non-empty text enables Save, even spaces only, and the click handler trims and
        ' rejects that case.
        If Len(File_name.Text) > 0 Then
            btn_save.Enabled = True

        Else
            btn_save.Enabled = False

        End If


    End Sub

    Private Sub btn_group_edit_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim msg_resp As MsgBoxResult

        If Len(Trim(File_name.Text)) = 0 Then
            MsgBox("Please enter a file name first", MsgBoxStyle.Information, Pc)
            Return

        End If


        If System.IO.File.Exists(Template_Folder &
                                 Trim(File_name.Text) & ".Smt") Then

            msg_resp = MsgBox("A file name already exists under this name, do you wish to replace it with this new Smartphone Template?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If msg_resp = MsgBoxResult.No Then
                Return

            End If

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
