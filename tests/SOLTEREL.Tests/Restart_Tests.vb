Imports System.Runtime.InteropServices
Imports FilePath = System.IO.Path

''' <summary>
''' The program's own restart under 002's README start (002_SOLTEREL/start.sh), on the display that the start
''' makes. The windows are worked with the mouse as a user works them: each button is found by its text among the
''' display's windows (xwininfo, from x11-utils) and clicked through the X test extension (libXtst, which x11-utils uses).
''' </summary>
Public Class Restart_Tests

    ''' <summary>What a first start on a new data folder asks: the edition, the training-mode notice, no conversion, Getting Help, Getting Started.</summary>
    Private Shared ReadOnly First_Start As String() = {"Evaluation Edition", "Enter Pastoral Care", "OK", "No", "Close", "No", "Close", "OK"}

    <Fact>
    Public Sub Load_a_New_Church_Database_restarts_002_on_the_start_s_display()
        Dim root As String = Data_Folder()
        Try
            Run_002(root, Sub(screen)
                              screen.Answer(First_Start)
                              Dim first As Integer = screen.Program()
                              screen.Click("Setup", 30, 20, 2) ' the list under the menu buttons: its first entry, Load a New Church Database
                              screen.Click("Load") ' Church 1
                              screen.Restarted(first)
                              Assert.True(screen.Shows("Main Menu (Church 1)"), "the restarted 002 on the display")
                          End Sub)
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub Restore_Data_restarts_002_on_the_restored_database()
        Dim root As String = Data_Folder()
        Try
            Run_002(root, Sub(screen)
                              screen.Answer(First_Start)
                              screen.Click("Utilities")
                              screen.Click("Utilities", 212, 19, 2) ' the list beside the menu buttons: Backup Data
                              screen.Answer("Backup", "OK", "Close") ' to the Local Hard Drive, Success
                              screen.Click("Utilities", 21, -117) ' Exit, on the toolbar above the menu buttons
                          End Sub, 60000)
            Run_002(root, Sub(screen)
                              screen.Answer("Evaluation Edition", "Enter Pastoral Care", "OK", "Close", "OK") ' a later start: the edition, the training-mode notice, Getting Started
                              Dim first As Integer = screen.Program()
                              screen.Click("Utilities")
                              screen.Click("Utilities", 212, 33, 2) ' Restore Data
                              screen.Click("Restore") ' from the Local Hard Drive
                              screen.Click("Available Backup's", 40, 13) ' the backup
                              screen.Click("Available Backup's", 277, 140) ' Restore, over the Restore window's own
                              screen.Answer("Yes", "OK") ' Success ... Pastoral Care is now going to restart
                              screen.Restarted(first)
                              Assert.True(screen.Shows("Main Menu (Training Mode)"), "the restarted 002 on the restored training database")
                          End Sub)
        Finally
            Directory.Delete(root, True)
        End Try
    End Sub

    ''' <summary>A new data folder laid out by 002's start, whose registration details are saved (the start asks for none).</summary>
    Private Shared Function Data_Folder() As String
        Dim root As String = FilePath.Combine(FilePath.GetTempPath(), "solterel-" & Guid.NewGuid().ToString("N")) & "/"
        Areas_Run.Layout("002_SOLTEREL/start.sh", root)
        IO.File.WriteAllLines(root & "Pastoral_Care_14_Data/Local_settings/Update_contact.dat", {"Ann Office", "office@church.test", "St Test", "Uniting Church"})
        Return root
    End Function

    ''' <summary>Runs 002's README start on the data folder, works its display, then ends it (once it has ended by itself, waiting up to wait ms).</summary>
    Private Shared Sub Run_002(root As String, steps As Action(Of Desktop), Optional wait As Integer = 0)
        Dim start As Process = Process.Start(New ProcessStartInfo("setsid", "bash " & Areas_Run.Script_Path("002_SOLTEREL/start.sh") & " " & root) With {.UseShellExecute = False})
        Dim screen As Desktop = Nothing
        Try
            screen = New Desktop(start.Id)
            steps(screen)
        Finally
            screen?.Close() ' before its display goes (Xlib ends a process whose display is lost)
            start.WaitForExit(wait)
            Process.Start("bash", "-c 'kill -- -" & start.Id & "'").WaitForExit()
            start.WaitForExit(10000)
        End Try
    End Sub

    ''' <summary>The Xvfb display that a start in its own session (sid) made, worked as a user works it.</summary>
    Private Class Desktop
        <DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(name As String) As IntPtr
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XFlush(display As IntPtr) As Integer
        End Function
        <DllImport("libX11.so.6")> Private Shared Function XCloseDisplay(display As IntPtr) As Integer
        End Function
        <DllImport("libXtst.so.6")> Private Shared Function XTestFakeMotionEvent(display As IntPtr, screen As Integer, x As Integer, y As Integer, delay As ULong) As Integer
        End Function
        <DllImport("libXtst.so.6")> Private Shared Function XTestFakeButtonEvent(display As IntPtr, button As UInteger, press As Integer, delay As ULong) As Integer
        End Function

        Private ReadOnly session As Integer
        Private ReadOnly name, authority As String
        Private ReadOnly display As IntPtr

        Public Sub New(sid As Integer)
            session = sid
            For wait As Integer = 1 To 100
                Dim xvfb = Run("ps", "-o args= -s " & sid).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(l) l.StartsWith("Xvfb "))
                If xvfb IsNot Nothing Then
                    name = xvfb.Split(" "c)(1)
                    authority = xvfb.Substring(xvfb.IndexOf("-auth ") + 6).Trim()
                    Exit For
                End If
                Threading.Thread.Sleep(200)
            Next
            Dim own As String = Environment.GetEnvironmentVariable("XAUTHORITY") ' the test run's display's, which the hosts started later need
            Environment.SetEnvironmentVariable("XAUTHORITY", authority)
            For wait As Integer = 1 To 100 ' Xvfb is listed before it takes connections (seen under load)
                display = XOpenDisplay(name)
                If display <> IntPtr.Zero Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Environment.SetEnvironmentVariable("XAUTHORITY", own)
            Assert.NotEqual(IntPtr.Zero, display)
        End Sub

        Public Sub Close()
            XCloseDisplay(display)
        End Sub

        ''' <summary>The process id of the SOLTEREL.exe now running in the start's session (0 if none).</summary>
        Public Function Program() As Integer
            Dim running = Run("ps", "-o pid=,args= -s " & session).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
            Dim found = running.FirstOrDefault(Function(p) p.Length > 2 AndAlso p(1).EndsWith("mono") AndAlso p(2).EndsWith("SOLTEREL.exe")) ' not the start's sh -c line naming it
            Return If(found Is Nothing, 0, CInt(found(0)))
        End Function

        ''' <summary>Waits for the copy of 002 that Application.Restart starts after the program first.</summary>
        Public Sub Restarted(first As Integer)
            For wait As Integer = 1 To 100
                If Program() <> first Then Exit For
                Threading.Thread.Sleep(300)
            Next
            Assert.NotEqual(first, Program())
        End Sub

        ''' <summary>Clicks each of the buttons in turn, once it is on the screen.</summary>
        Public Sub Answer(ParamArray buttons As String())
            For Each button In buttons
                Click(button)
            Next
        End Sub

        ''' <summary>Whether a window of that text is on the screen.</summary>
        Public Function Shows(text As String) As Boolean
            For wait As Integer = 1 To 100
                If Place(text) IsNot Nothing Then Return True
                Threading.Thread.Sleep(300)
            Next
            Return False
        End Function

        ''' <summary>Clicks (clicks times) the topmost window of that text once it is on the screen: at its middle, or at x, y below its bottom.</summary>
        Public Sub Click(text As String, Optional x As Integer = -1, Optional y As Integer = 0, Optional clicks As Integer = 1)
            Assert.True(Shows(text), "no window '" & text & "' on the screen")
            Threading.Thread.Sleep(1500) ' as a user reads it
            Dim at = Place(text)
            XTestFakeMotionEvent(display, -1, If(x < 0, at(0) + at(2) \ 2, at(0) + x), If(x < 0, at(1) + at(3) \ 2, at(1) + at(3) + y), 0)
            For i As Integer = 1 To clicks
                XTestFakeButtonEvent(display, 1, 1, 0)
                XTestFakeButtonEvent(display, 1, 0, 0)
            Next
            XFlush(display)
        End Sub

        ''' <summary>Left, top, width and height of the topmost window of that text on the screen (xwininfo lists them bottom up).</summary>
        Private Function Place(text As String) As Integer()
            Dim found As Integer() = Nothing
            For Each line In Run("xwininfo", "-root -tree").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.Replace("&", "").Contains("""" & text & """:")) ' a button's name holds its mnemonic's &
                Dim size = System.Text.RegularExpressions.Regex.Match(line, "(\d+)x(\d+)\+-?\d+\+-?\d+\s+\+(-?\d+)\+(-?\d+)")
                If Not size.Success Then Continue For
                Dim box = {CInt(size.Groups(3).Value), CInt(size.Groups(4).Value), CInt(size.Groups(1).Value), CInt(size.Groups(2).Value)}
                If box(0) >= 0 AndAlso box(1) >= 0 AndAlso box(1) + box(3) <= 1200 Then found = box
            Next
            Return found
        End Function

        Private Function Run(command As String, arguments As String) As String
            Dim info As New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            info.EnvironmentVariables("DISPLAY") = name
            info.EnvironmentVariables("XAUTHORITY") = authority
            Using p As Process = Process.Start(info)
                Dim output As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return output
            End Using
        End Function
    End Class
End Class
