Imports SOLTEREL

''' <summary>Issue 18: the steps of the classroom jobs (Classroom Manager setup, linking students to classes and pickups).</summary>
Module Class_Steps
    Public Input As String() = {}

    ''' <summary>Clicks a button as the mouse does (PerformClick does nothing here for a button Mono can't select).</summary>
    Public Sub Press(button As Button)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    Private Function Pick(list As ListControl, text As String) As Integer
        Dim items = If(TypeOf list Is ListBox, CType(list, ListBox).Items.Cast(Of Object), CType(list, ComboBox).Items.Cast(Of Object)).Select(Function(i) i.ToString()).ToList()
        Return items.FindIndex(Function(i) i.Contains(text))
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
        Say("CLOSED " & form.IsDisposed)
        form.Admin_password.Text = d(2)
        form.Btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Link: Create Link with no student chosen (the code refuses), then each input line (student|class|pickup person)
    ''' chosen in the lists and linked with Create Link.
    ''' </summary>
    Public Sub Link(form As Link_B_Student_Class_Pickup)
        Say("MASTER " & Master_Table.Rows.Count & " " & Format_Sql_Memory)
        Say("LISTS " & form.Student_DB.Items.Count & " " & form.Student_DB.SelectedIndex & " " & form.Link_files.SelectedIndex & " " & form.Student_Visitor.SelectedIndex & " " & form.Visible & form.IsDisposed)
        Press(form.Btn_Create_Link)
        Say("PRESSED")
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
        Say("CLOSED " & form.IsDisposed)
    End Sub

    ''' <summary>Runs a step once <paramref name="window"/> is the last dialog open (those that its Shown opens are gone).</summary>
    Public Sub Later(window As Form, work As Action, Optional ready As Func(Of Boolean) = Nothing)
        Dim wait As New Timer With {.Interval = 300}, ticks As Integer
        AddHandler wait.Tick, Sub()
                                  If Application.OpenForms.Cast(Of Form).Any(Function(f) f IsNot window AndAlso f.Visible AndAlso f.Modal) Then Return
                                  ticks += 1
                                  If ready IsNot Nothing AndAlso Not ready() AndAlso ticks < 30 Then Return
                                  wait.Stop()
                                  work()
                              End Sub
        wait.Start()
    End Sub

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Class_Room_Manager_Setup Then
            Later(window, Sub() Setup(CType(window, Class_Room_Manager_Setup)))
        ElseIf TypeOf window Is Link_B_Student_Class_Pickup Then
            Dim link_window = CType(window, Link_B_Student_Class_Pickup)
            Later(window, Sub() Link(link_window), Function() link_window.Student_DB.Items.Count > 0)
        ElseIf TypeOf window Is Build_Master_Table_Progress Then
            ' it closes itself once the list is built
        Else
            Return False
        End If
        Return True
    End Function
End Module
