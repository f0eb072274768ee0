' 004's start (004_RalvoZo/start.sh) runs the SMS gateway stand-in for its program, in a session of its own.
Public Class Start_Tests

    ''' <summary>A process of the session whose command line fits the pattern (pgrep -f), or 0.</summary>
    Private Shared Function Running(session As Integer, pattern As String) As Integer
        Using find = Process.Start(New ProcessStartInfo("pgrep", "-s " & session & " -f " & pattern) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim found = find.StandardOutput.ReadLine()
            find.WaitForExit()
            Return If(found Is Nothing, 0, CInt(found))
        End Using
    End Function

    <Fact>
    Public Sub The_start_s_gateway_ends_once_its_program_has_ended()
        Dim data = Path.Combine(Path.GetTempPath(), "ralvozo-start-" & Guid.NewGuid().ToString("N"))
        Dim start = Process.Start(New ProcessStartInfo("setsid", "bash " & Start_Script() & " " & data) With {.UseShellExecute = False})
        Try
            Assert.True(Pump_Until(Function() Running(start.Id, "^mono.RalvoZo[.]exe") > 0 AndAlso Running(start.Id, "^mono.*SmsGateway[.]exe") > 0, 60), "RalvoZo and its gateway run")
            Process.GetProcessById(Running(start.Id, "^mono.RalvoZo[.]exe")).Kill() ' the program ends
            Assert.True(start.WaitForExit(30000), "the start ends with its program")
            Assert.True(Pump_Until(Function() Running(start.Id, "^mono.*SmsGateway[.]exe") = 0, 10), "the gateway has ended too")
        Finally
            Process.Start("kill", "-- -" & start.Id).WaitForExit() ' whatever of the start is left
            If Directory.Exists(data) Then Directory.Delete(data, True)
        End Try
    End Sub
End Class
