Imports SOLTEREL

''' <summary>The steps in the Child Safe area (main-menu entry 7), after Areas_Host has opened it.</summary>
Module ChildSafe_Steps
    Private application, referee, incident, schedule As String()

    ''' <summary>
    ''' Child Safe records: the compliance's people loaded (the load dialog first asked for a conditional flag with none
    ''' chosen, then for all files). Each input line "name|risk|date;date..." chooses that person, sets the risk and
    ''' types each date in turn into the first event's (security check's) date cell, as a user corrects a rejected
    ''' entry; a line "application|approval|approved by" adds an application for the person chosen last,
    ''' "referee|given|surname|phone" a referee,
    ''' "incident|reported|people involved" an incident, and
    ''' "schedule|days" sets an expiry alert (first compliance and event, days ahead) in the scheduler. Then the
    ''' first person is chosen again (which saves the last) and each person's risk, event date and applications,
    ''' as the area loads them back, are printed.
    ''' </summary>
    Public Sub Records(lines As String())
        Dim form = Opened(Of ChildSafe)()
        Roster_Steps.Press(form.ToolStripButton_Load)
        Pump(5)
        Say("PEOPLE " & String.Join("|", form.People.Items.Cast(Of Object)))
        Dim events = CType(form.Controls.Find("CarePlus_event", True)(0), DataGridView)
        For Each line In lines
            Dim part = line.Split("|"c)
            If part(0) = "schedule" Then
                schedule = part
                Roster_Steps.Press(form.ToolStripButton_Schedule)
                Pump(5)
                Continue For
            End If
            If part(0) = "incident" Then
                incident = part
                Roster_Steps.Press(form.btn_New_Incident)
                Pump(5)
                Continue For
            End If
            If part(0) = "referee" Then
                referee = part
                Roster_Steps.Press(form.btn_New_Referee)
                Pump(5)
                Continue For
            End If
            If part(0) = "application" Then
                application = part
                Roster_Steps.Press(form.Btn_New_application)
                Pump(5)
                Continue For
            End If
            form.People.SelectedIndex = form.People.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Trim() = part(0))
            form.Risk.SelectedIndex = form.Risk.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = part(1))
            events.CurrentCell = events.Rows(0).Cells(1)
            events.BeginEdit(True)
            For Each typed In part(2).Split(";"c)
                events.EditingControl.Text = typed
                events.EndEdit()
                Pump(2)
            Next
            Next
        For Each person In form.People.Items.Cast(Of Object).ToList()
            form.People.SelectedItem = person
            Pump(2)
            Say("RECORD " & person.ToString().Trim() & " | " & form.Risk.Text & " | " & events.Rows(0).Cells(0).Value & " " & events.Rows(0).Cells(1).Value & " | " & String.Join(",", form.Application_records.Items.Cast(Of Object)) & " | " & form.referee_records.Items.Count)
        Next
    End Sub

    Private document As String()

    ''' <summary>
    ''' Child Safe Documents. The compliance's people loaded (as Records), the person of input line 1 chosen and
    ''' Documents pressed; in that window Add, the title (line 2) typed and Process pressed, the file (line 3) chosen in the
    ''' file dialog; the documents listed printed, then Close.
    ''' </summary>
    Public Sub Documents(lines As String())
        document = lines
        Dim form = Opened(Of ChildSafe)()
        Roster_Steps.Press(form.ToolStripButton_Load)
        Pump(5)
        Choose(form.People, form.People.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString().Trim() = lines(0)))
        Roster_Steps.Press(form.ToolStripButton_Documents)
        Pump(5)
    End Sub

    ''' <summary>Answers the Child Safe dialogs the steps open; False leaves the dialog to Areas_Host.</summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Alert_Display Then Say("CHILD SAFE ALERTS " & String.Join("|", CType(window, Alert_Display).CarePlus_Alert_Displays.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value))) ' the start's alerts, then closed
        If TypeOf window Is ChildSafe_Load_Records Then
            Dim load = CType(window, ChildSafe_Load_Records)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     load.Conditional_flag.Checked = True
                                                     Roster_Steps.Press(load.Btn_Load)
                                                     load.All_files.Checked = True
                                                     Roster_Steps.Press(load.Btn_Load)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is ChildSafe_Documents AndAlso document IsNot Nothing Then
            Dim documents = CType(window, ChildSafe_Documents)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Click_On(documents.btn_Add)
                                                     Say("DOCUMENTS " & String.Join("|", documents.Documents_Ready.Items.Cast(Of Object)))
                                                     Click_On(documents.btn_close)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is ChildSafe_Document_Add AndAlso document IsNot Nothing Then
            Dim add = CType(window, ChildSafe_Document_Add)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     Type_In(add.Document_Name, document(1))
                                                     Click_On(add.btn_Process)
                                                 End Sub))
            Return True
        End If
        If window.GetType().Name = "DialogForm" AndAlso document IsNot Nothing Then
            window.BeginInvoke(New MethodInvoker(Sub() Export_Steps.File_Chosen(window, document(2))))
            Return True
        End If
        If TypeOf window Is ChildSafe_Application AndAlso application IsNot Nothing Then
            Dim dialog = CType(window, ChildSafe_Application)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     dialog.application_approval.SelectedIndex = dialog.application_approval.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = application(1))
                                                     dialog.application_approved_by.Text = application(2)
                                                     Roster_Steps.Press(dialog.btn_Save)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is ChildSafe_Referee AndAlso referee IsNot Nothing Then
            Dim dialog = CType(window, ChildSafe_Referee)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     dialog.referee_given.Text = referee(1)
                                                     dialog.referee_surname.Text = referee(2)
                                                     dialog.referee_phone.Text = referee(3)
                                                     Roster_Steps.Press(dialog.btn_Save)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is ChildSafe_Incidents AndAlso incident IsNot Nothing Then
            Dim dialog = CType(window, ChildSafe_Incidents)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     If dialog.incident_status_combo.Items.Count > 0 Then dialog.incident_status_combo.SelectedIndex = 0
                                                     dialog.incident_reported.Text = incident(1)
                                                     dialog.incident_people.Text = incident(2)
                                                     Roster_Steps.Press(dialog.btn_Save)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is ChildSafe_Alerts_Configure Then
            Dim alerts = CType(window, ChildSafe_Alerts_Configure)
            window.BeginInvoke(New MethodInvoker(Sub()
                                                     alerts.compliance_1.SelectedIndex = 0
                                                     alerts.event_in_1.SelectedIndex = 0
                                                     alerts.days_Alert.Text = schedule(1)
                                                     Roster_Steps.Press(alerts.btn_add)
                                                     Roster_Steps.Press(alerts.btn_add) ' the same alert again
                                                     Say("ALERTS " & String.Join("|", alerts.Active_Alerts.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & ";" & r.Cells(1).Value & ";" & r.Cells(2).Value)))
                                                     Roster_Steps.Press(alerts.btn_close)
                                                 End Sub))
            Return True
        End If
        If TypeOf window Is CarePlus_Setup Then
            Dim setup = CType(window, CarePlus_Setup)
            Dim job = CType(GetType(Area_Steps).Assembly.GetType("Areas_Host.Areas_Host").GetField("job", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), String())
            window.BeginInvoke(New MethodInvoker(Sub() Setup_Lists(setup, job.Skip(2).ToArray())))
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Child Safe settings (menu_List3 "Child Safe", a dialog): each input line "compliance:NAME", "risk:NAME" or
    ''' "event:NAME" typed into that entry and Enter pressed, "select:NAME" chooses a compliance, "delete" presses Remove,
    ''' "user:NAME:PASSWORD" types a security user and presses Enter in the password, "select user:NAME" chooses a user.
    ''' Prints the compliances, then closes the dialog, which saves them.
    ''' </summary>
    Private Sub Setup_Lists(setup As CarePlus_Setup, lines As String())
        For Each line In lines
            Dim part = line.Split(":"c)
            Dim box As TextBox = Nothing
            Select Case part(0)
                Case "compliance" : box = setup.Compliance_in
                Case "risk" : box = setup.Risk_in
                Case "event" : box = setup.event_in
                Case "user" : setup.user_name.Text = part(1) : box = setup.user_password : part(1) = part(2)
                Case "select user" : setup.Users.SelectedIndex = setup.Users.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = part(1))
                Case "select" : setup.Compliance.SelectedIndex = setup.Compliance.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = part(1))
                Case "delete" : Roster_Steps.Press(setup.Btn_Delete)
            End Select
            If box IsNot Nothing Then
                box.Text = part(1)
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Enter)})
            End If
        Next
        Say("SETUP " & String.Join("|", setup.Compliance.Items.Cast(Of Object)))
        Roster_Steps.Press(setup.Btn_Close)
    End Sub
End Module
