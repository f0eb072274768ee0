' Helpers for the conversion tests: old-layout databases made through the Jet stand-in, and a driver that answers the
' program's dialogs (message boxes, the church choice) as a user would, recording what they said.
Imports System.Reflection
Imports SOLTEREL_Conversion

Module Helpers

    ''' <summary>The tests' output folder (the program, master\); the runner runs them in its own domain, whose base folder is the runner's.</summary>
    Friend ReadOnly Tests_Folder As String = IO.Path.GetDirectoryName(GetType(DialogDriver).Assembly.Location)

    Function NewFolder() As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "conv_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>The main program's installation in folder: its data folder as 002's start script lays it out (--layout).</summary>
    Sub Install(folder As String)
        Dim project As String = Tests_Folder
        Do Until IO.File.Exists(IO.Path.Combine(project, "002_SOLTEREL/start.sh"))
            project = IO.Path.GetDirectoryName(project.TrimEnd("/"c))
        Loop
        Process.Start("bash", IO.Path.Combine(project, "002_SOLTEREL/start.sh") & " --layout " & folder).WaitForExit()
    End Sub

    ''' <summary>An old-layout database: each entry is "CREATE TABLE ..." or an INSERT, run through the stand-in.</summary>
    Sub MakeOldDatabase(file As String, ParamArray statements As String())
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        Mono.Data.Sqlite.SqliteConnection.CreateFile(file)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            For Each sql As String In statements
                Using cmd As New OleDb.OleDbCommand(sql, con)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Function Query(file As String, sql As String) As DataTable
        Dim table As New DataTable
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
            con.Open()
            Using adapter As New OleDb.OleDbDataAdapter(sql, con)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>Opens 001's start form with its data folder at dataFolder, as MainMenu's start and Load leave it.</summary>
    Function StartMainMenu(dataFolder As String, driver As DialogDriver) As MainMenu
        Dim menu As New MainMenu
        ' main() found the data folder from local_data_drive.dat beside the runner; point it at this test's folder
        ' and the program folder (Master\) at the tests' output.
        SetGlobal("root_path", Tests_Folder & "\")
        SetGlobal("path", dataFolder)
        SetGlobal("Local_Path", dataFolder & "\")
        SetGlobal("local_setting_path", dataFolder & "\Local_settings\")
        SetGlobal("Error_Log_Path", dataFolder & "\Error_Log\")
        SetGlobal("network_mode", 0)
        driver.Start(menu)
        menu.Show()
        ' The start's search for an earlier edition runs when the window manager first activates the menu, and ends with
        ' its message (found, or not found on this computer's data drive).
        Dim until As Date = Now.AddSeconds(15)
        Do While driver.Messages.Count = 0 AndAlso Now < until
            Pump(0.1)
        Loop
        Return menu
    End Function

    ''' <summary>001's shared state (its module Startup_Shutdown, Friend to its assembly).</summary>
    Function Shared_Value(name As String) As Object
        Return StartupModule.GetField(name, BindingFlags.Public Or BindingFlags.Static Or BindingFlags.IgnoreCase).GetValue(Nothing)
    End Function

    Sub SetGlobal(name As String, value As Object)
        Dim field As FieldInfo = StartupModule.GetField(name, BindingFlags.Public Or BindingFlags.Static Or BindingFlags.IgnoreCase)
        field.SetValue(Nothing, Convert.ChangeType(value, field.FieldType))
    End Sub

    Private ReadOnly Property StartupModule As Type
        Get
            Return GetType(MainMenu).Assembly.GetType("SOLTEREL_Conversion.Startup_Shutdown")
        End Get
    End Property

    Sub Pump(seconds As Double)
        Dim until As Date = Now.AddSeconds(seconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Function Control(form As Form, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

End Module

''' <summary>Answers the dialogs that open while a job runs: message boxes with Yes (else OK), the church choice
''' (DB_Convert) with ChurchIndex, the error dialogs by their button back to the program. Messages holds every text shown,
''' and STRANDED for a window left disabled once no dialog is open, which fails the test.</summary>
Public Class DialogDriver
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ChurchIndex As Integer = 0
    Private menu As Form
    Private grey As Integer
    Private WithEvents ticker As New Timer With {.Interval = 100}

    Public Sub Start(window As Form)
        menu = window
        ticker.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        ' Once no dialog is open, every window on screen takes clicks again: one still disabled three ticks on was stranded.
        Dim shown = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList()
        grey = If(shown.Any(Function(x) x.Modal) OrElse shown.All(Function(x) x.Enabled), 0, grey + 1)
        If grey = 3 Then Messages.Add("STRANDED " & String.Join(" ", shown.Where(Function(x) Not x.Enabled).Select(Function(x) x.GetType().Name)))
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim box As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If box IsNot Nothing Then
                Messages.Add(CStr(box.GetValue(f)))
                Dim buttons = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())
                Dim answer = buttons.Where(Function(b) b IsNot Nothing AndAlso b.DialogResult = DialogResult.Yes).FirstOrDefault()
                If answer Is Nothing Then answer = buttons.First(Function(b) b IsNot Nothing)
                answer.PerformClick()
            ElseIf TypeOf f Is SOLTEREL_Conversion.DB_Convert AndAlso f.Visible Then
                CType(Control(f, "Church_Load"), ListBox).SelectedIndex = ChurchIndex
                CType(Control(f, "btn_convert"), Button).PerformClick()
                If Not f.IsDisposed Then f.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
            ElseIf TypeOf f Is SOLTEREL_Conversion.General_Error OrElse TypeOf f Is SOLTEREL_Conversion.Exception_Error Then
                Messages.Add("error dialog: " & String.Join(" | ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                ' Its way back to the program: General_Error's Continue, Exception_Error's Exit (its Continue ends the program).
                CType(Control(f, If(TypeOf f Is SOLTEREL_Conversion.General_Error, "btn_continue", "btn_exit")), Button).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Lets the windows settle, fails the test on a window a dialog left disabled, then closes the start form.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Pump(0.5)
        ticker.Stop()
        ticker.Dispose()
        menu.Dispose()
        Xunit.Assert.DoesNotContain(Messages, Function(m) m.StartsWith("STRANDED")) ' a dialog that left the window under it disabled
    End Sub

End Class
