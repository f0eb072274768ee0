Imports SOLTEREL

''' <summary>
''' Starts 002 as Start_Host does, then opens the main-menu area that job.txt beside the .exe names (its first line: the
''' menu entry's number, as MainMenu runs it through Main_Menu_Activate_Program) and works it as the job's steps say.
''' Each dialog is answered once it is active (Message boxes OK or No, Yes where a step asks; any other dialog by its own button, Dialog_Answers). Prints each dialog, message
''' and error seen, the windows the area opened, and what the steps read back.
''' </summary>
Module Areas_Host
    Private job As String()
    Private ReadOnly answered As New HashSet(Of Form)
    Public Reply As String = "No"

    Sub Main()
        Dim order As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "job.txt")
        If Not IO.File.Exists(order) Then Environment.Exit(0)
        job = IO.File.ReadAllLines(order)
        IO.File.Delete(order)
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, AddressOf Answer_Dialogs
        answer.Start()
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.Show()
        Pump(20)
        Say("STARTED " & Church_DB_Name & " | " & Engraved_Name)
        Try
            If job(0).StartsWith("new:") Then
                Try
                    Dim f = CType(Activator.CreateInstance(GetType(MainMenu).Assembly.GetType("SOLTEREL." & job(0).Substring(4))), Form)
                    f.Show()
                Catch ex As Exception
                    Say("EXCEPTION " & ex.ToString().Replace(vbLf, " "))
                End Try
            Else
                ' The window's place and size saved first, as the menu's double-click does: the area opens in them (at 0 x 0 its
                ' layout breaks, and painting it fails in GDI+).
                Win_width = menu.Width : win_height = menu.Height : win_top = menu.Top : win_left = menu.Left : win_State = menu.WindowState
                Main_Menu_Activate_Program(CInt(job(0)))
            End If
            Pump(10)
            Say("OPEN " & String.Join("|", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name)))
            Area_Steps.Run(job)
        Catch ex As Exception
            Say("EXCEPTION " & ex.ToString().Replace(vbLf, " "))
        End Try
        Pump(5)
        answer.Stop()
        Check_Stranded(True)
        Say("DONE")
        Environment.Exit(0)
    End Sub

    Public Sub Pump(tenths As Integer)
        For i As Integer = 1 To tenths
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Public Sub Say(line As String)
        Console.WriteLine(line)
        Console.Out.Flush()
    End Sub

    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function

    Private Sub Answer_Dialogs(sender As Object, e As EventArgs)
        Check_Stranded()
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not window.Visible OrElse Not window.Modal OrElse answered.Contains(window) Then Continue For
            answered.Add(window)
            When_Active(window, Sub() Answer(window)) ' as a user works a window shown
        Next
    End Sub

    Private Sub Answer(window As Form)
        Say("DIALOG " & window.GetType().Name & " " & window.Text)
        If TypeOf window Is A_Startup_Mode Then
            window.BeginInvoke(New MethodInvoker(AddressOf CType(window, A_Startup_Mode).btn_Evaluation.PerformClick))
        ElseIf TypeOf window Is R_Internet_Evaluation Then
            window.BeginInvoke(New MethodInvoker(AddressOf CType(window, R_Internet_Evaluation).btn_Enter.PerformClick))
        ElseIf TypeOf window Is General_Error Then
            Say("ERROR " & PassA & ": " & PassB)
            Press_Own_Button(window)
        ElseIf window.GetType().Name = "MessageBoxForm" Then
            Dim text = CStr(window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(window))
            Say("MESSAGE " & Replace(Replace(text, vbCr, " "), vbLf, " "))
            Dim button As Button = window.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Reply)
            If button Is Nothing Then button = window.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No")
            If button Is Nothing AndAlso window.Controls.OfType(Of Button).Count() = 1 Then button = window.Controls.OfType(Of Button).First() ' a message's only button (OK): under the window manager a Close from here can come before the message takes one
            If button Is Nothing Then button = window.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Cancel") ' OK or Cancel: Cancel, as a Close gives, pressed for the same reason
            If button IsNot Nothing Then window.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick)) Else window.BeginInvoke(New MethodInvoker(AddressOf window.Close))
        ElseIf Not Area_Steps.Answer(window) Then
            Press_Own_Button(window)
        End If
    End Sub
End Module
