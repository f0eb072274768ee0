' Shows the files in the history folder in a grid, newest-created first, each tagged with the
' registered user whose ID appears in its upper-cased name. The user can copy a selected file back
' into the upload folder. After confirmation, the form can also delete the history files or the
' two cloud host log files. load_records fills the Log grid on load and again after the error view
' closes, and the reload button is enabled only while the grid has rows.
Imports System.IO

Public Class History_Records

    Sub New()

        ' The scaling setup brackets InitializeComponent: one call runs before the designer builds
        ' the controls and the other after.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Histrory_Records_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub Histrory_Records_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Change_To_Arial_10_Font(Log)
        Call Me.load_records()
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Dispose()
    End Sub
    Public Sub load_records()
        Dim i As Integer
        Dim cnt As Integer
        Dim idx As String
        Dim Pc As String
        ' Files are sorted oldest-created first, and the later loop adds them in reverse. The tot
        ' array gets one more row than there are files because VB array bounds are inclusive, so
        ' its last row stays unused.
        Dim files As FileInfo() = (From foundFile1 As FileInfo In New DirectoryInfo(History_Folder).GetFiles Order By foundFile1.CreationTime).ToArray()
        ' One row for each file found in the history folder.
        Dim tot(files.Length, 2) As String
        Log.Rows.Clear()

        cnt = 0
        For Each foundFile As FileInfo In files
            idx = UCase(foundFile.Name)

            Pc = ""
            ' The index runs over Registered_Users but also reads Registered_Users_ID, so the two
            ' arrays must line up. The first ID found in the name wins, and a name with no match
            ' leaves the user cell blank.
            For i = 0 To UBound(Registered_Users)
                If InStr(idx, Registered_Users_ID(i)) > 0 Then
                    Pc = Registered_Users(i)
                    Exit For
                End If
            Next i

            tot(cnt, 0) = Pc
            tot(cnt, 1) = foundFile.Name
            ' Column 1 holds the file name, which the reload handler reads back.
            tot(cnt, 2) = CStr(foundFile.LastWriteTime)
            cnt = cnt + 1
        Next foundFile

        ' For example, files A, B and C created in that order give the rows C, B, A.
        For i = cnt - 1 To 0 Step -1
            Log.Rows.Add(tot(i, 0), tot(i, 1), tot(i, 2))
        Next i

        If Log.Rows.Count > 0 Then
            Btn_Reload.Enabled = True
        Else
            Btn_Reload.Enabled = False
        End If

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Reload.Click
        Dim FN As String

        If Log.Rows.Count < 1 Then Exit Sub
        If Log.CurrentRow.Index < 0 Then Exit Sub

        FN = CStr(Log.Rows(Log.CurrentRow.Index).Cells(1).Value)
        ' History_Folder is joined with no separator, so it must already end with one. Any file of
        ' the same name in the upload folder is overwritten.
        File.Copy(History_Folder + FN, Drop_Box_Upload_folder + "\" + FN, True)

        MsgBox("Transfer back to be loaded in is now complete", MsgBoxStyle.Information, Pc)
        Me.Close()
    End Sub
    Private Sub Log_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Log.CellContentClick

    End Sub
    Private Sub Log_DoubleClick(sender As Object, e As EventArgs) Handles Log.DoubleClick
        Btn_Reload.PerformClick()
    End Sub
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' The error view is modal, so the grid is only reloaded after it closes.
        Error_View.ShowDialog()
        load_records()
    End Sub
    Private Sub Btn_Delete_History_Click(sender As Object, e As EventArgs) Handles Btn_Delete_History.Click
        If MsgBox("Please confirm that you wish to remove all the History files", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
            Exit Sub
        End If
        Log.Rows.Clear()
        ' This removes all the files  in this folder from the history folder
        Call RemoveFiles(History_Folder, "*.CLT")
        MsgBox("Files all Removed", MsgBoxStyle.Information, Pc)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If MsgBox("Please confirm that you wish to remove all the Log Records", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
        ' Each log file is deleted only if it exists, so a missing file is simply skipped.
        If File.Exists(local_setting_path + "Cloud_Host_Log_Pos.dat") Then
            File.Delete(local_setting_path + "Cloud_Host_Log_Pos.dat")
        End If
        If File.Exists(local_setting_path + "Cloud_Host_log.dat") Then
            File.Delete(local_setting_path + "Cloud_Host_log.dat")
        End If

        pass1 = 1234
        MsgBox("All Logs Removed", MsgBoxStyle.Information, Pc)
    End Sub
End Class
