' Tests of the SMS queue program: SOLTEREL_Sms_Queue.exe started as the main program starts it (Activate_Sms_Queue), from
' its folder where it reads local_data_drive.dat and Sms_Gateway.dat, with the gateway stand-in running in this process.
Imports System.Net
Imports System.Net.Sockets

Public Class SmsQueueTests

    ''' <summary>Three messages queued as Sms_Create writes them, on an account whose credit pays for two: those two go
    ''' through the gateway and leave the queue; the third, refused for want of credit, is moved to the error folder with
    ''' its failure log.</summary>
    <Fact>
    Public Sub Queued_messages_are_sent_and_a_refused_one_is_moved_to_the_error_folder_with_its_log()
        Dim data As String = Path.Combine(Path.GetTempPath(), "smsqueue-" & Guid.NewGuid().ToString("N"))
        Dim queue As String = Path.Combine(data, "Pastoral_Care_14_Data", "Local_settings", "Sms_Queue")
        For Each folder In {"Sms_To_Send", "Sms_Error_Send", Path.Combine("Sms_Log", "Sms_Failed")}
            Directory.CreateDirectory(Path.Combine(queue, folder))
        Next
        Dim gateway As New SmsGateway.Gateway(Free_Port(), Path.Combine(data, "gateway"))
        gateway.Start()
        Post(gateway, "register", "user=church&password=secret")
        Post(gateway, "topup", "user=church&amount=0.2")
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        File.WriteAllText(Path.Combine(root, "local_data_drive.dat"), data & "/")
        File.WriteAllText(Path.Combine(root, "Sms_Gateway.dat"), gateway.Address)
        ' Activate_Sms_Queue's settings (option, account, password, return mobile, ...), then one file per person: return
        ' id, given name, surname, schedule shown, text, mobile, schedule sent, picked time, picked date.
        File.WriteAllLines(Path.Combine(queue, "Sms_Setup.dat"), {"1", "church", "secret", "0400000000", "61", "10", "04", "02", "5", "0", "1", "", "", "", "", "2", "4", ""})
        File.WriteAllLines(Path.Combine(queue, "Sms_To_Send", "00000002.Qsm"), {"Church", "Anne", "Smith", "", "Hi Anne & Ben%0D%0ASee you Sunday", "0412345678", "", "", ""})
        File.WriteAllLines(Path.Combine(queue, "Sms_To_Send", "00000003.Qsm"), {"Church", "Ben", "Smith", "", "Hi Anne & Ben%0D%0ASee you Sunday", "0412345679", "", "", ""})
        File.WriteAllLines(Path.Combine(queue, "Sms_To_Send", "00000004.Qsm"), {"Church", "Cara", "Jones", "", "Hi Cara", "0412345670", "", "", ""})

        Using queueProgram As Process = Process.Start(Path.Combine(root, "SOLTEREL_Sms_Queue.exe"))
            Assert.True(queueProgram.WaitForExit(60000))
        End Using
        gateway.Stop()

        Dim sent = File.ReadAllLines(Path.Combine(data, "gateway", "sent.txt")).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
        Assert.Equal({"0412345678", "0412345679"}, sent.Select(Function(s) s(3)).ToArray())
        Assert.All(sent, Sub(s) Assert.Equal({"church", "Church", "Hi Anne & Ben\r\nSee you Sunday"}, {s(1), s(2), s(5)}))
        Assert.Empty(Directory.GetFiles(Path.Combine(queue, "Sms_To_Send")))
        Assert.Equal({"00000004.Qsm"}, Directory.GetFiles(Path.Combine(queue, "Sms_Error_Send")).Select(AddressOf Path.GetFileName).ToArray())
        Assert.Contains("Insufficient credit", File.ReadAllText(Path.Combine(queue, "Sms_Log", "Sms_Failed", "00000004.txt")))
        Assert.False(File.Exists(Path.Combine(queue, "Queue_Active.Dat")))
        Assert.True(File.Exists(Path.Combine(queue, "Queue_Sent.Dat")))
    End Sub

    Private Shared Function Post(gateway As SmsGateway.Gateway, page As String, form As String) As String
        Using web As New WebClient
            web.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            Return web.UploadString(gateway.Address & page, form)
        End Using
    End Function

    Private Shared Function Free_Port() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

End Class
