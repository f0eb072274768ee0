''' <summary>
''' Turns the notebook encryption of the note files (*.fll in Nbpath) on (pass1 1) or off (pass1 0)
''' when the Security setup changes it. A plain note file begins with "{" (RTF), as the note readers
''' test; each file not yet in the wanted form goes through FileEncodeAndDecode.
''' </summary>
Public Class Security_Encrpt
    Dim Encrypt_On As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Security_Encrpt_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Encrypt_On = pass1
        If Encrypt_On = 1 Then Label_Status.Text = "Encrypting the notebook files..." Else Label_Status.Text = "Decrypting the notebook files..."
    End Sub

    Private Sub Security_Encrpt_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Application.DoEvents()
        CursorBusy()
        Try
            If System.IO.Directory.Exists(Nbpath) Then
                Dim files() As String = System.IO.Directory.GetFiles(Nbpath, "*.fll")
                ProgressBar1.Maximum = files.Length + 1
                For Each note_file As String In files
                    ProgressBar1.Value += 1
                    Application.DoEvents()
                    If New System.IO.FileInfo(note_file).Length = 0 Then Continue For
                    Dim first(0) As Byte
                    Using fs As New System.IO.FileStream(note_file, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                        fs.Read(first, 0, 1)
                    End Using
                    Dim is_plain As Boolean = (Chr(first(0)) = "{")
                    If Encrypt_On = 1 And is_plain Then FileEncodeAndDecode(note_file, Left1(note_file, Len(note_file) - 1) & "x", 1)
                    If Encrypt_On = 0 And Not is_plain Then FileEncodeAndDecode(note_file, Left1(note_file, Len(note_file) - 1) & "x", 0)
                Next
            End If
        Catch ex As Exception
            err("Notebook Encryption", ex, "", 0)
        End Try
        CursorFree()
        Me.Close()
    End Sub

    Private Sub Security_Encrpt_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
