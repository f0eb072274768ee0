Imports FilePath = System.IO.Path

''' <summary>The SMS Manager and the main window's message board, each worked from 002's start (Areas_Host).</summary>
Public Class Messages_Tests

    <Fact>
    Public Sub Message_board_written_and_closed_opens_with_its_text_at_the_next_start()
        Using run As New Areas_Run({"Smith", "John"})
            Dim first As String = run.Run(0, "board", "write", "Choir practice moved to Friday", "Working bee Saturday 9am")
            Assert.Contains("CLOSED True", first)
            Dim second As String = run.Run(0, "board", "read")
            Assert.Contains("BOARD tab 5 ticked True text Choir practice moved to Friday|Working bee Saturday 9am", second)
        End Using
    End Sub

    ''' <summary>
    ''' SMS Manager over the SMS gateway stand-in (named in Sms_Gateway.dat as 004 does): the window shows the account's
    ''' credit, loads the people with mobiles, refuses a message without a Return ID, and queues one message a person
    ''' with [Given] merged, recorded in the SMS history.
    ''' </summary>
    <Fact>
    Public Sub Sms_manager_shows_the_credit_and_queues_a_merged_message_for_each_mobile()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Jones", "Bob"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Condition]) VALUES (1, 'Smith', 0)")
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Condition]) VALUES (2, 'Jones', 0)")
            run.Execute("UPDATE [tbl_personal_details] SET [Mobile_Phone] = ? WHERE [Person_ID] = ?", "0411 111 111", 1)
            run.Execute("UPDATE [tbl_personal_details] SET [Mobile_Phone] = ? WHERE [Person_ID] = ?", "0422-222-222", 3)
            Sms_Setup(run, "")
            Dim port As Integer
            Using gateway As Process = Start_Gateway(run.Root & "gateway", port)
                IO.File.WriteAllText(run.App & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                Dim output As String
                Try
                    output = run.Run(0, "sms", "Hello [Given], choir at 7pm", "St Test")
                Finally
                    gateway.Kill()
                End Try
                Assert.Contains("12.50 texts 125", output) ' 12.50 credit at 10 cents a text
                Assert.DoesNotContain("UNUSABLE", output) ' Send, beside the Load/Compose list
                Assert.Contains("MESSAGE You need to enter a return mobile number", output)
                Assert.Contains("QUEUED StTest|Smith|John||Hello John, choir at 7pm|0411111111", output)
                Assert.Contains("QUEUED StTest|Jones|Bob||Hello Bob, choir at 7pm|0422222222", output)
                Assert.DoesNotContain("Mary", output)
                Assert.Matches("HISTORY .*Hello \[Given\], choir at 7pm.*Jones Bob \(0422222222\).*Smith John \(0411111111\)", output)
            End Using
        End Using
    End Sub

    ''' <summary>An account with 1,234.50 credit and a low-credit notice at 5: SMS Manager shows the credit and gives no notice (the credit was read back from its grouped text as 1).</summary>
    <Fact>
    Public Sub Sms_manager_gives_no_low_credit_notice_for_a_credit_of_a_thousand()
        Using run As New Areas_Run({"Smith", "John"})
            Sms_Setup(run, "", "5")
            Dim port As Integer
            Using gateway As Process = Start_Gateway(run.Root & "gateway", port, "1234.5")
                IO.File.WriteAllText(run.App & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                Dim output As String
                Try
                    output = run.Run(0, "sms", "Hello [Given]", "St Test")
                Finally
                    gateway.Kill()
                End Try
                Assert.Contains("1,234.50 texts 12345", output)
                Assert.DoesNotContain("DIALOG Sms_Low_Amt", output)
            End Using
        End Using
    End Sub

    ''' <summary>The account church/secret on the gateway, its area, cost, option and low-credit notice, and the return number given.</summary>
    Private Shared Sub Sms_Setup(run As Areas_Run, return_number As String, Optional low As String = "1")
        Using setup As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & run.App & "master/SOLTEREL_Global.Pas")
            setup.Open()
            Using command As New OleDb.OleDbCommand("UPDATE [tbl_sms_setup] SET [SMS_Name] = 'church', [SMS_Password] = 'secret', [SMS_Area] = '61', [SMS_Cost] = '10', [SMS_option] = '2', [SMS_Daylight_Saving] = '0', [SMS_Low_Amount] = '" & low & "', [SMS_Return_Number] = ?", setup)
                command.Parameters.AddWithValue("?", return_number)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Two families added by Add a Family, a Family Format list of them saved by the SMS Manager's Save New, and
    ''' the main window's Quick SMS to it: the SMS queue program, which Send starts, sends one SMS a family to the gateway.
    ''' </summary>
    <Fact>
    Public Sub A_family_format_sms_list_sends_one_sms_a_family_from_quick_sms()
        Using run As New Areas_Run()
            Sms_Setup(run, "0400 000 000")
            IO.File.Copy(Areas_Run.Script_Path("SmsQueue/bin/Release/SOLTEREL_Sms_Queue.exe"), run.App & "SOLTEREL_Sms_Queue.exe")
            Assert.DoesNotContain("ERROR", run.Run(0, {"family contacts"}.Concat(Email_Tests.Families).ToArray()))
            Dim port As Integer
            Dim output As String
            Using gateway As Process = Start_Gateway(run.Root & "gateway", port)
                IO.File.WriteAllText(run.App & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                Try
                    output = run.Run(0, "sms list", "Welcome Families", "family")
                    Assert.Contains("MESSAGE The New List 'Welcome Families' has been saved", output)
                    Assert.Contains("LIST SMS List Loaded: Welcome Families | 2 rows", output)
                    output = run.Run(0, "quick sms", "Welcome Families", "Welcome to St Test")
                    Assert.Contains("QUICK Members Total = 2", output)
                Finally
                    gateway.Kill()
                End Try
            End Using
            Assert.DoesNotContain("ERROR", output)
            Dim sent = IO.File.ReadAllLines(run.Root & "gateway/sent.txt").Select(Function(l) l.Split(ControlChars.Tab)(3) & " " & l.Split(ControlChars.Tab)(5))
            Assert.Equal({"0411000001 Welcome to St Test", "0422000002 Welcome to St Test"}, sent) ' each family's mobile
        End Using
    End Sub

    ''' <summary>
    ''' Two families added by Add a Family and a tracking number saved in Global Settings: SMS Manager's Tracking
    ''' lists it, ticked it counts in the Tracking total, and the SMS sent to the families also reaches it as a tracking copy.
    ''' </summary>
    <Fact>
    Public Sub Sms_manager_tracking_lists_the_saved_number_and_sends_it_a_tracking_copy()
        Using run As New Areas_Run()
            Sms_Setup(run, "0400 000 000")
            IO.File.Copy(Areas_Run.Script_Path("SmsQueue/bin/Release/SOLTEREL_Sms_Queue.exe"), run.App & "SOLTEREL_Sms_Queue.exe")
            Assert.DoesNotContain("ERROR", run.Run(0, {"family contacts"}.Concat(Email_Tests.Families).ToArray()))
            Dim port As Integer
            Dim output, flexible, registry As String
            Using gateway As Process = Start_Gateway(run.Root & "gateway", port)
                IO.File.WriteAllText(run.App & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                Try
                    output = run.Run(33, "sms tracking", "Ashcombe|Peter|0411991101", "Choir at 7pm")
                    flexible = run.Run(0, "address sms") ' the first family's Flexible SMS window
                    registry = run.Run(39, "registry sms", "Brown|Anna|0422000003") ' the Registry's SMS window
                Finally
                    gateway.Kill()
                End Try
            End Using
            Assert.DoesNotContain("ERROR", output)
            Assert.True(output.Contains("TRACKING Peter 0411991101" & vbLf), output)
            Assert.Contains("COUNTED 1", output)
            Assert.True(flexible.Contains("TRACKING Peter 0411991101" & vbLf) AndAlso flexible.Contains("COUNTED 1"), flexible)
            Assert.True(registry.Contains("TRACKING Peter 0411991101" & vbLf) AndAlso registry.Contains("COUNTED 1"), registry)
            Dim sent = IO.File.ReadAllLines(run.Root & "gateway/sent.txt").Select(Function(l) l.Split(ControlChars.Tab)(3) & " " & l.Split(ControlChars.Tab)(5))
            Assert.Equal({"0411000001 Choir at 7pm", "0411991101 (Tracking)Choir at 7pm", "0422000002 Choir at 7pm"}, sent.OrderBy(Function(l) l))
        End Using
    End Sub

    ''' <summary>
    ''' Two families added by Add a Family, Sunday Service's Welcomers in the roster settings, both adults added to
    ''' the duty, today's date built and both rostered on: SMS - Roster Reminder opens with no error, with the account's
    ''' Return ID and the event, and the reminder sent reaches both mobiles at the gateway.
    ''' </summary>
    <Fact>
    Public Sub Sms_roster_reminder_opens_with_the_account_and_sends_the_reminder_to_the_people_on_duty()
        Using run As New Areas_Run()
            Sms_Setup(run, "0400 000 000")
            IO.File.Copy(Areas_Run.Script_Path("SmsQueue/bin/Release/SOLTEREL_Sms_Queue.exe"), run.App & "SOLTEREL_Sms_Queue.exe")
            Dim output As String = run.Run(0, {"family contacts"}.Concat(Email_Tests.Families).ToArray())
            output &= run.Run(30, "setup", "event:Sunday Service", "duty:Welcomers", "tick:Sunday Service|Welcomers|3")
            output &= run.Run(6, "teams", "Quenby Osric", "Thorsell Leif", "Leaders|Quenby Osric")
            output &= run.Run(6, "roster", "Quenby Osric", "Thorsell Leif")
            Dim port As Integer
            Using gateway As Process = Start_Gateway(run.Root & "gateway", port)
                IO.File.WriteAllText(run.App & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                Try
                    output &= run.Run(6, "sms reminder", "Welcomers on Sunday")
                Finally
                    gateway.Kill()
                End Try
            End Using
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("REMINDER return 0400 000 000 credit $12.50 events Sunday Service", output)
            Dim sent = IO.File.ReadAllLines(run.Root & "gateway/sent.txt").Select(Function(l) l.Split(ControlChars.Tab)(3) & " " & l.Split(ControlChars.Tab)(5))
            Assert.Equal({"0411000001 Welcomers on Sunday", "0422000002 Welcomers on Sunday"}, sent.OrderBy(Function(l) l))
        End Using
    End Sub

    ''' <summary>
    ''' Two families added by Add a Family (Osric with his own mobile), a list of their four people saved by the SMS
    ''' Manager: the main window's Quick SMS list window counts and names them; in Lists' Edit List one removed, and another
    ''' chosen with Fixed and the other family member's mobile, saved to the list and shown again.
    ''' </summary>
    <Fact>
    Public Sub An_sms_lists_members_show_in_the_main_windows_list_and_its_edit_window_saves_a_removal_and_a_fixed_phone()
        Using run As New Areas_Run()
            Assert.DoesNotContain("ERROR", run.Run(0, "family contacts", Email_Tests.Families(0) & "|0411 000 011", Email_Tests.Families(1)))
            Assert.Contains("MESSAGE The New List 'Vestry' has been saved", run.Run(0, "sms list", "Vestry"))
            Dim output As String = run.Run(0, "sms list edit", "Vestry")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MEMBERS Members Total = 4 | Quenby Osric|Quenby Maren|Thorsell Leif|Thorsell Ingrid", output)
            Assert.True(output.Contains("EDIT Quenby Osric Automatic|Quenby Maren Automatic|Thorsell Leif Automatic|Thorsell Ingrid Automatic"), output)
            Assert.Contains("PHONES Family Mobile (0411 000 001) / Osric (Personal Mobile 0411 000 011)", output)
            Assert.Contains("EDIT Quenby Osric Automatic|Quenby Maren Personal Phone (Osric Personal Mobile)|Thorsell Ingrid Automatic", output)
        End Using
    End Sub

    ''' <summary>
    ''' The SMS account typed in Global Settings; the Registry's SMS window lists the commitment typed with its
    ''' mobile, shows the gateway's credit, and the text sent from it reaches that mobile (with [Given] and
    ''' [Surname] merged the right way round); Make Booking's SMS window lists the contact typed.
    ''' </summary>
    <Fact>
    Public Sub Registry_and_booking_sms_windows_list_their_people_and_the_registry_sms_reaches_the_gateway()
        Using run As New Areas_Run()
            IO.File.Copy(Areas_Run.Script_Path("SmsQueue/bin/Release/SOLTEREL_Sms_Queue.exe"), run.App & "SOLTEREL_Sms_Queue.exe")
            Dim setup As String = run.Run(33, "sms account", "church|secret|0400000000|8|02|1")
            Assert.False(setup.Contains("ERROR") OrElse setup.Contains("UNUSABLE"), setup)
            run.Run(0, "venues", "Main Hall|Hall A|Choir|Ann Office")
            Dim port As Integer
            Dim registry, booking As String
            Using gateway As Process = Start_Gateway(run.Root & "gateway", port)
                IO.File.WriteAllText(run.App & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                Try
                    registry = run.Run(39, "registry sms", "Lowther|Ada|0412000501|Welcome [Given] [Surname]")
                    booking = run.Run(44, "book", "sms|Pennant,Petra,0412000401")
                Finally
                    gateway.Kill()
                End Try
            End Using
            Assert.False(registry.Contains("ERROR") OrElse registry.Contains("UNUSABLE"), registry)
            Assert.True(registry.Contains("LISTED Lowther Ada 0412000501 tagged 1 credit $12.50"), registry)
            Assert.Equal({"0412000501 Welcome Ada Lowther"}, IO.File.ReadAllLines(run.Root & "gateway/sent.txt").Select(Function(l) l.Split(ControlChars.Tab)(3) & " " & l.Split(ControlChars.Tab)(5)))
            Assert.True(booking.Contains("LISTED Pennant Petra 0412000401 tagged 1"), booking)
        End Using
    End Sub

    ''' <summary>
    ''' A funeral with its contact typed in the Registry: its SMS window lists the contact with the contact's
    ''' mobile, and a text saved there (Compose SMS chosen in its list) is brought back by Retrieve.
    ''' </summary>
    <Fact>
    Public Sub Registry_funeral_sms_lists_the_contact_and_retrieves_a_saved_text()
        Using run As New Areas_Run()
            Dim output As String = run.Run(39, "registry funeral sms", "Marlow|Edith|Marlow|June|0412000601|Service on Friday")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("UNUSABLE"), output)
            Assert.True(output.Contains("LISTED Marlow June 0412000601 tagged 1"), output)
            Assert.Contains("RETRIEVED Service on Friday", output)
        End Using
    End Sub

    <Fact>
    Public Sub An_sms_list_saved_from_the_sms_manager_loads_again()
        Using run As New Areas_Run({"Smith", "John", "Mary"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Condition]) VALUES (1, 'Smith', 0)")
            run.Execute("UPDATE [tbl_personal_details] SET [Mobile_Phone] = '0411 111 111'")
            Dim output As String = run.Run(0, "sms list", "Choir")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("UNUSABLE"), output)
            Assert.Contains("MESSAGE The New List 'Choir' has been saved", output)
            Assert.True(output.Contains("LIST SMS List Loaded: Choir | 2 rows"), output)
        End Using
    End Sub

    ''' <summary>
    ''' The credit check the SMS windows rest on: the gateway's credit over the cost of a text gives the texts left; a
    ''' refused account (wrong password) gives -1, which the windows show as no connection.
    ''' </summary>
    <Fact>
    Public Sub Sms_balance_counts_the_texts_the_credit_pays_for_and_a_refused_account_gives_minus_one()
        Dim folder As String = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(folder)
        Dim port As Integer
        Dim program_path As String = root_path
        Using gateway As Process = Start_Gateway(folder & "gateway", port)
            Try
                IO.File.WriteAllText(folder & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                root_path = folder
                Dim texts, refused As Integer, balance As String = "", credit As Single
                SMS_Find_Balance(texts, balance, credit, "church", "secret", "61", "0.05")
                SMS_Find_Balance(refused, balance, credit, "church", "wrong", "61", "0.05")
                Assert.Equal(250, texts)
                Assert.Equal(12.5F, credit)
                Assert.Equal(-1, refused)
            Finally
                root_path = program_path
                gateway.Kill()
                Directory.Delete(folder, True)
            End Try
        End Using
    End Sub

    ''' <summary>The SMS gateway stand-in (stubs/SmsGateway) on a free port of 127.0.0.1, with the account church/secret holding 12.50.</summary>
    Private Shared Function Start_Gateway(folder As String, ByRef port As Integer, Optional credit As String = "12.5") As Process
        Dim root As String = Areas_Run.Tests_Folder
        Do Until Directory.Exists(FilePath.Combine(root, "stubs"))
            root = FilePath.GetDirectoryName(root.TrimEnd("/"c))
        Loop
        port = 20000 + New Random().Next(20000)
        Dim gateway As Process = Process.Start(New ProcessStartInfo("mono", FilePath.Combine(root, "stubs/SmsGateway/bin/Release/SmsGateway.exe") & " " & port & " " & folder) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        gateway.StandardOutput.ReadLine()
        For Each request In {"register|user=church&password=secret", "topup|user=church&amount=" & credit}
            Using web As New Net.WebClient
                web.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                web.UploadString("http://127.0.0.1:" & port & "/" & request.Split("|"c)(0), request.Split("|"c)(1))
            End Using
        Next
        Return gateway
    End Function
End Class
