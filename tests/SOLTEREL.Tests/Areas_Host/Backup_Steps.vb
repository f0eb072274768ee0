Imports SOLTEREL

''' <summary>
''' Issue 56 (1): a family's note written in the Editor's notebook, Backup Data (main-menu entry 24) to the hard drive with
''' History ticked as well, and Restore Data (entry 25) of the newest backup, each worked as a user does (Use_Steps).
''' </summary>
Module Backup_Steps
    Private text As String

    ''' <summary>
    ''' The input line's family chosen in the main menu's address book and opened, then the Editor's Notes, where the note
    ''' (the line's second field) is typed on the General page it opens on and the notebook closed; then the Editor closed.
    ''' </summary>
    Public Sub Note(line As String)
        Dim f = line.Split("|"c)
        text = f(1)
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, menu.Address_Book.FindString(f(0)))
        Click_On(menu.btn_address_open) : Pump(10)
        Dim editor = Opened(Of Editor)()
        editor.Tool_Notes.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        editor.Tool_Close.PerformClick() : Pump(10)
    End Sub

    Public Function Answer(window As Form) As Boolean
        Dim work As MethodInvoker
        If TypeOf window Is Editor_Family_Notes Then
            Dim notes = CType(window, Editor_Family_Notes)
            work = Sub()
                       Dim page = notes.Text_Notes ' typed where a user clicks: on the page right of the list of people, which covers its left
                       If Unusable(page, New Drawing.Rectangle(page.ClientSize.Width - 100, 0, 100, page.ClientSize.Height)) Is Nothing Then page.Focus() : page.Text = text Else Say("UNUSABLE Text_Notes")
                       Click_On(notes.ToolStripButton_Close)
                   End Sub
        ElseIf TypeOf window Is Backup Then
            Dim backup = CType(window, Backup)
            work = Sub()
                       Click_On(backup.Opt_HardDrive)
                       Click_On(backup.Chk_History) ' Family Notes is ticked as it opens
                       Click_Top(backup.btn_backup)
                       Click_Top(backup.btn_close)
                   End Sub
        ElseIf TypeOf window Is Restore Then
            Dim restore = CType(window, Restore)
            work = Sub()
                       Click_On(restore.Opt_HardDrive)
                       Reply = "Yes" ' the restore confirmed
                       Click_On(restore.btn_backup)
                   End Sub
        ElseIf TypeOf window Is Restore_HardDrive Then
            Dim archives = CType(window, Restore_HardDrive)
            work = Sub()
                       Choose(archives.HD, 0) ' the newest
                       Click_On(archives.btn_backup)
                   End Sub
        Else
            Return False
        End If
        When_Active(window, work)
        Return True
    End Function

    ''' <summary>
    ''' A button along the Backup window's bottom clicked on the part a user sees: under Mono the window (it has no control
    ''' box) comes up some 20 pixels shorter than its layout, and those buttons show only their top half.
    ''' </summary>
    Private Sub Click_Top(button As Button)
        If Unusable(button, New Drawing.Rectangle(0, 0, button.Width, button.Height \ 3)) Is Nothing Then Class_Steps.Press(button) Else Say("UNUSABLE " & button.Name)
    End Sub
End Module
