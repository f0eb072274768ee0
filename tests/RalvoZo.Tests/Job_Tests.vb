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

        Dim sent = Smtp.Received.Single()
        Assert.Equal({"ann@example.org"}, sent.To)
        Assert.Equal("church@example.org", sent.From)
        Assert.Contains("Subject: Working bee", sent.Data)
        Assert.Contains("notice.txt", sent.Data)
        Assert.Contains("Dear Ann, see the notice.", sent.Data)
        Assert.Contains("Success - Emails have been sent", Boxes.Messages)
        Assert.Equal("1", File.ReadAllText(G("History_path") & "Email_History_pos.dat").Trim())
        Dim history As New Email_History
        history.Show()
        Pump()
        Assert.Equal(1, Ctl(Of ListBox)(history, "Email_list").Items.Count)
        Assert.Contains("ann@example.org", Ctl(Of TXTextControl.TextControl)(history, "Email_Text").Text)
    End Sub

    <Fact>
    Public Sub Sms_goes_to_the_gateway_with_the_balance_read_first_and_into_the_history()
        Dim menu = Open(Of SMS_Main_Menu)("ToolStripButton_Sms")
        Assert.True(Pump_Until(Function() CSng(G("Sms_Credit_Available")) = 5.0F))
        Ctl(Of TXTextControl.TextControl)(menu, "Sms_Text").Text = "Hi [Given], choir at 7"
        Run(menu, "Create_Sms_Now")
        Pump()

        Dim lines = File.ReadAllLines(Path.Combine(Data, "gateway", "sent.txt"))
        Assert.Single(lines)
        Assert.Equal({"1", "church", "0400000000", "0412345678", "", "Hi Ann, choir at 7"}, lines(0).Split(ControlChars.Tab))
        Assert.Contains("SMS messages have been sent", Boxes.Messages)
        Assert.Equal("4.90", Post("credit-api.php", "user=church&password=secret").Split(";"c)(0).Substring(8))
        Dim history As New Sms_History
        history.Show()
        Pump()
        Assert.Equal(1, Ctl(Of ListBox)(history, "Sms_list").Items.Count)
        Assert.Contains("Hi [Given], choir at 7", Ctl(Of TXTextControl.TextControl)(history, "Sms_Text").Text)
    End Sub
End Class
