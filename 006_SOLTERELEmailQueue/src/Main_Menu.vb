''' <summary>
''' Runs a queue screen for outgoing email files: the grid lists each queued message with a tag
''' checkbox (column 0), a status (column 1) and a hidden file name (column 6), and the toolbar and
''' menus act on those rows and on the matching files in the send and error folders.
''' Load_emails_Setup runs the Load_Emails dialog, then binds the grid to the shared Global_Table
''' and sets which buttons are enabled; reload, send and edit all come back through it. Sending
''' hands the grid to the Send_Email dialog through Global_DataGridView and reads the Cancel_Email
''' and failed_to_Send flags afterwards. When Auto_Start_Send is 1 the form starts hidden, sends the
''' tagged Ready rows without asking for confirmation, and ends the program or disposes itself
''' unless the user chooses to view what is left. Queue_Active.Dat in Email_Data_Path is deleted on
''' every path that closes the form or ends the program.
''' </summary>
Public Class Main_Menu

#Region "Main Startup"

    ''' <summary>
    ''' main and Scale_Mode_Auto_Set run before InitializeComponent builds the controls, and
    ''' Scale_Mode_Rescale_Set runs after it, once the controls exist to be rescaled; keep that
    ''' order if setup code is added.
    ''' </summary>
    Public Sub New()
        Call main()
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
#End Region

#Region "Set main reference frame and main command menu"
    ''' <summary>
    ''' The Help button drops TopMost and sets Top_Most_Reactivate to True, which VB stores as -1.
    ''' The first activation after that restores TopMost and clears the flag, so the form goes back
    ''' on top only once.
    ''' </summary>
    Private Sub Main_Menu_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Top_Most_Reactivate = -1 Then
            TopMost = True
            Top_Most_Reactivate = 0
        End If
    End Sub

    ''' <summary>
    ''' Queue_Active.Dat is deleted in FormClosing as well; both delete attempts ignore errors, so
    ''' whichever runs second finds nothing to delete.
    ''' </summary>
    Private Sub Main_Menu_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call Clean_Active_File()
        Dispose()
    End Sub

    Private Sub Main_Menu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' On Error Resume Next means a locked or missing file never stops the form from closing.
        On Error Resume Next
        If IO.File.Exists(Email_Data_Path & "Queue_Active.Dat") Then
            IO.File.Delete(Email_Data_Path & "Queue_Active.Dat")
        End If
    End Sub

    ''' <summary>
    ''' Every automatic exit path in the send logic calls this before End or Dispose. Errors are
    ''' ignored, so the caller always carries on.
    ''' </summary>
    Sub Clean_Active_File()
        On Error Resume Next

        If IO.File.Exists(Email_Data_Path & "Queue_Active.Dat") Then
            IO.File.Delete(Email_Data_Path & "Queue_Active.Dat")
        End If
    End Sub

    Private Sub Main_Menu_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus

    End Sub

#End Region

    Private Sub Main_Menu_KeyDown(ByVal sender As System.Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)

    End Sub


    Private Sub Main_Menu_KeyPress(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

        ' Character 26 is Ctrl+Z. Each press flips show_plain_text_part and reports the new
        ' setting, and the edit dialog is what reads it.
        If Asc(e.KeyChar) = 26 Then
            If show_plain_text_part = True Then
                show_plain_text_part = False
                MsgBox("Plain text viewing is now turned off", vbOKOnly + vbInformation, Pc)
            Else
                MsgBox("Pastoral Care will now display the plain text part of an email when you double click on a email to open it.", vbOKOnly + vbInformation, Pc)
                show_plain_text_part = True
            End If
        End If
    End Sub

    Private Sub Main_Menu_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Table_Labels puts empty, correctly sized headers in the grid before any data is
            ' loaded, which happens later in the Shown handler.
            Call LoadHelp(Me)
            Call Table_Labels()
            If Developer_Edition = True Then developer_label.Visible = True

        Catch ex As Exception
            Call err("Email Queue Load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The grid is rebuilt from scratch each time: Clear_Table removes the old columns and binding,
    ''' and rebinding to Global_Table creates new columns from whatever that shared table holds
    ''' after the Load_Emails dialog closes. The fixed column indexes used throughout the form (0
    ''' tag, 1 status, 6 file name) rely on that table's column order.
    ''' </summary>
    Sub Load_emails_Setup()
        Try
            ' The busy cursor is only freed at the end of the Try block, so an exception leaves it
            ' busy after err has been called.
            Call CursorBusy()
            Load_Emails.ShowDialog()
            Call Clear_Table()
            Email_List.DataSource = Global_Table

            If Email_List.RowCount > 0 Then
                ' Swapping in a two-state checkbox template turns the bound first column into tick
                ' boxes. CellContentClick and the tag buttons then treat its value as True or
                ' False.
                Dim columnCheck As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn(False)
                Email_List.Columns(0).CellTemplate = columnCheck.CellTemplate
                Email_List.Columns(0).Width = 50

                Email_List.Columns(1).Width = 75
                Email_List.Columns(2).Width = 100
                Email_List.Columns(3).Width = 250
                Email_List.Columns(4).Width = 175
                ' The very wide last visible column lets the recipient list run on without
                ' truncation, and the grid scrolls sideways. Column 6 carries the file name that
                ' edit and delete use, so it is kept but hidden.
                Email_List.Columns(5).Width = 10000
                Email_List.Columns(6).Width = 100
                Email_List.Columns(6).Visible = False

                Tag_Amount.Text = "Tagged Amount = " & Email_Count

                Email_List.Enabled = True
                ToolStripButton_Edit.Enabled = True
                ToolStripDropDownDelete.Enabled = True
                ToolStripButton_UntagAll.Enabled = True
                ToolStripButton_Tagall.Enabled = True
                ToolStripButton_Send.Enabled = True
                Email_List.Enabled = True
                ' At load the Ready button is disabled only when the current row is Ready. Once
                ' the user moves rows, fix_Ready_Enabled applies its stricter rule that only Error
                ' rows enable it.
                If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Ready" Then
                    ToolStripDropDownButton1_Ready.Enabled = False
                Else
                    ToolStripDropDownButton1_Ready.Enabled = True
                End If

            Else
                ' With no data, the placeholder headers are rebuilt, because Clear_Table removed
                ' every column.
                Call Table_Labels()
                Tag_Amount.Text = "Tagged Amount = 0"
                Email_List.Enabled = False
                ToolStripDropDownDelete.Enabled = False
                ToolStripButton_Edit.Enabled = False
                ToolStripButton_UntagAll.Enabled = False
                ToolStripButton_Tagall.Enabled = False
                ToolStripButton_Send.Enabled = False
                Email_List.Enabled = False
                ToolStripDropDownButton1_Ready.Enabled = False
            End If
            ' This runs after both branches, so the label ends up showing Email_Count even when
            ' the grid is empty and the branch above had set it to 0.
            Tag_Amount.Text = "Tagged Amount = " & Email_Count
            Call CursorFree()

        Catch ex As Exception
            Call err("Email Queue email setup", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Builds unbound header-only columns that match the widths of the bound layout. The form shows
    ''' these until data arrives, and again when a load returns no rows. Calling it twice without
    ''' Clear_Table would add a second set of columns.
    ''' </summary>
    Sub Table_Labels()
        Dim column As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn(False)
        column.HeaderText = "Send"
        column.Name = "Send1"
        Email_List.Columns.Add(column)

        Email_List.Columns.Add("send2", "Status")
        Email_List.Columns.Add("send3", "Created")
        Email_List.Columns.Add("send4", "Subject")
        Email_List.Columns.Add("send5", "From")
        Email_List.Columns.Add("send6", "To")
        Email_List.Columns(0).Width = 50
        Email_List.Columns(1).Width = 75
        Email_List.Columns(2).Width = 100
        Email_List.Columns(3).Width = 250
        Email_List.Columns(4).Width = 175
        Email_List.Columns(5).Width = 10000
        Call Change_To_Arial_10_Font(Email_List)
        Exit Sub
    End Sub

    Private Sub Main_Menu_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Try
            ' In manual mode the window is kept on top. In auto mode its size and position are
            ' saved into shared variables and the window is hidden; the send handler restores them
            ' if the user chooses to view the remaining emails.
            If Auto_Start_Send = 0 Then TopMost = True

            If Auto_Start_Send = 1 Then
                window_height = Height
                window_width = Width
                window_left = Left
                window_top = Top
                WindowState = FormWindowState.Minimized
                Visible = False
            End If


            ' DoEvents lets the minimise and hide take effect before the folder count and the
            ' loading dialog.
            Call Application.DoEvents()
            ' In auto mode with no .Qml files in the send folder there is nothing to do, so the
            ' marker file is removed and End stops the whole process at once, without raising the
            ' form's closing events.
            If Auto_Start_Send = 1 AndAlso CountFiles(Email_To_Send_Path, "*.Qml") = 0 Then
                If IO.File.Exists(Email_Data_Path & "Queue_Active.Dat") Then
                    IO.File.Delete(Email_Data_Path & "Queue_Active.Dat")
                End If
                End
            Else
                Call Load_emails_Setup()
            End If


            ' Auto mode sends straight away once rows exist. If the load produced no rows, the
            ' form simply stays hidden with auto mode still set.
            If Auto_Start_Send = 1 AndAlso Email_List.RowCount > 0 Then
                Call ToolStripButton_Send_Click(sender, Dummy)
            End If

        Catch ex As Exception
            Call err("Email Queue Shown", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Errors are ignored so that clearing an already empty or unbound grid never fails. Columns
    ''' are cleared before the DataSource is dropped, so the next bind starts with no columns.
    ''' </summary>
    Sub Clear_Table()
        On Error Resume Next
        Email_List.Columns.Clear()
        Email_List.DataBindings.Clear()
        Email_List.DataSource = Nothing
        Email_List.DataMember = Nothing
    End Sub


    Private Sub Email_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_List.CellContentClick
        Dim i_counter As Integer

        Try
            ' A click on the header row gives index -1 and is ignored.
            If e.RowIndex() = -1 Then Exit Sub
            Dim high_count As Integer = Email_List.RowCount

            ' The test uses CurrentCell rather than the clicked cell; a content click normally
            ' moves the current cell to the clicked one first.
            If Email_List.CurrentCell.ColumnIndex() = 0 And Email_List.CurrentRow.Index > -1 Then

                ' Only Ready rows can be ticked here. The tick is flipped by code, and then every
                ' row is recounted rather than adjusting a running total, so the label stays right
                ' whatever earlier handlers changed.
                If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Ready" Then
                    If Email_List.Item(0, Email_List.CurrentRow.Index).Value = False Then
                        Email_List.Item(0, Email_List.CurrentRow.Index).Value = True
                        i_counter = 0
                        For c = 0 To (Email_List.RowCount - 1)
                            If Email_List.Item(0, c).Value = True Then i_counter += 1
                        Next
                        Tag_Amount.Text = "Tagged Amount = " & i_counter
                    Else
                        Email_List.Item(0, Email_List.CurrentRow.Index).Value = False
                        i_counter = 0
                        For c = 0 To (Email_List.RowCount - 1)
                            If Email_List.Item(0, c).Value = True Then i_counter += 1
                        Next
                        Tag_Amount.Text = "Tagged Amount = " & i_counter
                    End If
                Else
                    MsgBox("Unable to tag this email as you can only tag emails with a 'Ready' status", vbInformation + vbOKOnly, Pc)
                End If
            End If

        Catch ex As Exception
            Call err("Email Content Click", ex, "", 0)
        End Try

    End Sub

    Private Sub Email_List_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_List.CellDoubleClick
        ' A double-click anywhere on a row opens the current row in the editor, with the same
        ' status checks as the Edit button.
        Call ToolStripButton_Edit_Click(sender, Dummy)
    End Sub

    Private Sub ToolStripButton_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Exit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_ReLoad_Click(sender As Object, e As EventArgs) Handles ToolStripButton_ReLoad.Click

        Try
            ' Load_emails_Setup also clears and may rebuild the labels, so a reload always ends
            ' with the bound layout when rows exist.
            Call Clear_Table()
            Call Table_Labels()
            Call Load_emails_Setup()

        Catch ex As Exception
            Call err("Email Queue Reload", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the rows that are both Ready and ticked, then hands the whole grid to the Send_Email
    ''' dialog, which decides what to send. Afterwards the list is reloaded, and in auto mode the
    ''' result picks between ending quietly and showing the window.
    ''' </summary>
    Private Sub ToolStripButton_Send_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Send.Click
        Dim Directory_List As Integer

        Try
            TopMost = True
            Email_Total_Count = 0
            ' Ticked rows with other statuses are not counted. For example, 3 ticked Ready rows
            ' and 1 ticked Error row give Email_Total_Count = 3.
            For email_counter = 0 To (Email_List.RowCount - 1)
                If Email_List.Item(1, email_counter).Value = "Ready" Then
                    If Email_List.Item(0, email_counter).Value = True Then
                        Email_Total_Count += 1
                    End If
                End If
            Next
            If Email_Total_Count = 0 Then
                If Email_List.RowCount = 0 Then
                    MsgBox("No emails exists for sending.", vbInformation + vbOKOnly, Pc)
                Else
                    MsgBox("No emails listed with a status of 'Ready' have been tagged yet for sending.", vbInformation + vbOKOnly, Pc)
                End If
                ' An auto run with nothing to send ends the process right after the message box.
                If Auto_Start_Send = 1 Then
                    Call Clean_Active_File()
                    End
                End If
                Exit Sub
            End If

            ' Auto mode skips the confirmation so that an unattended start can send without user
            ' input.
            If Auto_Start_Send = 0 Then
                TopMost = True
                If MsgBox("Please confirm that you wish to send " & Email_Total_Count & " emails now?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
            End If

            ' Send_Email reads the rows through this shared reference, so the grid must not be
            ' reloaded until the dialog has closed.
            Global_DataGridView = Email_List
            TopMost = True
            Send_Email.ShowDialog()

            ' Cancel_Email is -1 when the send was cancelled; in auto mode the form then disposes
            ' itself without reloading.
            If Auto_Start_Send = 1 And Cancel_Email = -1 Then
                Call Clean_Active_File()
                Dispose()
                Exit Sub
            Else

                ' Reload_Email_List is raised only for the length of this reload, so code run by
                ' the loading dialog can tell a post-send reload from a normal one.
                Reload_Email_List = -1
                Call Load_emails_Setup()
                Reload_Email_List = 0

                ' A clean auto run, with nothing cancelled, no failures and an empty reloaded
                ' queue, closes silently.
                If Cancel_Email = 0 And Auto_Start_Send = 1 And failed_to_Send = 0 And Email_List.RowCount = 0 Then
                    Call Clean_Active_File()
                    Dispose()
                    Exit Sub
                Else
                    If Auto_Start_Send = 1 And Email_List.RowCount > 0 Then
                        ' The number of .Qml files still in the send folder is compared with the
                        ' number of reloaded rows to choose the prompt. For example, 4 rows and 4
                        ' files means every row is still waiting to be sent; 4 rows, 0 files and
                        ' failed_to_Send = -1 means the remaining rows are errors from this batch;
                        ' 4 rows, 1 file and failed_to_Send = 0 gives the last prompt.
                        Directory_List = CountFiles(Email_To_Send_Path, "*.Qml")
                        TopMost = True
                        If Directory_List = Email_List.RowCount Then

                            ' Answering No ends the form. Answering Yes falls through to restore
                            ' the hidden window so that the user can work the list.
                            If MsgBox("Emails still exist within the Queue waiting to be sent, these emails have previously been sent with a 'Ready' status to the Queue. Would you like to view these emails so that they can then be sent to their recipients?", vbYesNo + vbQuestion + vbDefaultButton1, Pc) = vbNo Then
                                Call Clean_Active_File()
                                Dispose()
                                Exit Sub
                            End If

                        ElseIf Directory_List = 0 And failed_to_Send = -1 Then
                            If MsgBox("You have emails in the Queue that where unable to be sent in the last batch, they have been marked with the status of 'Error'. Would you like to view these new emails now?", vbYesNo + vbQuestion + vbDefaultButton1, Pc) = vbNo Then
                                Call Clean_Active_File()
                                Dispose()
                                Exit Sub
                            End If
                        ElseIf Directory_List = 0 And failed_to_Send = 0 Then
                            If MsgBox("Emails still exist within the Queue waiting to be sent, these emails have previously been sent with a 'Ready' status to the Queue. Would you like to view these emails now?", vbYesNo + vbQuestion + vbDefaultButton1, Pc) = vbNo Then
                                Call Clean_Active_File()
                                Dispose()
                                Exit Sub
                            End If
                        ElseIf Directory_List > 0 And failed_to_Send = -1 Then
                            If MsgBox("Emails still exist within the Queue waiting to be sent that where sent to the Queue and marked with a 'Ready' status as well as some emails that couldn't be sent now that have been marked with the status of 'Error'. Would you like to view these emails now?", vbYesNo + vbQuestion + vbDefaultButton1, Pc) = vbNo Then
                                Call Clean_Active_File()
                                Dispose()
                                Exit Sub
                            End If
                        ElseIf Directory_List > 0 And failed_to_Send = 0 Then
                            If MsgBox("Emails still exist within the Queue waiting to be sent, these emails have previously been sent with a 'Ready' status to the Queue program. Would you like to view these emails so that they can then be sent to their recipients?", vbYesNo + vbQuestion + vbDefaultButton1, Pc) = vbNo Then
                                Call Clean_Active_File()
                                Dispose()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If

            ' Brings back the size and position saved in the Shown handler; WindowState is set to
            ' Normal again after the bounds are applied.
            If Auto_Start_Send = 1 Then
                WindowState = FormWindowState.Normal
                Visible = True
                Height = window_height
                Width = window_width
                Left = window_left
                Top = window_top
                TopMost = True
                WindowState = FormWindowState.Normal
            End If

            ' Both flags are reset on every path that gets this far, so any later Send click from
            ' the restored window works in manual mode with confirmation.
            Auto_Start_Send = 0
            Cancel_Email = 0

        Catch ex As Exception
            Call err("Email Queue Send", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' TopMost is lowered so that the help window can appear in front of this form; the Activated
    ''' handler puts it back once.
    ''' </summary>
    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        If TopMost = True Then
            TopMost = False
            Top_Most_Reactivate = True
        End If
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Tagall_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Tagall.Click
        Dim i_count As Integer
        Try
            i_count = 0
            For c = 0 To (Email_List.RowCount - 1)
                ' Every row with a non-empty status other than Deleted or Error is ticked, so any
                ' status besides those two is tagged. Send still counts only the Ready ones. Rows
                ' already ticked are counted again, so the label shows the number of qualifying
                ' rows.
                If Len(Email_List.Item(1, c).Value) > 0 AndAlso (Email_List.Item(1, c).Value <> "Deleted" And Email_List.Item(1, c).Value <> "Error") Then
                    Email_List.Item(0, c).Value = True
                    i_count += 1
                End If
            Next
            Tag_Amount.Text = "Tagged Amount = " & i_count

        Catch ex As Exception
            Call err("Email Queue Tag All", ex, "", 0)
        End Try

    End Sub

    Private Sub ToolStripButton_UntagAll_Click(sender As Object, e As EventArgs) Handles ToolStripButton_UntagAll.Click

        Try
            ' Every row is cleared, including Deleted rows, whose ticks the delete code has
            ' already removed.
            For c = 0 To (Email_List.RowCount - 1)
                Email_List.Item(0, c).Value = False
            Next
            Tag_Amount.Text = "Tagged Amount = 0"

        Catch ex As Exception
            Call err("Email Queue Untag", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the current Ready or Error email in the Email_Edit dialog through shared variables:
    ''' Email_To_Edit (the file name from column 6), Email_To_Edit_Path (the folder that status
    ''' lives in) and Edit_Mode (1 for Ready, 2 for Error). The Reset_Email_Status and
    ''' Major_Edit_Change flags are then read back from the dialog.
    ''' </summary>
    Private Sub ToolStripButton_Edit_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Edit.Click
        ' Static keeps the value across calls, so the Startup_Background form is shown and hidden
        ' only on the first edit of the session.
        Static Help_Shown As Integer
        Try

            If Email_List.CurrentRow.Index > -1 Then

                If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Deleted" Then
                    MsgBox("Unable to edit a 'Deleted' email", vbInformation + vbOKOnly, Pc)
                    Exit Sub
                End If
                ' A Deleted row has already exited above, so this branch rejects any other status
                ' with a message.
                If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Ready" Or Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Error" Then
                    Email_To_Edit = Email_List.Item(6, Email_List.CurrentRow.Index).Value

                    If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Ready" Then
                        Email_To_Edit_Path = Email_To_Send_Path
                        Edit_Mode = 1
                    End If
                    If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Error" Then
                        Email_To_Edit_Path = Email_Error_Send_Path
                        Edit_Mode = 2
                    End If

                    ' The row can be out of date if the file was moved or removed outside this
                    ' form, so the file is checked before the dialog opens.
                    If IO.File.Exists(Email_To_Edit_Path & Email_To_Edit) = False Then
                        MsgBox("Unable to edit this file as the Queue program is unable to locate it on this computer", vbInformation + vbOKOnly, Pc)
                        Exit Sub
                    Else



                        Call CursorBusy()
                        If Help_Shown = False Then
                            Help_Shown = True
                            Dim help As New Startup_Background
                            help.Show()
                            help.Hide()
                        End If

                        ' Cleared before every edit so that the dialog starts from a known state;
                        ' the dialog decides whether it changes.
                        turned_off_hyper_link = 0 'false' here as need to save or not to determine switch to false
                        Email_Edit.ShowDialog()
                        Call CursorFree()

                        ' The edit dialog asked for the status to be reset: its file goes back
                        ' from the error folder to the send folder, then the row becomes 'Ready'
                        ' and its .Err file is removed.
                        If Reset_Email_Status = True Then
                            If IO.File.Exists(Email_Error_Send_Path & Email_To_Edit) Then
                                IO.File.Move(Email_Error_Send_Path & Email_To_Edit, Email_To_Send_Path & Email_To_Edit)
                            End If
                            Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Ready"

                            Dim Err_File As String
                            ' The .Err file shares the email's base name: the name length minus 4
                            ' is passed to Left1, so "abc.Qml" (7 characters) asks for 3
                            ' characters and gives "abc.Err".
                            Err_File = Left1(Email_To_Edit, Len(Email_To_Edit) - 4) & ".Err"
                            If IO.File.Exists(Email_Error_Send_Path & Err_File) Then
                                IO.File.Delete(Email_Error_Send_Path & Err_File)
                            End If
                        End If

                        ' An edit that the dialog flags as major reloads the whole list instead of
                        ' patching the current row.
                        If Major_Edit_Change = True Then
                            Call ToolStripButton_ReLoad_Click(sender, Dummy)
                        End If

                    End If

                Else
                    MsgBox("Only able to edit emails with the status of 'Ready' and 'Error'", vbInformation + vbOKOnly, Pc)
                End If
            End If

        Catch ex As Exception
            Call err("Email Queue Edit", ex, "", 0)
        End Try
    End Sub

    Private Sub Main_Menu_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

    End Sub

    Private Sub ToolStripButton_Delete_Click(sender As Object, e As EventArgs)
        Dim Email_File As String

        Try
            If Email_List.CurrentRow.Index = -1 Then
                MsgBox("Please select which email that you wish to delete first", vbInformation + vbOKOnly, Pc)
                Exit Sub
            End If
            If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Deleted" Then
                MsgBox("Unable to delete this email as it has already been deleted.", vbInformation + vbOKOnly, Pc)
                Exit Sub
            End If

            Dim Err_File As String
            Email_File = Email_List.Item(6, Email_List.CurrentRow.Index).Value
            If IO.File.Exists(Email_To_Send_Path & Email_File) Then
                IO.File.Delete(Email_To_Send_Path & Email_File)
            End If
            If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                IO.File.Delete(Email_Error_Send_Path & Email_File)
            End If
            Err_File = Left1(Email_File, Len(Email_File) - 4) & ".Err"
            If IO.File.Exists(Email_Error_Send_Path & Err_File) Then
                IO.File.Delete(Email_Error_Send_Path & Err_File)
            End If
            Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Deleted"

        Catch ex As Exception
            Call err("Email Queue Delete", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Delete1, Delete2 and Delete3 map to modes 1, 2 and 3 of Delete_Email: the highlighted row,
    ''' the tagged rows, and all Error rows.
    ''' </summary>
    Private Sub Delete1_Click(sender As Object, e As EventArgs) Handles Delete1.Click
        Call Delete_Email(1)
    End Sub

    Private Sub Delete2_Click(sender As Object, e As EventArgs) Handles Delete2.Click
        Call Delete_Email(2)
    End Sub

    Private Sub Delete3_Click(sender As Object, e As EventArgs) Handles Delete3.Click
        Call Delete_Email(3)
    End Sub

    ''' <summary>
    ''' typ picks both the prompt and the rows affected: 1 the current row, 2 ticked rows, 3 Error
    ''' rows, 4 Ready rows, 5 every row. A value outside 1 to 5 shows no prompt, leaves MsgBoxResult
    ''' at 0 and deletes nothing. For each chosen row the email file is removed from both the send
    ''' and error folders, along with its .Err file, and the row stays in the grid marked Deleted
    ''' and unticked until the next reload.
    ''' </summary>
    Sub Delete_Email(typ As Integer)
        Dim Email_File As String
        Dim MsgBoxResult As Integer

        Try
            If typ = 1 Then MsgBoxResult = MsgBox("Do you wish to delete the highlighted email?", vbYesNo + vbQuestion, Pc)
            If typ = 2 Then MsgBoxResult = MsgBox("Do you wish to delete all the tagged emails?", vbYesNo + vbQuestion, Pc)
            If typ = 3 Then MsgBoxResult = MsgBox("Do you wish to delete all emails with a 'Error' status?", vbYesNo + vbQuestion, Pc)
            If typ = 4 Then MsgBoxResult = MsgBox("Do you wish to delete all emails with a 'Ready' status?", vbYesNo + vbQuestion, Pc)
            If typ = 5 Then MsgBoxResult = MsgBox("Do you wish to delete all emails?", vbYesNo + vbQuestion, Pc)
            ' Only a Yes answer goes on to touch files.
            If MsgBoxResult = vbYes Then

                If typ = 1 Then
                    ' Deleting an already Deleted row is refused, because its files are already
                    ' gone.
                    If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Deleted" Then
                        MsgBox("Unable to delete this email as it has already been deleted.", vbInformation + vbOKOnly, Pc)
                        Exit Sub
                    End If
                    Dim Err_File As String
                    Email_File = Email_List.Item(6, Email_List.CurrentRow.Index).Value
                    If IO.File.Exists(Email_To_Send_Path & Email_File) Then
                        IO.File.Delete(Email_To_Send_Path & Email_File)
                    End If
                    If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                        IO.File.Delete(Email_Error_Send_Path & Email_File)
                    End If
                    Err_File = Left1(Email_File, Len(Email_File) - 4) & ".Err"
                    If IO.File.Exists(Email_Error_Send_Path & Err_File) Then
                        IO.File.Delete(Email_Error_Send_Path & Err_File)
                    End If
                    Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Deleted"
                    Email_List.Item(0, Email_List.CurrentRow.Index).Value = False
                End If

                If typ = 2 Then
                    For c = 0 To (Email_List.RowCount - 1)
                        If Email_List.Item(0, c).Value = True Then
                            Dim Err_File As String
                            Email_File = Email_List.Item(6, c).Value
                            If IO.File.Exists(Email_To_Send_Path & Email_File) Then
                                IO.File.Delete(Email_To_Send_Path & Email_File)
                            End If
                            If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                                IO.File.Delete(Email_Error_Send_Path & Email_File)
                            End If
                            Err_File = Left1(Email_File, Len(Email_File) - 4) & ".Err"
                            If IO.File.Exists(Email_Error_Send_Path & Err_File) Then
                                IO.File.Delete(Email_Error_Send_Path & Err_File)
                            End If
                            ' Clearing the tick means the recount below and any later Send ignore
                            ' this row.
                            Email_List.Item(1, c).Value = "Deleted"
                            Email_List.Item(0, c).Value = False
                        End If
                    Next
                End If

                If typ = 3 Then
                    For c = 0 To (Email_List.RowCount - 1)
                        ' A row's status is read before it is changed, and each row is visited
                        ' once, so rows turned Deleted here are not picked up again in the same
                        ' pass.
                        If Email_List.Item(1, c).Value = "Error" Then
                            Dim Err_File As String
                            Email_File = Email_List.Item(6, c).Value
                            If IO.File.Exists(Email_To_Send_Path & Email_File) Then
                                IO.File.Delete(Email_To_Send_Path & Email_File)
                            End If
                            If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                                IO.File.Delete(Email_Error_Send_Path & Email_File)
                            End If
                            Err_File = Left1(Email_File, Len(Email_File) - 4) & ".Err"
                            If IO.File.Exists(Email_Error_Send_Path & Err_File) Then
                                IO.File.Delete(Email_Error_Send_Path & Err_File)
                            End If
                            Email_List.Item(1, c).Value = "Deleted"
                            Email_List.Item(0, c).Value = False
                        End If
                    Next
                End If

                If typ = 4 Then
                    For c = 0 To (Email_List.RowCount - 1)
                        If Email_List.Item(1, c).Value = "Ready" Then
                            Dim Err_File As String
                            Email_File = Email_List.Item(6, c).Value

                            If IO.File.Exists(Email_To_Send_Path & Email_File) Then
                                IO.File.Delete(Email_To_Send_Path & Email_File)
                            End If

                            If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                                IO.File.Delete(Email_Error_Send_Path & Email_File)
                            End If
                            Err_File = Left1(Email_File, Len(Email_File) - 4) & ".Err"
                            If IO.File.Exists(Email_Error_Send_Path & Err_File) Then
                                IO.File.Delete(Email_Error_Send_Path & Err_File)
                            End If
                            Email_List.Item(1, c).Value = "Deleted"
                            Email_List.Item(0, c).Value = False
                        End If
                    Next
                End If

                ' Mode 5 ignores status, so rows already marked Deleted have their (already
                ' removed) files checked again; the existence tests make this harmless.
                If typ = 5 Then
                    For c = 0 To (Email_List.RowCount - 1)
                        Dim Err_File As String
                        Email_File = Email_List.Item(6, c).Value
                        If IO.File.Exists(Email_To_Send_Path & Email_File) Then
                            IO.File.Delete(Email_To_Send_Path & Email_File)
                        End If
                        If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                            IO.File.Delete(Email_Error_Send_Path & Email_File)
                        End If
                        Err_File = Left1(Email_File, Len(Email_File) - 4) & ".Err"
                        If IO.File.Exists(Email_Error_Send_Path & Err_File) Then
                            IO.File.Delete(Email_Error_Send_Path & Err_File)
                        End If
                        Email_List.Item(1, c).Value = "Deleted"
                        Email_List.Item(0, c).Value = False
                    Next
                End If

                ' i_counter is declared inside this If block, so every call starts its count at
                ' zero. The label is rebuilt from the grid rather than from Email_Count.
                Dim i_counter As Integer

                For c = 0 To (Email_List.RowCount - 1)
                    If Email_List.Item(0, c).Value = True Then
                        i_counter += 1
                    End If
                Next
                Tag_Amount.Text = "Tagged Amount = " & i_counter
            End If

            ' The current row may just have changed status, so the Ready button is re-evaluated
            ' for it.
            If Email_List.CurrentRow.Index > -1 Then Call fix_Ready_Enabled(Email_List.CurrentRow.Index)

        Catch ex As Exception
            Call err("Email Queue Delete 2", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every Ready row (mode 4).
    ''' </summary>
    Private Sub DeleteAllEmailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllEmailsToolStripMenuItem.Click
        Call Delete_Email(4)
    End Sub

    ''' <summary>
    ''' Deletes every row whatever its status (mode 5).
    ''' </summary>
    Private Sub DeleteAllEmailsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DeleteAllEmailsToolStripMenuItem1.Click
        Call Delete_Email(5)
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' The Ready action only makes sense for Error rows, so the button is enabled for those alone.
    ''' An index of -1 leaves it as it is.
    ''' </summary>
    Sub fix_Ready_Enabled(pos As Integer)
        If pos > -1 Then
            If Email_List.Item(1, pos).Value = "Error" Then
                ToolStripDropDownButton1_Ready.Enabled = True
            Else
                ToolStripDropDownButton1_Ready.Enabled = False
            End If
        End If
    End Sub

    Private Sub Email_List_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Email_List.RowEnter
        ' Errors are ignored because the grid can raise RowEnter while it is being rebound, before
        ' the column the check reads exists.
        On Error Resume Next
        Dim XX As Integer
        XX = e.RowIndex()
        Call fix_Ready_Enabled(XX)

    End Sub

    Private Sub ToolStripDropDownButton1_Ready_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1_Ready.Click

    End Sub

    Private Sub MakeHighlightedSmsAReadyStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MakeHighlightedSmsAReadyStatusToolStripMenuItem.Click
        Dim Email_File As String
        On Error Resume Next
        If Email_List.CurrentRow.Index > -1 Then
            If Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Error" Then
                Email_To_Edit = Email_List.Item(6, Email_List.CurrentRow.Index).Value
                ' The row shows 'Ready' once its file has left the error folder for the send
                ' folder, and then its .Err file is deleted.

                If IO.File.Exists(Email_Error_Send_Path & Email_To_Edit) Then
                    IO.File.Move(Email_Error_Send_Path & Email_To_Edit, Email_To_Send_Path & Email_To_Edit)
                End If
                ' With On Error Resume Next a failed Move is silent, so the source file is checked
                ' again: if it is still in the error folder the row stays Error and the .Err file
                ' is kept.
                If IO.File.Exists(Email_Error_Send_Path & Email_To_Edit) Then Exit Sub
                Email_List.Item(1, Email_List.CurrentRow.Index).Value = "Ready"

                Email_File = Left1(Email_To_Edit, Len(Email_To_Edit) - 4) & ".Err"
                If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                    IO.File.Delete(Email_Error_Send_Path & Email_File)
                End If
                ' The row is now Ready, which fix_Ready_Enabled would also disable the button for.
                ToolStripDropDownButton1_Ready.Enabled = False
            End If
        End If

    End Sub

    Private Sub ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem.Click
        On Error Resume Next


        Dim Email_File As String
        ' Works through every Error row in the same way as the single-row action. A row whose file
        ' could not be moved is skipped and keeps its Error status, while the other rows still
        ' move.
        For i = 0 To (Email_List.RowCount - 1)

            If Email_List.Item(1, i).Value = "Error" Then

                Email_To_Edit = Email_List.Item(6, i).Value
                If IO.File.Exists(Email_Error_Send_Path & Email_To_Edit) Then
                    IO.File.Move(Email_Error_Send_Path & Email_To_Edit, Email_To_Send_Path & Email_To_Edit)
                End If
                If IO.File.Exists(Email_Error_Send_Path & Email_To_Edit) Then Continue For
                Email_List.Item(1, i).Value = "Ready"
                Email_File = Left1(Email_To_Edit, Len(Email_To_Edit) - 4) & ".Err"
                If IO.File.Exists(Email_Error_Send_Path & Email_File) Then
                    IO.File.Delete(Email_Error_Send_Path & Email_File)
                End If
                ToolStripDropDownButton1_Ready.Enabled = False
            End If
        Next

    End Sub

    Private Sub ToolStripDropDownDelete_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownDelete.Click

    End Sub

    Private Sub ToolStripButton_test_Click(sender As Object, e As EventArgs) Handles ToolStripButton_test.Click
        ' Sends a test message through the shared Email_Test module and leaves the queue rows
        ' unchanged.
        Call Email_Test.Global_Test_Email()
    End Sub


End Class
