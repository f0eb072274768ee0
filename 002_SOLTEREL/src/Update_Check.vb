''' <summary>
''' Checks for a newer edition at once (the menu's Check for Updates), the same way the start-up
''' Check_For_Update does without its waiting period: the version file is fetched from the update
''' server and a newer "PC" version opens Update_Window, whose accepted update runs the updater.
''' </summary>
Public Class Update_Check

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Update_Check_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Label_Version.Text = "This edition: " & find_Version()
    End Sub

    Private Sub Btn_Check_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Check.Click
        Dim upload As Integer
        Dim Version As Integer = find_Version()
        Try
            CursorBusy()
            Connect(3)
            If FTP_Failed = True Then
                CursorFree()
                MsgBox("Unable to connect to the Pastoral Care update server. Please check the Internet connection and try again.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ChangeCurrentFolder(Update_folder_On_Net)
            Remove_Old_Local_File(Update_Path & Update_File_Info)
            ChangeLocalFolder(Update_Path)
            ReceiveFile(Update_File_Info)
            Disconnect()
            If System.IO.File.Exists(Update_Path & Update_File_Info) Then
                Dim file_read As New System.IO.StreamReader(Update_Path & Update_File_Info)
                Do While file_read.Peek <> -1
                    If UCase(file_read.ReadLine) = "PC" Then upload = Val(file_read.ReadLine)
                Loop
                file_read.Close()
                file_read.Dispose()
            End If
            CursorFree()
        Catch ex As Exception
            CursorFree()
            err("Checking for Updates", ex, "", 0)
            Exit Sub
        End Try
        If upload <= Version Then
            MsgBox("You have the latest edition of Pastoral Care.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        PassA = Version_information & Trim(Str(upload))
        pass1 = 0
        Update_Window.ShowDialog()
        If pass1 = 1 Then
            Dim file_name As String = Update_Path & "Update_Proceed.txt"
            If System.IO.File.Exists(file_name) Then System.IO.File.Delete(file_name)
            Dim file_write As New System.IO.StreamWriter(file_name)
            file_write.WriteLine("1")
            file_write.WriteLine(Version)
            file_write.Close()
            file_write.Dispose()
            run_updater(1)
        End If
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Update_Check_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
