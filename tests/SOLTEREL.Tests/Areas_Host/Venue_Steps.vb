Imports SOLTEREL

''' <summary>The steps of the venue jobs (Venue Setup, then the Venue Booking area and its Make Booking window).</summary>
Module Venue_Steps
    Public Input As String() = {}

    ''' <summary>Presses a key in a control as the keyboard does (its KeyDown handlers run).</summary>
    Public Sub Key(box As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' Venue Setup: each input line a venue (name|rooms|events|administrators, lists split by commas), typed in and
    ''' added with Enter (once a blank name, which the setup ignores), then its lists filled; Close saves.
    ''' </summary>
    Public Sub Setup(form As Venue_Setup)
        form.Venue_In.Text = "   " : Key(form.Venue_In, Keys.Enter)
        For Each venue In Input
            form.Venue_In.Text = venue.Split("|"c)(0) : Key(form.Venue_In, Keys.Enter)
        Next
        For i As Integer = 0 To Input.Length - 1
            form.Venue_Project.SelectedIndex = i
            Dim v = Input(i).Split("|"c)
            For Each pair In {({form.Room_in, v(1)}), ({form.Event_in, v(2)}), ({form.Administrator_in, v(3)})}
                For Each name In CStr(pair(1)).Split(","c)
                    CType(pair(0), TextBox).Text = name : Key(CType(pair(0), Control), Keys.Enter)
                Next
            Next
        Next
        Say("SETUP " & String.Join("|", form.Venue_Project.Items.Cast(Of Object)))
        form.Btn_Close.PerformClick()
    End Sub

    ''' <summary>
    ''' Venue Booking: prints the venues, makes a new booking (Make_Booking, as Booking does), then loads the calendar
    ''' and the list of all bookings and prints them.
    ''' </summary>
    Public Sub Area()
        Dim form = Opened(Of A_Venue_Booking)()
        Say("VENUES " & String.Join("|", form.Venue_Project.Items.Cast(Of Object)) & " new " & form.Tool_New.Enabled)
        form.Tool_New.PerformClick()
        Pump(3)
        form.Booking_Date_From.Value = New Date(2027, 3, 1) : form.Booking_Date_to.Value = New Date(2027, 3, 31)
        form.Tool_load.PerformClick()
        Pump(3)
        Say("CALENDAR " & String.Join("|", form.Booking_Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.Value IsNot Nothing AndAlso CStr(c.Value) <> "").Select(Function(c) c.Value)))))
        form.Booking_To_Load.SelectedIndex = 1 ' loads the list
        Pump(3)
        Say("ALL " & String.Join("|", form.All_Booking_Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.Value IsNot Nothing AndAlso CStr(c.Value) <> "").Select(Function(c) c.Value)))))
    End Sub

    ''' <summary>
    ''' Make Booking: each input line (rooms split by commas|event|administrator|yyyy-MM-dd HH:mm|hours|check or book, then
    ''' the contact's surname,given,email, or for a pattern 1 booking: its weeks of the month (digits)|last date|an exclusion
    ''' period from~to or nothing, or for a weekly pattern 2 booking: weekly|last date) entered, then Check Conflict or Book
    ''' pressed; a line "new" presses New; then Close.
    ''' </summary>
    Public Sub Booking(form As Make_Booking)
        For Each line In Input
            If line.StartsWith("sms|") Then ' the contact (surname,given,mobile) typed, then SMS
                Dim contact = line.Split("|"c)(1).Split(","c)
                Type_In(form.Contact_Surname, contact(0)) : Type_In(form.Contact_Given, contact(1)) : Type_In(form.Contact_Mobile, contact(2))
                Click_On(form.btn_address_sms)
                Continue For
            End If
            If line = "new" Then
                form.Btn_New.PerformClick()
                Say("NEW " & form.Text)
                Continue For
            End If
            Dim b = line.Split("|"c)
            For i As Integer = 0 To form.Room_list.Items.Count - 1
                form.Room_list.SetItemChecked(i, b(0).Split(","c).Contains(form.Room_list.Items(i).ToString()))
            Next
            form.Event_List.Text = b(1)
            form.Administrator_List.SelectedIndex = form.Administrator_List.FindStringExact(b(2))
            Dim start = Date.ParseExact(b(3), "yyyy-MM-dd HH:mm", Nothing)
            form.Booking_Date.Value = start : form.Booking_Date_to.Value = start
            form.Booking_Time.Value = start
            form.Booking_Period.Value = form.Booking_Period.Value.Date.AddHours(CInt(b(4)))
            If b.Length = 7 Then
                Dim contact = b(6).Split(","c)
                Type_In(form.Contact_Surname, contact(0)) : Type_In(form.Contact_Given, contact(1)) : Type_In(form.Contact_Email, contact(2))
            End If
            If b.Length = 8 AndAlso b(6) = "weekly" Then
                form.Pattern_Book2.Checked = True
                form.Pattern2_Week.SelectedIndex = 0 : form.Pattern2_Day.SelectedIndex = start.DayOfWeek
                form.Pattern2_Start.Value = start.Date : form.Pattern2_Finish.Value = Date.ParseExact(b(7), "yyyy-MM-dd", Nothing)
            ElseIf b.Length > 7 Then
                form.Pattern_Book1.Checked = True
                form.Pattern_Available_Day.SelectedIndex = start.DayOfWeek
                For Each box In {form.Bk1, form.Bk2, form.Bk3, form.Bk4, form.Bk5}
                    box.Checked = b(6).Contains(box.Name.Substring(2))
                Next
                form.Booking_Date_to.Value = Date.ParseExact(b(7), "yyyy-MM-dd", Nothing)
                Exclusion = b(8)
                If Exclusion <> "" Then form.Btn_Booking_Pattern.PerformClick()
            End If
            Say(b(5).ToUpper() & " " & String.Join(" ", b.Take(4).Concat(b.Skip(6))))
            If b(5) = "check" Then form.Btn_check_Conflict.PerformClick() Else form.Btn_Book.PerformClick()
            Pump(2)
        Next
        form.Btn_Close.PerformClick()
    End Sub

    Private Exclusion As String

    ''' <summary>Venue reports: the report that the input line names is chosen in the area's report tree and run with Process.</summary>
    Public Sub Report()
        Dim form = Opened(Of A_Venue_Booking)()
        form.Report_tree.Handle.ToString() ' the tree's window, as its tab makes it when shown (Mono raises AfterSelect only for a tree with one)
        form.Report_tree.SelectedNode = form.Report_tree.Nodes.Cast(Of TreeNode).SelectMany(Function(f) f.Nodes.Cast(Of TreeNode)).First(Function(n) n.Text = Input(0))
        Say("REPORT " & form.Report_tree.SelectedNode.Name & " process " & form.ToolStripButton_Process.Enabled)
        form.ToolStripButton_Process.PerformClick()
        Pump(3)
    End Sub

    ''' <summary>
    ''' Month display: the month of the input line (yyyy-MM) chosen; prints each day's cell that shows bookings; with a
    ''' second line "blank", the first cell that shows no day double-clicked; then closes.
    ''' </summary>
    Private Sub Month(form As Venue_Month_Display)
        form.Chosen_Date_From.Value = Date.ParseExact(Input(0), "yyyy-MM", Nothing)
        Pump(3)
        Dim cells = Enumerable.Range(1, 42).SelectMany(Function(i) form.Controls.Find("Data" & i, True))
        Say("MONTH " & form.Chosen_Date_From.Value.ToString("yyyy-MM") & " " & String.Join("|", cells.Where(Function(c) c.Text.Trim() <> "").Select(Function(c) c.Name & ": " & c.Text.Replace(vbCr, " ").Replace(vbLf, " ").Trim())))
        If Input.Length > 1 Then
            Dim blank = Enumerable.Range(1, 42).First(Function(i) form.Controls.Find("D" & i, True)(0).Text = "")
            Try
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Controls.Find("Data" & blank, True)(0), {EventArgs.Empty})
            Catch ex As Exception
                Say("EXCEPTION " & ex.InnerException.Message)
            End Try
            Pump(3)
        End If
        form.Close()
    End Sub

    ''' <summary>The report's options: Process first with no room ticked (the code refuses), then with every room.</summary>
    Private Sub Options(form As All_Venue_Pre_Flight)
        For i As Integer = 0 To form.Room_list.Items.Count - 1
            form.Room_list.SetItemChecked(i, False)
        Next
        Class_Steps.Press(form.btn_Process)
        For i As Integer = 0 To form.Room_list.Items.Count - 1
            form.Room_list.SetItemChecked(i, True)
        Next
        Class_Steps.Press(form.btn_Process)
    End Sub

    ''' <summary>The exclusion period (from~to) added in the Exclusion window.</summary>
    Private Sub Exclude(form As Make_Booking_Exclusion)
        Dim p = Exclusion.Split("~"c)
        form.Exclude_From.Value = Date.Parse(p(0)) : form.Exclude_To.Value = Date.Parse(p(1))
        form.Btn_Add.PerformClick()
        Say("EXCLUDED " & String.Join("|", form.Period_List.Items.Cast(Of Object)))
        form.Btn_Close.PerformClick()
        If Not form.IsDisposed Then form.DialogResult = DialogResult.Cancel ' Mono's modal loop goes on after this Close
    End Sub

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Venue_Setup Then
            window.BeginInvoke(New MethodInvoker(Sub() Setup(CType(window, Venue_Setup))))
        ElseIf TypeOf window Is Make_Booking Then
            window.BeginInvoke(New MethodInvoker(Sub() Booking(CType(window, Make_Booking))))
        ElseIf TypeOf window Is Make_Booking_Exclusion Then
            window.BeginInvoke(New MethodInvoker(Sub() Exclude(CType(window, Make_Booking_Exclusion))))
        ElseIf TypeOf window Is Venue_Month_Display Then ' once its Shown has built the current month
            Class_Steps.Later(window, Sub() Month(CType(window, Venue_Month_Display)))
        ElseIf TypeOf window Is Calendar_Venue_Pre_Flight Then ' today's bookings, as it opens
            Class_Steps.Later(window, Sub() Class_Steps.Press(CType(window, Calendar_Venue_Pre_Flight).btn_Process))
        ElseIf TypeOf window Is All_Venue_Pre_Flight Then
            Class_Steps.Later(window, Sub() Options(CType(window, All_Venue_Pre_Flight)))
        ElseIf TypeOf window Is Make_Booking_Conflict Then
            Dim c = CType(window, Make_Booking_Conflict)
            When_Active(window, Sub()
                                    Say("CONFLICTS " & c.Conflict_List.Items.Count & ": " & c.lb_Event.Text & " in " & String.Join(",", c.Room_list.Items.Cast(Of Object)))
                                    Class_Steps.Press(c.Btn_Close)
                                End Sub)
        Else
            Return False
        End If
        Return True
    End Function
End Module
