''' <summary>
''' Lets the user pick a date category and date conditions, then drives the Format_Sort form and
''' shared globals to run the matching date report. Load saves the incoming report and filter
''' globals. It then builds Sort_list from fixed categories plus family and individual date rows,
''' skipping any that the security check suppresses. FormClosing restores those saved globals and
''' resets the Quick Date flags, while the check-box handlers keep the date, age, order and format
''' controls consistent with each other and with the selected category. btn_Process_Click copies the
''' choices into Format_Sort's controls and into globals such as Sort_Date_From and Sort_Age_From,
''' runs the pre-flight test, builds the master table and opens the report viewer.
''' </summary>
Public Class Quick_Date
    Dim loaded As Integer
    Dim Current_loaded_filter_name As String
    Dim Current_loaded_filter_ID As Integer
    Dim loading_saved_filter As Integer
    ''' <summary>
    ''' Comma-separated names of the categories hidden by security, built in Load and shown in the
    ''' message when the "Security Restriction" entry is picked.
    ''' </summary>
    Dim sec As String
    Dim Reset_visual As Integer
    ''' <summary>
    ''' Value of Selected_report_To_run on entry, put back in FormClosing because btn_Process_Click
    ''' overwrites that global.
    ''' </summary>
    Dim report_memory As Integer
    ''' <summary>
    ''' Value of Format_Filter_Active on entry; Load zeroes the global for this form and FormClosing
    ''' restores it.
    ''' </summary>
    Dim filter_memory As Integer

    ''' <summary>
    ''' Undoes the global state this form sets: it disposes the two forms taken over in Load, clears
    ''' the Quick Date and sort flags, and puts back the report and filter values saved at load
    ''' time, so the calling screen gets back what it had before.
    ''' </summary>
    Private Sub Quick_Date_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Access_Form_Sort.Dispose()
        Access_Form_Page.Dispose()
        Dispose_Format_Windows()
        Format_Enable_Family_Position = 0
        Quick_Date_Suppress = 0
        Quick_Date_Active_Report = 0
        Format_Sort_Active = 0
        Basic_Report_Viewer = 0
        check_sort_position = 0
        Selected_report_To_run = report_memory
        Format_Filter_Active = filter_memory
        Group_Details_Report = 0
        Quickdate_In_The_Next_Active = 0
        Me.Dispose()
    End Sub

    Private Sub Quick_Date_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback

    End Sub

    Private Sub Format_Sort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' The two scaling calls bracket InitializeComponent, one before the designer controls exist
    ''' and one after, so keep that order.
    ''' </summary>
    Sub New()

        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Public Sub Format_Sort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These must be saved before Format_Filter_Active is zeroed below, otherwise filter_memory
        ' would always hold 0 and FormClosing could not restore the caller's filter state.
        report_memory = Selected_report_To_run
        filter_memory = Format_Filter_Active

        Format_Filter_Active = 0

        ' These two forms are disposed in FormClosing.
        Access_Form_Page = Format_Page
        Access_Form_Sort = Format_Sort
        sec = ""

        LoadHelp(Me)

        Dim restrictions As Integer

        Dim item As Integer
        ' Offers "1" to "60" as text; SelectedIndex 6 shows "7", and btn_Process_Click adds
        ' SelectedIndex + 1 days, so the number shown is the number of days used.
        For item = 1 To 60
            within.Items.Add(Trim(Str(item)))
        Next
        within.SelectedIndex = 6

        ' Each category is added only when Secure_Test_Suppress returns 0; otherwise its name goes
        ' into sec and restrictions becomes -1, so that a single "Security Restriction" entry is
        ' added at the end. The third ListBuild2 argument is the category code that later handlers
        ' read back with ListItemD2 field 1.
        If Secure_Test_Suppress(25) = 0 Then
            ListBuild2(Sort_list, "Birth Date", 3, 1, -7)
        Else
            sec = sec + " Birth Date,"
            restrictions = -1
        End If

        If Secure_Test_Suppress(40) = 0 Then
            ListBuild2(Sort_list, "Visitation", 4, 1, -7)
        Else
            sec = sec + " Visitation,"
            restrictions = -1
        End If

        If Secure_Test_Suppress(39) = 0 Then
            ListBuild2(Sort_list, "Family Events", 5, 1, -7)
        Else
            sec = sec + " Family Events,"
            restrictions = -1
        End If

        ' The two file-date entries have no security check, and btn_Process_Click maps codes 6 and
        ' 7 to the same report.
        ListBuild2(Sort_list, "Family File Create Date", 6, 1, -7)
        ListBuild2(Sort_list, "Family File Last Edited Date", 7, 1, -7)

        If Secure_Test_Suppress(61) = 0 Then
            ' One entry per query row, all with code 8 and the row's fam_date_id as the second
            ' value, which btn_Process_Click reads with ListItemD2 field 2 to pick the same row in
            ' Format_Sort.
            OpenSV("Qry_family_date_list")
            For n = 0 To MaxRowSV
                ListBuild2(Sort_list, ViewSV("date_description", n), 8, ViewSV("fam_date_id", n), -7)
            Next
        Else
            sec = sec + " Family Dates,"
            restrictions = -1
        End If

        If Secure_Test_Suppress(56) = 0 Then
            ' Same as the family dates, with code 9 and in_date_id.
            OpenSV("Qry_individual_date_list")
            For n = 0 To MaxRowSV
                ListBuild2(Sort_list, ViewSV("date_description", n), 9, ViewSV("in_date_id", n), -7)
            Next
        Else
            sec = sec + " Individual Dates,"
            restrictions = -1
        End If

        ' The placeholder gets code 0 and id 0. Len(sec) - 1 drops the final comma, so " Birth
        ' Date, Visitation," becomes "Birth Date, Visitation" after Trim.
        If restrictions = -1 Then
            ListBuild2(Sort_list, "Security Restriction", 0, 0, -7)
            sec = Trim(Left1(sec, Len(sec) - 1))
        End If

        Date_Search_Month.Items.Add("January")
        Date_Search_Month.Items.Add("February")
        Date_Search_Month.Items.Add("March")
        Date_Search_Month.Items.Add("April")
        Date_Search_Month.Items.Add("May")
        Date_Search_Month.Items.Add("June")
        Date_Search_Month.Items.Add("July")
        Date_Search_Month.Items.Add("August")
        Date_Search_Month.Items.Add("September")
        Date_Search_Month.Items.Add("October")
        Date_Search_Month.Items.Add("November")
        Date_Search_Month.Items.Add("December")

        Date_Search_Month.SelectedIndex = 0

        ' Setting the index raises Sort_list_SelectedIndexChanged, which sets the order and date
        ' controls for whichever category ended up first.
        Sort_list.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reads both pickers and lets Correct_Date_Order arrange the pair, passing both values ByRef.
    ''' It writes the arranged values back so the pickers show what is used, then converts both
    ''' strings with DB_Date_Format and hands them to the caller through the ByRef parameters. It
    ''' returns True in its only path.
    ''' </summary>
    Private Function Test_Date_Dates(ByRef lower_date As DateTimePicker, ByRef upper_date As DateTimePicker, ByRef Dt_Lower As String, ByRef Dt_Upper As String)

        Dt_Lower = Date_Short_Time(lower_date.Value)
        Dt_Upper = Date_Short_Time(upper_date.Value)

        Correct_Date_Order(Dt_Lower, Dt_Upper)

        lower_date.Value = Dt_Lower
        upper_date.Value = Dt_Upper

        Dt_Lower = DB_Date_Format(Dt_Lower)
        Dt_Upper = DB_Date_Format(Dt_Upper)

        Return True
    End Function
    ''' <summary>
    ''' When family format is chosen for code 3 or 9, surname order is forced;
    ''' Order_Surname_CheckedChanged does the reverse, so together they keep family format paired
    ''' with surname order for those codes.
    ''' </summary>
    Private Sub Family_Sort_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_Format.CheckedChanged
        If Family_Format.Checked = True Then
            Format_Family_Mode = -1
            Dim ss As Integer
            ss = ListItemD2(Sort_list, 1, Sort_list.SelectedIndex)
            If ss = 3 Or ss = 9 Then
                Order_Surname.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click runs the same path as the Process button.
    ''' </summary>
    Private Sub Sort_list_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sort_list.DoubleClick
        btn_Process.PerformClick()
    End Sub

    Private Sub Sort_list_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sort_list.SelectedIndexChanged
        ' Picking the placeholder names the restricted areas and jumps back to the first entry,
        ' which raises this handler again for that entry.
        If Sort_list.Items(Sort_list.SelectedIndex).ToString = "Security Restriction" Then
            MsgBox("Your Security level has restrictions on this area where you are unable to access '" & sec & "'", MsgBoxStyle.Information, Pc)
            Sort_list.SelectedIndex = 0
        Else
            If Sort_list.SelectedIndex > -1 Then
                Dim ss As Integer
                ss = ListItemD2(Sort_list, 1, Sort_list.SelectedIndex)
                ' For codes above 2, the Does-Not-Exist handler is reused to reset the date filter
                ' controls and the order list before the date group is enabled.
                If ss > 2 Then
                    Date_Does_Not_Exist_CheckedChanged(sender, Dummy)
                    Date_list.Enabled = True
                Else
                    Order_list.Enabled = False
                    Date_list.Enabled = False
                End If
                ' Visitation and Family Events allow only surname order.
                If ss = 4 Or ss = 5 Then
                    Order_Surname.Checked = True
                    Order_list.Enabled = False
                End If
                ' For codes 3 and 9, month or date order is not kept together with family format,
                ' so the format switches to individual.
                If ss = 3 Or ss = 9 Then
                    If Order_Month.Checked = True Or Order_Date.Checked = True Then
                        If Family_Format.Checked = True Then
                            Individual_Format.Checked = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Order_Surname_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Order_Surname.CheckedChanged
        If Order_Surname.Checked = False Then
            Dim ss As Integer
            ss = ListItemD2(Sort_list, 1, Sort_list.SelectedIndex)
            If ss = 3 Or ss = 9 Then
                Individual_Format.Checked = True
            End If
        End If
    End Sub

    Private Sub Order_Month_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Order_Month.CheckedChanged

    End Sub

    Private Sub Date_month_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_month.CheckedChanged
        If Date_month.Checked = True Then
            Date_Search_Month.Enabled = True
        Else
            Date_Search_Month.Enabled = False
        End If
    End Sub

    Private Sub Date_Age_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_Age.CheckedChanged
        If Date_Age.Checked = True Then
            Label1.Enabled = True
            Label3.Enabled = True
            Date_Age_From.Enabled = True
            Date_Age_To.Enabled = True
        Else
            Label1.Enabled = False
            Label3.Enabled = False
            Date_Age_From.Enabled = False
            Date_Age_To.Enabled = False
        End If
    End Sub

    Private Sub Date_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_Date.CheckedChanged
        Call Control_Date_Filter()
    End Sub

    Private Sub Date_anniversary_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_anniversary.CheckedChanged
        Call Control_Date_Filter()
    End Sub


    Private Sub Date_Age_From_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Age_From.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub Date_Age_From_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_Age_From.TextChanged

    End Sub

    Private Sub Date_Age_To_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Age_To.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub Date_Age_To_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_Age_To.TextChanged

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Enables the date range and the Ignore_Date_Filter box from the three date options. With
    ''' "does not exist" checked, Ignore is enabled and the range is disabled only while Ignore is
    ''' checked. With just date or anniversary checked, the range is enabled and Ignore is disabled,
    ''' and with none checked all of them are disabled.
    ''' </summary>
    Public Sub Control_Date_Filter()

        If Date_Date.Checked = True Or Date_anniversary.Checked = True Or Date_Does_Not_Exist.Checked = True Then
            If Date_Does_Not_Exist.Checked = True Then
                If Ignore_Date_Filter.Checked = False Then
                    Date_Date_From.Enabled = True
                    Date_Date_To.Enabled = True
                    Label2.Enabled = True
                    Ignore_Date_Filter.Enabled = True
                Else
                    Ignore_Date_Filter.Enabled = True
                    Date_Date_From.Enabled = False
                    Date_Date_To.Enabled = False
                    Label2.Enabled = False
                End If
            Else
                Ignore_Date_Filter.Enabled = False
                Date_Date_From.Enabled = True
                Date_Date_To.Enabled = True
                Label2.Enabled = True
            End If

        Else
            Ignore_Date_Filter.Enabled = False
            Date_Date_From.Enabled = False
            Date_Date_To.Enabled = False
            Label2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' A missing-date search is tied to surname order, so the order list stays locked while this
    ''' box is checked.
    ''' </summary>
    Private Sub Date_Does_Not_Exist_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_Does_Not_Exist.CheckedChanged
        Control_Date_Filter()
        If Date_Does_Not_Exist.Checked = True Then
            Order_list.Enabled = False
            Order_Surname.Checked = True
        Else
            Order_list.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Validates the inputs and moves them into the shared sort globals the same way as
    ''' btn_Process_Click, without touching Format_Sort. It shows a message, clears Format_Load_Now
    ''' and returns -1 when an age bound is empty, and otherwise returns 0. Nothing is checked while
    ''' Date_list is disabled.
    ''' </summary>
    Function Fix_inputs() As Integer

        'Check to see that the date fields have been properly populated

        If Date_list.Enabled = True Then
            If Date_month.Checked = True Then
                ' SelectedIndex is zero-based, so January (index 0) becomes month 1.
                Sort_month = Date_Search_Month.SelectedIndex + 1
            End If

            If Date_Age.Checked = True Then
                'Check for correct age
                If Len(Trim(Date_Age_From.Text)) = 0 Then
                    MsgBox("Please enter a 'From Age' to search from", MsgBoxStyle.Information, Pc)
                    Format_Load_Now = 0
                    Return -1
                End If
                If Len(Trim(Date_Age_To.Text)) = 0 Then
                    MsgBox("Please enter a 'To Age' to search to", MsgBoxStyle.Information, Pc)
                    Format_Load_Now = 0
                    Return -1
                End If
                Sort_Age_From = Val(Date_Age_From.Text)
                Sort_Age_To = Val(Date_Age_To.Text)
                ' A From of 60 and a To of 20 are stored as 20 and 60.
                If Sort_Age_From > Sort_Age_To Then
                    Swap_Number(Sort_Age_From, Sort_Age_To)
                End If
            End If



            If Date_Date.Checked = True Or Date_anniversary.Checked = True Or Date_Does_Not_Exist.Checked = True Then

                Dim Dt_Lower As String = ""
                Dim Dt_Upper As String = ""
                If Test_Date_Dates(Date_Date_From, Date_Date_To, Dt_Lower, Dt_Upper) = False Then
                    Return -1
                End If

                Sort_Date_From = Dt_Lower
                Sort_Date_To = Dt_Upper

                ' Anniversary bounds are numbers built from the first five characters of each
                ' DB-formatted string: the first two digits times 100, plus characters 4 and 5.
                ' For a lower string beginning "12/05" the bound is 12 * 100 + 5 = 1205, and
                ' characters after the fifth are not used.
                If Date_anniversary.Checked = True Then

                    Dim ab As Integer
                    Dim cd As Integer
                    Dim mm As Integer
                    Dim dd As Integer

                    ab = Val(Left1(Dt_Lower, 2))
                    cd = Val(Left1(Dt_Upper, 2))
                    mm = Val(Mid1(Dt_Lower, 4, 2))
                    dd = Val(Mid1(Dt_Upper, 4, 2))

                    Sort_Date_From = (ab * 100) + mm
                    Sort_Date_To = (cd * 100) + dd
                End If

            End If


        End If
        Return 0

    End Function
    ''' <summary>
    ''' Clears Format_Load_Now when the form first appears; the filter button starts processing only
    ''' when it finds -1 there after its dialog closes.
    ''' </summary>
    Private Sub Format_Sort_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Format_Load_Now = 0
    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click

        ' Cleared on every run; it is set again below only when a within-days range ends in a
        ' different year from today.
        Quickdate_In_The_Next_Active = 0

        ' Anniversary bounds drop everything past the fifth character, so both pickers must share
        ' a year.
        If Date_anniversary.Checked = True Then
            If Date_Date_From.Value.Year <> Date_Date_To.Value.Year Then
                MsgBox("To do an anniversary search the dates entered must be of the same year", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
        End If

        'Take Quick Date Input values and transfer them to the Format_Sort page

        If Sort_list.SelectedIndex = -1 Then
            MsgBox("Please select which data category that you require to do the search on", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' Marks the run as a Quick Date report; FormClosing resets both flags.
        Quick_Date_Suppress = 0
        Quick_Date_Active_Report = -1
        Dim qd_type As Integer
        qd_type = ListItemD2(Sort_list, 1, Sort_list.SelectedIndex)

        Custom_Report_type = 0

        ' Maps the category code to the report number placed in Selected_report_To_run, with codes
        ' 6 and 7 sharing one report; FormClosing later restores the caller's value.
        Select Case qd_type
            Case 3 ' Birth Date
                Selected_report_To_run = 75
            Case 4 ' Visitation
                Selected_report_To_run = 90
            Case 5 ' Family Events
                Selected_report_To_run = 88
            Case 6, 7
                Selected_report_To_run = 91
            Case 8 ' Family Dates
                Selected_report_To_run = 89
            Case 9
                Selected_report_To_run = 82
        End Select

        CursorBusy()

        'Get the program to show the output report - first get the group information

        check_sort_position = -1

        ' Format_Sort's Load runs here, without showing it, so its Sort_list is filled before the
        ' search below.
        If Format_sort_on = 0 Then
            Format_Sort.Format_Sort_Load(Me, Dummy)
        End If

        Format_Sort_Active = -1
        Format_Sort.Enable_sort_order.Checked = True

        ' Codes below 8 have one entry each, so matching the code is enough. Codes 8 and 9 have
        ' one entry per date row, so the stored id must match too, and that id is also kept in
        ' Quick_Date_dont_suppress_id.
        If qd_type < 8 Then
            For qd = 0 To Format_Sort.Sort_list.Items.Count - 1
                If ListItemD2(Format_Sort.Sort_list, 1, qd) = qd_type Then
                    Format_Sort.Sort_list.SelectedIndex = qd
                End If
            Next
        Else
            Dim qdx As Integer
            qdx = ListItemD2(Sort_list, 2, Sort_list.SelectedIndex)
            Quick_Date_Group = ListDesc(Sort_list, -1)
            Quick_Date_dont_suppress_id = qdx
            For qd = 0 To Format_Sort.Sort_list.Items.Count - 1
                If ListItemD2(Format_Sort.Sort_list, 1, qd) = qd_type Then
                    If ListItemD2(Format_Sort.Sort_list, 2, qd) = qdx Then
                        Format_Sort.Sort_list.SelectedIndex = qd
                    End If
                End If
            Next
        End If

        ' Only checked options are pushed to Format_Sort here; an option left unchecked keeps
        ' whatever state Format_Sort already had.
        If Date_All_Dates.Checked = True Then
            Format_Sort.Date_All_Dates.Checked = True
        End If
        If Date_month.Checked = True Then
            Format_Sort.Date_month.Checked = True
            Format_Sort.Date_Search_Month.SelectedIndex = Date_Search_Month.SelectedIndex
            Sort_month = Date_Search_Month.SelectedIndex + 1
        End If

        ' The age texts are copied to Format_Sort before the empty checks, so an empty bound has
        ' already been copied when the run stops here.
        If Date_Age.Checked = True Then
            Format_Sort.Date_Age.Checked = Date_Age.Checked
            Format_Sort.Date_Age_From.Text = Date_Age_From.Text
            Format_Sort.Date_Age_To.Text = Date_Age_To.Text
            'Check for correct age
            If Len(Trim(Date_Age_From.Text)) = 0 Then
                MsgBox("Please enter a 'From Age' to search from", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Len(Trim(Date_Age_To.Text)) = 0 Then
                MsgBox("Please enter a 'To Age' to search to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            Sort_Age_From = Val(Date_Age_From.Text)
            Sort_Age_To = Val(Date_Age_To.Text)
            If Sort_Age_From > Sort_Age_To Then
                Swap_Number(Sort_Age_From, Sort_Age_To)
            End If
        End If

        If Date_Date.Checked = True Or Date_anniversary.Checked = True Or Date_Does_Not_Exist.Checked = True Then

            Format_Sort.Date_Date.Checked = Date_Date.Checked
            Format_Sort.Date_anniversary.Checked = Date_anniversary.Checked
            Format_Sort.Date_Does_Not_Exist.Checked = Date_Does_Not_Exist.Checked
            Dim Dt_Lower As String = ""
            Dim Dt_Upper As String = ""
            If Test_Date_Dates(Date_Date_From, Date_Date_To, Dt_Lower, Dt_Upper) = False Then
                Exit Sub
            End If
            Sort_Date_From = Dt_Lower
            Sort_Date_To = Dt_Upper

            If Date_anniversary.Checked = True Then

                Dim ab As Integer
                Dim cd As Integer
                Dim mm As Integer
                Dim dd As Integer

                ab = Val(Left1(Dt_Lower, 2))
                cd = Val(Left1(Dt_Upper, 2))
                mm = Val(Mid1(Dt_Lower, 4, 2))
                dd = Val(Mid1(Dt_Upper, 4, 2))

                Sort_Date_From = (ab * 100) + mm
                Sort_Date_To = (cd * 100) + dd
            End If
        End If

        ' The range runs from today to today plus SelectedIndex + 1 days and is pushed into
        ' Format_Sort as an anniversary search. A start in the last days of the year gives an end
        ' date in the next year, which sets Quickdate_In_The_Next_Active.
        If within_date.Checked = True Then
            Dim ab As String = Todays_Date()
            Dim cd As String = DateAdd("d", within.SelectedIndex + 1, ab)

            Format_Sort.Date_anniversary.Checked = True
            Format_Sort.Date_Date_From.Value = ab
            Format_Sort.Date_Date_To.Value = cd
            If Format_Sort.Date_Date_From.Value.Year <> Format_Sort.Date_Date_To.Value.Year Then
                Quickdate_In_The_Next_Active = True
            End If

            Dim lower As String = ""
            Dim upper As String = ""

            ' Uses the same bound encoding as the anniversary block above and replaces any
            ' Sort_Date values set earlier in this handler.
            If Test_Date_Dates(Format_Sort.Date_Date_From, Format_Sort.Date_Date_To, lower, upper) = False Then
                Exit Sub
            End If
            Sort_Date_From = lower
            Sort_Date_To = upper

            Dim ab1 As Integer
            Dim cd1 As Integer
            Dim mm1 As Integer
            Dim dd1 As Integer

            ab1 = Val(Left1(lower, 2))
            cd1 = Val(Left1(upper, 2))
            mm1 = Val(Mid1(lower, 4, 2))
            dd1 = Val(Mid1(upper, 4, 2))

            Sort_Date_From = (ab1 * 100) + mm1
            Sort_Date_To = (cd1 * 100) + dd1
        End If

        ' The order and ignore settings are copied whether checked or not.
        Format_Sort.Order_Surname.Checked = Order_Surname.Checked
        Format_Sort.Order_Month.Checked = Order_Month.Checked
        Format_Sort.Order_Date.Checked = Order_Date.Checked
        Format_Sort.Ignore_Date_Filter.Checked = Ignore_Date_Filter.Checked

        ' Set here from the current check state in both directions, since
        ' Family_Sort_CheckedChanged only ever sets -1.
        If Family_Format.Checked = True Then
            Format_Family_Mode = -1
        Else
            Format_Family_Mode = 0
        End If

        ' The report is built only when the pre-flight test returns something other than -1;
        ' otherwise the handler ends without a message here.
        If Pre_Flight_Check.Pre_Flight_Test <> -1 Then
            Format_Progress_Run = 1
            Build_Master_Table_Progress.ShowDialog()

            ' An empty master table after the progress dialog stops the run before any viewer is
            ' created.
            If Master_Table.Rows.Count = 0 Then
                MsgBox("No people found for placing on the report", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Basic_Report_Viewer = 0
            CursorBusy()
            Custom_Pre_Flight.Report_Pre_Setup()
            Report_Mode_Operation = 1
            ' A new viewer is created for each run and disposed once its modal dialog returns.
            Dim Report_view As New Report_Viewer()
            Report_view.ShowDialog()
            Report_view.Dispose()
        End If

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub within_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles within_date.CheckedChanged
        If within_date.Checked = True Then
            within.Enabled = True
            Label4.Enabled = True
        Else
            within.Enabled = False
            Label4.Enabled = False
        End If
    End Sub

    Private Sub Ignore_Date_Filter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ignore_Date_Filter.CheckedChanged
        If Ignore_Date_Filter.Checked = True Then
            Date_Date_From.Enabled = False
            Date_Date_To.Enabled = False
            Label2.Enabled = False
        Else
            Date_Date_From.Enabled = True
            Date_Date_To.Enabled = True
            Label2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Format_Enable_Family_Position is set to -1 while the filter dialog is open and cleared in
    ''' FormClosing. The button image shows Filter_Active when any of the four filter flags is
    ''' nonzero after the dialog closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Filters.Click
        Format_Enable_Family_Position = -1
        Format_Filters.ShowDialog()
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 And Format_Filter_data_Active = 0 Then
            Btn_Filters.Image = My.Resources.Filter_None
        Else
            Btn_Filters.Image = My.Resources.Filter_Active
        End If
        ' A -1 left in Format_Load_Now by the dialog means run straight away; it is cleared first
        ' so it does not carry over to a later close of the dialog.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            btn_Process.PerformClick()
        End If

    End Sub

End Class
