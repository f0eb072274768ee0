' One test a job of 004 RalvoZo, each through the program's own windows as its menus open them.
Imports RalvoZo

Public Class Job_Tests
    Implements IDisposable
    Private ReadOnly Boxes As Dialogs

    Public Sub New()
        Boxes = New Dialogs()
        Program.Start()
        File.WriteAllLines(Data_File("C_Contacts.dat"), {"0,-1,-1,Ann,Lee,,0412 345 678,ann@example.org,Spare3,Spare3,Spare3",
                                                          "0,0,0,Bob,Ray,,0499000111,bob@example.org,Spare3,Spare3,Spare3"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) Not TypeOf x Is Main_Menu AndAlso x.Visible).ToList()
            f.Close()
        Next
        Pump()
        Boxes.Dispose()
        Assert.DoesNotContain(Boxes.Messages, Function(m) m.StartsWith("STRANDED")) ' a dialog that left the window under it disabled
    End Sub

    ''' <summary>Clicks a main menu button and gives back the window it opens.</summary>
    Private Function Open(Of T As Form)(button As String) As T
        Ctl(Of ToolStripButton)(Program.Main_Menu, button).PerformClick()
        Pump(40)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    <Fact>
    Public Sub Email_with_attachment_goes_to_the_SMTP_listener_and_into_the_history()
        Dim attachment = Path.Combine(Data, "notice.txt")
        File.WriteAllText(attachment, "Working bee on Saturday")
        Dim menu = Open(Of Email_Main_Menu)("ToolStripButton1_email")
        Ctl(Of TextBox)(menu, "Subject").Text = "Working bee"
        Ctl(Of TXTextControl.TextControl)(menu, "Email_Text").Text = "Dear [Given], see the notice."
        Ctl(Of ListBox)(DefaultForm("Email_Attachment"), "Attachment_list").Items.Add(attachment)
        Ctl(Of ToolStripButton)(menu, "ToolStripButton_Send").PerformClick()
        Pump_Until(Function() Boxes.Messages.Contains("Success - Emails have been sent"))

        Dim sent = Smtp.Received.Last()
        Assert.Equal({"ann@example.org"}, sent.To)
        Assert.Equal(CStr(G("Email_Address_D")), sent.From)
        Assert.Contains("Subject: Working bee", sent.Data)
        ' As a mail reader takes it apart: the text and the attached file.
        Dim mail = MimeKit.MimeMessage.Load(New MemoryStream(Text.Encoding.UTF8.GetBytes(sent.Data)))
        Assert.Contains("Dear Ann, see the notice.", mail.TextBody)
        Assert.Contains("Dear Ann, see the notice.", mail.HtmlBody)
        Dim part = CType(mail.Attachments.Single(), MimeKit.MimePart)
        Assert.Equal("notice.txt", part.FileName)
        Using content As New MemoryStream
            part.Content.DecodeTo(content)
            Assert.Equal("Working bee on Saturday", Text.Encoding.UTF8.GetString(content.ToArray()))
        End Using
        Assert.Contains("Success - Emails have been sent", Boxes.Messages)
        Assert.Equal("1", File.ReadAllText(G("History_path") & "Email_History_pos.dat").Trim())
        Dim history As New Email_History
        history.Show()
        Pump()
        Assert.Equal(1, Ctl(Of ListBox)(history, "Email_list").Items.Count)
        Assert.Contains("ann@example.org", Ctl(Of TXTextControl.TextControl)(history, "Email_Text").Text)
        ' Deleted, the record is gone when the history opens again, which then says it has none.
        Ctl(Of Button)(history, "Btn_Delete").PerformClick()
        Ctl(Of Button)(history, "Btn_Close").PerformClick()
        Dim reopened As New Email_History
        reopened.Show()
        Pump()
        Assert.DoesNotContain(Boxes.Messages, Function(m) m.StartsWith("Error in"))
        Assert.Contains("Currently no records exist of Email messages being sent from this program", Boxes.Messages)
    End Sub

    <Fact>
    Public Sub Sms_goes_to_the_gateway_with_the_balance_read_first_and_into_the_history()
        Dim menu = Open(Of SMS_Main_Menu)("ToolStripButton_Sms")
        Assert.True(Pump_Until(Function() CSng(G("Sms_Credit_Available")) = 5.0F))
        Pump()
        Assert.True(menu.Enabled) ' the balance window gone, the SMS window takes clicks again
        Ctl(Of CheckBox)(menu, "Include_Lists").Checked = False
        Ctl(Of TXTextControl.TextControl)(menu, "Sms_Text").Text = "Hi [Given], choir at 7"
        Run(menu, "Create_Sms_Now")
        Pump()

        Dim sent = File.ReadAllLines(Path.Combine(Data, "gateway", "sent.txt")).Last().Split(ControlChars.Tab)
        Assert.Equal({"church", "0400000000", "0412345678", "", "Hi Ann, choir at 7"}, sent.Skip(1))
        Assert.Contains("SMS messages have been sent", Boxes.Messages)
        Assert.Equal(4.9D, Decimal.Parse(Post("credit-api.php", "user=church&password=secret").Split(";"c)(0).Substring(8), Globalization.CultureInfo.InvariantCulture) + 0.1D * (CInt(sent(0)) - 1))
        Dim history As New Sms_History
        history.Show()
        Pump()
        Assert.Equal(1, Ctl(Of ListBox)(history, "Sms_list").Items.Count)
        Assert.Contains("Hi [Given], choir at 7", Ctl(Of TXTextControl.TextControl)(history, "Sms_Text").Text)
    End Sub

    <Fact>
    Public Sub Sms_deleted_from_the_history_is_no_longer_listed()
        Dim menu = Open(Of SMS_Main_Menu)("ToolStripButton_Sms")
        Pump_Until(Function() Ctl(Of Label)(menu, "connection_established").Visible)
        Ctl(Of CheckBox)(menu, "Include_Lists").Checked = False
        Ctl(Of TXTextControl.TextControl)(menu, "Sms_Text").Text = "Roster changed"
        Run(menu, "Create_Sms_Now")
        Dim history As New Sms_History
        history.Show()
        Pump()
        Dim listed = Ctl(Of ListBox)(history, "Sms_list").Items.Count
        Ctl(Of Button)(history, "Btn_Delete").PerformClick()
        Ctl(Of Button)(history, "Btn_Close").PerformClick()
        history = New Sms_History
        history.Show()
        Pump()
        Assert.Equal(listed - 1, Ctl(Of ListBox)(history, "Sms_list").Items.Count)
        Assert.DoesNotContain(Boxes.Messages, Function(m) m.StartsWith("Error in"))
    End Sub

    <Fact>
    Public Sub Empty_recipient_or_message_is_refused()
        Dim sent_file = Path.Combine(Data, "gateway", "sent.txt")
        Dim emails = Smtp.Received.Count, smses = If(File.Exists(sent_file), File.ReadAllLines(sent_file).Length, 0)
        Dim email = Open(Of Email_Main_Menu)("ToolStripButton1_email")
        Ctl(Of DataGridView)(email, "Contact_list").Rows(0).Cells(0).Value = False
        Ctl(Of TextBox)(email, "Subject").Text = "Nobody"
        Ctl(Of TXTextControl.TextControl)(email, "Email_Text").Text = "Text"
        Ctl(Of ToolStripButton)(email, "ToolStripButton_Send").PerformClick()
        Assert.Contains("Currently nobody has been selected to receive this email.", Boxes.Messages)
        email.Close()
        Pump()
        Dim sms = Open(Of SMS_Main_Menu)("ToolStripButton_Sms")
        Pump_Until(Function() Ctl(Of Label)(sms, "connection_established").Visible)
        Ctl(Of TXTextControl.TextControl)(sms, "Sms_Text").Text = "   "
        Run(sms, "Create_Sms_Now")
        Assert.Contains("Currently no SMS messages have been entered to send", Boxes.Messages)
        Assert.Equal(emails, Smtp.Received.Count)
        Assert.Equal(smses, If(File.Exists(sent_file), File.ReadAllLines(sent_file).Length, 0))
    End Sub

    <Fact>
    Public Sub Contacts_added_edited_and_tagged_are_saved()
        Boxes.Answers("Contact") = Sub(f)
                                       Dim grid = Ctl(Of DataGridView)(f, "Contact_list")
                                       Ctl(Of ToolStripButton)(f, "ToolStripButton_New").PerformClick()
                                       grid.EndEdit()
                                       Dim row = grid.Rows(grid.Rows.Count - 1)
                                       row.Cells(3).Value = "Cal" : row.Cells(4).Value = "Moss"
                                       row.Cells(6).Value = "0411222333" : row.Cells(7).Value = "cal@example.org"
                                       row.Cells(1).Value = True : row.Cells(2).Value = True
                                       grid.Rows(1).Cells(6).Value = "0499000222"
                                       Ctl(Of ToolStripButton)(f, "ToolStripButton_Close").PerformClick()
                                       If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                   End Sub
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton1_Contacts").PerformClick()
        Dim lines = File.ReadAllLines(Data_File("C_Contacts.dat"))
        Assert.Equal(3, lines.Length)
        Assert.Equal("0,0,0,Bob,Ray,,0499000222,bob@example.org,Spare3,Spare3,Spare3", lines(1))
        Assert.Equal("0,-1,-1,Cal,Moss,,0411222333,cal@example.org,Spare3,Spare3,Spare3", lines(2))
        ' Opened again, the window shows the Mobile and Email ticks as saved.
        Dim ticks As List(Of String) = Nothing
        Boxes.Answers("Contact") = Sub(f)
                                       ticks = Ctl(Of DataGridView)(f, "Contact_list").Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).FormattedValue) & "," & CStr(r.Cells(2).FormattedValue)).ToList()
                                       Ctl(Of ToolStripButton)(f, "ToolStripButton_Close").PerformClick()
                                       If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                   End Sub
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton1_Contacts").PerformClick()
        Assert.Equal({"True,True", "False,False", "True,True"}, ticks)
    End Sub

    <Fact>
    Public Sub Password_set_is_asked_for_at_start_and_can_be_turned_off()
        Boxes.Answers("Password") = Sub(f)
                                        Ctl(Of RadioButton)(f, "p_on").Checked = True
                                        Ctl(Of TextBox)(f, "Text_in").Text = "Grace"
                                        Ctl(Of Button)(f, "btn_Cancel").PerformClick() ' its Close
                                        If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                    End Sub
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton_Security").PerformClick()
        Dim screen = CStr(G("local_setting_path")) & "C_Screen.dat"
        Assert.Equal("Grace", File.ReadAllLines(screen)(0))
        Dim asked As Boolean
        Boxes.Answers("Password_Pass_entry") = Sub(f)
                                                   asked = True
                                                   Ctl(Of TextBox)(f, "pass").Text = "grace"
                                                   Ctl(Of Button)(f, "btn_ok").PerformClick()
                                                   If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                               End Sub
        SetG("pass1", 0)
        App.GetType("RalvoZo.Startup_Shutdown").GetMethod("Load_In_General_Setups").Invoke(Nothing, Nothing)
        Assert.True(asked)
        Assert.Equal(-1, CInt(G("pass1")))
        Boxes.Answers("Password") = Sub(f)
                                        Ctl(Of RadioButton)(f, "p_off").Checked = True
                                        Ctl(Of Button)(f, "btn_Cancel").PerformClick() ' its Close
                                        If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                    End Sub
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton_Security").PerformClick()
        Assert.False(File.Exists(screen))
        Assert.Equal(0, CInt(G("Password_active")))
    End Sub

    <Fact>
    Public Sub Word_added_to_the_user_dictionary_is_saved_at_shut_down()
        Dim menu = Open(Of Email_Main_Menu)("ToolStripButton1_email")
        Dim listed As String() = Nothing
        Boxes.Answers("Spelling_User_Edit") = Sub(f)
                                                  Ctl(Of TextBox)(f, "tbNewWord").Text = "Mattins"
                                                  Ctl(Of Button)(f, "Btn_Add").PerformClick()
                                                  listed = Ctl(Of ListBox)(f, "lbCustomWords").Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
                                                  Ctl(Of Button)(f, "Btn_Close").PerformClick()
                                                  If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                              End Sub
        Ctl(Of ToolStripMenuItem)(menu, "EditUserDictionaryToolStripMenuItem").PerformClick()
        Assert.Contains("Mattins", listed)
        App.GetType("RalvoZo.Startup_Shutdown").GetMethod("shut_down").Invoke(Nothing, Nothing)
        Assert.Contains("Mattins", File.ReadAllLines(CStr(G("local_setting_path")) & "Dictionary/User_Dictionary.txd"))
    End Sub

    ''' <summary>A list file as the church office exports it: fixed records of tag, family flag, type, given, surname, number.</summary>
    Structure List_Record
        Dim tag As Integer
        Dim family_group As Integer
        <VBFixedString(20)> Dim E_type As String
        <VBFixedString(30)> Dim E_Name As String
        <VBFixedString(30)> Dim E_Surname As String
        <VBFixedString(80)> Dim E_Data As String
    End Structure

    <Fact>
    Public Sub Import_file_installs_its_lists_for_the_SMS_window()
        Dim source = Path.Combine(Data, "export")
        Directory.CreateDirectory(source)
        File.WriteAllText(Path.Combine(source, "RALVOZO_EXPORT.DAT"), "export")
        Dim record As New List_Record With {.tag = -1, .E_type = "Mobile", .E_Name = "Dee", .E_Surname = "Finn", .E_Data = "0422333444"}
        FileOpen(1, Path.Combine(source, "Youth.sms"), OpenMode.Random, OpenAccess.Write, , Len(record))
        FilePut(1, record, 1)
        FileClose(1)
        Dim zip = Path.Combine(Data, "import.zip")
        IO.Compression.ZipFile.CreateFromDirectory(source, zip)
        ' The import button's own steps after its file chooser: check the package, unpack it, let Import_load install it.
        Assert.Equal(0, Program.Main_Menu.Test_Zip(zip))
        IO.Compression.ZipFile.ExtractToDirectory(zip, CStr(G("upload_path")).Replace("\", "/"))
        Boxes.Answers("Import_load") = Sub(f)
                                           Ctl(Of Button)(f, "btn_load").PerformClick()
                                           If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                       End Sub
        DefaultForm("Import_load").ShowDialog()
        Assert.Equal(-1, CInt(G("pass1")))
        Run(Program.Main_Menu, "Load_lists")
        Assert.True(File.Exists(CStr(G("lists_path")) & "Youth.sms"))
        Dim lists = Ctl(Of ListBox)(Program.Main_Menu, "Sms_List")
        lists.SelectedIndex = lists.Items.Cast(Of Object).ToList().FindIndex(Function(o) o.ToString() = "Youth")
        Dim sms = Open(Of SMS_Main_Menu)("ToolStripButton_Sms")
        Dim row = Ctl(Of DataGridView)(sms, "Group_List").Rows(0)
        Assert.Equal({"Finn", "Dee", "0422333444"}, {row.Cells(1).Value, row.Cells(2).Value, row.Cells(4).Value})
    End Sub

    <Fact>
    Public Sub Family_list_shows_its_family_row_and_its_people()
        ' A family's list as the church office exports it: the family row's given name is blank, all spaces.
        Dim family As New List_Record With {.family_group = -1, .E_type = "Family Mobile", .E_Name = " ", .E_Surname = "Finn", .E_Data = "0422333444"}
        Dim person As New List_Record With {.E_type = "Personal Mobile", .E_Name = "Dee", .E_Surname = "Finn", .E_Data = "0422333555"}
        FileOpen(1, CStr(G("lists_path")) & "Finn Family.sms", OpenMode.Random, OpenAccess.Write, , Len(family))
        FilePut(1, family, 1)
        FilePut(1, person, 2)
        FileClose(1)
        Run(Program.Main_Menu, "Load_lists")
        Dim lists = Ctl(Of ListBox)(Program.Main_Menu, "Sms_List")
        lists.SelectedIndex = lists.Items.Cast(Of Object).ToList().FindIndex(Function(o) o.ToString() = "Finn Family")
        Dim rows = Ctl(Of DataGridView)(Program.Main_Menu, "List_data").Rows
        Assert.Equal({"Finn Family", "", "Finn", "Dee"}, {rows(0).Cells(1).Value, rows(0).Cells(2).Value, rows(1).Cells(1).Value, rows(1).Cells(2).Value})
    End Sub

    <Fact>
    Public Sub Pasted_SMS_saved_and_retrieved_comes_back_whole_and_counted()
        Dim menu = Open(Of SMS_Main_Menu)("ToolStripButton_Sms")
        Pump_Until(Function() Ctl(Of Label)(menu, "connection_established").Visible)
        Dim text = "Notice" & vbLf & String.Concat(Enumerable.Repeat("Choir practice moves to Thursday at 7. ", 20)).Trim()
        Dim sms = Ctl(Of TXTextControl.TextControl)(menu, "Sms_Text")
        sms.Text = text ' pasted: 786 characters over two lines
        Boxes.Answers("Sms_Save") = Sub(f)
                                        Ctl(Of TextBox)(f, "File_Name").Text = "Choir"
                                        Ctl(Of Button)(f, "btn_group_edit").PerformClick()
                                        If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                    End Sub
        Ctl(Of ToolStripMenuItem)(menu, "Tool_Save_As").PerformClick()
        sms.Text = ""
        Boxes.Answers("Sms_Retrieve") = Sub(f)
                                            Dim drafts = Ctl(Of ListBox)(f, "Available_Records")
                                            drafts.SelectedIndex = drafts.Items.Cast(Of Object).ToList().FindIndex(Function(o) o.ToString() = "Choir")
                                            Ctl(Of Button)(f, "btn_Retrieve").PerformClick()
                                            If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                        End Sub
        Ctl(Of ToolStripButton)(menu, "ToolStripButton1_retrieve").PerformClick()
        Assert.Equal(text, sms.Text)
        Assert.Equal("6", Ctl(Of Label)(menu, "label_Txt").Text)
    End Sub

    <Fact>
    Public Sub Update_check_offers_the_version_on_the_records_server()
        Dim records = Path.Combine(Data, "records")
        Directory.CreateDirectory(Path.Combine(records, "SOLTEREL"))
        File.WriteAllLines(Path.Combine(records, "SOLTEREL", "SOLTEREL_Versions.dat"), {"SOLTEREL", "90", "COMMUNICATOR", "7"})
        Dim server As New Ftp_Server(records)
        File.WriteAllText(CStr(G("root_path")) & "Update_Server.dat", "127.0.0.1:" & server.Port)
        Dim offered As String = Nothing
        Boxes.Answers("Update_Window") = Sub(f)
                                             offered = Ctl(Of Label)(f, "net_v").Text
                                             Ctl(Of Button)(f, "btn_ask").PerformClick()
                                             If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                         End Sub
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton_Update").PerformClick()
        Assert.Equal("4.0.0.007", offered)
        Assert.Equal(2, CInt(G("pass1")))
        Assert.True(File.Exists(Data_File("Update_Last_Check.dat")))
    End Sub

    <Fact>
    Public Sub Provider_setup_and_test_email_through_the_setup_window()
        Dim provider As String = Nothing
        Boxes.Answers("Email_Providers") = Sub(f)
                                               Ctl(Of ListBox)(f, "Smtp").SelectedIndex = 1
                                               Ctl(Of Button)(f, "Btn_Close").PerformClick()
                                               If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                           End Sub
        Boxes.Answers("Email_Test") = Sub(f)
                                          Ctl(Of TextBox)(f, "Entry").Text = "pastor@example.org"
                                          Ctl(Of Button)(f, "btn_OK").PerformClick()
                                      End Sub
        Boxes.Answers("Setup") = Sub(f)
                                     Ctl(Of TabControl)(f, "TabControl1").SelectedIndex = 1
                                     Ctl(Of Button)(f, "Btn_Common").PerformClick()
                                     provider = Ctl(Of TextBox)(f, "SMTP").Text
                                     Ctl(Of TextBox)(f, "SMTP").Text = "127.0.0.1"
                                     Ctl(Of CheckBox)(f, "Auto_Port_SSL").Checked = False
                                     Ctl(Of TextBox)(f, "Port").Text = Smtp.Port.ToString()
                                     Ctl(Of TextBox)(f, "Email_Address").Text = "office@example.org"
                                     Ctl(Of TextBox)(f, "Email_Name").Text = "Parish Office"
                                     Ctl(Of Button)(f, "btn_Email_Test").PerformClick()
                                     Ctl(Of Button)(f, "Btn_Close").PerformClick()
                                     If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                 End Sub
        Dim emails = Smtp.Received.Count
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton_Setup").PerformClick()

        Assert.Equal("mail.bigpond.com", provider)
        Assert.Equal(emails + 1, Smtp.Received.Count)
        Dim sent = Smtp.Received.Last()
        Assert.Equal({"pastor@example.org"}, sent.To)
        Assert.Contains("Subject: Test Email From Pastoral Care", sent.Data)
        Dim setup = File.ReadAllLines(Data_File("Email_Setup.dat"))
        Assert.Equal({"127.0.0.1", Smtp.Port.ToString(), "office@example.org", "Parish Office"}, {setup(0), setup(9), setup(11), setup(12)})
    End Sub

    <Fact>
    Public Sub Sms_setup_back_from_New_Zealand_to_Australia_saves_the_Australian_mobile_prefix()
        Boxes.Answers("Setup") = Sub(f)
                                     Ctl(Of RadioButton)(f, "Option2").PerformClick()
                                     Ctl(Of RadioButton)(f, "Option1").PerformClick()
                                     Ctl(Of Button)(f, "Btn_Close").PerformClick()
                                     If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                 End Sub
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton_Setup").PerformClick()
        Dim setup = File.ReadAllLines(Data_File("Sms_Setup.dat"))
        Assert.Equal({"1", "61", "04"}, {setup(0), setup(5), setup(7)})
    End Sub

    <Fact>
    Public Sub Setup_takes_clicks_again_after_the_SMS_account_page_is_closed()
        Dim enabled As Boolean = False
        Boxes.Answers("sms_Register") = Sub(f)
                                            Ctl(Of Button)(f, "btn_close").PerformClick()
                                            If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                        End Sub
        Boxes.Answers("Setup") = Sub(f)
                                     Ctl(Of Button)(f, "btn_sms_account").PerformClick()
                                     Pump()
                                     enabled = f.Enabled
                                     f.Enabled = True ' so that a stranded window still ends the test
                                     Ctl(Of Button)(f, "Btn_Close").PerformClick()
                                     If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                 End Sub
        Ctl(Of ToolStripButton)(Program.Main_Menu, "ToolStripButton_Setup").PerformClick()
        Assert.True(enabled)
    End Sub

    <Fact>
    Public Sub Daylight_saving_setting_is_kept_and_a_scheduled_SMS_carries_its_send_time()
        Dim menu = Open(Of SMS_Main_Menu)("ToolStripButton_Sms")
        Pump_Until(Function() Ctl(Of Label)(menu, "connection_established").Visible)
        Ctl(Of CheckBox)(menu, "Include_Lists").Checked = False
        Ctl(Of CheckBox)(menu, "Schedule").Checked = True
        Boxes.Answers("Sms_Daylightsaving") = Sub(f)
                                                  Ctl(Of CheckBox)(f, "Compensate").Checked = True
                                                  Ctl(Of Button)(f, "btn_Close").PerformClick()
                                                  If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                              End Sub
        Run(menu, "btn_Daylight_Click", menu, EventArgs.Empty)
        Assert.Equal("1", File.ReadAllLines(Data_File("Daylight_Saving.dat"))(0))
        Assert.Equal(1, CInt(G("Sms_Daylight_Saving")))
        Ctl(Of DateTimePicker)(menu, "Schedule_Pick_Date").Value = Today.AddDays(1)
        Ctl(Of TXTextControl.TextControl)(menu, "Sms_Text").Text = "Choir tomorrow"
        Run(menu, "Create_Sms_Now")
        Dim sent = File.ReadAllLines(Path.Combine(Data, "gateway", "sent.txt")).Last().Split(ControlChars.Tab)
        Assert.Equal("Choir tomorrow", sent(5))
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$", sent(4))
    End Sub
End Class
