Imports SOLTEREL

''' <summary>
''' Starts 002 as Start_Host does, then runs the one job that job.txt beside the .exe names (the file is taken at start,
''' so the program's own restart after a restore starts this host with no job, and it ends at once). The main-menu
''' entry is run as MainMenu runs it (Main_Menu_Activate_Program); the dialogs it opens are answered as a user does:
''' the job's windows by the job's answers, message boxes OK, No, or Yes where the job confirms; any other dialog is
''' closed. Prints each dialog and message seen and what the job leaves.
''' </summary>
Module Jobs_Host
    Private job As String
    Private ReadOnly answered As New HashSet(Of Form)

    Sub Main()
        Dim order As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "job.txt")
        If Not IO.File.Exists(order) Then Environment.Exit(0)
        job = IO.File.ReadAllText(order).Trim()
        IO.File.Delete(order)
        Dim watch As New Threading.Thread(Sub()
                                              Threading.Thread.Sleep(90000)
                                              Say("TIMEOUT " & String.Join("|", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name)))
                                              Environment.Exit(1)
                                          End Sub) With {.IsBackground = True}
        watch.Start()
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, AddressOf Answer_Dialogs
        answer.Start()
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.Show()
        Pump(20)
        Say("STARTED " & Church_DB_Name & " | " & Engraved_Name)
        Select Case job
            Case "backup" : Main_Menu_Activate_Program(24)
                Say("BACKUPS " & String.Join("|", Enumerable.Range(1, 5).Select(Function(i) Backup_Actual_Path & "Backup" & i & "\" & Backup_file).Where(Function(f) IO.File.Exists(f.Replace("\", "/")))))
            Case "restore" : Main_Menu_Activate_Program(25)
            Case "clear" : Main_Menu_Activate_Program(26)
            Case "alerts" : Main_Menu_Activate_Program(45)
        End Select
        Pump(10)
        answer.Stop()
        Check_Stranded(True)
        Say("DONE")
        Environment.Exit(0)
    End Sub

    Private Sub Pump(tenths As Integer)
        For i As Integer = 1 To tenths
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Private Sub Say(line As String)
        Console.WriteLine(line)
        Console.Out.Flush()
    End Sub

    Private Sub Answer_Dialogs(sender As Object, e As EventArgs)
        Check_Stranded()
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not window.Visible OrElse Not window.Modal OrElse answered.Contains(window) Then Continue For
            If TypeOf window Is Backup_Restore_Progress Then Continue For ' works in its own Shown and closes itself
            answered.Add(window)
            Say("DIALOG " & window.GetType().Name & " " & window.Text)
            If TypeOf window Is A_Startup_Mode Then
                Later(window, AddressOf CType(window, A_Startup_Mode).btn_Evaluation.PerformClick)
            ElseIf TypeOf window Is R_Internet_Evaluation Then
                Later(window, AddressOf CType(window, R_Internet_Evaluation).btn_Enter.PerformClick)
            ElseIf TypeOf window Is General_Error Then
                Say("ERROR " & PassA & ": " & PassB)
                Press_Own_Button(window)
            ElseIf window.GetType().Name = "MessageBoxForm" Then
                Dim text = CStr(window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(window))
                Say("MESSAGE " & Replace(Replace(text, vbCr, " "), vbLf, " "))
                Dim reply As String = If((job = "restore" OrElse job = "clear") AndAlso (text.Contains("Please confirm") OrElse text.Contains("wish to proceed")), "Yes", "No")
                Dim button As Button = window.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = reply)
                If button Is Nothing AndAlso window.Controls.OfType(Of Button).Count() = 1 Then button = window.Controls.OfType(Of Button).First() ' a message's only button (OK): under the window manager a Close from here can come before the message takes one
                If button IsNot Nothing Then Later(window, AddressOf button.PerformClick) Else Later(window, AddressOf window.Close)
            ElseIf TypeOf window Is Backup Then
                ' The local hard drive's rotation slots, with the global data and Auto Backup; then Backup, and Close once it is done.
                Later(window, Sub()
                                  Find(Of RadioButton)(window, "Opt_HardDrive").Checked = True
                                  Find(Of CheckBox)(window, "Chk_GlobalDB").Checked = True
                                  Find(Of CheckBox)(window, "Auto_Backup").Checked = True ' saved as the window closes
                                  Find(Of Button)(window, "btn_backup").PerformClick()
                                  Find(Of Button)(window, "btn_close").PerformClick()
                              End Sub)
            ElseIf TypeOf window Is Restore Then
                Later(window, Sub()
                                  Find(Of RadioButton)(window, "Opt_HardDrive").Checked = True
                                  Find(Of Button)(window, "btn_backup").PerformClick()
                              End Sub)
            ElseIf TypeOf window Is Restore_HardDrive Then
                ' First Restore with no archive chosen (the code asks for one), then the newest.
                Later(window, Sub()
                                  Dim archives = Find(Of ListBox)(window, "HD")
                                  ' The list fills when the window manager first activates the window.
                                  For wait As Integer = 1 To 30
                                      If archives.Items.Count > 0 Then Exit For
                                      Pump(1)
                                  Next
                                  Say("ARCHIVES " & String.Join("|", archives.Items.Cast(Of Object)))
                                  Find(Of Button)(window, "btn_backup").PerformClick()
                                  archives.SelectedIndex = 0
                                  Find(Of Button)(window, "btn_backup").PerformClick()
                              End Sub)
            ElseIf TypeOf window Is Alert_Display Then
                Say("ALERTS " & String.Join("|", CType(window, Alert_Display).Date_Alert_Displays.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value)))
                Later(window, AddressOf window.Close)
            ElseIf TypeOf window Is Date_Alerts_Configure Then
                ' Birth Date: Add with no period (the code asks for one), then a 7-day alert; Close saves it.
                Later(window, Sub()
                                  Dim alerts = CType(window, Date_Alerts_Configure)
                                  alerts.Available_Groups.CurrentCell = alerts.Available_Groups.Rows(0).Cells(0)
                                  alerts.Manage_Available_Alerts()
                                  alerts.days_Alert.Text = ""
                                  alerts.btn_add.PerformClick()
                                  alerts.days_Alert.Text = "7"
                                  alerts.btn_add.PerformClick()
                                  alerts.btn_close.PerformClick()
                              End Sub)
            ElseIf TypeOf window Is Clearance Then
                ' Clear with nothing ticked (the code asks for a tick), then with Email History ticked.
                Later(window, Sub()
                                  Find(Of Button)(window, "Btn_Clear").PerformClick()
                                  Find(Of CheckedListBox)(window, "Areas").SetItemChecked(0, True)
                                  Find(Of Button)(window, "Btn_Clear").PerformClick()
                              End Sub)
            Else
                Press_Own_Button(window)
            End If
        Next
    End Sub

    ''' <summary>The window's control of that name (the forms keep their controls Friend).</summary>
    Private Function Find(Of T As Control)(window As Form, name As String) As T
        Return CType(window.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>Answers once the dialog is active and takes clicks (When_Active), after this tick, so that a dialog the answer opens gets its answer too.</summary>
    Private Sub Later(window As Form, act As MethodInvoker)
        When_Active(window, act)
    End Sub
End Module
