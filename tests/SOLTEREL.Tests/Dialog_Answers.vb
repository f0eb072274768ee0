''' <summary>
''' How the 002 hosts answer a dialog that no step of theirs answers, as a user does: by the dialog's own button, the one
''' Esc or Enter presses (its CancelButton, else its AcceptButton), else the button whose text says Close, Cancel, Exit,
''' Return, Continue or OK. And the check after each dialog: once no dialog is open, every window on screen takes clicks
''' again; one that stays disabled is printed as STRANDED, which the tests fail on.
''' </summary>
Public Module Dialog_Answers
    Private ReadOnly Words As String() = {"close", "cancel", "return", "continue", "ok", "exit"}
    Private ReadOnly greyed As New Dictionary(Of Form, Integer)
    Private ReadOnly stranded As New HashSet(Of Form)
    Private ReadOnly pressed As New Dictionary(Of Form, Date)
    Private last_dialog As String = ""

    ''' <summary>Presses the dialog's own button once this tick is over; closes it only when it has none, and says so.</summary>
    Public Sub Press_Own_Button(window As Form)
        ' Not a dialog with a message of its own on top of it, nor again while its last press is still being handled.
        If Not window.Enabled OrElse (pressed.ContainsKey(window) AndAlso Now < pressed(window).AddSeconds(2)) Then Return
        ' A progress window closes itself while a user waits; one still open after 20 seconds is reported and closed.
        If window.GetType().Name.EndsWith("_Progress") Then
            If Not pressed.ContainsKey(window) Then pressed(window) = Now.AddSeconds(18) : Return
            If Now < pressed(window) Then Return
            pressed(window) = Now.AddDays(1)
            Tell("STUCK " & window.GetType().Name)
            window.BeginInvoke(New MethodInvoker(AddressOf window.Close))
            Return
        End If
        pressed(window) = Now
        Dim press As MethodInvoker = Nothing
        Dim own As IButtonControl = If(window.CancelButton, window.AcceptButton)
        If own IsNot Nothing Then
            press = AddressOf own.PerformClick
        Else
            Dim controls = All(window).Where(Function(c) c.Visible AndAlso c.Enabled).ToList()
            Dim items = controls.OfType(Of ToolStrip).SelectMany(Function(s) s.Items.OfType(Of ToolStripButton)).Where(Function(i) i.Visible AndAlso i.Enabled)
            For Each word In Words
                Dim button = controls.OfType(Of Button).FirstOrDefault(Function(b) Said(b.Text).StartsWith(word))
                If button IsNot Nothing Then press = AddressOf button.PerformClick : Exit For
                Dim item = items.FirstOrDefault(Function(i) Said(i.Text).StartsWith(word))
                If item IsNot Nothing Then press = AddressOf item.PerformClick : Exit For
            Next
        End If
        If press Is Nothing Then
            Tell("NO BUTTON " & window.GetType().Name)
            press = AddressOf window.Close
        End If
        When_Active(window, press)
    End Sub

    ''' <summary>
    ''' Works a dialog once the window manager has activated it and it is Ready, as a
    ''' user clicks a window shown: Mono closes no form while another modal one is still the active one (a dialog shown from
    ''' its owner's Shown); after 5 seconds worked anyway once it is Ready, after 30 anyway.
    ''' </summary>
    Public Sub When_Active(window As Form, work As MethodInvoker)
        Dim active As New Timer With {.Interval = 100}, waited As Integer
        AddHandler active.Tick, Sub()
                                    waited += 1
                                    If Not window.IsDisposed AndAlso waited < 300 AndAlso (Not Ready(window) OrElse Form.ActiveForm IsNot window AndAlso waited < 50) Then Return
                                    active.Dispose()
                                    If Not window.IsDisposed Then work()
                                End Sub
        active.Start()
    End Sub

    ''' <summary>
    ''' Whether the window takes clicks (no message of its own on top of it) and its Shown has run to its end: Mono raises Shown
    ''' inside ShowDialog before the modal loop starts, and a dialog closed while its Shown still runs (a DoEvents there lets
    ''' the answers in) leaves that loop a disposed window.
    ''' </summary>
    Public Function Ready(window As Form) As Boolean
        Return window.Enabled AndAlso CBool(GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(window))
    End Function

    ''' <summary>
    ''' Run on each answering tick (final at the end of a run): with no dialog open, a window on screen that stays disabled
    ''' for three ticks, or at the end, was stranded by the dialog before.
    ''' </summary>
    Public Sub Check_Stranded(Optional final As Boolean = False)
        Dim shown = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        Dim dialog = shown.LastOrDefault(Function(f) f.Modal)
        If dialog IsNot Nothing Then
            last_dialog = dialog.GetType().Name
            greyed.Clear()
            Return
        End If
        For Each window In greyed.Keys.Where(Function(f) f.IsDisposed OrElse Not f.Visible OrElse f.Enabled).ToList()
            greyed.Remove(window)
        Next
        For Each window In shown.Where(Function(f) Not f.Enabled)
            greyed(window) = If(greyed.ContainsKey(window), greyed(window), 0) + 1
            If (final OrElse greyed(window) >= 3) AndAlso stranded.Add(window) Then Tell("STRANDED " & window.GetType().Name & " after " & last_dialog)
        Next
    End Sub

    Private Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Private Function Said(text As String) As String
        Return text.Replace("&", "").Trim(" "c, "."c).ToLowerInvariant()
    End Function

    Private Sub Tell(line As String)
        Console.WriteLine(line)
        Console.Out.Flush()
    End Sub
End Module
