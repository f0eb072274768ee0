' This form part opens a child safe compliance screen for one person and loads that person's
' records into it, then paints the compliance tabs to show which sections hold data. The Shown
' handler does three things in turn: it checks that compliances exist, gets security levels from a
' password dialog or from training mode, and sets the five section panels' visibility from
' security_level. It then calls load_records, which calls Test_for_audit_Records, and refreshes
' the tabs. Changing Project saves pending edits, switches current_compliance and calls
' Reset_To_Start. The members share the flags loaded, loading_data, Disable_Selection and
' Audit_Active, and DrawItem reads them whenever the tabs repaint.
Partial Public Class Teacher_Child_Safe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The loaded flag is set to -1 on the first run, so any later Shown event exits at once. The
    ''' tabs are disabled while the form loads and enabled again at the end, and DoEvents lets the
    ''' disabled state paint before the dialogs open.
    ''' </summary>
    Private Sub Teacher_Child_Safe_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If loaded = -1 Then Exit Sub
        loaded = -1
        Enable_Disable_tabs(0)
        Application.DoEvents()

        ' An empty Project list closes the form before any password prompt or query runs.
        If Me.Project.Items.Count = 0 Then
            'There are no careplus compliance disable all tabs

            MsgBox("Currently the Child Safe area is yet to be setup with any Compliances." & Carriage_R_D & "To create a Child Safe Compliances return to the main menu then choose the 'Setup' option then choose Child Safe", vbInformation, Pc)
            Me.Close()
            Exit Sub

        End If

        ' Values below 8, or exactly 10, take the password path, and every other value takes the
        ' training path. For example, 7 and 10 prompt for a password, while 8 goes to training.
        If current_loaded_church < 8 Or current_loaded_church = 10 Then
            ' pass1 is cleared first, so if the dialog never sets it, the check below closes the
            ' form.
            pass1 = 0
            'Open password form for both owner and other staff members.
            If Class_Room_Child_Safe = False Then
                ' Once a password has passed, Class_Room_Child_Safe stays True, so later openings
                ' skip the dialog and call Reload_Security instead.
                ChildSafe_Password.ShowDialog()
                If pass1 = True Then
                    Class_Room_Child_Safe = True
                    Class_Room_Child_Safe_UserName = PassA
                End If
            Else
                Reload_Security()
                pass1 = True
            End If

            If pass1 = 0 Then
                'invalid password exit.

                Me.Close()
                Exit Sub
            End If

            For i = 0 To 11
                ' Only the first twelve entries of Global_pass1 are copied, and indexes 0 to 4
                ' drive the panel visibility below.
                security_level(i) = Global_pass1(i)
            Next
        Else
            'This is a training city.

            For i = 0 To 11
                ' Every level is set to 1 in training mode. A panel shows only when its level is
                ' 0, so all five panels below end up hidden.
                security_level(i) = 1
            Next
            ChildSafe_Security_Training.ShowDialog()
            user_name = "Training Data User"

        End If

        'Run load procedure.


        If Me.security_level(0) = 0 Then
            ' In the checks that follow, a level of 0 shows the panel and any other value hides
            ' it. Index 0 is Notes, 1 Application, 2 referee, 3 Incident and 4 Audit.
            Notes_Panel.Visible = True
        Else
            Notes_Panel.Visible = False
        End If


        If Me.security_level(1) = 0 Then
            Application_panel.Visible = True
        Else
            Application_panel.Visible = False
        End If

        If Me.security_level(2) = 0 Then
            referee_panel.Visible = True
        Else
            referee_panel.Visible = False
        End If

        If Me.security_level(3) = 0 Then
            Incident_Panel.Visible = True
        Else
            Incident_Panel.Visible = False
        End If

        If Me.security_level(4) = 0 Then
            Audit_Panel.Visible = True
        Else
            Audit_Panel.Visible = False
        End If
        Current_person_id = pass19

        ' The records are loaded before the tab refresh, so DrawItem colours each tab by the data
        ' just placed into the controls.
        load_records(Current_person_id)

        Compliance_tab.Refresh()

        OpenSV("SELECT * FROM [Qry_Registry_Connect_People] WHERE [person_id]=" & Current_person_id & ";")

        ' The label is filled only when a matching person row comes back. Otherwise it stays
        ' empty, because Enable_Disable_tabs(0) cleared it.
        If MaxRowSV > -1 Then
            Person_name_label.Text = "Child Safe Records For " & ViewSV("Name", 0) & " " & ViewSV("Surname", 0)
        End If

        ' The change flags are cleared after loading, so filling the controls does not count as an
        ' unsaved edit that Project_SelectedIndexChanged would save.
        Reset_Change()
        If current_loaded_church < 8 Or current_loaded_church = 10 Then
            ' On the password path user_name becomes PassA, and training mode keeps "Training Data
            ' User".
            user_name = PassA
        End If
        Enable_Disable_tabs(-1)

    End Sub

    ''' <summary>
    ''' Project_SelectedIndexChanged saves only while change is -1, so this reset decides whether a
    ''' compliance switch writes anything.
    ''' </summary>
    Public Sub Reset_Change()

        Me.Status_Change = False
        Me.Review_change = False
        Me.Risk_Change = False
        Me.procedure_change = False
        Me.event_change = False
        Me.comment_change = False
        Me.Notes_Change = False
        Me.change = False

    End Sub

    ''' <summary>
    ''' Every section queries its store table filtered by current_compliance and this id, and
    ''' loading_data stays -1 until all sections are filled. The Risk, Status and Review combos take
    ''' the first row's id and select the item whose data matches it. When there is no row they fall
    ''' back to index 0. When a row's id matches no item, the earlier selection stays.
    ''' </summary>
    Public Sub load_records(ByVal id As Integer)

        Dim risk_tmp As Integer
        Dim status_tmp As Integer
        Dim reviews_tmp As Integer
        Dim procedure_tmp As Integer
        Dim event_tmp As Integer
        Dim comment_tmp As Integer

        loading_data = -1

        OpenSV("SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        If MaxRowSV > -1 Then
            risk_tmp = ViewSV("risk_id", 0)
            ' For example, if risk_id is 5 and the items carry data 0, 3 and 5, the loop selects
            ' index 2.
            For i = 0 To Risk.Items.Count - 1

                If ComboItemD(Risk, i) = risk_tmp Then

                    Risk.SelectedIndex = i
                    Exit For

                End If
            Next
        Else

            ' DrawItem treats index 0 as not set, so this default leaves tab 0 uncoloured unless
            ' another section has data.
            Risk.SelectedIndex = 0

        End If


        OpenSV("SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        If MaxRowSV > -1 Then
            status_tmp = ViewSV("status_id", 0)
            For i = 0 To Status.Items.Count - 1

                If ComboItemD(Status, i) = status_tmp Then

                    Status.SelectedIndex = i
                    Exit For

                End If
            Next
        Else

            Status.SelectedIndex = 0

        End If

        OpenSV("SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        If MaxRowSV > -1 Then
            reviews_tmp = ViewSV("reviews_id", 0)
            For i = 0 To Review.Items.Count - 1

                If ComboItemD(Review, i) = reviews_tmp Then

                    Review.SelectedIndex = i
                    Exit For

                End If
            Next
        Else

            Review.SelectedIndex = 0

        End If


        OpenSV("SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        ' All procedure items are unchecked first, so ticks from the previous person or compliance
        ' do not carry over. Each stored row then ticks the one item whose data matches it.
        For i = 0 To Procedure.Items.Count - 1
            Procedure.SetItemChecked(i, 0)
        Next

        ' With no rows, MaxRowSV is -1 and this loop runs zero times, so the list stays fully
        ' unchecked.
        For i = 0 To MaxRowSV

            procedure_tmp = ViewSV("procedure_id", i)

            For q = 0 To Procedure.Items.Count - 1

                If ListItemD(Procedure, q) = procedure_tmp Then

                    Procedure.SetItemChecked(q, -1)
                    Exit For

                End If

            Next

        Next

        OpenSV("SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        ' Column 1 of the event grid holds the display value and column 2 the event id, which is
        ' compared through Val. Column 1 is cleared first so that only stored events show a date.
        For i = 0 To CarePlus_event.Rows.Count - 1
            CarePlus_event.Rows(i).Cells(1).Value = ""
        Next

        For i = 0 To MaxRowSV

            event_tmp = ViewSV("event_id", i)

            For q = 0 To CarePlus_event.Rows.Count - 1

                If event_tmp = Val(CarePlus_event.Rows(q).Cells(2).Value) Then
                    CarePlus_event.Rows(q).Cells(1).Value = Date_Short_Time(ViewSV("event_date", i))

                    Exit For

                End If

            Next

        Next


        OpenSV("SELECT * FROM [tbl_careplus_store_comment] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        ' The comment grid follows the same pattern as events, except the matched row gets the
        ' stored description instead of a date.
        For i = 0 To CarePlus_comment.Rows.Count - 1
            CarePlus_comment.Rows(i).Cells(1).Value = ""
        Next

        For i = 0 To MaxRowSV

            comment_tmp = ViewSV("comment_id", i)

            For q = 0 To CarePlus_comment.Rows.Count - 1

                If comment_tmp = Val(CarePlus_comment.Rows(q).Cells(2).Value) Then
                    CarePlus_comment.Rows(q).Cells(1).Value = ViewSV("description", i)

                    Exit For

                End If

            Next

        Next


        OpenSV("SELECT * FROM [tbl_careplus_store_notes] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        ' Only the first notes row is used, and no row leaves the box empty.
        If MaxRowSV > -1 Then
            Notes.Text = ViewSV("Notes", 0)

        Else
            Notes.Text = ""
        End If

        OpenSV("SELECT * FROM [qry_Careplus_application_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        ' The list and its detail fields are cleared together, so no details from an earlier
        ' selection remain. ListBuild then adds one entry per row, with the date as text and
        ' application_id as its data.
        Application_records.Items.Clear()
        app_notes.Text = ""
        application_approved_by.Text = ""
        app_notes.Text = ""
        Approval.Text = ""

        For i = 0 To MaxRowSV
            ListBuild(Application_records, Date_Short_Time(ViewSV("Application_date", i)),
            ViewSV("application_id", i))
        Next


        OpenSV("SELECT * FROM [qry_Careplus_referee_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        ' The referee list is rebuilt the same way as applications, keyed by referee_id.
        referee_records.Items.Clear()
        referee_given.Text = ""
        referee_surname.Text = ""
        referee_phone.Text = ""
        referee_address.Text = ""
        referee_note.Text = ""

        For i = 0 To MaxRowSV
            ListBuild(referee_records, Date_Short_Time(ViewSV("referee_date", i)),
            ViewSV("referee_id", i))
        Next
        OpenSV("SELECT * FROM [qry_Careplus_incident_records] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

        ' The incident list is rebuilt the same way as the other lists, keyed by incident_id_in.
        incident_records.Items.Clear()
        incident_time.Text = ""
        incident_recorded.Text = ""
        incident_recorded_time.Text = ""
        incident_recorded_by.Text = ""
        incident_investagated.Text = ""
        incident_reported.Text = ""
        incident_people.Text = ""
        incident_conclusion.Text = ""
        incident_status.Text = ""

        For i = 0 To MaxRowSV
            ListBuild(incident_records, Date_Short_Time(ViewSV("Incident_date", i)),
            ViewSV("incident_id_in", i))
        Next


        ' This sets Audit_Active, which DrawItem reads to decide whether to colour tab 5.
        Test_for_audit_Records(id)

        flags.SelectedIndex = 0

        ' Every edit button starts disabled after a reload.
        btn_Edit_Incident.Enabled = False
        btn_Edit_Referee.Enabled = False
        btn_Edit_Application.Enabled = False

        Procedure.SelectedIndex = -1
        Me.CarePlus_event.ClearSelection()
        Me.CarePlus_comment.ClearSelection()

        ' Clearing loading_data marks the end of loading.
        loading_data = 0

    End Sub
    ''' <summary>
    ''' This sets Audit_Active to -1 when any of four audit queries returns a row, and 0 otherwise.
    ''' The queries run in the order risk, status, review, incident, and once one finds a row the
    ''' remaining ones are skipped.
    ''' </summary>
    Public Sub Test_for_audit_Records(ByVal id As Integer)

        Audit_Active = 0

        OpenSV("SELECT * FROM [qry_careplus_audit_risk] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")
        If MaxRowSV > -1 Then Audit_Active = -1

        If Audit_Active = 0 Then
            OpenSV("SELECT * FROM [qry_careplus_audit_status] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

            If MaxRowSV > -1 Then Audit_Active = -1

        End If

        If Audit_Active = 0 Then
            OpenSV("SELECT * FROM [qry_careplus_audit_review] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

            If MaxRowSV > -1 Then Audit_Active = -1

        End If


        If Audit_Active = 0 Then
            OpenSV("SELECT * FROM [qry_careplus_audit_incident] WHERE [compliance_id]=" & current_compliance & " AND [person_id] =" & id & ";")

            If MaxRowSV > -1 Then Audit_Active = -1

        End If

    End Sub
    Private Sub TabPage4_Click(sender As Object, e As EventArgs) Handles TabPage4.Click

    End Sub


    ''' <summary>
    ''' This paints each tab itself. While Disable_Selection is -1, every tab is painted in the
    ''' plain back colour. Otherwise each tab index checks its own controls, and a tab with data is
    ''' filled with the colour named by Current_Active_Tab_colour.
    ''' </summary>
    Private Sub Compliance_tab_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Compliance_tab.DrawItem
        Dim g As Graphics = e.Graphics
        Dim tp As TabPage = Compliance_tab.TabPages(e.Index)
        Dim br As Brush
        Dim sf As New StringFormat
        ' The text box is moved down 2 pixels and shortened by 2, so the centred title sits
        ' slightly lower than the tab bounds.
        Dim rect As New RectangleF(e.Bounds.X, e.Bounds.Y + 2, e.Bounds.Width, e.Bounds.Height - 2)
        Dim current_tab_state As Integer

        sf.Alignment = StringAlignment.Center
        Dim strTitle As String = tp.Text

        ' This early exit bypasses the dispose at the end, so the string format is disposed here
        ' as well.
        If Disable_Selection = -1 Then
            br = New SolidBrush(Me.BackColor)
            g.FillRectangle(br, e.Bounds)
            br.Dispose()
            br = New SolidBrush(Color.Black)

            g.DrawString(strTitle, Compliance_tab.Font, br, rect, sf)
            br.Dispose()
            sf.Dispose()
            Exit Sub

        End If

        current_tab_state = 0

        Select Case e.Index
            Case 0

                ' Tab 0 counts as holding data when any of three combos is past index 0, when
                ' procedure data qualifies, or when any event or comment cell has text.
                If Me.Risk.SelectedIndex > 0 Then current_tab_state = -1
                If Me.Status.SelectedIndex > 0 Then current_tab_state = -1
                If Me.Review.SelectedIndex > 0 Then current_tab_state = -1
                ' A procedure_data_exists value of 1 never marks the tab by itself. Only 2 does,
                ' and a value of 0 or less falls back to counting the checked items.
                If procedure_data_exists > 0 Then

                    ' 1 is data exists but not saved latest value
                    ' 2 is data exists and is saved and updated. 

                    If procedure_data_exists = 2 Then current_tab_state = -1

                Else

                    If Procedure.CheckedItems.Count > 0 Then current_tab_state = -1

                End If

                If current_tab_state = 0 Then

                    ' check if any of the events are set.

                    For i = 0 To CarePlus_event.Rows.Count - 1
                        ' Cells cleared to "" have length 0, so only rows that load_records filled
                        ' mark the tab.
                        If Len(CarePlus_event.Rows(i).Cells(1).Value) > 0 Then
                            current_tab_state = -1
                            Exit For
                        End If

                    Next
                End If

                If current_tab_state = 0 Then

                    ' check if any of the comments are set.

                    For i = 0 To CarePlus_comment.Rows.Count - 1
                        If Len(CarePlus_comment.Rows(i).Cells(1).Value) > 0 Then
                            current_tab_state = -1
                            Exit For
                        End If

                    Next
                End If

            Case 1

                'Notes
                If Len(Trim(Notes.Text)) > 0 Then
                    ' Painting also updates Notes_Tab_Status, and notes that hold only whitespace
                    ' count as empty.
                    Notes_Tab_Status = -1
                    current_tab_state = -1

                Else


                    Notes_Tab_Status = 0

                End If
            Case 2
                'Application

                If Application_records.Items.Count > 0 Then current_tab_state = -1
            Case 3
                ' Referee 

                If referee_records.Items.Count > 0 Then current_tab_state = -1

            Case 4

                ' Incidents

                If incident_records.Items.Count > 0 Then current_tab_state = -1


            Case 5

                ' Audits
                If Audit_Active = -1 Then current_tab_state = -1


        End Select

        If current_tab_state = -1 Then
            ' The fill colour is looked up by name from Current_Active_Tab_colour each time a tab
            ' with data is drawn.
            br = New SolidBrush(System.Drawing.Color.FromName(Current_Active_Tab_colour))
            g.FillRectangle(br, e.Bounds)
            br.Dispose()
            br = New SolidBrush(Color.Black)

            g.DrawString(strTitle, Compliance_tab.Font, br, rect, sf)
            br.Dispose()
        Else

            br = New SolidBrush(Me.BackColor)
            g.FillRectangle(br, e.Bounds)
            br.Dispose()
            br = New SolidBrush(Color.Black)

            g.DrawString(strTitle, Compliance_tab.Font, br, rect, sf)
            br.Dispose()
        End If
        sf.Dispose()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles btn_Help.Click
        'Help window.
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Nothing happens until Shown has set loaded. Pending edits are saved before
    ''' current_compliance changes, so they go to the old compliance. Selecting the compliance that
    ''' is already current stops after that save.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged

        If loaded = 0 Then Exit Sub

        If change = -1 Then

            Save_Record(Current_person_id)

        End If

        If Project.SelectedIndex > -1 Then
            'Check if item exists in the Combobox.

            If current_compliance = ComboItemD(Project, Project.SelectedIndex) Then
                'Exit because the item has not changed!!!
                Exit Sub
            End If

            new_compliance = -1
            current_compliance = ComboItemD(Project, Project.SelectedIndex)

            ' Must go here to capture new changes. above code exits the procedure.
            Project_Listbox_Postion.Save_Project_Position(3, Project)
        End If


        ' When no item is selected, this step still runs with current_compliance unchanged.
        setup_compliance()

        Reset_To_Start()

    End Sub


    ''' <summary>
    ''' This leaves the tabs disabled with the first tab selected and painted plain. Nothing in this
    ''' method enables them again.
    ''' </summary>
    Private Sub Reset_To_Start()


        Enable_Disable_tabs(0)

        Compliance_tab.SelectedIndex = 0
        Disable_Selection = -1
        Compliance_tab.Refresh()
        Disable_Selection = 0
    End Sub

    ''' <summary>
    ''' The value of t is assigned straight to the Boolean Enabled property, so 0 disables and -1
    ''' enables. The loop assumes the control has exactly six tab pages.
    ''' </summary>
    Private Sub Enable_Disable_tabs(ByVal t As Integer)

        For i = 0 To 5

            Compliance_tab.TabPages(i).Enabled = t

        Next

        If t = 0 Then

            Person_name_label.Text = ""
            Me.CarePlus_event.ClearSelection()
            Me.CarePlus_comment.ClearSelection()
            ' Header visual styles are turned off so that the gray header fore colour actually
            ' shows.
            Me.CarePlus_event.EnableHeadersVisualStyles = 0
            Me.CarePlus_event.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
            Me.CarePlus_comment.EnableHeadersVisualStyles = 0
            Me.CarePlus_comment.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray

            For i = 0 To CarePlus_event.Rows.Count - 1

                Me.CarePlus_event.Rows(i).DefaultCellStyle.ForeColor = Color.Gray

            Next

            For i = 0 To CarePlus_comment.Rows.Count - 1

                Me.CarePlus_comment.Rows(i).DefaultCellStyle.ForeColor = Color.Gray

            Next

            ' Refresh repaints immediately, so DrawItem runs while Disable_Selection is -1 and
            ' draws every tab plain. The flag is reset right afterwards.
            Disable_Selection = -1
            Compliance_tab.Refresh()
            Disable_Selection = 0

        Else

            Me.CarePlus_event.EnableHeadersVisualStyles = -1

            Me.CarePlus_comment.EnableHeadersVisualStyles = -1

            For i = 0 To CarePlus_event.Rows.Count - 1

                Me.CarePlus_event.Rows(i).DefaultCellStyle.ForeColor = Color.Black

            Next

            For i = 0 To CarePlus_comment.Rows.Count - 1

                Me.CarePlus_comment.Rows(i).DefaultCellStyle.ForeColor = Color.Black

            Next
            ' With Disable_Selection at 0, this repaint colours the tabs according to the data
            ' loaded.
            Compliance_tab.Refresh()

        End If


    End Sub

End Class
