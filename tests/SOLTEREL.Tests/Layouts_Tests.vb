Imports SOLTEREL
Imports FilePath = System.IO.Path

''' <summary>
''' The forms named below open from their menu entries without an error, and
''' their close control's joined handler closes them. One run of Layouts_Host (002's own start on a fresh
''' data folder, as in Start_Tests) opens them all; each form is one case.
''' </summary>
Public Class Layouts_Tests

    Private Shared ReadOnly Output As New Lazy(Of String())(AddressOf Run_Host)

    Private Shared Function Run_Host() As String()
        Dim root As String = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
        Dim app As String = root & "app/"
        Areas_Run.Install(root)

        Dim start As New ProcessStartInfo("mono", """" & app & "Layouts_Host.exe""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = app}
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim text As String
        Using host As Process = Process.Start(start)
            Dim reading = host.StandardOutput.ReadToEndAsync()
            If Not host.WaitForExit(300000) Then host.Kill() ' a window left unanswered holds the host
            text = reading.Result
        End Using
        Directory.Delete(root, True)
        Return text.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Theory>
    <InlineData("A_Main_Email_control")>
    <InlineData("A_Main_Sms_Control")>
    <InlineData("Custom_Letter")>
    <InlineData("Email_Signature_Designer")>
    <InlineData("Format_Page")>
    <InlineData("Format_Plain_English")>
    <InlineData("Bulk_Pickup_Email")>
    <InlineData("Email_Duty_Participants")>
    <InlineData("Email_Reminder")>
    <InlineData("Email_Roster")>
    <InlineData("Export_Notice")>
    <InlineData("Export_Pin_Memo")>
    <InlineData("Global_setup")>
    <InlineData("Registry_Church")>
    <InlineData("Scribble_Pad")>
    <InlineData("Link_B_Student_Class_Pickup")>
    <InlineData("Editor_Family_Notes")>
    Public Sub Form_opens_from_its_menu_entry_and_its_close_control_closes_it(form As String)
        Dim lines As String() = Output.Value
        Assert.Contains("OPENED " & form, lines)
        Assert.Empty(lines.Where(Function(l) l.StartsWith("ERROR " & form & " ")))
        Assert.Contains("CLOSED " & form & " True", lines)
        Dim from As Integer = Array.IndexOf(lines, "OPENED " & form) ' no window left disabled by it or its dialogs
        Assert.Empty(lines.Skip(from + 1).TakeWhile(Function(l) Not l.StartsWith("OPENED ")).Where(Function(l) l.StartsWith("STRANDED ")))
    End Sub

    ''' <summary>A custom report's personal details section, and its floating sub-reports, fill a row a person from the family file, a detail the person hid left out.</summary>
    <Fact>
    Public Sub The_personal_details_section_and_floating_subs_print_each_persons_details_and_leave_out_a_hidden_one()
        Dim lines As String() = Output.Value
        Assert.Contains("PERSONAL Peter|Active|Male|0400 111|Jane|Prospect|Female", lines) ' Jane's mobile is hidden
        Assert.Contains("FLOATING Peter|0400 111|Jane", lines)
        Assert.Contains("FLEXI Peter|Jane", lines) ' the flexi fields' floating sub, with none to show
        Assert.Empty(lines.Where(Function(l) l.StartsWith("ERROR Section_Personal_Details ")))
    End Sub
End Class
