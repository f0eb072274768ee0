' Lets the user pick a folder and checks whether it holds the data of a previous edition. The
' chosen path, ending in a backslash, goes into the shared Validate_Path before Validate_PC12 and
' Validate_PC13 each run. If either check returns -1, pass1 becomes 1 and the form closes. Return
' sets pass1 to 3 and closes. A failed check leaves the form open and pass1 unchanged.
Imports System.Security.Cryptography
Imports System.IO

Public Class E_Upgrade_Validate

    Private Sub btn_Return_Click(sender As System.Object, e As System.EventArgs) Handles btn_Return.Click

        ' The value 3 keeps backing out apart from the successful result 1.
        pass1 = 3
        Me.Close()

    End Sub

    Private Sub Upgrade_Validete_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Private Sub Btn_folder_Click(sender As System.Object, e As System.EventArgs) Handles Btn_folder.Click

        Try

            Dim Path1 As String = ""
            Dim Results As Integer = 0

            ' Change the .SelectedPath property to the default location.

            FolderBrowserDialog1.SelectedPath = CStr(Environment.SpecialFolder.MyComputer)
            FolderBrowserDialog1.Description = "Select the folder the previous edition of Pastoral Care stored its data files in"
            ' Do not allow the user to create new files via the FolderBrowserDialog.

            FolderBrowserDialog1.ShowNewFolderButton = False

            ' Show the FolderBrowserDialog.

            Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()

            ' Cancelling leaves Validate_Path and pass1 as they were.
            If result = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            ' A backslash is added unless Right1 already reports one, so Path1 can be joined
            ' directly to file names.
            If Right1(FolderBrowserDialog1.SelectedPath, 1) <> "\" Then
                Path1 = FolderBrowserDialog1.SelectedPath & "\"
            Else
                Path1 = FolderBrowserDialog1.SelectedPath
            End If

            Validate_Path = Path1

            Results = 0

            ' Validate_Path is set again before each check, so each validator starts from Path1
            ' even if an earlier step changed the shared value.
            Validate_Path = Path1

            ' Both validators always run. Results is -1 if either one returns -1, so a match in
            ' the first does not skip the second.
            If Validate_PC12() = -1 Then
                Results = -1
            End If
            Validate_Path = Path1

            If Validate_PC13() = -1 Then
                Results = -1
            End If



            'Call To the Registration Form
            If Results = -1 Then
                MsgBox("Success! - Pastoral Care has validated a legal previous edition of Pastoral Care." & vbCr & vbCr & _
                "The registration process will now continue", MsgBoxStyle.Information, Pc)
                pass1 = 1
                Me.Close()
            Else
                MsgBox("The Path you have provided is not the path to the data folders of a previous edition of Pastoral Care. " & _
                "This registration process cannot continue until a previous legal edition is validated", MsgBoxStyle.Information, Pc)
            End If

        Catch ex As Exception
            ' Any exception from the dialog or the validators is passed to err, and the form stays
            ' open.
            err("Upgrade Validate", ex, "", 0)
        End Try


    End Sub


    Sub New()

        Scale_Mode_Auto_Set(Me)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub E_Upgrade_Validate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click

    End Sub

End Class
