' Lets the user choose which of eleven folder entries (the standard path or DropBox Path 1 to 10)
' applies on this computer, and shows its MAC address. The choice is kept as a list index in
' New_Dropbox_Path.dat under local_setting_path. Loading fills the list, selects the stored index
' and remembers it in ps_memory. Closing compares the selection with ps_memory and rewrites or
' deletes the file only when it changed.
Imports System.IO

Public Class New_Dropbox_Path
    ''' <summary>
    ''' Index read from the file at load; stays 0 when no file exists, matching the default
    ''' selection, so closing without a change writes nothing.
    ''' </summary>
    Dim ps_memory As Integer
    Private Sub New_Dropbox_Path_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If list_path.SelectedIndex <> ps_memory Then
            If list_path.SelectedIndex = 0 Then
                ' Standard Path is stored as the absence of the file rather than as a written 0.
                If File.Exists(local_setting_path & "New_Dropbox_Path.dat") Then File.Delete(local_setting_path & "New_Dropbox_Path.dat")
            Else
                Dim Holding_writer_1 As New StreamWriter(local_setting_path & "New_Dropbox_Path.dat")
                ' Writes only the digits with no line break, e.g. "3" for DropBox Path 3, which
                ' ReadLine at load reads back whole.
                Holding_writer_1.Write(list_path.SelectedIndex)
                Holding_writer_1.Close()
                Holding_writer_1.Dispose()
                MsgBox("Cloud has now been setup so the Pastoral Care DropBox folder is now..." & Carriage_R_D & PC_Cloud_Folder & Carriage_R_D & "You MUST exit Pastoral Care then re enter it to pick up this new folder.", MsgBoxStyle.Information, Pc)
            End If
        End If
        Me.Dispose()
    End Sub

    Private Sub New_Dropbox_Path_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim MACAddress As String = getMacAddress()
        Label2.Text = "The MAC address for this computer is " & MACAddress

        ' The stored value is a position in this list, so reordering or removing items changes
        ' what existing saved files select.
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
            Dim Holding_Reader As New StreamReader(local_setting_path & "New_Dropbox_Path.dat")
            ' Non-numeric file text throws here, and a number outside 0 to 10 throws at the
            ' SelectedIndex assignment below.
            Dim M4 As Integer = CType(Holding_Reader.ReadLine(), Integer)
            Holding_Reader.Close()
            Holding_Reader.Dispose()
            list_path.SelectedIndex = M4
            ps_memory = M4
        Else
            list_path.SelectedIndex = 0
        End If

    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

End Class
