Imports FilePath = System.IO.Path

''' <summary>Issue 23: the SMS Manager and the main window's message board, each worked from 002's start (Areas_Host).</summary>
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
    ''' SMS Manager over the SMS gateway stand-in (stubs/SmsGateway, started on 127.0.0.1 with an account the
    ''' test tops up, named in Sms_Gateway.dat as 004 does): the window shows the account's credit, loads
    ''' the people with mobiles, refuses a message without a Return ID, and queues one message a person with
    ''' [Given] merged, recorded in the SMS history.
    ''' </summary>
    <Fact>
    Public Sub Sms_manager_shows_the_credit_and_queues_a_merged_message_for_each_mobile()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Jones", "Bob"})
            Directory.CreateDirectory(run.Data & "Local_settings/Sms_Queue/Sms_To_Send") ' the installation's SMS queue and history folders
            Directory.CreateDirectory(run.Data & "Training/SMS_history")
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Condition]) VALUES (1, 'Smith', 0)")
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Condition]) VALUES (2, 'Jones', 0)")
            run.Execute("UPDATE [tbl_personal_details] SET [Mobile_Phone] = ? WHERE [Person_ID] = ?", "0411 111 111", 1)
            run.Execute("UPDATE [tbl_personal_details] SET [Mobile_Phone] = ? WHERE [Person_ID] = ?", "0422-222-222", 3)
            Using setup As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & run.App & "master/SOLTEREL_Global.Pas")
                setup.Open()
                Using command As New OleDb.OleDbCommand("UPDATE [tbl_sms_setup] SET [SMS_Name] = 'church', [SMS_Password] = 'secret', [SMS_Area] = '61', [SMS_Cost] = '10', [SMS_option] = '2', [SMS_Daylight_Saving] = '0'", setup)
                    command.ExecuteNonQuery()
                End Using
            End Using
            Dim root As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until Directory.Exists(FilePath.Combine(root, "stubs"))
                root = FilePath.GetDirectoryName(root.TrimEnd("/"c))
            Loop
            Dim port As Integer = 20000 + New Random().Next(20000)
            Dim start As New ProcessStartInfo("mono", FilePath.Combine(root, "stubs/SmsGateway/bin/Release/SmsGateway.exe") & " " & port & " " & run.Root & "gateway") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}
            Using gateway As Process = Process.Start(start)
                gateway.StandardOutput.ReadLine()
                Using web As New Net.WebClient
                    web.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                    web.UploadString("http://127.0.0.1:" & port & "/register", "user=church&password=secret")
                    web.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                    web.UploadString("http://127.0.0.1:" & port & "/topup", "user=church&amount=12.5")
                End Using
                IO.File.WriteAllText(run.App & "Sms_Gateway.dat", "http://127.0.0.1:" & port & "/")
                Dim output As String
                Try
                    output = run.Run(0, "sms", "Hello [Given], choir at 7pm", "St Test")
                Finally
                    gateway.Kill()
                End Try
                Assert.Contains("12.50 texts 125", output) ' 12.50 credit at 10 cents a text
                Assert.Contains("MESSAGE You need to enter a return mobile number", output)
                Assert.Contains("QUEUED StTest|Smith|John||Hello John, choir at 7pm|0411111111", output)
                Assert.Contains("QUEUED StTest|Jones|Bob||Hello Bob, choir at 7pm|0422222222", output)
                Assert.DoesNotContain("Mary", output)
                Assert.Matches("HISTORY .*Hello \[Given\], choir at 7pm.*Jones Bob \(0422222222\).*Smith John \(0411111111\)", output)
            End Using
        End Using
    End Sub
End Class
