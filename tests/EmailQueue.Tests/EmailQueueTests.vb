' Tests of 006 Email Queue through its own forms and modules: a user's jobs, and the status rules.
Imports SOLTEREL_Email_Queue

Public Class EmailQueueTests

    <Fact>
    Public Sub Lists_the_queued_emails_with_their_status()
        Using q As New QueueFolder(25)
        q.AddEmail(q.SendFolder, "00001.Qml", "Roster for Sunday", "Hello", "Joe Smith <joe@example.org>")
        q.AddEmail(q.ErrorFolder, "00002.Qml", "Failed one", "Hello", "ann@example.org")
        OnUiThread(Sub()
                       Using d As New Dialogs
                           Dim menu = StartMainMenu()
                           Assert.Equal({"Ready", "Error"}, Column(menu, 1))
                           Assert.Equal({"Roster for Sunday", "Failed one"}, Column(menu, 3))
                           Assert.Equal({"Joe Smith <joe@example.org>", "ann@example.org"}, Column(menu, 5))
                           Assert.Equal({"00001.Qml", "00002.Qml"}, Column(menu, 6))
                           Assert.Equal("Tagged Amount = 1", menu.Tag_Amount.Text)
                           Assert.Empty(d.Errors)
                       End Using
                   End Sub)
        End Using
    End Sub
    <Fact>
    Public Sub Tags_and_untags_all()
        Using q As New QueueFolder(25)
            q.AddEmail(q.SendFolder, "00001.Qml", "One", "Hello", "joe@example.org")
            q.AddEmail(q.SendFolder, "00002.Qml", "Two", "Hello", "joe@example.org")
            q.AddEmail(q.ErrorFolder, "00003.Qml", "Three", "Hello", "joe@example.org")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               menu.ToolStripButton_UntagAll.PerformClick()
                               Assert.Equal({"False", "False", "False"}, Column(menu, 0))
                               Assert.Equal("Tagged Amount = 0", menu.Tag_Amount.Text)
                               menu.ToolStripButton_Tagall.PerformClick()
                               Assert.Equal({"True", "True", "False"}, Column(menu, 0))
                               Assert.Equal("Tagged Amount = 2", menu.Tag_Amount.Text)
                           End Using
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Deletes_the_highlighted_email_and_then_all()
        Using q As New QueueFolder(25)
            q.AddEmail(q.SendFolder, "00001.Qml", "One", "Hello", "joe@example.org")
            q.AddEmail(q.SendFolder, "00002.Qml", "Two", "Hello", "joe@example.org")
            q.AddEmail(q.ErrorFolder, "00003.Qml", "Three", "Hello", "joe@example.org")
            File.WriteAllText(IO.Path.Combine(q.ErrorFolder, "00003.Err"), "failed")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               Grid(menu).CurrentCell = Grid(menu).Item(1, 1)
                               menu.Delete1.PerformClick()
                               Assert.Equal({"Ready", "Deleted", "Error"}, Column(menu, 1))
                               Assert.Equal({"00001.Qml"}, Directory.GetFiles(q.SendFolder).Select(Function(f) IO.Path.GetFileName(f)))
                               menu.DeleteAllEmailsToolStripMenuItem1.PerformClick()
                               Assert.Equal({"Deleted", "Deleted", "Deleted"}, Column(menu, 1))
                               Assert.Empty(Directory.GetFiles(q.SendFolder))
                               Assert.Empty(Directory.GetFiles(q.ErrorFolder))
                               Assert.Equal("Tagged Amount = 0", menu.Tag_Amount.Text)
                           End Using
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Makes_the_highlighted_email_and_all_error_emails_ready_again()
        Using q As New QueueFolder(25)
            q.AddEmail(q.ErrorFolder, "00001.Qml", "One", "Hello", "joe@example.org")
            q.AddEmail(q.ErrorFolder, "00002.Qml", "Two", "Hello", "joe@example.org")
            q.AddEmail(q.ErrorFolder, "00003.Qml", "Three", "Hello", "joe@example.org")
            File.WriteAllText(IO.Path.Combine(q.ErrorFolder, "00002.Err"), "failed")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               Grid(menu).CurrentCell = Grid(menu).Item(1, 1)
                               menu.MakeHighlightedSmsAReadyStatusToolStripMenuItem.PerformClick()
                               Assert.Equal({"Error", "Ready", "Error"}, Column(menu, 1))
                               Assert.Equal({"00002.Qml"}, Directory.GetFiles(q.SendFolder).Select(Function(f) IO.Path.GetFileName(f)))
                               Assert.False(File.Exists(IO.Path.Combine(q.ErrorFolder, "00002.Err")))
                               menu.ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem.PerformClick()
                               Assert.Equal({"Ready", "Ready", "Ready"}, Column(menu, 1))
                               Assert.Equal(3, Directory.GetFiles(q.SendFolder).Length)
                               Assert.Empty(Directory.GetFiles(q.ErrorFolder))
                           End Using
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Edits_a_queued_email_and_saves_it_back()
        Dim database = QueueFolder.FamilyDatabase()
        Using q As New QueueFolder(25, database)
            Dim file = q.AddEmail(q.SendFolder, "00001.Qml", "Roster", "Please come at <a href=""http://example.org/r"">nine</a>.", "Joe Smith <joe@example.org>")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               ' The recipients: Add picks Ann Lee's business address from the church's database as a Cc.
                               d.OnShown("Email_Edit_Names_Add", Sub(f)
                                                                     Dim add = CType(f, Email_Edit_Names_Add)
                                                                     Assert.Equal("Lee Ann", add.Available_Names.Text)
                                                                     add.Email_address.SelectedIndex = 1
                                                                     add.RadioButton3.Checked = True
                                                                     add.Button2.PerformClick()
                                                                     If Not add.IsDisposed Then add.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                                                 End Sub)
                               d.OnShown("Email_Edit_Names", Sub(f)
                                                                 Dim names = CType(f, Email_Edit_Names)
                                                                 names.Button2.PerformClick()
                                                                 names.btn_close.PerformClick()
                                                                 If Not names.IsDisposed Then names.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                                             End Sub)
                               d.OnShown("Email_Edit", Sub(f)
                                                           Dim edit = CType(f, Email_Edit)
                                                           Assert.Equal("Roster", edit.Subject.Text)
                                                           Assert.Contains("joe@example.org", edit.Label_To.Text)
                                                           Assert.Equal("Please come at nine.", edit.Email_Text.Text)
                                                           edit.Subject.Text = "Roster changed"
                                                           edit.Email_Text.Select(edit.Email_Text.TextLength, 0)
                                                           edit.Email_Text.SelectedText = " Bring a friend."
                                                           edit.ToolStripButton1_recipient.PerformClick()
                                                           Assert.Contains("ann@work.example", edit.label_cc.Text)
                                                           edit.ToolStripButton_Save.PerformClick()
                                                           edit.Close()
                                                       End Sub)
                               menu.ToolStripButton_Edit.PerformClick()
                               Assert.Equal({"Roster changed"}, Column(menu, 3))
                               Assert.Empty(d.Errors)
                           End Using
                       End Sub)
            Dim saved As New MailBee.Mime.MailMessage
            saved.LoadMessage(file)
            Assert.Equal("Roster changed", saved.Subject)
            Assert.Equal("Joe Smith <joe@example.org>", saved.To.AsString)
            Assert.Equal("Ann Lee <ann@work.example>", saved.Cc.AsString)
            Assert.Contains("Please come at <a href=""http://example.org/r"">nine</a>. Bring a friend.", saved.BodyHtmlText)
        End Using
        IO.File.Delete(database)
    End Sub

    <Fact>
    Public Sub Closing_an_edited_email_without_a_subject_keeps_the_editor_open_until_it_is_saved()
        Using q As New QueueFolder(25)
            Dim file = q.AddEmail(q.SendFolder, "00001.Qml", "Roster", "Hello", "joe@example.org")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               d.OnShown("Email_Edit", Sub(f)
                                                           Dim edit = CType(f, Email_Edit)
                                                           edit.Subject.Text = ""
                                                           edit.ToolStripButton_Cancel.PerformClick() ' Yes to saving, refused for the subject
                                                           Assert.Contains(d.Messages, Function(m) m.Contains("Please enter the 'Subject'"))
                                                           Assert.Equal(DialogResult.None, edit.DialogResult)
                                                           edit.Subject.Text = "Roster changed"
                                                           edit.ToolStripButton_Cancel.PerformClick()
                                                       End Sub)
                               menu.ToolStripButton_Edit.PerformClick()
                               Assert.Equal({"Roster changed"}, Column(menu, 3))
                               DefaultForm(Of Email_Edit)().Dispose() ' on this thread: its finalizer would dispose it when the display is gone
                           End Using
                       End Sub)
            Dim saved As New MailBee.Mime.MailMessage
            saved.LoadMessage(file)
            Assert.Equal("Roster changed", saved.Subject)
        End Using
    End Sub

    <Fact>
    Public Sub Text_background_colour_colours_behind_the_selected_text_and_not_the_text()
        Using q As New QueueFolder(25)
            q.AddEmail(q.SendFolder, "00001.Qml", "Roster", "Please come", "joe@example.org")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               d.OnShown("DialogForm", Sub(f) ' Mono's colour dialog: the yellow base colour clicked, then OK
                                                           Dim all As New List(Of Control) From {f}
                                                           For i = 0 To Integer.MaxValue
                                                               If i = all.Count Then Exit For
                                                               all.AddRange(all(i).Controls.Cast(Of Control))
                                                           Next
                                                           Dim yellow = all.First(Function(c) c.GetType().Name = "SmallColorControl" AndAlso CType(c.GetType().GetProperty("InternalColor").GetValue(c), Drawing.Color).ToArgb() = Drawing.Color.Yellow.ToArgb())
                                                           GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(yellow, {EventArgs.Empty})
                                                           all.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                                       End Sub)
                               d.OnShown("Email_Edit", Sub(f)
                                                           Dim edit = CType(f, Email_Edit)
                                                           edit.Email_Text.Select(0, 6)
                                                           edit.TextBackgroundColourToolStripMenuItem.PerformClick()
                                                           Assert.Equal(Drawing.Color.Yellow.ToArgb(), edit.Email_Text.Selection.TextBackColor.ToArgb())
                                                           Assert.Equal(Drawing.Color.Black.ToArgb(), edit.Email_Text.Selection.ForeColor.ToArgb())
                                                           edit.ToolStripButton_Cancel.PerformClick()
                                                       End Sub)
                               menu.ToolStripButton_Edit.PerformClick()
                               DefaultForm(Of Email_Edit)().Dispose() ' on this thread: its finalizer would dispose it when the display is gone
                           End Using
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub An_error_email_whose_move_fails_stays_an_error()
        Using q As New QueueFolder(25)
            q.AddEmail(q.SendFolder, "00001.Qml", "Queued since", "Hello", "joe@example.org")
            q.AddEmail(q.ErrorFolder, "00001.Qml", "Failed one", "Hello", "ann@example.org")
            File.WriteAllText(IO.Path.Combine(q.ErrorFolder, "00001.Err"), "failed")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               Grid(menu).CurrentCell = Grid(menu).Item(1, 1)
                               menu.MakeHighlightedSmsAReadyStatusToolStripMenuItem.PerformClick()
                               menu.ChangeAllErrorStatusMessagesToReadyStatusToolStripMenuItem.PerformClick()
                               Assert.Equal({"Ready", "Error"}, Column(menu, 1))
                           End Using
                       End Sub)
            Assert.True(File.Exists(IO.Path.Combine(q.ErrorFolder, "00001.Err")))
        End Using
    End Sub

    <Fact>
    Public Sub Sends_the_tagged_queue_to_the_server()
        Using smtp As New SmtpListener, q As New QueueFolder(smtp.Port)
            q.AddEmail(q.SendFolder, "00001.Qml", "Roster", "See you on Sunday", "Joe Smith <joe@example.org>", "ann@example.org")
            q.AddEmail(q.SendFolder, "00002.Qml", "Not tagged", "Later", "bob@example.org")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               Grid(menu).CurrentCell = Grid(menu).Item(0, 1)
                               Grid(menu).Item(0, 1).Value = False
                               menu.ToolStripButton_Send.PerformClick()
                               Assert.Contains(d.Messages, Function(m) m.Contains("Success - All Emails have been sent"))
                               Assert.Equal({"Not tagged"}, Column(menu, 3))
                               Assert.Empty(d.Errors)
                           End Using
                       End Sub)
            Assert.Equal({"joe@example.org", "ann@example.org"}, smtp.Recipients)
            Assert.Single(smtp.Messages)
            Assert.Contains("See you on Sunday", smtp.Messages(0))
            Assert.Contains("Subject: Roster", smtp.Messages(0))
            Assert.Equal({"00002.Qml"}, Directory.GetFiles(q.SendFolder).Select(Function(f) IO.Path.GetFileName(f)))
        End Using
    End Sub

    <Fact>
    Public Sub A_failed_send_is_logged_and_shown_in_the_error_report()
        Using smtp As New SmtpListener With {.Reject = True}, q As New QueueFolder(smtp.Port)
            q.AddEmail(q.SendFolder, "00001.Qml", "Roster", "See you on Sunday", "joe@example.org")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               menu.ToolStripButton_Send.PerformClick()
                               Assert.Contains(d.Messages, Function(m) m.Contains("1 Email failed to be sent"))
                               Assert.Equal({"Error"}, Column(menu, 1))
                               Dim report As String = Nothing
                               d.OnShown("Email_Edit_Error_Report", Sub(f)
                                                                        report = CType(f, Email_Edit_Error_Report).RichTextBox1.Text
                                                                        f.Close()
                                                                    End Sub)
                               d.OnShown("Email_Edit", Sub(f) f.Close())
                               menu.ToolStripButton_Edit.PerformClick()
                               Assert.Contains("This email was unable to be sent.", report)
                               Assert.Contains("550", report)
                           End Using
                       End Sub)
            Assert.True(File.Exists(IO.Path.Combine(q.ErrorFolder, "00001.Qml")))
            Assert.Contains("550", File.ReadAllText(Directory.GetFiles(q.FailedLog).Single()))
        End Using
    End Sub

    <Fact>
    Public Sub The_test_button_sends_a_test_email()
        Using smtp As New SmtpListener, q As New QueueFolder(smtp.Port)
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               menu.ToolStripButton_test.PerformClick()
                               Assert.Contains(d.Messages, Function(m) m.Contains("successfully been sent"))
                           End Using
                       End Sub)
            Assert.Equal({"queue@example.org"}, smtp.Recipients)
            Assert.Contains("Test Email From Pastoral Care 14", smtp.Messages.Single())
        End Using
    End Sub

    <Fact>
    Public Sub Status_rules_only_ready_emails_are_tagged_and_sent_and_deleted_ones_are_not_edited()
        Using smtp As New SmtpListener, q As New QueueFolder(smtp.Port)
            q.AddEmail(q.SendFolder, "00001.Qml", "Ready one", "Hello", "joe@example.org")
            q.AddEmail(q.ErrorFolder, "00002.Qml", "Error one", "Hello", "ann@example.org")
            OnUiThread(Sub()
                           Using d As New Dialogs
                               Dim menu = StartMainMenu()
                               Dim g = Grid(menu)
                               g.CurrentCell = g.Item(0, 1)
                               Assert.True(menu.ToolStripDropDownButton1_Ready.Enabled)
                               menu.GetType().GetMethod("Email_List_CellContentClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                                   Invoke(menu, {g, New DataGridViewCellEventArgs(0, 1)})
                               Assert.Contains(d.Messages, Function(m) m.Contains("only tag emails with a 'Ready' status"))
                               Assert.Equal({"True", "False"}, Column(menu, 0))
                               ' A tick forced onto the error row is still not sent.
                               g.Item(0, 1).Value = True
                               menu.ToolStripButton_Send.PerformClick()
                               Assert.Equal({"joe@example.org"}, smtp.Recipients)
                               Assert.Equal({"Error"}, Column(menu, 1))
                               g.CurrentCell = g.Item(1, 0)
                               menu.Delete1.PerformClick()
                               menu.ToolStripButton_Edit.PerformClick()
                               Assert.Contains(d.Messages, Function(m) m.Contains("Unable to edit a 'Deleted' email"))
                               Assert.False(menu.ToolStripDropDownButton1_Ready.Enabled)
                           End Using
                       End Sub)
        End Using
    End Sub
End Class
