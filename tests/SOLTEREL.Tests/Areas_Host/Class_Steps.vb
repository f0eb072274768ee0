Imports SOLTEREL

''' <summary>Issue 18: the steps of the classroom jobs (Classroom Manager setup, linking students to classes and pickups, signing in by PIN).</summary>
Module Class_Steps
    Public Input As String() = {}

    ''' <summary>Clicks a button as the mouse does (PerformClick does nothing here for a button Mono can't select).</summary>
    Public Sub Press(button As Button)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    Private Function Pick(list As ListBox, text As String) As Integer
        Return list.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Contains(text))
    End Function

    ''' <summary>
    ''' Setup: a department (input line 1: name|classes split by commas|password) added with its classes; Close first
    ''' without the password to view PINs (the code asks for it), then with it, which saves.
    ''' </summary>
    Public Sub Setup(form As Class_Room_Manager_Setup)
        Dim d = Input(0).Split("|"c)
        form.Department_In.Text = d(0) : Venue_Steps.Key(form.Department_In, Keys.Enter)
        form.Department.SelectedIndex = 0
        For Each name In d(1).Split(","c)
            form.Class_in.Text = name : Venue_Steps.Key(form.Class_in, Keys.Enter)
        Next
        Say("SETUP " & String.Join("|", form.Department.Items.Cast(Of Object)) & ": " & String.Join("|", form.Class_G.Items.Cast(Of Object)))
        form.Btn_Close.PerformClick()
        form.Admin_password.Text = d(2)
        form.Btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Link: Create Link with no student chosen (the code refuses), then each input line (student|class|pickup person)
    ''' chosen in the lists and linked with Create Link.
    ''' </summary>
    Public Sub Link(form As Link_B_Student_Class_Pickup)
        Press(form.Btn_Create_Link)
        form.Department.SelectedIndex = 0
        For Each line In Input
            Dim l = line.Split("|"c)
            form.Student_DB.SelectedIndex = Pick(form.Student_DB, l(0))
            Pump(2)
            For i As Integer = 0 To form.Class_Attach.Items.Count - 1
                form.Class_Attach.SetItemChecked(i, form.Class_Attach.Items(i).ToString() = l(1))
            Next
            For i As Integer = 0 To form.Pickup_PC.Items.Count - 1
                form.Pickup_PC.SetItemChecked(i, form.Pickup_PC.Items(i).ToString().Contains(l(2)))
            Next
            Say("LINK " & line)
            Press(form.Btn_Create_Link)
            Pump(2)
        Next
        Say("LINKED " & String.Join("|", form.Link_files.Items.Cast(Of Object)))
        Press(form.Btn_Close)
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
    End Sub

    Private pins As Integer

    ''' <summary>
    ''' Sign in: the Sign In / Out window loaded for a new date with all classes; Sign In / Out pressed; each input line a
    ''' PIN typed by the pickup person (the last one right), the pickup's students ticked and accepted; then the
    ''' PIN window closed, the times read back from the window's list and saved.
    ''' </summary>
    Private Sub Load_Settings(form As Sign_In_Out_Load_Settings)
        form.Add_Record.Checked = True
        form.All_Class.Checked = True
        Press(form.Btn_Load)
    End Sub

    Private Sub Signing(form As A_Sign_In)
        Say("SIGN LIST " & Rows(form.Students, 0))
        form.ToolStripButton_Sign.PerformClick()
        Say("SIGNED " & Rows(form.Students, 0, 2, 16))
        form.ToolStripButton_Save.PerformClick()
        form.Close()
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Pin(form As E_Sign_PIN_Pickup)
        If pins >= Input.Length Then Press(form.Btn_Close)
        Do While pins < Input.Length
            form.Pin_Text.Text = Input(pins)
            pins += 1
            Say("PIN " & form.Pin_Text.Text)
            Venue_Steps.Key(form.Pin_Text, Keys.Enter)
        Loop
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after its Close
    End Sub

    Private Sub Pickup(form As B_Sign_Control)
        Say("PICKUP " & Rows(form.Students, 1))
        For Each row As DataGridViewRow In form.Students.Rows
            row.Cells(0).Value = True
        Next
        Press(form.btn_Accept)
    End Sub

    Private Function Rows(grid As DataGridView, ParamArray cells As Integer()) As String
        Return String.Join("|", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", cells.Select(Function(c) r.Cells(c).Value))))
    End Function

    Private ReadOnly seen As New List(Of Form) ' the dialogs in the order they opened

    ''' <summary>Runs a step once <paramref name="window"/> is the top dialog (those opened after it, as by its Shown, are gone).</summary>
    Public Sub Later(window As Form, work As Action, Optional ready As Func(Of Boolean) = Nothing)
        Dim wait As New Timer With {.Interval = 300}, ticks As Integer
        AddHandler wait.Tick, Sub()
                                  If seen.Skip(seen.IndexOf(window) + 1).Any(Function(f) f.Visible AndAlso Not f.IsDisposed) Then Return
                                  ticks += 1
                                  If ready IsNot Nothing AndAlso Not ready() AndAlso ticks < 30 Then Return
                                  wait.Stop()
                                  work()
                              End Sub
        wait.Start()
    End Sub

    Public Function Answer(window As Form) As Boolean
        seen.Add(window)
        If TypeOf window Is Class_Room_Manager_Setup Then
            Later(window, Sub() Setup(CType(window, Class_Room_Manager_Setup)))
        ElseIf TypeOf window Is Link_B_Student_Class_Pickup Then
            Dim link_window = CType(window, Link_B_Student_Class_Pickup)
            Later(window, Sub() Link(link_window), Function() link_window.Student_DB.Items.Count > 0)
        ElseIf TypeOf window Is Sign_In_Out_Load_Settings Then
            Later(window, Sub() Load_Settings(CType(window, Sign_In_Out_Load_Settings)))
        ElseIf TypeOf window Is A_Sign_In Then
            Dim list = CType(window, A_Sign_In)
            Later(window, Sub() Signing(list), Function() list.Students.Rows.Count > 0)
        ElseIf TypeOf window Is E_Sign_PIN_Pickup Then
            Later(window, Sub() Pin(CType(window, E_Sign_PIN_Pickup)))
        ElseIf TypeOf window Is B_Sign_Control Then
            Dim control = CType(window, B_Sign_Control)
            Later(window, Sub() Pickup(control), Function() control.Students.Rows.Count > 0)
        ElseIf TypeOf window Is Build_Master_Table_Progress OrElse TypeOf window Is Sign_In_Out_Load_Now Then
            ' it closes itself once the list is built
        Else
            Return False
        End If
        Return True
    End Function
End Module
