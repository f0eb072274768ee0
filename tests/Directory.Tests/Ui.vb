Imports System.IO.Compression
Imports System.Reflection
Imports System.Threading
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section

''' <summary>
''' Test helper: runs the Directory on one window thread as the program runs, answers its message boxes (keeping
''' their text) and its other dialogs, and makes the exported directory that Import reads.
''' </summary>
Module Ui
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Dialogs As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private host As Control
    Private ReadOnly seen As New HashSet(Of Form)
    Private grey As Integer
    Private imported As Boolean
    Public DataDrive As String

    ''' <summary>
    ''' Starts the Directory from its entry (Directory_Start.Main runs the main menu, whose constructor runs
    ''' Startup_Shutdown.main) on a window thread of its own. local_data_drive.dat beside the program (the runner) points the
    ''' data at a temporary folder; Update.dat there turns off the update check over the net.
    ''' </summary>
    Private Sub EnsureThread()
        If host IsNot Nothing Then Exit Sub
        DataDrive = Path.Combine(Path.GetTempPath(), "p005_directory_" & Process.GetCurrentProcess().Id) & "/"
        Dim folder = DataDrive & "Pastoral_Care_14_Data/Pastoral_Care_Directory/"
        Directory.CreateDirectory(folder)
        File.WriteAllLines(folder & "Update.dat", {"0", "14"})
        File.WriteAllText(Path.Combine(Application.StartupPath, "local_data_drive.dat"), DataDrive)
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                ' An exception the window thread does not catch is kept, as a message that no test expects.
                                AddHandler Application.ThreadException, Sub(s, e) Messages.Add("Window thread: " & e.Exception.ToString())
                                host = New Control()
                                host.CreateControl()
                                Dim answer As New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler answer.Tick, AddressOf Answer_Dialogs
                                answer.Start()
                                ready.Set()
                                Directory_Start.Main()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>
    ''' Message boxes are closed and their text kept, the error window likewise by its Continue; a dialog of an expected
    ''' type is checked on the tick after it is first seen (when its Shown has run), then left by its Close button.
    ''' </summary>
    Private Sub Answer_Dialogs(sender As Object, e As EventArgs)
        ' Once no dialog is open, every window on screen takes clicks again: one still disabled three ticks on was stranded.
        Dim shown = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToList()
        grey = If(shown.Any(Function(x) x.Modal) OrElse shown.All(Function(x) x.Enabled), 0, grey + 1)
        If grey = 3 Then Messages.Add("STRANDED " & String.Join(" ", shown.Where(Function(x) Not x.Enabled).Select(Function(x) x.GetType().Name)))
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf TypeOf f Is General_Error Then
                ' The program's error window: the error is kept as a message that no test expects, and its Continue pressed.
                Messages.Add("Error in " & CType(f, General_Error).area.Text & ": " & CType(f, General_Error).message.Text)
                CType(f, General_Error).btn_continue.PerformClick()
            Else
                Dim expected = Dialogs.FirstOrDefault(Function(d) d.Key Is f.GetType())
                If expected.Key IsNot Nothing AndAlso Not seen.Add(f) Then
                    Dialogs.Remove(expected)
                    ' Run after this tick: Mono fires no tick of a timer whose tick is still running, so a message that the check
                    ' opens is answered only then.
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        expected.Value.Invoke(f)
                                                        CType(f.Controls.Find("Btn_Close", True)(0), Button).PerformClick() ' its own Close button, as a user leaves it
                                                        If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
                                                    End Sub))
                End If
            End If
        Next
    End Sub

    Public Sub Run(a As Action)
        EnsureThread()
        host.Invoke(a)
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("STRANDED")) ' a dialog that left the window under it disabled
        Assert.DoesNotContain(Messages, Function(m) m.StartsWith("Error in ") OrElse m.StartsWith("Window thread: "))
    End Sub

    ''' <summary>On the window thread: the next dialog of type T shown gets the check, then is closed.</summary>
    Public Sub WhenShown(Of T As Form)(check As Action(Of T))
        Dialogs.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) check(CType(f, T))))
    End Sub

    ''' <summary>On the window thread: lets the windows handle their events for a while.</summary>
    Public Sub Pump(Optional ms As Integer = 300)
        Dim sw = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < ms
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>A click on a control that has no PerformClick.</summary>
    Public Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The main menu (on the window thread: the forms' default instances are kept per thread).</summary>
    Public Function MainMenu() As Main_Menu
        Return SOLTEREL_Directory.My.MyProject.Forms.Main_Menu
    End Function

    ''' <summary>Starts the Directory once and waits until its main menu is up and the splash has gone.</summary>
    Public Sub Start()
        EnsureThread()
        Dim sw = Stopwatch.StartNew()
        Do Until unload_Splash = 99 OrElse sw.ElapsedMilliseconds > 30000
            Thread.Sleep(100)
        Loop
        Run(Sub() Pump())
    End Sub

    ''' <summary>
    ''' Imports the exported directory once, as the main menu's Import button does after its file dialog: the
    ''' file test, the Import window, then the address book reloaded.
    ''' </summary>
    Public Sub EnsureImported()
        Start()
        If imported Then Exit Sub
        imported = True
        Dim zip = MakeExport(Path.Combine(DataDrive, "export"))
        Run(Sub()
                Dim m = MainMenu()
                Assert.Equal(0, m.Test_Zip(zip))
                m_RetryCounter = 0
                PassA = zip
                SOLTEREL_Directory.My.MyProject.Forms.Import.ShowDialog()
                If pass1 = -1 Then m.load_in_families()
            End Sub)
    End Sub

    ''' <summary>
    ''' An exported directory as the main program's export writes it: fixed-length family and personal records
    ''' (the family record Len + 420 long, its member positions pointing at the personal records), the test file,
    ''' a family portrait, a report document, the memo and the notice, zipped.
    ''' </summary>
    Public Function MakeExport(folder As String) As String
        Dim c = Path.Combine(folder, "compile") & "/"
        Directory.CreateDirectory(c)
        Dim fm As New family_details_export
        Dim ps As New personal_details_export
        ReDim fm.P_Position(50)
        ReDim fm.P_Person_id(50)
        FileOpen(1, c & "Family_Details.dat", OpenMode.Random, OpenAccess.Write, , Len(fm) + 420)
        FileOpen(2, c & "Personal_Details.dat", OpenMode.Random, OpenAccess.Write, , Len(ps))
        Dim people = {New With {.Family = 1, .Id = 17, .Pos = 1, .Name = "John", .Email = "john@example.org", .Mobile = ""},
                      New With {.Family = 1, .Id = 18, .Pos = 2, .Name = "Mary", .Email = "", .Mobile = "0412 333 444"},
                      New With {.Family = 1, .Id = 19, .Pos = 3, .Name = "Tom", .Email = "", .Mobile = ""},
                      New With {.Family = 2, .Id = 20, .Pos = 1, .Name = "Peter", .Email = "", .Mobile = ""}}
        For Each p In people
            ps = New personal_details_export With {.P_Name = p.Name, .P_email = p.Email, .P_Mobile = p.Mobile, .P_position = p.Pos}
            FilePut(2, ps, Array.IndexOf(people, p) + 1)
        Next
        For family = 1 To 2
            fm.F_Surname_id = 41 + family
            fm.F_Surname = If(family = 1, "Smith", "Jones")
            fm.F_Name1 = If(family = 1, "John", "Peter")
            fm.F_Name2 = If(family = 1, "Mary", "")
            fm.F_Phone = If(family = 1, "5555 1234", "")
            fm.F_Email = If(family = 1, "smiths@example.org", "")
            fm.F_Mobile = If(family = 1, "0400 111 222", "")
            fm.F_Address1 = If(family = 1, "1 Church St", "2 Hill Rd")
            fm.F_suburb = "Sampleton"
            fm.F_postcode = "3999"
            fm.F_state = "VIC"
            fm.F_country = "Australia"
            Array.Clear(fm.P_Person_id, 0, 51)
            Array.Clear(fm.P_Position, 0, 51)
            Dim members = people.Where(Function(p) p.Family = family).ToList()
            For x = 0 To members.Count - 1
                fm.P_Person_id(x) = members(x).Id
                fm.P_Position(x) = Array.IndexOf(people, members(x)) + 1
            Next
            FilePut(1, fm, family)
        Next
        FileClose(1, 2)
        File.WriteAllText(c & "SOLTEREL_DIRECTORY.DAT", "Directory")
        File.WriteAllText(c & "Notice.dat", "{\rtf1\ansi Sunday service at 10am\par}")
        File.WriteAllText(c & "Directory_Main_Menu.dat", "{\rtf1\ansi Welcome to the church directory\par}")
        Using portrait As New Bitmap(40, 60)
            portrait.Save(c & "A42.jpg", Imaging.ImageFormat.Jpeg)
        End Using
        Dim report As New SectionDocument()
        Dim page As New Page()
        page.Items.Add(New PageItem With {.Kind = "TextBox", .Name = "Title", .Text = "Birthdays", .Width = 2, .Height = 0.3F})
        report.Pages.Add(page)
        report.Save(c & "Birthdays.rdf")
        Dim zip = Path.Combine(folder, "Directory_Export.zip")
        If File.Exists(zip) Then File.Delete(zip)
        ZipFile.CreateFromDirectory(c, zip)
        Return zip
    End Function
End Module
