''' <summary>
''' Lets the user turn a marker file, Cloud_PC_Active_Message.dat under local_setting_path, on or
''' off with the startup_up checkbox. Checking the box creates the file with the current time
''' written in it, and unchecking it deletes the file. Only whether the file exists is managed here,
''' and the stored time is never read in this class.
''' </summary>
Public Class Message_PC_Active

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Message_Time_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Message_Time_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub startup_up_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles startup_up.CheckedChanged
        If startup_up.Checked = True Then
            ' An existing file is left untouched, so the stored time keeps the moment the box was
            ' first checked.
            If System.IO.File.Exists(local_setting_path & "Cloud_PC_Active_Message.dat") = False Then
                Dim SW As New System.IO.StreamWriter(local_setting_path & "Cloud_PC_Active_Message.dat")
                ' Now is written as text in the current culture's date format.
                SW.WriteLine(Now)
                SW.Close()
                SW.Dispose()
            End If
        Else
            ' The existence check means unchecking does nothing when no marker file is present.
            If System.IO.File.Exists(local_setting_path & "Cloud_PC_Active_Message.dat") = True Then
                System.IO.File.Delete(local_setting_path & "Cloud_PC_Active_Message.dat")
            End If
        End If

    End Sub
End Class
