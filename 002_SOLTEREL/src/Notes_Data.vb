''' <summary>
''' Lets the user pick which kinds of contact data are published to smartphone contact notes, and
''' blocks any pick that the current security settings deny. The constructor scales the form. Load
''' centres it and, on first use, fills the three checked lists from queries. Shown sizes the form
''' around the main panel and then either centres it or closes it. Each checkbox or list handler
''' checks its own entry in security_level when security_mode is on, and undoes a denied tick. The
''' Date Filter button sets the shared pass1 to pass4 flags before opening the date filter dialog.
''' </summary>
Public Class Notes_Data
    ''' <summary>
    ''' The three fields are Integer flags. Assigning True stores -1 and comparing with True or
    ''' False converts the same way, so 0 means false and the comparisons in the handlers behave as
    ''' Boolean tests.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set by Load only in its first branch. Shown reads it to decide between centring the form and
    ''' closing it.
    ''' </summary>
    Dim dont_adjust As Integer
    ''' <summary>
    ''' Re-entrancy guard: while it is set, every security-checked handler exits at once, so
    ''' unticking a box from inside its own handler does not run the check a second time.
    ''' </summary>
    Dim security_no_access As Integer

    ''' <summary>
    ''' The two scaling calls bracket InitializeComponent, so one runs before the designer creates
    ''' the controls and the other runs after they exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Notes_Data_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim SetWindowSizeAndLocation As Integer

        If SetWindowSizeAndLocation = True Then
            SetWindowSizeAndLocation = False
            dont_adjust = True
            Me.Left = Me.Width * 10
        Else
            ' Centres on the primary screen and lifts the form by 20 pixels, e.g. screen 1920x1080
            ' and form 800x400 give Left 560 and Top 320. The Double results of / are rounded when
            ' assigned to the Integer properties.
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
            Me.Top = ((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2) - 20
        End If

        ' Set on every Load, unlike loaded, which Shown sets only once the form is visible.
        Notes_Data_loaded = True

        ' The lists are filled only while loaded is still 0. Shown sets it, so a later Load on the
        ' same instance does not add every row again as a duplicate.
        If loaded = False Then
            Common_Scaling.Change_To_Arial_10_Font(in_date)
            Common_Scaling.Change_To_Arial_10_Font(fm_date)
            Common_Scaling.Change_To_Arial_10_Font(flexi)
            ' Each OpenSV replaces the rows that MaxRowSV and ViewSV read, so each loop must come
            ' directly after its own query. The loop takes the description and id columns of row
            ' i.
            OpenSV("Qry_individual_date_list")
            ' The upper bound is inclusive, so MaxRowSV is the index of the last row. If it is
            ' below 0, the loop body does not run and the list stays empty.
            For i As Integer = 0 To MaxRowSV
                CommonClass.ListBuild(in_date, ViewSV("date_description", i), ViewSV("in_date_id", i))
            Next
            OpenSV("Qry_flexi_list")
            For i As Integer = 0 To MaxRowSV
                CommonClass.ListBuild(flexi, ViewSV("flexi", i), ViewSV("Flexi_id", i))
            Next
            OpenSV("Qry_family_date_list")
            For i As Integer = 0 To MaxRowSV
                CommonClass.ListBuild(fm_date, ViewSV("date_description", i), ViewSV("fam_date_id", i))
            Next

        End If
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_filter_Click(sender As Object, e As EventArgs) Handles Btn_filter.Click
        ' Clears all four shared flags first, so a choice left over from an earlier click cannot
        ' remain set once its box or list is cleared.
        pass1 = False
        pass2 = False
        pass3 = False
        pass4 = False

        ' Starts at 0. Any one of the four checks below sets it, so the message appears only when
        ' none of the four sources is chosen.
        Dim no_Found As Integer

        If visitation.Checked = True Then
            pass1 = True
            no_Found = True
        End If

        If in_date.CheckedItems.Count > 0 Then
            pass2 = True
            no_Found = True
        End If

        If fm_date.CheckedItems.Count > 0 Then
            pass3 = True
            no_Found = True
        End If

        If family_events.Checked = True Then
            pass4 = True
            no_Found = True
        End If

        ' The message is only informative. The dialog below opens whether or not anything was
        ' chosen.
        If no_Found = False Then
            MsgBox("The Date Filter is used when either Individual Date, Family Date, Family Events or Visitation is chosen to be added to the Smartphone Contact Notes", MsgBoxStyle.Information, Pc)
        End If

        ' ShowDialog blocks until the filter dialog closes, so the image update below reflects
        ' whatever the dialog left in Manual_Dates_Active.
        Date_Filter_Smartphone.ShowDialog()

        ' The button image shows whether manual dates are active: Dates_None when
        ' Manual_Dates_Active is false and Dates_Active otherwise.
        If Manual_Dates_Active = False Then
            Btn_filter.Image = My.Resources.Dates_None
        Else
            Btn_filter.Image = My.Resources.Dates_Active
        End If

    End Sub
    Private Sub Notes_Data_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' From here on, Load will not refill the three lists.
        loaded = True


        ' When visitation was chosen at the last filter click, the main panel sits at a fixed 72.
        ' Otherwise it moves up to Family_Panel's top.
        If pass1 = True Then
            main_panel.Top = 72
            ' The form ends 40 pixels below the panel's bottom edge, e.g. Top 72 and panel height
            ' 300 give a form height of 412.
            Me.Height = (main_panel.Top + main_panel.Height) + 40
        Else
            main_panel.Top = Family_Panel.Top
            Me.Height = main_panel.Top + main_panel.Height + 40
        End If

        ' Processes pending window messages so that the new panel position and form height are
        ' applied before the form is recentred with them.
        Application.DoEvents()
        ' Centres again using the height just computed. The formula matches the one in Load,
        ' because the height may have changed since then.
        If dont_adjust = False Then
            Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
            Me.Top = ((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2) - 20
        Else
            Me.Close()
        End If
        ' Cleared so that the next Shown centres the form again and does not close it.
        dont_adjust = False
    End Sub
    Private Sub visitation_CheckedChanged(sender As Object, e As EventArgs) Handles visitation.CheckedChanged
        ' Exits while this handler is unticking the box itself below.
        If security_no_access = True Then Exit Sub
        ' The check runs only when the box is being ticked, security_mode is on and entry 40 is
        ' denied. Unticking is never blocked.
        If visitation.Checked = True AndAlso security_mode = True AndAlso security_level(40) = False Then
            ' While saved records are being loaded, the message is skipped but the box is still
            ' unticked.
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Visitation Records as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            ' Trace: this assignment raises CheckedChanged again. The nested call exits at the
            ' guard, then this call carries on with Checked now False, so the block below disables
            ' the three visitation controls.
            visitation.Checked = False
            security_no_access = False
        End If

        ' The Pre, post_notes and visit_last controls are usable only while visitation is ticked,
        ' and this runs for every change, including a denied one.
        If visitation.Checked = True Then
            Pre.Enabled = True
            post_notes.Enabled = True
            visit_last.Enabled = True
        Else
            Pre.Enabled = False
            post_notes.Enabled = False
            visit_last.Enabled = False
        End If
    End Sub
#Region "in_date,fm_date,flexi"
    Private Sub in_date_GotFocus(sender As Object, e As EventArgs) Handles in_date.GotFocus
        ' Focusing one list clears the highlighted row in the other two, so at most one of the
        ' three shows a selection. SelectedIndex does not change which items are checked.
        fm_date.SelectedIndex = -1
        flexi.SelectedIndex = -1
    End Sub
    Private Sub in_date_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles in_date.ItemCheck
        If security_no_access = True Then Exit Sub
        ' ItemCheck fires before the item's state changes, so e.NewValue is the state being
        ' requested. Only a request to check is tested, against entry 56.
        If e.NewValue = CheckState.Checked AndAlso security_mode = True AndAlso security_level(56) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Individual groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            ' Replacing the requested value means the item never becomes checked. Unlike the
            ' checkbox handlers, no second event is raised here.
            e.NewValue = CheckState.Unchecked
            security_no_access = False
        End If
    End Sub
    Private Sub in_date_SelectedIndexChanged(sender As Object, e As EventArgs) Handles in_date.SelectedIndexChanged

    End Sub
    Private Sub flexi_GotFocus(sender As Object, e As EventArgs) Handles flexi.GotFocus
        fm_date.SelectedIndex = -1
        in_date.SelectedIndex = -1
    End Sub
    Private Sub flexi_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles flexi.ItemCheck
        If security_no_access = True Then Exit Sub
        ' Same pattern as in_date, using entry 57 for the flexi list.
        If e.NewValue = CheckState.Checked AndAlso security_mode = True AndAlso security_level(57) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Flexi Field groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            e.NewValue = CheckState.Unchecked
            security_no_access = False
        End If
    End Sub
    Private Sub flexi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles flexi.SelectedIndexChanged

    End Sub
    Private Sub fm_date_GotFocus(sender As Object, e As EventArgs) Handles fm_date.GotFocus
        ' Same clearing as in_date_GotFocus, here for the family date list.
        flexi.SelectedIndex = -1
        in_date.SelectedIndex = -1
    End Sub
    Private Sub fm_date_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles fm_date.ItemCheck
        If security_no_access = True Then Exit Sub
        ' Same pattern as in_date, using entry 61 for the family date list.
        If e.NewValue = CheckState.Checked AndAlso security_mode = True AndAlso security_level(61) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Family Dates as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            e.NewValue = CheckState.Unchecked
            security_no_access = False
        End If
    End Sub
    Private Sub fm_date_SelectedIndexChanged(sender As Object, e As EventArgs) Handles fm_date.SelectedIndexChanged

    End Sub
#End Region

    Private Sub notebook_visitation_CheckedChanged(sender As Object, e As EventArgs) Handles notebook_visitation.CheckedChanged
        If security_no_access = True Then Exit Sub
        ' Each checkbox handler below follows the visitation pattern: guard, test the tick against
        ' its own security_level entry, show the message unless saved records are loading, then
        ' untick under the guard.
        If notebook_visitation.Checked = True AndAlso security_mode = True AndAlso security_level(26) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish Visitation notes as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            notebook_visitation.Checked = False
            security_no_access = False
        End If
    End Sub
    Private Sub notebook_general_CheckedChanged(sender As Object, e As EventArgs) Handles notebook_general.CheckedChanged
        If security_no_access = True Then Exit Sub
        ' The general notebook box uses entry 24.
        If notebook_general.Checked = True AndAlso security_mode = True AndAlso security_level(24) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish General Family notes as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            notebook_general.Checked = False
            security_no_access = False
        End If
    End Sub
    Private Sub Notebook_Personal_CheckedChanged(sender As Object, e As EventArgs) Handles Notebook_Personal.CheckedChanged
        If security_no_access = True Then Exit Sub
        ' The personal notebook box uses entry 29.
        If Notebook_Personal.Checked = True AndAlso security_mode = True AndAlso security_level(29) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish Personal notes as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            Notebook_Personal.Checked = False
            security_no_access = False
        End If
    End Sub
    Private Sub Status_CheckedChanged(sender As Object, e As EventArgs) Handles Status.CheckedChanged
        If security_no_access = True Then Exit Sub
        ' From here on, each handler ends with Exit Sub after unticking. Nothing follows the If,
        ' so the result is the same.
        If Status.Checked = True AndAlso security_mode = True AndAlso security_level(49) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Status groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            Status.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub in_group_CheckedChanged(sender As Object, e As EventArgs) Handles in_group.CheckedChanged
        If security_no_access = True Then Exit Sub
        If in_group.Checked = True AndAlso security_mode = True AndAlso security_level(50) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Individual groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            in_group.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub ministry_CheckedChanged(sender As Object, e As EventArgs) Handles ministry.CheckedChanged
        If security_no_access = True Then Exit Sub
        If ministry.Checked = True AndAlso security_mode = True AndAlso security_level(51) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Ministry groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            ministry.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub

    Private Sub medical_CheckedChanged(sender As Object, e As EventArgs) Handles medical.CheckedChanged
        If security_no_access = True Then Exit Sub
        If medical.Checked = True AndAlso security_mode = True AndAlso security_level(53) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Medical groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            medical.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub Relationship_CheckedChanged(sender As Object, e As EventArgs) Handles Relationship.CheckedChanged
        If security_no_access = True Then Exit Sub
        If Relationship.Checked = True AndAlso security_mode = True AndAlso security_level(54) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Relationship groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            Relationship.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub sms_list_CheckedChanged(sender As Object, e As EventArgs) Handles sms_list.CheckedChanged
        If security_no_access = True Then Exit Sub
        If sms_list.Checked = True AndAlso security_mode = True AndAlso security_level(58) = False Then
            ' The SMS list box uses entry 58. The email list box below uses entry 59.
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any SMS List as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            sms_list.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub email_list_CheckedChanged(sender As Object, e As EventArgs) Handles email_list.CheckedChanged
        If security_no_access = True Then Exit Sub
        If email_list.Checked = True AndAlso security_mode = True AndAlso security_level(59) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Email List as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            email_list.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub Other_contact_CheckedChanged(sender As Object, e As EventArgs) Handles Other_contact.CheckedChanged
        If security_no_access = True Then Exit Sub
        If Other_contact.Checked = True AndAlso security_mode = True AndAlso security_level(32) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Other Contacts as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            Other_contact.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub family_group_CheckedChanged(sender As Object, e As EventArgs) Handles family_group.CheckedChanged
        If security_no_access = True Then Exit Sub
        ' The family group box uses entry 60. Family events, just below, uses entry 39, which also
        ' matters to the date filter through pass4.
        If family_group.Checked = True AndAlso security_mode = True AndAlso security_level(60) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Family groups as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            family_group.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub family_events_CheckedChanged(sender As Object, e As EventArgs) Handles family_events.CheckedChanged
        If security_no_access = True Then Exit Sub
        If family_events.Checked = True AndAlso security_mode = True AndAlso security_level(39) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Family Events as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            family_events.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
    Private Sub birthdate_CheckedChanged(sender As Object, e As EventArgs) Handles birthdate.CheckedChanged
        If security_no_access = True Then Exit Sub
        ' Birthdates use entry 25. A denied tick is reversed before any other code can see the box
        ' as checked, apart from another CheckedChanged handler on the same box.
        If birthdate.Checked = True AndAlso security_mode = True AndAlso security_level(25) = False Then
            If Loading_in_saved_records = False Then MsgBox("Unable to publish any Birthdates as your security level does not allow you access to this area", MsgBoxStyle.Information, Pc)
            security_no_access = True
            birthdate.Checked = False
            security_no_access = False
            Exit Sub
        End If
    End Sub
End Class
