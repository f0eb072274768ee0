''' <summary>
''' Collects the filters for a pre-flight compliance report and hands them to the rest of the
''' program through shared variables rather than a return value. On first load it fills the
''' category, status and location checked lists from saved queries and restores the serial/tag
''' display choice from a marker file. btn_Process_Click turns the checked ids and enabled date
''' ranges into one AND-joined expression in PassA, puts the upper-cased search boxes in PassB to
''' PassE and the display choice in pass2, then closes with pass1 at 0; Cancel closes with pass1 at
''' -1 instead. The loaded and unloading flags keep the radio-button handlers from rewriting the
''' marker file while the form is being set up or closed.
''' </summary>
Public Class Asset_PreFlight_Compliance_Report
    ''' <summary>
    ''' Becomes -1 in the Shown handler. Load exits early once it is -1, and the radio handlers do
    ''' nothing while it is 0, so Load's own choice of O_Serial or O_Tag is never written back to
    ''' the marker file.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Becomes -1 when the form starts closing, so radio changes made during teardown leave the
    ''' marker file alone.
    ''' </summary>
    Dim unloading As Integer

    Private Sub Load_Borrow_Return_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        unloading = -1
    End Sub

    Private Sub Load_Borrow_Return_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls exist and Scale_Mode_Rescale_Set
        ' runs after them; keep InitializeComponent between the two calls.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Load_Borrow_Return_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Guards against filling the lists a second time if Load fires again after the form
            ' has been shown.
            If loaded = -1 Then Exit Sub
            Call Change_To_Arial_10_Font(Category)
            Call Change_To_Arial_10_Font(Status)
            Call Change_To_Arial_10_Font(Asset_location)
            Call LoadHelp(Me)

            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()

            ' Each query is read row by row from 0 to MaxRowSV inclusive, and each row adds a
            ' display name with its id column. btn_Process_Click later reads those ids back
            ' through ListItemD for the checked items.
            Call OpenSV("Qry_Asset_Category_List")

            For a = 0 To MaxRowSV
                Call ListBuild(Category, ViewSV("Category", a), ViewSV("Category_id", a))
            Next

            Call OpenSV("Qry_Asset_Status_List")

            For a = 0 To MaxRowSV
                Call ListBuild(Status, ViewSV("Status", a), ViewSV("Status_id", a))
            Next

            Call OpenSV("Qry_Asset_Location_List")

            For a = 0 To MaxRowSV
                Call ListBuild(Asset_location, ViewSV("Location", a), ViewSV("Location_id", a))
            Next

            ' Only whether the marker file exists matters, not what it holds: no file selects
            ' serial display and an existing file selects tag display.
            If IO.File.Exists(local_setting_path & "Asset_Tag_Display.dat") = False Then
                O_Serial.Checked = True
            Else
                O_Tag.Checked = True
            End If

            ' Start of the due-date window that btn_Process_Click extends by the number of days in
            ' days_Alert.
            From_Compliance.Value = Now()

        Catch ex As Exception
            Call err("load Preflight compliance filters", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' -1 marks the dialog as cancelled; a completed btn_Process_Click leaves pass1 at 0
        ' instead.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Load_Borrow_Return_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' From this point the radio handlers save the display choice. pass17 and
        ' Asset_Pre_Tag_Active are reset to 0 each time the form is shown.
        loaded = -1
        pass17 = 0
        Asset_Pre_Tag_Active = 0
    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Filter_added_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_added_date.CheckedChanged
        ' Each filter checkbox enables or disables its own date panel. The four handlers below
        ' follow the same pattern.
        If Filter_added_date.Checked = True Then
            added_panel.Enabled = True
            Exit Sub
        End If
        added_panel.Enabled = False
    End Sub

    Private Sub Filter_Acquisition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Acquisition.CheckedChanged
        If Filter_Acquisition.Checked = True Then
            Acquisition_Panel.Enabled = True
            Exit Sub
        End If
        Acquisition_Panel.Enabled = False
    End Sub

    Private Sub Filter_Warranty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Warranty.CheckedChanged
        If Filter_Warranty.Checked = True Then
            Warranty_Panel.Enabled = True
            Exit Sub
        End If
        Warranty_Panel.Enabled = False
    End Sub

    Private Sub Filter_Compliance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Compliance.CheckedChanged
        If Filter_Compliance.Checked = True Then
            Compliance_Panel.Enabled = True
            Exit Sub
        End If
        Compliance_Panel.Enabled = False
    End Sub

    Private Sub Btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Reset.Click
        Dim LoopCounter As Integer
        ' MsgBox returns 7 (No) when the user declines, which leaves every filter unchanged.
        LoopCounter = MsgBox("Please confirm that you wish to reset all filters", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If LoopCounter = 7 Then Exit Sub

        ' Unchecking the items clears the filter, and setting SelectedIndex to -1 also clears the
        ' highlighted row; the same steps repeat for Category and Asset_location.
        For LoopCounter = 0 To Status.Items.Count - 1
            Status.SetItemChecked(LoopCounter, False)
        Next
        Status.SelectedIndex = -1

        For LoopCounter = 0 To Category.Items.Count - 1
            Category.SetItemChecked(LoopCounter, False)
        Next
        Category.SelectedIndex = -1

        For LoopCounter = 0 To Asset_location.Items.Count - 1
            Asset_location.SetItemChecked(LoopCounter, False)
        Next
        Asset_location.SelectedIndex = -1

        ' Unchecking these fires their CheckedChanged handlers, which disable the date panels. The
        ' display radio buttons and days_Alert are not reset.
        Filter_added_date.Checked = False
        Filter_Acquisition.Checked = False
        Filter_Warranty.Checked = False
        Filter_Compliance.Checked = False
        Asset_Search.Text = ""
        Serial_Search.Text = ""
        Used_By_Search.Text = ""
        Tag_Search.Text = ""
    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Try
            Dim Message As String
            Dim f_from As String
            Dim f_to As String
            Dim first_entry As Integer
            Dim FilterCategory As String
            Dim FilterStatus As String
            Dim FilterLocation As String
            Dim FilterAdded As String
            Dim FilterAcquisition As String
            Dim FilterWarranty As String
            Dim FilterCompliance As String
            Dim IntConvertDayIncrease As Integer
            Dim conv As String

            'category first
            Message = ""
            ' first_entry records that an opening bracket was written, so the group gets its
            ' closing bracket. For example, checked ids 3 and 5 give "([category_id]=3 OR
            ' [Category_id]=5)". With nothing checked the group is an empty string and adds
            ' nothing to PassA.
            first_entry = 0

            For a = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(a) = True Then
                    If Len(Message) = 0 Then
                        Message = Message & "([category_id]=" & ListItemD(Category, a)
                        first_entry = -1
                        Continue For
                    End If

                    Message = Message & " OR [Category_id]=" & ListItemD(Category, a)
                End If
            Next a

            If first_entry = -1 Then
                Message = Message & ")"
                first_entry = 0
            End If

            FilterCategory = Message
            'category end
            '*****************************
            'status begin

            Message = ""
            first_entry = 0

            For a = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(a) = True Then
                    If Len(Message) = 0 Then
                        Message = Message & "([status_id]=" & ListItemD(Status, a)
                        first_entry = -1
                        Continue For
                    End If

                    Message = Message & " OR [status_id]=" & ListItemD(Status, a)
                End If
            Next a

            If first_entry = -1 Then
                Message = Message & ")"
                first_entry = 0
            End If

            FilterStatus = Message

            'status end
            '*****************************
            'location begin

            Message = ""
            first_entry = 0

            For a = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(a) = True Then
                    If Len(Message) = 0 Then
                        Message = Message & "([location_id]=" & ListItemD(Asset_location, a)
                        first_entry = -1
                        Continue For
                    End If

                    Message = Message & " OR [location_id]=" & ListItemD(Asset_location, a)
                End If
            Next a

            If first_entry = -1 Then
                Message = Message & ")"
                first_entry = 0
            End If

            FilterLocation = Message
            'location end
            '*****************************

            'assemble the passa filters
            PassA = ""

            If Len(FilterCategory) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & FilterCategory
                Else
                    PassA = FilterCategory
                End If
            End If

            If Len(FilterStatus) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & FilterStatus
                Else
                    PassA = FilterStatus
                End If
            End If

            If Len(FilterLocation) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & FilterLocation
                Else
                    PassA = FilterLocation
                End If
            End If
            '*****************************
            'added begin
            If Filter_added_date.Checked = True Then
                ' Each enabled date filter passes its from and to values through Fix_actual_Dates
                ' and then wraps them in # date delimiters as an inclusive range. The acquisition,
                ' warranty and compliance blocks below do the same.
                f_from = Added_from.Value
                f_to = Added_To.Value
                Call Fix_actual_Dates(f_from, f_to)
                FilterAdded = "([Added] >=#" & f_from & "# AND [Added] <= #" & f_to & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & FilterAdded
                Else
                    PassA = FilterAdded
                End If
            End If
            'added end
            '*****************************
            'acquisition begin

            If Filter_Acquisition.Checked = True Then
                f_from = Acquisition_from.Value
                f_to = Acquisition_to.Value
                Call Fix_actual_Dates(f_from, f_to)
                FilterAcquisition = "([Acquisition] >=#" & f_from & "# AND [Acquisition] <= #" & f_to & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & FilterAcquisition
                Else
                    PassA = FilterAcquisition
                End If
            End If
            'acquisition end
            '*****************************
            'warranty begin
            If Filter_Warranty.Checked = True Then
                f_from = Warranty_From.Value
                f_to = Warranty_To.Value
                Call Fix_actual_Dates(f_from, f_to)
                FilterWarranty = "([Warranty] >=#" & f_from & "# AND [Warranty] <= #" & f_to & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & FilterWarranty
                Else
                    PassA = FilterWarranty
                End If
            End If

            'warranty end
            '*****************************
            'compliance begin

            If Filter_Compliance.Checked = True Then
                f_from = Compliance_From.Value
                f_to = Compliance_To.Value
                Call Fix_actual_Dates(f_from, f_to)
                FilterCompliance = "([Compliance] >=#" & f_from & "# AND [Compliance] <= #" & f_to & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & FilterCompliance
                Else
                    PassA = FilterCompliance
                End If
            End If

            'due date window begin
            IntConvertDayIncrease = Val(days_Alert.Text)
            conv = DateAdd("d", IntConvertDayIncrease, From_Compliance.Value)
            conv = DB_Date_Format(conv)
            If Len(PassA) > 0 Then
                PassA = PassA & " AND [compliance] <=#" & conv & "#"
            Else
                PassA = "[compliance] <=#" & conv & "#"
            End If
            'due date window end

            '*****************************

            PassB = UCase(Trim(Asset_Search.Text))
            PassC = UCase(Trim(Used_By_Search.Text))
            PassD = UCase(Trim(Serial_Search.Text))
            PassE = UCase(Trim(Tag_Search.Text))

            ' pass2 is 0 for serial display and -1 for tag display.
            If O_Serial.Checked = True Then
                pass2 = 0
            Else
                pass2 = -1
            End If
            pass1 = 0

            ' When pre-tagging is offered and checked, asset selection runs as a modal dialog
            ' first. If that dialog sets pass1 to -1, this form stays open, so the user can change
            ' the filters.
            If PreTag_assets.Visible = True And PreTag_assets.Checked = True Then
                Asset_PreFlight_Tag.ShowDialog() 'asset selection Preflight before report
                If pass1 = -1 Then Exit Sub
            Else
                Asset_Pre_Tag_Active = 0
            End If

            ' pass1 is set to 0 before closing, which separates a completed run from Cancel's -1.
            pass1 = 0
            'preflight end

            Me.Close()

        Catch ex As Exception
            Call err("Run Preflight compliance filters", ex, "", 0)
        End Try
    End Sub

    Private Sub O_Serial_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles O_Serial.CheckedChanged
        ' Any error while deleting the marker file is ignored, and the radio change still stands.
        On Error Resume Next

        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub

        ' Deleting the marker file is what records serial display for the next Load.
        If IO.File.Exists(local_setting_path & "Asset_Tag_Display.dat") = True Then
            IO.File.Delete(local_setting_path & "Asset_Tag_Display.dat")
        End If

    End Sub

    Private Sub O_Tag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles O_Tag.CheckedChanged
        On Error Resume Next

        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub

        ' The timestamp is written only so that the file exists; Load checks only whether it is
        ' there.
        Dim store_setting As New IO.StreamWriter(local_setting_path & "Asset_Tag_Display.dat")
        store_setting.WriteLine(Now())
        store_setting.Close()
        store_setting.Dispose()

    End Sub

    Private Sub days_Alert_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles days_Alert.KeyPress
        ' Keystrokes go through Numbers_Only, which keeps the text that btn_Process_Click later
        ' converts with Val.
        Numbers_Only(e, 0)
    End Sub

    Private Sub days_Alert_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles days_Alert.TextChanged

    End Sub

    Private Sub Btn_Find_People_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Find_People.Click
        Try
            ' pass3 is cleared before the finder opens; the handler leaves Used_By_Search alone
            ' when pass3 comes back as -1.
            pass3 = 0

            Asset_Find_Used_By.ShowDialog()

            If pass3 = -1 Then Exit Sub

            ' The finder returns its choice in PassA, the same variable that holds the filter
            ' expression. This is harmless here because btn_Process_Click rebuilds PassA from
            ' scratch.
            Used_By_Search.Text = Trim(PassA)
        Catch ex As Exception
            Call err("Asset Find People", ex, "", 0)
        End Try

    End Sub

End Class
