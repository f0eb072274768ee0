''' <summary>Issue 23: the SMS, e-mail, letter and signature jobs and the main window's message board, each worked from 002's start (Areas_Host).</summary>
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
End Class
