''' <summary>
''' Names an upload to support: PassC the name support gave (the upload is PassC and the time).
''' For an error report (Upload_Error_Report_Only) one of the saved Last_Error_N.txt logs is chosen
''' and copied beside the settings as PassC_REPORTONLY_time.txt, named in
''' Upload_Error_Report_Only_file. pass1 1 to go on, 0 when cancelled.
''' </summary>
Public Class A_Remote

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub A_Remote_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
        Report_List.Visible = (Upload_Error_Report_Only <> 0)
        If Report_List.Visible AndAlso System.IO.Directory.Exists(Error_Log_Path) Then
            For Each log_file As String In System.IO.Directory.GetFiles(Error_Log_Path, "Last_Error_*.txt")
                Report_List.Items.Add(System.IO.Path.GetFileName(log_file))
            Next
        End If
    End Sub

    Private Sub Btn_OK_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        Dim name As String = Trim(Upload_Name.Text)
        If Len(name) = 0 Or name.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) > -1 Then
            MsgBox("Please enter the name support gave you, using letters and numbers.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Report_List.Visible Then
            If Report_List.SelectedIndex = -1 Then
                MsgBox("Please choose the error report to upload.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Upload_Error_Report_Only_file = name & "_REPORTONLY_" & Now.ToString("dd_MM_yyyy_HH_mm_ss") & ".txt"
            System.IO.File.Copy(Error_Log_Path & Report_List.SelectedItem.ToString, local_setting_path & Upload_Error_Report_Only_file, True)
        End If
        PassC = name
        pass1 = 1
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub A_Remote_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
End Class
