' Tests of 006 Email Queue through its own forms and modules: one a job of the issue, and the status rules.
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
End Class
