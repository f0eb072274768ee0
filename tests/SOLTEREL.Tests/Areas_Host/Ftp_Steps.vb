Imports SOLTEREL

''' <summary>
''' The jobs that reach the support server by FTP (Update_Server.dat beside the program points it at the
''' test's server). Upload (main-menu entry 46): each input line typed as the name support gave, then a new backup is sent.
''' Update: the toolbar's Check for Updates, with any newer edition offered left for later. Dropbox (Cloud Guest
''' Configuration, entry 28): its Setup Assistant, Ctrl+Z there, and the Download of the installer; then each Cancel or Close.
''' </summary>
Module Ftp_Steps
    Private ReadOnly Property Job As String()
        Get
            Return CType(GetType(Areas_Host).GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
        End Get
    End Property

    ''' <summary>After the upload: the zips left in the settings folder (the upload's own copy goes once it was sent).</summary>
    Public Sub Upload()
        Say("LEFT " & String.Join("|", IO.Directory.GetFiles(local_setting_path.Replace("\", "/"), "*.zip").Select(AddressOf IO.Path.GetFileName)))
    End Sub

    Public Sub Update()
        Global.SOLTEREL.My.MyProject.Forms.MainMenu.ToolStripMenuItem1.PerformClick()
        Pump(3)
        Say("FETCHED " & IO.File.Exists((Update_Path & Update_File_Info).Replace("\", "/")) & " edition " & find_Version() & " proceed " & IO.File.Exists((Update_Path & "Update_Proceed.txt").Replace("\", "/")))
    End Sub

    Public Function Answer(window As Form) As Boolean
        Dim step_done As Action = Nothing
        If Job.ElementAtOrDefault(1) <> "upload" AndAlso Job.ElementAtOrDefault(1) <> "update" AndAlso Job.ElementAtOrDefault(1) <> "dropbox" Then Return False
        If TypeOf window Is Backup_Restore_Progress OrElse TypeOf window Is Backup_Upload_Progress OrElse TypeOf window Is Dropbox_Download Then Return True ' they work in Shown and close themselves
        If TypeOf window Is A_Remote Then
            Dim naming = CType(window, A_Remote)
            step_done = Sub()
                            For Each name In Job.Skip(2)
                                If naming.IsDisposed Then Exit For
                                Say("NAME '" & name & "'")
                                naming.Upload_Name.Text = name
                                Class_Steps.Press(naming.Btn_OK)
                            Next
                        End Sub
        ElseIf TypeOf window Is Update_Check Then
            Dim check = CType(window, Update_Check)
            step_done = Sub()
                            Say("CHECK " & check.Label_Version.Text)
                            Class_Steps.Press(check.Btn_Check)
                            If Not check.IsDisposed Then When_Active(check, Sub() Class_Steps.Press(check.Btn_Close)) ' once its message has gone: Mono closes no form while the message is the active one
                        End Sub
        ElseIf TypeOf window Is Cloud_Setup Then
            step_done = Sub()
                            Class_Steps.Press(CType(window, Cloud_Setup).Install_Dropbox_Now)
                            Class_Steps.Press(CType(window, Cloud_Setup).Button2)
                        End Sub
        ElseIf TypeOf window Is Cloud_Message Then
            step_done = AddressOf CType(window, Cloud_Message).Btn_Close.PerformClick ' Continue
        ElseIf TypeOf window Is Cloud_Setup_Assistant Then ' Ctrl+Z typed on it
            step_done = Sub()
                            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, {New KeyPressEventArgs(ChrW(26))})
                            Class_Steps.Press(CType(window, Cloud_Setup_Assistant).btn_button)
                        End Sub
        ElseIf TypeOf window Is DropBox_Control Then
            step_done = Sub()
                            Class_Steps.Press(CType(window, DropBox_Control).Btn_Download)
                            If Not window.IsDisposed Then Class_Steps.Press(CType(window, DropBox_Control).Btn_Close)
                        End Sub
        ElseIf TypeOf window Is Update_Window Then
            Dim offer = CType(window, Update_Window)
            step_done = Sub()
                            Say("OFFERED " & offer.net_v.Text & " this " & offer.current_v.Text)
                            Class_Steps.Press(offer.btn_ask)
                        End Sub
        End If
        If step_done Is Nothing Then Return False
        window.BeginInvoke(step_done)
        Return True
    End Function
End Module
