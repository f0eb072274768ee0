' Helpers for the Email Queue tests: a data folder with the email settings, queued emails, the program's
' default forms on a UI thread of their own and an answerer for its dialogs (the SMTP listener on 127.0.0.1 is SmtpListener.vb).
Imports System.Reflection
Imports System.Threading
Imports SOLTEREL_Email_Queue

''' <summary>
''' A data folder for one test, named by local_data_drive.dat beside the running executable, where the program's
''' start (find_local_drive) reads it; with the email settings the main program hands over (Email_Setup.dat).
''' </summary>
Public Class QueueFolder
    Implements IDisposable
    Public ReadOnly Root As String = IO.Path.Combine(IO.Path.GetTempPath(), "q006-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Data As String
    Public ReadOnly SendFolder As String
    Public ReadOnly ErrorFolder As String
    Public ReadOnly FailedLog As String
    Private ReadOnly _driveFile As String = IO.Path.Combine(Application.StartupPath, "local_data_drive.dat")

    Public Sub New(smtpPort As Integer, Optional database As String = "")
        Data = IO.Path.Combine(Root, "Pastoral_Care_14_Data", "Local_settings", "Email_Queue")
        SendFolder = IO.Path.Combine(Data, "Email_To_Send")
        ErrorFolder = IO.Path.Combine(Data, "Email_Error_Send")
        FailedLog = IO.Path.Combine(Data, "Email_Log", "Email_Failed")
        ' The queue folders as the start script lays them out (006's start runs 002_SOLTEREL/start.sh --layout).
        Dim project As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(IO.Path.Combine(project, "002_SOLTEREL/start.sh"))
            project = IO.Path.GetDirectoryName(project.TrimEnd("/"c))
        Loop
        Process.Start("bash", IO.Path.Combine(project, "002_SOLTEREL/start.sh") & " --layout " & Root).WaitForExit()
        File.WriteAllText(_driveFile, Root & "/")
        ' Server, no authentication, port, no SSL, sender, no delay, no automatic send, the family database.
        File.WriteAllLines(IO.Path.Combine(Data, "Email_Setup.dat"), {"127.0.0.1", "0", "", "", "0", "0", "0", "0", "0", smtpPort.ToString(), "0",
                           "queue@example.org", "Queue Tester", "0", "0", "0", "0", "0", "0", database, "0", "0"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(_driveFile)
        Directory.Delete(Root, True)
    End Sub

    ''' <summary>A family database from the master one the build makes, holding one person with a personal and a business address.</summary>
    Public Shared Function FamilyDatabase() As String
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "q006-" & Guid.NewGuid().ToString("N") & ".Pas")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "master", "SOLTEREL_Family.Pas"), file)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            For Each statement In {"INSERT INTO tbl_people (Person_ID, Surname_ID, Name) VALUES (7, 3, 'Ann')",
                             "INSERT INTO tbl_surname (Surname_ID, Surname) VALUES (3, 'Lee')",
                             "INSERT INTO tbl_personal_details (Person_ID, Personal_Email, Business_Email) VALUES (7, 'ann@home.example', 'ann@work.example')"}
                Using c As New OleDb.OleDbCommand(statement, con)
                    c.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return file
    End Function

    ''' <summary>Writes a queued email as the main program does.</summary>
    Public Function AddEmail(folder As String, name As String, subject As String, body As String, ParamArray recipients() As String) As String
        Dim m As New MailBee.Mime.MailMessage
        m.From.AsString = "Church Office <office@example.org>"
        For Each r In recipients
            m.To.AddFromString(r)
        Next
        m.Subject = subject
        m.BodyHtmlText = "<html><body><p>" & body & "</p></body></html>"
        m.SaveMessage(IO.Path.Combine(folder, name))
        Return IO.Path.Combine(folder, name)
    End Function
End Class

Public Module Ui
    ''' <summary>Runs body on a new STA thread: the program's default forms (My.Forms) are made anew on each thread.</summary>
    Public Sub OnUiThread(body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                        f.Dispose()
                                    Next
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ' A dialog that nothing closes would hold the thread: the test fails instead of waiting for ever.
        If Not t.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("A window of the program is still open after 60 seconds.")
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The program's default instance of a form (My.Forms), as its own code reaches it.</summary>
    Public Function DefaultForm(Of T As Form)() As T
        Dim myProject = GetType(Main_Menu).Assembly.GetType("SOLTEREL_Email_Queue.My.MyProject")
        Dim forms = myProject.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(GetType(T).Name).GetValue(forms), T)
    End Function

    ''' <summary>Starts the program's main window as its start does, and lets its Shown event load the queue.</summary>
    Public Function StartMainMenu() As Main_Menu
        Dim menu = DefaultForm(Of Main_Menu)()
        menu.Show()
        Pump(1000)
        Return menu
    End Function

    Public Sub Pump(milliseconds As Integer)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>The main menu's list of emails (Email_List).</summary>
    Public Function Grid(menu As Main_Menu) As DataGridView
        Return CType(menu.Controls.Find("Email_List", True)(0), DataGridView)
    End Function

    Public Function Column(menu As Main_Menu, index As Integer) As List(Of String)
        Dim g = Grid(menu)
        Return Enumerable.Range(0, g.RowCount).Select(Function(r) CStr(g.Item(index, r).Value)).ToList()
    End Function
End Module

''' <summary>
''' Answers the program's message boxes (Yes, or OK) and records their text; runs a test's steps on a form
''' when it is shown modally; records the error dialogs (General_Error) and closes them.
''' </summary>
Public Class Dialogs
    Implements IDisposable
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Errors As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Private ReadOnly _steps As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly _done As New HashSet(Of Form)
    Private WithEvents _timer As New Windows.Forms.Timer With {.Interval = 100}

    Public Sub New()
        _timer.Start()
    End Sub

    Public Sub OnShown(formName As String, steps As Action(Of Form))
        _steps(formName) = steps
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles _timer.Tick
        Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
        ' Once no dialog is open, every window on screen takes clicks again: one still disabled three ticks on was stranded.
        _grey = If(open.Any(Function(x) x.Modal) OrElse open.All(Function(x) x.Enabled), 0, _grey + 1)
        If _grey = 3 AndAlso _failure Is Nothing Then _failure = New Exception("STRANDED " & String.Join(" ", open.Where(Function(x) Not x.Enabled).Select(Function(x) x.GetType().Name)))
        For Each f In open
            If _done.Contains(f) Then Continue For
            Dim name = f.GetType().Name
            If name = "MessageBoxForm" Then
                _done.Add(f)
                Messages.Add(String.Join(" ", f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
                    Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))))
                f.DialogResult = Answer
            ElseIf name = "General_Error" Then
                _done.Add(f)
                Errors.Add(PassA & ": " & PassB)
                Dim own = CType(f.Controls.Find("btn_continue", True)(0), Button) ' its own way back to the program
                f.BeginInvoke(New MethodInvoker(AddressOf own.PerformClick))
            ElseIf _steps.ContainsKey(name) AndAlso f Is open.Last() AndAlso Settled(f) Then
                _done.Add(f)
                ' Run from the message loop, not inside this tick, so the timer keeps ticking in the dialogs the steps open.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        _steps(name)(f)
                                                    Catch ex As Exception
                                                        If _failure Is Nothing Then _failure = ex
                                                        f.Close()
                                                    End Try
                                                End Sub))
            End If
        Next
    End Sub

    ''' <summary>A failure in a test's steps on a dialog is thrown here, at the end of the test.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
        If _failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(_failure).Throw()
    End Sub
    Private _failure As Exception
    Private _grey As Integer
    Private ReadOnly _seen As New Dictionary(Of Form, Date)

    ''' <summary>
    ''' A form's steps wait until it is the last one open and has been shown for a moment, so that its own Shown handler
    ''' has run, and no other dialog is the active window (Mono closes no form while another modal one is still the active
    ''' one, and under load the window manager activates a dialog late); after 5 seconds they run anyway.
    ''' </summary>
    Private Function Settled(f As Form) As Boolean
        If Not _seen.ContainsKey(f) Then _seen(f) = Date.Now
        Dim active = Form.ActiveForm
        Return Date.Now > _seen(f).AddMilliseconds(400) AndAlso (active Is Nothing OrElse active Is f OrElse Not active.Modal OrElse Date.Now > _seen(f).AddSeconds(5))
    End Function
End Class
