''' <summary>
''' Collects the user's choices for a manual report and stores them in shared global flags and date
''' ranges, which stay set after the dialog closes. On Load it fills the individual date, flexi and
''' family date check lists from three queries, once per instance, and the Shown event marks the
''' instance as loaded. The Date Filter button is enabled only while visitation, family events or a
''' date item is ticked. That button opens a separate filter form, and OK later reads that form's
''' controls. OK turns each tick box into -1 or 0, copies the filter form's ranges and table orders,
''' then closes; Cancel only sets pass2 to -1 and closes.
''' </summary>
Public Class Pre_Flight_Manual_Report

    ''' <summary>
    ''' Stays 0 until the Shown event sets it to -1. Load tests it, so the check lists are filled
    ''' and the memo flag is reset only on the first load of this instance, and the lists do not
    ''' gain duplicate items if Load runs again.
    ''' </summary>
    Private loaded As Integer

    ''' <summary>
    ''' Stores each option as -1 for on or 0 for off in a global variable, matching the integer
    ''' value of True and False in Visual Basic. It also copies the date filter form's ranges and
    ''' table orders into globals before closing.
    ''' </summary>
    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click
        'set global report options to on as this button is only searchable from family file manual report


        'Global dates for filtering records of reports if selected

        If Pre_Flight_Manual_Report_Date_Options = -1 Then

            ' Each category (individual date, family date, event, visit) follows the same pattern.
            ' With its tick box set, the lower and upper bounds come from its pair of date pickers
            ' and are passed together to Fix_actual_Dates. Otherwise both bounds are cleared to
            ' empty strings.
            If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_in.Checked = True Then
                In_date_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From1.Value
                In_date_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To1.Value

                Fix_actual_Dates(In_date_Report_lower_Date, In_date_Report_Upper_Date)

            Else
                In_date_Report_lower_Date = ""
                In_date_Report_Upper_Date = ""
            End If

            If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_Fm.Checked = True Then
                Fm_Date_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From2.Value
                Fm_Date_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To2.Value

                Fix_actual_Dates(Fm_Date_Report_lower_Date, Fm_Date_Report_Upper_Date)
            Else
                Fm_Date_Report_lower_Date = ""
                Fm_Date_Report_Upper_Date = ""
            End If
            If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_event.Checked = True Then
                Event_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From3.Value
                Event_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To3.Value

                Fix_actual_Dates(Event_Report_lower_Date, Event_Report_Upper_Date)
            Else
                Event_Report_lower_Date = ""
                Event_Report_Upper_Date = ""
            End If


            ' The three order options map to 0, 1 and 2 and are tested in turn. If none is
            ' checked, the previous Event_Report_Table_order is kept; if more than one were
            ' checked, the last one tested would win.
            If Pre_Flight_Manual_Report_Date_Filter.op1.Checked = True Then
                Event_Report_Table_order = 0
            End If

            If Pre_Flight_Manual_Report_Date_Filter.Op2.Checked = True Then
                Event_Report_Table_order = 1
            End If

            If Pre_Flight_Manual_Report_Date_Filter.Op3.Checked = True Then
                Event_Report_Table_order = 2
            End If

            If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_visit.Checked = True Then
                Visit_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From4.Value
                Visit_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To4.Value

                Fix_actual_Dates(Visit_Report_lower_Date, Visit_Report_Upper_Date)
            Else
                Visit_Report_lower_Date = ""
                Visit_Report_Upper_Date = ""
            End If

            ' Visit ordering uses the same 0, 1, 2 mapping and keeps the earlier
            ' Visit_Report_Table_order when no option is checked.
            If Pre_Flight_Manual_Report_Date_Filter.visit_op1.Checked = True Then
                Visit_Report_Table_order = 0
            End If

            If Pre_Flight_Manual_Report_Date_Filter.visit_op2.Checked = True Then
                Visit_Report_Table_order = 1
            End If

            If Pre_Flight_Manual_Report_Date_Filter.visit_op3.Checked = True Then
                Visit_Report_Table_order = 2
            End If


        End If

        'Portraits global set
        If Portraits.Checked() = True Then
            Family_Portraits_Included = -1
        Else
            Family_Portraits_Included = 0
        End If

        'Global set for Family file Memo
        If opt_family_Memo.Checked() = True Then
            family_file_memo_include = -1
        Else
            family_file_memo_include = 0
        End If

        'Global postal address
        If post.Checked() = True Then
            Manual_Report_Post_Address = -1
        Else
            Manual_Report_Post_Address = 0
        End If

        'Global residential address
        If Res.Checked() = True Then
            Manual_Report_Residential_Address = -1
        Else
            Manual_Report_Residential_Address = 0
        End If

        ' The user can change Pre and post_notes only while visitation is ticked, because
        ' visitation_CheckedChanged enables them. A disabled box still keeps its tick, and that
        ' tick is read here.
        If Pre.Checked() = True Then
            pre_visit_notes = -1
        Else
            pre_visit_notes = 0
        End If

        If post_notes.Checked() = True Then
            post_visit_notes = -1
        Else
            post_visit_notes = 0
        End If

        ' From here the same date and order globals are set again whatever
        ' Pre_Flight_Manual_Report_Date_Options holds. After OK they therefore always match the
        ' filter form's current controls.
        If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_in.Checked = True Then
            In_date_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From1.Value
            In_date_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To1.Value

            Fix_actual_Dates(In_date_Report_lower_Date, In_date_Report_Upper_Date)

        Else
            In_date_Report_lower_Date = ""
            In_date_Report_Upper_Date = ""
        End If


        If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_Fm.Checked = True Then
            Fm_Date_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From2.Value
            Fm_Date_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To2.Value

            Fix_actual_Dates(Fm_Date_Report_lower_Date, Fm_Date_Report_Upper_Date)

        Else
            Fm_Date_Report_lower_Date = ""
            Fm_Date_Report_Upper_Date = ""
        End If

        If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_event.Checked = True Then
            Event_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From3.Value
            Event_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To3.Value

            Fix_actual_Dates(Event_Report_lower_Date, Event_Report_Upper_Date)

        Else
            Event_Report_lower_Date = ""
            Event_Report_Upper_Date = ""
        End If

        If Pre_Flight_Manual_Report_Date_Filter.op1.Checked = True Then
            Event_Report_Table_order = 0
        End If

        If Pre_Flight_Manual_Report_Date_Filter.Op2.Checked = True Then
            Event_Report_Table_order = 1
        End If

        If Pre_Flight_Manual_Report_Date_Filter.Op3.Checked = True Then
            Event_Report_Table_order = 2
        End If


        If Pre_Flight_Manual_Report_Date_Filter.Date_filtering_visit.Checked = True Then
            Visit_Report_lower_Date = Pre_Flight_Manual_Report_Date_Filter.Date_From4.Value
            Visit_Report_Upper_Date = Pre_Flight_Manual_Report_Date_Filter.Date_To4.Value

            Fix_actual_Dates(Visit_Report_lower_Date, Visit_Report_Upper_Date)

        Else
            Visit_Report_lower_Date = ""
            Visit_Report_Upper_Date = ""
        End If

        If Pre_Flight_Manual_Report_Date_Filter.visit_op1.Checked = True Then
            Visit_Report_Table_order = 0
        End If

        If Pre_Flight_Manual_Report_Date_Filter.visit_op2.Checked = True Then
            Visit_Report_Table_order = 1
        End If

        If Pre_Flight_Manual_Report_Date_Filter.visit_op3.Checked = True Then
            Visit_Report_Table_order = 2
        End If

        If notebook_general.Checked() = True Then
            notebook_general_notes = -1
        Else
            notebook_general_notes = 0
        End If

        If notebook_visitation.Checked() = True Then
            notebook_visitation_notes = -1
        Else
            notebook_visitation_notes = 0
        End If

        If Notebook_Personal.Checked() = True Then
            notebook_personal_notes = -1
        Else
            notebook_personal_notes = 0
        End If

        ' The globals set above keep their values after the form closes; nothing here resets them.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancel leaves every report global as it was and only sets pass2. That shared flag is also
    ''' reset to 0 by Btn_filter_Click and set to -1 there when individual dates are ticked.
    ''' </summary>
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass2 = -1
        Me.Close()
    End Sub


    ''' <summary>
    ''' Passes every key event on the form, together with the form's Tag, to Help_Setup.LoadHelpKey.
    ''' </summary>
    Private Sub Pre_Flight_Manual_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Call Help_Setup.LoadHelpKey(e, Me.Tag)


    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls and Scale_Mode_Rescale_Set
    ''' runs after, so only the second call runs once the controls exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Pre_Flight_Manual_Report_Load(sender As Object, e As EventArgs) Handles Me.Load

        LoadHelp(Me)

        ' When Email_Export_Attachment is -1, the OK button is relabelled "OK" with the matching
        ' image; otherwise it keeps its designer text and image.
        If Email_Export_Attachment = -1 Then
            Btn_ok.Text = "OK"
            Btn_ok.Image = My.Resources.OK

        End If

        ' When the shared value pass12 is 78, the form is retitled for the emailed personal
        ' details report and the hidden fields button is shown. Any other value hides that button.
        If pass12 = 78 Then
            Me.Text = "Email Personal Details Report"

            btn_Hidden.Visible = True

        Else
            btn_Hidden.Visible = False
        End If


        ' This flag is set on every load, before the first-load guard.
        Pre_Flight_Manual_Report_Options = -1

        If loaded <> -1 Then

            ' Stores this instance in Access_Form_Manual_Setup, so other code can reach the same
            ' form.
            Access_Form_Manual_Setup = Me

            family_file_memo_include = 0

            ' Each query is opened with OpenSV and its rows 0 to MaxRowSV are read through ViewSV.
            ' ListBuild then receives the target list, the row's description text and the row's
            ' id.
            OpenSV("Qry_individual_date_list")

            For b = 0 To MaxRowSV
                ListBuild(in_date, ViewSV("date_description", b), ViewSV("in_date_id", b))
            Next b

            OpenSV("Qry_flexi_list")

            For b = 0 To MaxRowSV
                ListBuild(flexi, ViewSV("flexi", b), ViewSV("Flexi_id", b))
            Next b

            OpenSV("Qry_family_date_list")

            For b = 0 To MaxRowSV
                ListBuild(fm_date, ViewSV("date_description", b), ViewSV("fam_date_id", b))
            Next b
            ' Any exception from the font change is swallowed, so loading continues and the lists
            ' keep their designer font.
            Try
                Change_To_Arial_10_Font(fm_date)
                Change_To_Arial_10_Font(in_date)
                Change_To_Arial_10_Font(flexi)
            Catch ex As Exception

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Records in pass1 to pass4 which date-bearing categories are selected (-1 for selected, 0
    ''' otherwise) and opens the date filter form modally. Dt starts at 0 as a new Integer, so the
    ''' information message appears when none of the four is chosen, and the filter form still opens
    ''' after it. Afterwards the button image shows whether Manual_Dates_Active is 0 or not.
    ''' </summary>
    Private Sub Btn_filter_Click(sender As Object, e As EventArgs) Handles Btn_filter.Click
        pass1 = 0
        pass2 = 0
        pass3 = 0
        pass4 = 0

        Dim Dt As Integer

        If visitation.Checked = True Then
            pass1 = -1  'visitation include
            Dt = -1
        End If

        If in_date.CheckedItems.Count > 0 Then
            pass2 = -1 'Individual dates
            Dt = -1
        End If

        If fm_date.CheckedItems.Count > 0 Then
            pass3 = -1  'Family Dates
            Dt = -1
        End If

        If family_events.Checked = True Then
            pass4 = -1  'Family Events
            Dt = -1
        End If

        If Dt = 0 Then
            MsgBox("The Date Filter is used when either Individual Date, Family Date, Family Events or Visitation is chosen to be added in a manual report", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)

        End If

        Pre_Flight_Manual_Report_Date_Filter.ShowDialog()

        If Manual_Dates_Active = 0 Then
            Btn_filter.Image = My.Resources.Dates_None
        Else
            Btn_filter.Image = My.Resources.Dates_Active
        End If
    End Sub

    Private Sub Res_CheckedChanged(sender As Object, e As EventArgs) Handles Res.CheckedChanged

    End Sub


    Private Sub opt_family_Memo_CheckedChanged(sender As Object, e As EventArgs) Handles opt_family_Memo.CheckedChanged

    End Sub

    Private Sub post_CheckedChanged(sender As Object, e As EventArgs) Handles post.CheckedChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' The flag is set here rather than in Load, so it becomes -1 only after the first load has
    ''' filled the lists and the form has appeared.
    ''' </summary>
    Private Sub Pre_Flight_Manual_Report_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub notebook_general_CheckedChanged(sender As Object, e As EventArgs) Handles notebook_general.CheckedChanged

    End Sub

    ''' <summary>
    ''' The pre-visit and post-visit note options are enabled only while visitation is ticked. The
    ''' Date Filter button is then re-evaluated, since visitation counts as a date-bearing choice.
    ''' </summary>
    Private Sub visitation_CheckedChanged(sender As Object, e As EventArgs) Handles visitation.CheckedChanged

        If visitation.Checked = True Then
            Pre.Enabled = True
            post_notes.Enabled = True
        Else
            Pre.Enabled = False
            post_notes.Enabled = False
        End If
        test_Dates_active(0)
    End Sub

    ''' <summary>The Date Filter button follows an individual or family date ticked or unticked (ItemCheck comes before the tick changes).</summary>
    Private Sub Dates_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles in_date.ItemCheck, fm_date.ItemCheck
        BeginInvoke(New Action(Of Integer)(AddressOf test_Dates_active), 0)
    End Sub

    ''' <summary>
    ''' Enables the Date Filter button when vl is -1, or when visitation, family events, an
    ''' individual date or a family date is selected. With any other vl, only those selections
    ''' decide. Example: vl 0 with all four clear leaves dt at 0 and disables the button; ticking
    ''' one family date item sets dt to -1 and enables it.
    ''' </summary>
    Public Sub test_Dates_active(ByVal vl As Integer)

        Dim dt As Integer
        If vl = -1 Then
            dt = -1
        Else
            dt = 0
        End If


        If visitation.Checked = True Then
            dt = -1
        End If

        If in_date.CheckedItems.Count > 0 Then
            dt = -1
        End If

        If fm_date.CheckedItems.Count > 0 Then
            dt = -1
        End If

        If family_events.Checked = True Then
            dt = -1
        End If

        If dt = -1 Then
            Btn_filter.Enabled = True
        Else
            Btn_filter.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Clears every option on the form and disables the Date Filter button first. Unticking
    ''' visitation or family events raises their CheckedChanged handlers, which re-run
    ''' test_Dates_active. Clearing a ticked date item raises ItemCheck, which queues another check.
    ''' With everything clear, each of these checks leaves the button disabled. The flexi list is
    ''' cleared as well but plays no part in the date check.
    ''' </summary>
    Private Sub btn_clear_Click(sender As Object, e As EventArgs) Handles btn_clear.Click

        Btn_filter.Enabled = False


        in_condition.Checked = False
        Gender.Checked = False
        Preffered_Name.Checked = False
        title.Checked = False
        birthdate.Checked = False
        other_surname.Checked = False
        Middle_Name.Checked = False

        Personal_email.Checked = False
        mobile.Checked = False
        business_Phone.Checked = False
        business_email.Checked = False
        business_fax.Checked = False
        school_year.Checked = False
        Occupation.Checked = False
        status.Checked = False
        in_group.Checked = False
        ministry.Checked = False
        medical.Checked = False
        relationship.Checked = False
        sms_list.Checked = False
        email_list.Checked = False
        Person_ID.Checked = False

        Res.Checked = False
        post.Checked = False
        Phone.Checked = False
        fm_mobile.Checked = False
        fm_fax.Checked = False
        fm_email.Checked = False
        Other_contact.Checked = False

        family_group.Checked = False
        family_events.Checked = False
        visitation.Checked = False
        Pre.Checked = False
        post_notes.Checked = False
        fm_condition.Checked = False
        create_edit.Checked = False
        opt_family_Memo.Checked = False


        notebook_general.Checked = False
        notebook_visitation.Checked = False
        Notebook_Personal.Checked = False

        Dim i As Integer

        For i = 0 To in_date.Items.Count - 1
            in_date.SetItemChecked(i, False)
        Next

        For i = 0 To flexi.Items.Count - 1
            flexi.SetItemChecked(i, False)
        Next

        For i = 0 To fm_date.Items.Count - 1
            fm_date.SetItemChecked(i, False)
        Next

        MsgBox("All available items have been deactivated", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)

    End Sub

    ''' <summary>
    ''' Opens help for this form, using its Tag as the key.
    ''' </summary>
    Private Sub btn_help_Click(sender As Object, e As EventArgs) Handles btn_help.Click

        LoadHelpButton(Me.Tag)

    End Sub

    ''' <summary>
    ''' Family events is a date-bearing choice, so toggling it re-evaluates whether the Date Filter
    ''' button is enabled.
    ''' </summary>
    Private Sub family_events_CheckedChanged(sender As Object, e As EventArgs) Handles family_events.CheckedChanged
        test_Dates_active(0)
    End Sub

    ''' <summary>
    ''' Opens Email_Hidden_Fields modally, then shows the plain image when pass14 is 0 afterwards
    ''' and the active image for any other value.
    ''' </summary>
    Private Sub btn_Hidden_Click(sender As Object, e As EventArgs) Handles btn_Hidden.Click
        Email_Hidden_Fields.ShowDialog()

        If pass14 = 0 Then
            btn_Hidden.Image = My.Resources.Email_Hidden
        Else
            btn_Hidden.Image = My.Resources.Email_Hidden_Active
        End If

    End Sub
End Class
