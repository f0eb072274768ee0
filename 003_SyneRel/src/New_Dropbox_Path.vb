' Lets the user pick one of eleven Dropbox path choices and keeps that choice in
' New_Dropbox_Path.dat under local_setting_path. Load fills the list, restores the saved index (or
' 0 when there is no file) and remembers it in ps_memory. When the form closes, a changed
' selection is saved. Index 0 deletes the file. Any other index writes the file, rebuilds
' PC_Cloud_Folder with that number as a prefix, and then shows setup instructions.
Imports System.IO

Public Class New_Dropbox_Path
    ''' <summary>
    ''' Holds the index selected at load time. Closing compares against it, so an unchanged choice
    ''' writes nothing; with no saved file it stays 0 to match Standard Path.
    ''' </summary>
    Dim ps_memory As Integer

    Private Sub New_Dropbox_Path_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If list_path.SelectedIndex <> ps_memory Then

            If list_path.SelectedIndex = 0 Then

                ' Standard Path is stored as the absence of the file, so Load falls back to index
                ' 0.
                If File.Exists(local_setting_path & "New_Dropbox_Path.dat") Then File.Delete(local_setting_path & "New_Dropbox_Path.dat")

            Else

                Dim writer As New System.IO.StreamWriter(local_setting_path & "New_Dropbox_Path.dat")
                writer.Write(list_path.SelectedIndex)
                writer.Close()
                writer.Dispose()
                ' For example, choosing "DropBox Path 3" (index 3) gives "3_" followed by
                ' PC_Cloud_Folder_memory.
                PC_Cloud_Folder = list_path.SelectedIndex & "_" & PC_Cloud_Folder_memory
                MsgBox("Cloud has now been setup so the Pastoral Care Dropbox folder is now..." & Carriage_R_D & PC_Cloud_Folder & Carriage_R_D & "YOU MUST DO THE FOLLOWING NOW" & Carriage_R_D & "1) Remove any previous Pastoral Care data folders in Dropbox" & Carriage_R_D & "2) Then press the Run button to rebuild the new data folder" & Carriage_R_D & "3) Share the new data folder with all your Cloud users by right clicking on the new data folder and choosing Share this Folder...'" & Carriage_R_D & "4) On each Cloud Guest computer enter the Cloud Configuration setup area and then press the keys Ctrl Z to choose the same DropBox path as has been chosen here.", MsgBoxStyle.Information, Pc)
            End If

        End If

        Me.Dispose()
    End Sub

    Private Sub New_Dropbox_Path_Load(sender As Object, e As EventArgs) Handles Me.Load

        list_path.Items.Add("Standard Path")
        list_path.Items.Add("DropBox Path 1")
        list_path.Items.Add("DropBox Path 2")
        list_path.Items.Add("DropBox Path 3")
        list_path.Items.Add("DropBox Path 4")
        list_path.Items.Add("DropBox Path 5")
        list_path.Items.Add("DropBox Path 6")
        list_path.Items.Add("DropBox Path 7")
        list_path.Items.Add("DropBox Path 8")
        list_path.Items.Add("DropBox Path 9")
        list_path.Items.Add("DropBox Path 10")

        If File.Exists(local_setting_path & "New_Dropbox_Path.dat") Then

            Dim reader As New System.IO.StreamReader(local_setting_path & "New_Dropbox_Path.dat")
            ' Reads the single number written by the closing handler, which is converted
            ' implicitly to Integer.
            Dim line As Integer = reader.ReadLine
            reader.Close()
            reader.Dispose()
            list_path.SelectedIndex = line
            ps_memory = line
        Else

            list_path.SelectedIndex = 0

        End If

    End Sub


    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        Me.Close()

    End Sub

    Private Sub list_path_SelectedIndexChanged(sender As Object, e As EventArgs) Handles list_path.SelectedIndexChanged

    End Sub
End Class
