Imports SOLTEREL

''' <summary>
''' Starts 002 as its MyApplication does (MainMenu made through My.Forms runs Startup_Shutdown.main
''' in its constructor, then shows and loads), answering the first-run windows as a user does:
''' Evaluation, then Enter Pastoral Care; message boxes are answered No or OK, any other dialog by
''' its own button (Dialog_Answers). Prints what the start leaves: the dialogs seen, the errors reported, the database
''' loaded, the four menu lists and the address book.
''' </summary>
Public Module Start_Host

    Sub Main()
        Dim answer As New Timer With {.Interval = 300}
        AddHandler answer.Tick, AddressOf Answer_Dialogs
        answer.Start()
        Dim menu As MainMenu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        menu.Show()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Next
        answer.Stop()
        Check_Stranded(True)
        Console.WriteLine("DATABASE " & Church_DB_Name & " | " & Engraved_Name)
        Console.WriteLine("ENABLED " & menu.Enabled)
        For Each list In {menu.menu_List0, menu.menu_List1, menu.menu_List2, menu.menu_List3}
            Console.WriteLine(list.Name & " " & list.SelectedIndex & " " & String.Join("|", list.Items.Cast(Of Object)))
        Next
        Console.WriteLine("ADDRESS " & String.Join("|", menu.Address_Book.Items.Cast(Of Object)))
        ' A job test names its job (class and shared method of SOLTEREL.Tests.dll beside this host):
        ' it runs here on the started program, dialogs still answered, and prints what it reads back.
        Dim args As String() = Environment.GetCommandLineArgs()
        If args.Length > 2 Then
            answer.Start()
            Try
                Reflection.Assembly.LoadFrom(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SOLTEREL.Tests.dll")).GetType(args(1)).GetMethod(args(2)).Invoke(Nothing, {menu})
            Catch ex As Exception
                Console.WriteLine("ERROR job: " & ex.ToString().Replace(vbLf, " "))
            End Try
        End If
        Check_Stranded(True)
        Console.Out.Flush()
        Environment.Exit(0)
    End Sub

    ''' <summary>A job's own answer to a dialog: True when it answered (or leaves it open on purpose).</summary>
    Public Job_Answer As Func(Of Form, Boolean)

    Private Sub Answer_Dialogs(sender As Object, e As EventArgs)
        Check_Stranded()
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not window.Visible OrElse Not window.Modal Then Continue For
            If Job_Answer IsNot Nothing AndAlso Job_Answer(window) Then Continue For
            Console.WriteLine("DIALOG " & window.GetType().Name & " " & window.Text)
            If TypeOf window Is A_Startup_Mode Then
                Later(window, AddressOf CType(window, A_Startup_Mode).btn_Evaluation.PerformClick)
            ElseIf TypeOf window Is R_Internet_Evaluation Then
                Later(window, AddressOf CType(window, R_Internet_Evaluation).btn_Enter.PerformClick)
            ElseIf TypeOf window Is General_Error Then
                Console.WriteLine("ERROR " & PassA & ": " & PassB)
                Press_Own_Button(window)
            ElseIf window.GetType().Name = "MessageBoxForm" Then
                Dim text = window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(window)
                Console.WriteLine("MESSAGE " & Replace(Replace(CStr(text), vbCr, " "), vbLf, " "))
                Dim no As Button = window.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "No")
                If no IsNot Nothing Then Later(window, AddressOf no.PerformClick) Else Later(window, AddressOf window.Close)
            Else
                Press_Own_Button(window)
            End If
        Next
    End Sub

    ''' <summary>Answers once the dialog is active and takes clicks (When_Active), after this tick, so that a dialog the answer opens gets its answer too.</summary>
    Private Sub Later(window As Form, act As MethodInvoker)
        When_Active(window, act)
    End Sub
End Module
