Imports SOLTEREL

''' <summary>
''' A family's note written in the Editor's notebook, an email template saved in the Email Manager and deleted
''' again, Backup Data (main-menu entry 24) to the hard drive with History ticked as well, and Restore Data (entry 25) of the
''' newest backup, each worked as a user does (Use_Steps).
''' </summary>
Module Backup_Steps
    Private text As String
    Private template_name As String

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

    ''' <summary>
    ''' The Email Manager job (Email_Steps.Manager), then that email saved as a template under the name (job line 6): the
    ''' Compose page's Save > Save Record, the name typed in its dialog.
    ''' </summary>
    Public Sub Template(job As String())
        Email_Steps.Manager(job)
        template_name = job(5)
        Dim form = Opened(Of A_Main_Email_control)()
        Choose(form.Item_list, 1)
        Click_On(form.ToolStripButton1_save, form.Tool_Save_Record)
        Pump(3)
    End Sub

    ''' <summary>The Email Manager's (entry 11) Retrieve on its Compose page, where the template (the name) is deleted.</summary>
    Public Sub Delete_Template(name As String)
        template_name = name
        Messages_Steps.Menu_Entry(11)
        Pump(10)
        Dim form = Opened(Of A_Main_Email_control)()
        Choose(form.Item_list, 1)
        Click_On(form.ToolStripButton2_retrieve)
        Pump(3)
    End Sub

    Public Function Answer(window As Form) As Boolean
        Dim work As MethodInvoker
        If TypeOf window Is Email_Save AndAlso template_name IsNot Nothing Then
            Dim save = CType(window, Email_Save)
            work = Sub()
                       Type_In(save.File_Name, template_name)
                       Click_Top(save.btn_group_edit)
                   End Sub
        ElseIf TypeOf window Is Email_Retrieve AndAlso template_name IsNot Nothing Then
            Dim retrieve = CType(window, Email_Retrieve)
            work = Sub()
                       Choose(retrieve.Available_Records, retrieve.Available_Records.FindStringExact(template_name))
                       Reply = "Yes" ' the delete confirmed
                       Click_Top(retrieve.btn_Clear)
                       Click_Top(retrieve.btn_Cancel)
                   End Sub
        ElseIf TypeOf window Is Editor_Family_Notes Then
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
                       Click_On(backup.Chk_History) ' Family Notes and Global Data (the templates) are ticked as it opens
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
    ''' A button along the bottom of the Backup window (or of the email's Save and Retrieve dialogs, or Custom Receipt
    ''' Setup) clicked on the part a user sees: under Mono such a window (it has no control box) comes up some 20 pixels
    ''' shorter than its layout, and those buttons show only their top half.
    ''' </summary>
    Public Sub Click_Top(button As Button)
        If Unusable(button, New Drawing.Rectangle(0, 0, button.Width, button.Height \ 3)) Is Nothing Then Class_Steps.Press(button) Else Say("UNUSABLE " & button.Name)
    End Sub
End Module
