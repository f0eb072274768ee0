''' <summary>The email windows, each worked from 002's start (Areas_Host).</summary>
Public Class Email_Tests

    ''' <summary>The Choir group (Mary, Bob) of the training database, each with a personal email address.</summary>
    Friend Shared Function Choir() As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"}, {"Jones", "Bob"})
        For Each family In {"1, 'Smith'", "2, 'Jones'"} ' the families the master table lists (no privacy condition)
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Condition]) VALUES (" & family & ", 0)")
        Next
        run.Execute("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (1, 'Choir')")
        For Each member In {New Object() {2, 1, "mary@church.test", "0411 111 111"}, New Object() {3, 2, "bob@church.test", "0422 222 222"}}
            run.Execute("INSERT INTO [tbl_group] ([Group_ID], [Person_ID], [surname_id]) VALUES (1, ?, ?)", member(0), member(1))
            run.Execute("UPDATE [tbl_personal_details] SET [Personal_Email] = ?, [Mobile_Phone] = ? WHERE [Person_ID] = ?", member(2), member(3), member(0))
        Next
        Return run
    End Function

    ''' <summary>The sender's settings (the server 127.0.0.1 on the port given) and an attachment (roster.txt).</summary>
    Friend Shared Sub Email_Setup(run As Areas_Run, Optional port As Integer = 25)
        IO.File.WriteAllText(run.Root & "roster.txt", "June roster")
        Using setup As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & run.App & "master/SOLTEREL_Global.Pas")
            setup.Open()
            Using command As New OleDb.OleDbCommand("UPDATE [tbl_email_setup] SET [SMTP] = '127.0.0.1', [Port] = ?, [Email_Address] = 'office@church.test', [Your_Name] = 'Church Office', [Server_Authentication] = '0', [Auto_Port_SSL] = '0'", setup)
                command.Parameters.AddWithValue("?", port)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The main window's groups panel hands the chosen group to the flexible email and SMS windows (they open
    ''' without error), which load its people as they open: a line a person with the address or mobile found for each.
    ''' </summary>
    <Fact>
    Public Sub The_groups_panel_opens_the_flexible_email_and_sms_windows_with_the_groups_people()
        Using run = Choir()
            Dim output As String = run.Run(0, "group email")
            Assert.Contains("ROW True|Personal Email|Smith|Mary|mary@church.test", output)
            Assert.Contains("ROW True|Personal Email|Jones|Bob|bob@church.test", output)
            Assert.Contains("GRID usable", output) ' not covered by the tabs
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            output = run.Run(0, "group sms")
            Assert.Contains("ROW True|Personal Mobile|Smith|Mary|0411 111 111", output)
            Assert.Contains("ROW True|Personal Mobile|Jones|Bob|0422 222 222", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
        End Using
    End Sub

    ''' <summary>
    ''' Email Manager: the people with addresses loaded, a message without a subject refused, then one email a person queued
    ''' where 006 sends it, with [Given] merged and the attachment carried.
    ''' </summary>
    <Fact>
    Public Sub Email_manager_queues_a_merged_email_with_its_attachment_for_each_person()
        Using run = Choir()
            Email_Setup(run)
            Dim output As String = run.Run(0, "email manager", "Choir news", "Dear [Given], see the roster.", run.Root & "roster.txt")
            Assert.Contains("MESSAGE Please enter a subject for this email before sending it.", output)
            Assert.Contains("QUEUED Mary Smith <mary@church.test>|Choir news|Dear Mary, see the roster.|roster.txt June roster", output)
            Assert.Contains("QUEUED Bob Jones <bob@church.test>|Choir news|Dear Bob, see the roster.|roster.txt June roster", output)
            Assert.DoesNotContain("RTF BODY", output)
            Assert.DoesNotContain("ERROR", output)
            ' The people ticked in the grid, the pages and their boxes worked as a user reaches them.
            Assert.Contains("GRID usable", output)
            Assert.DoesNotContain("UNUSABLE", output)
        End Using
    End Sub

    ''' <summary>
    ''' The main window's Quick Email pane sends to the Choir email list (Mary, Bob): the pane's controls and its
    ''' own toolbar reached as a user does, one email a person queued with [Given] merged.
    ''' </summary>
    <Fact>
    Public Sub The_main_windows_quick_email_queues_a_merged_email_for_each_person_of_the_list()
        Using run = Choir()
            Email_Setup(run)
            ' the list as Email Lists saves it: personal, family and business email in that order, personal only ticked
            run.Execute("INSERT INTO [tbl_list_name] ([list_id], [list_name], [list_type], [list_order], [list_order_active], [list_Send]) VALUES (7, ?, 1, ?, ?, ?)", "Choir news", "123", "100", "0")
            For Each member In {New Object() {2, 1, "Smith"}, New Object() {3, 2, "Jones"}}
                run.Execute("INSERT INTO [tbl_list_groups] ([List_id], [Person_ID], [surname_id], [surname]) VALUES (7, ?, ?, ?)", member)
            Next
            Dim output As String = run.Run(0, "quick email", "Choir news", "Practice", "Dear , practice is at 7.")
            Assert.Contains("QUEUED Mary Smith <mary@church.test>|Practice|Dear Mary, practice is at 7.|", output)
            Assert.Contains("QUEUED Bob Jones <bob@church.test>|Practice|Dear Bob, practice is at 7.|", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    ''' <summary>The two families as Family_Steps.Contacts adds them: a family email and mobile each, and the adult's own email.</summary>
    Friend Shared ReadOnly Families As String() = {"Quenby|Osric|Maren|quenby.family@example.net|0411 000 001|osric@example.net",
                                                   "Thorsell|Leif|Ingrid|thorsell.home@example.net|0422 000 002|leif@example.net"}

    ''' <summary>
    ''' Two families added by Add a Family and a Family Format list of them saved by the Email Manager's Save New
    ''' List: its Load List loads both families, and the main window's Quick Email sends one email a family, to its family email.
    ''' </summary>
    <Fact>
    Public Sub A_family_format_list_loads_both_families_and_quick_email_sends_one_email_a_family()
        Using run As New Areas_Run()
            Email_Setup(run)
            Assert.DoesNotContain("ERROR", run.Run(0, {"family contacts"}.Concat(Families).ToArray()))
            Dim output As String = run.Run(0, "email list", "Welcome Families")
            Assert.Contains("MESSAGE The New List 'Welcome Families' has been saved", output)
            Assert.Contains("LIST Email List Loaded: Welcome Families", output)
            Assert.Contains("ROW True|Family Email|Quenby Family|quenby.family@example.net|", output)
            Assert.Contains("ROW True|Family Email|Thorsell Family|thorsell.home@example.net|", output)
            output = run.Run(0, "quick email", "Welcome Families", "Welcome", "Welcome to St Test.")
            Assert.Equal({"QUEUED Quenby Family <quenby.family@example.net>|Welcome|Welcome to St Test.|",
                          "QUEUED Thorsell Family <thorsell.home@example.net>|Welcome|Welcome to St Test.|"}, output.Split(ChrW(10)).Where(Function(l) l.StartsWith("QUEUED")).Select(Function(l) l.TrimEnd(ChrW(13))))
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    ''' <summary>
    ''' A family added by Add a Family with no email address, emailed twice from the main window's Address Book with the
    ''' sender set up: 'No emails available' each time, no error, and the main menu usable.
    ''' </summary>
    <Fact>
    Public Sub A_family_without_email_is_told_so_and_the_main_menu_goes_on()
        Using run As New Areas_Run()
            Email_Setup(run)
            Assert.DoesNotContain("ERROR", run.Run(1, "family members", "Nomail|Peter"))
            Dim output As String = run.Run(0, "address email")
            Assert.Equal(2, output.Split(ChrW(10)).Count(Function(l) l.StartsWith("MESSAGE No emails available from the family file")))
            Assert.DoesNotContain("Unable to create any emails", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MENU usable", output)
        End Using
    End Sub

    ''' <summary>
    ''' The two families added by Add a Family and an Individual Format list of them saved by the Email Manager;
    ''' in Lists' Edit List, Maren Fixed to Osric's personal email: the list loaded and sent from the Email Manager reaches
    ''' the listener for Maren at Osric's address.
    ''' </summary>
    <Fact>
    Public Sub A_list_member_fixed_to_a_family_members_personal_email_is_mailed_at_that_address()
        Using smtp As New SmtpListener, run As New Areas_Run()
            Email_Setup(run, smtp.Port)
            IO.File.Copy(Areas_Run.Script_Path("006_SOLTERELEmailQueue/src/bin/Release/SOLTEREL_Email_Queue.exe"), run.App & "SOLTEREL_Email_Queue.exe")
            Assert.DoesNotContain("ERROR", run.Run(0, {"family contacts"}.Concat(Families).ToArray()))
            Assert.Contains("MESSAGE The New List 'Parish Emails' has been saved", run.Run(0, "email list", "Parish Emails", "individual"))
            Dim output As String = run.Run(0, "email list fixed", "Parish Emails", "Quenby Maren")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PHONES Family Email (quenby.family@example.net) / Osric (Personal Email osric@example.net)", output)
            Assert.Contains("Maren Quenby <osric@example.net>|", Received(run, smtp))
        End Using
    End Sub

    ''' <summary>
    ''' A letter saved in the Custom Letter Writer, attached to an email in the Email Manager and in the groups
    ''' panel's email window, is found: the create goes on to its next check, the printer the letter is made on (here none,
    ''' with no print server).
    ''' </summary>
    <Fact>
    Public Sub A_saved_custom_letter_attached_to_an_email_is_found()
        Using run = Choir()
            run.No_Printer = True
            Email_Setup(run)
            Assert.Contains("LETTERS Welcome", run.Run(23, "letter", "Dear ", "Welcome"))
            For Each job In {"letter email", "group email"}
                Dim output As String = run.Run(0, job, "Welcome")
                Assert.DoesNotContain("The custom letter chosen no longer exists", output)
                Assert.Contains("MESSAGE Unable to create this email as the email requires a report to be attached to it that cant be created until a printer driver has been installed", output)
                Assert.DoesNotContain("ERROR", output)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The Email Manager's email to both families with the letter saved in the Custom Letter Writer and the
    ''' personal details report attached, created and sent (Dispatch, 006 sending it), reaches each family once with the
    ''' letter merged for it and its own report.
    ''' </summary>
    <Fact>
    Public Sub An_email_with_a_letter_and_the_personal_details_attached_reaches_each_family_with_its_own()
        Using run = Choir(), smtp As New SmtpListener
            Email_Setup(run, smtp.Port)
            IO.File.Copy(Areas_Run.Script_Path("006_SOLTERELEmailQueue/src/bin/Release/SOLTEREL_Email_Queue.exe"), run.App & "SOLTEREL_Email_Queue.exe")
            Assert.Contains("LETTERS Welcome", run.Run(23, "letter", "Dear ", "Welcome"))
            Dim output As String = run.Run(0, "letter email", "Welcome", "details dispatch")
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal({"Jones Family <bob@church.test>|Welcome.pdf Dear Bob,Personal_Details.pdf Jones Bob Page: 1",
                          "Smith Family <mary@church.test>|Welcome.pdf Dear John,Personal_Details.pdf Smith John & Mary Page: 1"}, Received(run, smtp))
        End Using
    End Sub

    ''' <summary>
    ''' The Email Manager's email with the personal details attached, its Edit window ticked for Personal Email,
    ''' Personal Mobile, Residential Address, Phone and Family Email, created and sent: the families' attachments carry those details.
    ''' </summary>
    <Fact>
    Public Sub The_personal_details_attachment_carries_the_details_ticked_in_its_edit_window()
        Using smtp As New SmtpListener, run = Report_Tests.Manual_Families(Sub(r) Email_Setup(r, smtp.Port))
            IO.File.Copy(Areas_Run.Script_Path("006_SOLTERELEmailQueue/src/bin/Release/SOLTEREL_Email_Queue.exe"), run.App & "SOLTEREL_Email_Queue.exe")
            Dim output As String = run.Run(0, "letter email", "", "details dispatch", "Personal Email|Personal Mobile|Residential Address|Phone|Family Email")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("DIALOG Pre_Flight_Manual_Report Email Personal Details Report", output)
            Assert.Equal({"Quenby Family <home@quenby.test>|Personal_Details.pdf Quenby Osric Maren Osric: osric@quenby.test, 0411 222 333 0295551234, home@quenby.test 17 Wattle Grove Page: 1",
                          "Thorsell Family <home@thorsell.test>|Personal_Details.pdf Thorsell Leif Ingrid Leif: leif@thorsell.test, 0422 333 444 0295559876, home@thorsell.test 9 Banksia Lane Page: 1"},
                         Received(run, smtp))
        End Using
    End Sub

    ''' <summary>
    ''' With the exchange reports on (Exchange_Church.dat) and two families added, the Email Manager's email with
    ''' Exchange Prayer ticked and a scripture and a topic in its Prayer Setup reaches each family with January 2021's
    ''' prayer calendar, addressed to it, both families dealt over the days.
    ''' </summary>
    <Fact>
    Public Sub Exchange_prayer_emails_carry_each_family_a_prayer_calendar_with_both_families()
        Using smtp As New SmtpListener, run As New Areas_Run()
            IO.File.WriteAllText(run.Data & "Local_settings/Exchange_Church.dat", "")
            Email_Setup(run, smtp.Port)
            IO.File.Copy(Areas_Run.Script_Path("006_SOLTERELEmailQueue/src/bin/Release/SOLTEREL_Email_Queue.exe"), run.App & "SOLTEREL_Email_Queue.exe")
            run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            Dim output As String = run.Run(0, "letter email", "", "prayer dispatch")
            Assert.DoesNotContain("ERROR", output)
            Dim mails = Received(run, smtp)
            Assert.Equal(2, mails.Length)
            For Each mail In mails
                Dim family = mail.Split(" "c)(0)
                Assert.Matches("^" & family & " Family <[^|]*\|Prayer_Calendar\.pdf January 2021 Prayer Calendar Dear " & family & " Family .* Rejoice in the Lord always 1 ", mail)
                Assert.Contains(" Brown, Ann ", mail) ' Brown on day 1, Smith on a day drawn at random
                Assert.Contains(" Smith, John ", mail)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The same email with Prayer Setup giving days 2 and 5 a prayer item: each family's calendar prints each
    ''' item once, on its own day (after that day's number and families, before the next day's number).
    ''' </summary>
    <Fact>
    Public Sub Exchange_prayer_calendars_show_each_days_prayer_item_on_that_day_only()
        Using smtp As New SmtpListener, run As New Areas_Run()
            IO.File.WriteAllText(run.Data & "Local_settings/Exchange_Church.dat", "")
            Email_Setup(run, smtp.Port)
            IO.File.Copy(Areas_Run.Script_Path("006_SOLTERELEmailQueue/src/bin/Release/SOLTEREL_Email_Queue.exe"), run.App & "SOLTEREL_Email_Queue.exe")
            run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            Assert.DoesNotContain("ERROR", run.Run(0, "prayer email", "S/Pray without ceasing", "2/Pray for the elders", "5/Pray for the missionaries"))
            Dim mails = Received(run, smtp, "-layout")
            Assert.Equal(2, mails.Length)
            For Each mail In mails
                Assert.Matches(" 2 [^0-9]*Pray for the elders 3 [^0-9]*4 [^0-9]*5 [^0-9]*Pray for the missionaries 6 ", mail)
                Assert.Equal(2, mail.Split({"Pray for the "}, StringSplitOptions.None).Length - 1) ' on no other day
            Next
        End Using
    End Sub

    ''' <summary>The emails the listener received: each one's recipient, then its attachments' names and text (pdftotext with the options).</summary>
    Private Shared Function Received(run As Areas_Run, smtp As SmtpListener, Optional options As String = "") As String()
        Return smtp.Messages.Select(Function(message, i)
                                        Dim mail As New MailBee.Mime.MailMessage
                                        IO.File.WriteAllText(run.Root & i & ".eml", message)
                                        mail.LoadMessage(run.Root & i & ".eml")
                                        Return mail.To.AsString & "|" & String.Join(",", mail.Attachments.Select(Function(a) a.Filename & " " & Pdf_Text(run, a, options)))
                                    End Function).ToArray()
    End Function

    ''' <summary>An attachment's text as pdftotext reads it, its words a space apart.</summary>
    Private Shared Function Pdf_Text(run As Areas_Run, attachment As MailBee.Mime.Attachment, options As String) As String
        IO.File.WriteAllBytes(run.Root & attachment.Filename, attachment.Data)
        Dim start As New ProcessStartInfo("pdftotext", options & " """ & run.Root & attachment.Filename & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using reader = Process.Start(start)
            Return String.Join(" ", reader.StandardOutput.ReadToEnd().Split({" "c, ChrW(13), ChrW(10), ChrW(12)}, StringSplitOptions.RemoveEmptyEntries))
        End Using
    End Function

    ''' <summary>
    ''' Email Signature Designer (entry 48): a signature saved under a name (an empty name refused first), set as the
    ''' default in the Email Manager, then carried at the end of each person's queued email.
    ''' </summary>
    <Fact>
    Public Sub A_saved_default_signature_ends_each_queued_email()
        Using run = Choir()
            Email_Setup(run)
            Dim output As String = run.Run(48, "signature", "Pastor", "Rev. Ann Lee, St Mark's", "Choir news", "Dear [Given], see the roster.", run.Root & "roster.txt")
            Assert.Contains("MESSAGE Please enter the file name to save this Signature document under.", output)
            Assert.Contains("SAVED Pastor.Eso | ", output)
            Assert.Contains("DEFAULT Pastor", output)
            Assert.Matches("QUEUED Mary Smith <mary@church.test>\|Choir news\|Dear Mary, see the roster\.\s*Rev\. Ann Lee, St Mark's\|", output)
            Assert.Matches("QUEUED Bob Jones <bob@church.test>\|Choir news\|Dear Bob, see the roster\.\s*Rev\. Ann Lee, St Mark's\|", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub
End Class
