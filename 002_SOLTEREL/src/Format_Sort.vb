''' <summary>
''' Lets the user choose whether a report is laid out by family or by individual, how it is sorted,
''' and which search and date filters apply. The choices reach the rest of the program only through
''' shared variables such as Format_Sort_Active, Format_Family_Mode,
''' Add_preferred_Name_To_Given_Name, Sort_month, Sort_Age_From/To and Sort_Date_From/To. Load fills
''' the sort list once and leaves out entries the user's security level suppresses. CheckedChanged
''' handlers keep the dependent frames and lists enabled to match. Close, Load Now and the
''' plain-English button run Fix_inputs to check the inputs and copy them into those variables. Save
''' stores each control's state as small integer codes in one Tbl_fusion_Sort_Group row, and
''' Retrieve reads the same codes back, so the two encodings must stay in step.
''' </summary>
Public Class Format_Sort
    ''' <summary>
    ''' Set to True (-1) by the first Load, so the lists are built only once per form instance.
    ''' While it is still 0, the format radio handlers ignore events.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Name and id of the saved sort that was last saved or retrieved. An empty name makes Save ask
    ''' for a new title instead of offering to overwrite.
    ''' </summary>
    Private Current_loaded_filter_name As String
    Private Current_loaded_filter_ID As Integer
    Private loading_saved_filter As Integer

    ''' <summary>
    ''' Builds up the names of the sort entries hidden by security, for example " Birth Date,
    ''' Visitation,". Load trims it to "Birth Date, Visitation" and the Security Restriction message
    ''' shows it.
    ''' </summary>
    Private sec As String
    ''' <summary>
    ''' 0 means the format radios must be synced from Sort_tagging_order on the next activation.
    ''' Only the full close path in ToolStripButton_Close_Click puts it back to 0.
    ''' </summary>
    Private Reset_visual As Integer
    Private Sub Format_Sort_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs once per reset. Activated fires after Load, so this overrides the
        ' Default_Report_Format choice made there. A Sort_tagging_order other than 1 or 2 leaves
        ' the radios as they are.
        If Reset_visual = Nothing Then
            Reset_visual = True
            If Sort_tagging_order = 2 Then Individual_Format.Checked = True
            If Sort_tagging_order = 1 Then Family_Format.Checked = True
        End If


    End Sub

    Private Sub Format_Sort_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Clears the flag that Load sets, so other code can tell the form is no longer open.
        Format_sort_on = 0
    End Sub
    Private Sub Format_Sort_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)

    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Format_Sort_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the shared flag is -1 it is consumed here and the form is placed far to the right,
        ' at ten times its own width.
        If check_sort_position = -1 Then
            check_sort_position = False
            Me.Left = Me.Width * 10
        End If
        sec = ""


        LoadHelp(Me)
        Format_sort_on = True
        Dim security_restricted As Integer
        ' Guards against rebuilding the lists if Load runs again on the same instance. ListBuild2
        ' would otherwise add duplicate entries.
        If loaded <> -1 Then
            loaded = True
            If Default_Report_Format = 0 Then Family_Format.Checked = True Else Individual_Format.Checked = True
            ' The third argument is the sort type code that the handlers below read back with
            ' ListItemD2 column 1: 1 suburb, 2 postcode, 3 birth date, 4 visitation, 5 family
            ' events, 6 and 7 family file dates, 8 family date types, 9 individual date types. The
            ' fourth argument is 1 here and the date id for rows from the queries.
            Call ListBuild2(Sort_list, "Suburb", 1, 1, -7)
            Call ListBuild2(Sort_list, "Postcode", 2, 1, -7)
            ' A nonzero Secure_Test_Suppress result hides the entry and records its name in sec.
            ' Every later index therefore shifts down by one.
            If Secure_Test_Suppress(25) = 0 Then
                Call ListBuild2(Sort_list, "Birth Date", 3, 1, -7)
            Else
                sec = sec + " Birth Date,"
                security_restricted = True
            End If
            If Secure_Test_Suppress(40) = 0 Then
                Call ListBuild2(Sort_list, "Visitation", 4, 1, -7)
            Else
                sec = sec + " Visitation,"
                security_restricted = True
            End If
            If Secure_Test_Suppress(39) = 0 Then
                Call ListBuild2(Sort_list, "Family Events", 5, 1, -7)
            Else
                sec = sec + " Family Events,"
                security_restricted = True
            End If
            Call ListBuild2(Sort_list, "Family File Create Date", 6, 1, -7)
            Call ListBuild2(Sort_list, "Family File Last Edited Date", 7, 1, -7)
            If Secure_Test_Suppress(61) = 0 Then
                Call OpenSV("Qry_family_date_list")
                ' Adds one type-8 entry per family date description, carrying its fam_date_id, so
                ' the sort can target a particular date kind.
                For k = 0 To MaxRowSV
                    Call ListBuild2(Sort_list, ViewSV("date_description", k), 8, ViewSV("fam_date_id", k), -7)
                Next
            Else
                sec = sec + " Family Dates,"
                security_restricted = True
            End If
            If Secure_Test_Suppress(56) = 0 Then
                    Call OpenSV("Qry_individual_date_list")
                    For k = 0 To MaxRowSV
                        Call ListBuild2(Sort_list, ViewSV("date_description", k), 9, ViewSV("in_date_id", k), -7)
                    Next
                Else
                    sec = sec + " Individual Dates,"
                    security_restricted = True

            End If
            ' Adds a single placeholder entry, type 0, at the end of the list. Choosing it only
            ' shows the restriction message. The Left1 call drops sec's trailing comma before it
            ' is trimmed.
            If security_restricted = True Then
                Call ListBuild2(Sort_list, "Security Restriction", 0, 0, -7)
                sec = Trim(Left1(sec, Len(sec) - 1))
            End If
            ' The list index is month minus one. Fix_inputs adds 1, so index 0 (January) gives
            ' Sort_month 1.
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

            ' Selecting index 0 fires Sort_list_SelectedIndexChanged. It does little here because
            ' Enable_sort_order is not yet checked.
            Date_Search_Month.SelectedIndex = 0
            Sort_list.SelectedIndex = 0

        End If

    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Try
            ' Both shared flags start cleared, and each option below can only switch
            ' Format_Sort_Active on. The result is on if any single option asks for it.
            Format_family_other_surname = False

            Format_Sort_Active = 0

            ' The add-in-surname and show-hidden options apply only to the family layout, so they
            ' are cleared for an individual layout before being read below.
            If Individual_Format.Checked = True Then
                Family_Add_in_Surname.Checked = False
                Family_show_Hidden.Checked = False
            End If
            If Family_Add_in_Surname.Checked = True Then
                Format_Sort_Active = True
                Format_family_other_surname = True
            End If
            If Enable_sort_order.Checked = True Then
                If Date_anniversary.Checked = True Then
                    ' An anniversary range is compared by day and month only, so both pickers must
                    ' be in the same year. On failure the form stays open.
                    If Date_Date_From.Value.Year <> Date_Date_To.Value.Year Then
                        MsgBox("To do an anniversary search the dates entered must be of the same year", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
            End If
            ' The sort counts as active only when the chosen layout differs from
            ' Default_Report_Format. With default 0 that means choosing Individual; otherwise it
            ' means choosing Family or the individual-surname option.
            If Default_Report_Format = 0 Then
                If Individual_Format.Checked = True Then Format_Sort_Active = True
            Else
                If Family_Format.Checked = True Or In_Use_In_surname.Checked = True Then Format_Sort_Active = True
            End If
            If add_preferred.Checked = True Then
                Format_Sort_Active = True
                Add_preferred_Name_To_Given_Name = True
            Else
                Add_preferred_Name_To_Given_Name = False

            End If
            ' With sort order off there is nothing to validate, so the form closes at once. This
            ' path leaves Reset_visual unchanged.
            If Enable_sort_order.Checked = False Then
                Me.Close()
                Exit Sub
            End If
            ' Fix_inputs returns True (-1) on a validation error. The form then stays open with
            ' its message shown.
            If Fix_inputs() = True Then Exit Sub
            If Enable_sort_order.Enabled = True Then Format_Sort_Active = True
            Reset_visual = 0
            Me.Close()
        Catch ex As Exception
            Dim st As String
            st = ""
            err("Sort Close", ex, st, 0)
        End Try
    End Sub

    Private Function Test_Date_Dates(ByRef lower_date As DateTimePicker, ByRef upper_date As DateTimePicker, ByRef Dt_Lower As String, ByRef Dt_Upper As String)
        ' Reads the lower date from Value and the upper date from Text. Correct_Date_Order puts
        ' the pair in order, the ordered values are written back into the pickers, and the pair is
        ' converted with DB_Date_Format for the caller. It returns True on every path.
        Dt_Lower = ""
        Dt_Lower = Date_Short_Time(lower_date.Value)
        Dt_Upper = Date_Short_Time(upper_date.Text)
        Call Correct_Date_Order(Dt_Lower, Dt_Upper)
        lower_date.Value = CDate(Dt_Lower)
        upper_date.Value = CDate(Dt_Upper)
        Dt_Lower = DB_Date_Format(Dt_Lower)
        Dt_Upper = DB_Date_Format(Dt_Upper)
        Return True
    End Function

    Private Sub Family_Sort_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Family_Format.CheckedChanged
        ' Skips events raised before Load has finished, including the designer's initial checks.
        If loaded = False Then Exit Sub
        If Family_Format.Checked = True Then
            Format_Family_Mode = True
            Family_Frame.Enabled = True
            Indiviudal_Frame.Enabled = False
            ' Sort types 3 (birth date) and 9 (individual dates) allow only surname ordering in
            ' the family layout. Order_Surname_CheckedChanged enforces the same rule from the
            ' other side.
            Select Case CInt(ListItemD2(Sort_list, 1, Sort_list.SelectedIndex))
                Case 3, 9
                    Order_Surname.Checked = True
            End Select
        End If
    End Sub

    Private Sub Indiviudal_Sort_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Individual_Format.CheckedChanged
        If loaded = False Then Exit Sub
        Family_Frame.Enabled = False
        Format_Family_Mode = False
        Indiviudal_Frame.Enabled = True

    End Sub

    Private Sub Enable_sort_order_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Enable_sort_order.CheckedChanged
        If Enable_sort_order.Checked = True Then
            Sort_list.Enabled = True
            ' Re-runs the selection handler so the search, order and date lists are enabled to
            ' match the current sort type. Dummy stands in for the event arguments.
            Sort_list_SelectedIndexChanged(sender, Dummy)

        Else
            Search_list.Enabled = False
            Sort_list.Enabled = False
            Order_list.Enabled = False
            Date_list.Enabled = False
        End If
    End Sub

    Private Sub Sort_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sort_list.SelectedIndexChanged
        If Sort_list.SelectedIndex <> -1 Then
            ' The check is made on the item text rather than the type code. The selection is then
            ' sent back to the first entry, which raises this event again for index 0.
            If Sort_list.Items(Sort_list.SelectedIndex).ToString = "Security Restriction" Then
                MsgBox("Your Security level has restrictions on this area where you are unable to access '" & sec & "'", vbInformation, Pc)
                Sort_list.SelectedIndex = 0
                Exit Sub
            End If

            If Enable_sort_order.Checked = True Then
                If Sort_list.SelectedIndex > -1 Then
                    Dim sort_type As Integer = CInt(ListItemD2(Sort_list, 1, Sort_list.SelectedIndex))
                    Select Case sort_type

                        ' Only suburb (1) and postcode (2) can filter by whether the value exists.
                        Case 1, 2
                            Search_list.Enabled = True
                        Case Else
                            Search_list.Enabled = False
                    End Select


                    ' Every date-based type (3 and up) gets the date filter list. The
                    ' Date_Does_Not_Exist handler is called first to set Order_list and the date
                    ' pickers from the current radios.
                    If sort_type > 2 Then

                        Date_Does_Not_Exist_CheckedChanged(sender, Dummy)
                        Date_list.Enabled = True
                    Else
                        Order_list.Enabled = False
                        Date_list.Enabled = False
                    End If
                    ' Visitation (4) and family events (5) can only be ordered by surname, so the
                    ' order list is forced and locked.
                    If sort_type = 4 Or sort_type = 5 Then
                        Order_Surname.Checked = True
                        Order_list.Enabled = False
                    End If
                    Select Case sort_type
                        Case 3, 9
                            ' For types 3 and 9, month or date ordering cannot be used with the
                            ' family layout, so the individual layout is selected instead.
                            If Order_Month.Checked = True Or Order_Date.Checked = True Then
                                If Family_Format.Checked = True Then
                                    Individual_Format.Checked = True
                                End If
                            End If

                    End Select

                End If
            End If
        End If
    End Sub

    Private Sub ToolStripButton1_Clear_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Clear.Click
        ' Puts every control back to its default, but leaves the loaded sort name and id, so a
        ' later Save still offers to overwrite that title.
        If MsgBox("Please confirm that you wish to reset Sort", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
        Format_Family_Mode = 0
        Format_Sort_Active = 0
        Family_Format.Checked = True
        In_Use_Family_surname.Checked = True
        Family_Add_in_Surname.Checked = False
        Family_show_Hidden.Checked = False
        In_Use_In_surname_hidden.Checked = False
        Enable_sort_order.Checked = False
        Sort_list.SelectedIndex = 0
        Search_All.Checked = True
        Order_Surname.Checked = True
        Date_All_Dates.Checked = True
        Date_Search_Month.SelectedIndex = 0
        ' The age boxes take numbers, which VB converts to the strings "1" and "18".
        Date_Age_From.Text = 1
        Date_Age_To.Text = 18
        add_preferred.Checked = False

    End Sub

    Private Sub Order_Surname_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Order_Surname.CheckedChanged
        If Order_Surname.Checked = False Then
            ' Leaving surname ordering while sort type 3 or 9 is selected switches to the
            ' individual layout, the only layout that allows other orderings there.
            Select Case CInt(ListItemD2(Sort_list, 1, Sort_list.SelectedIndex))
                Case 3, 9
                    Individual_Format.Checked = True
            End Select
        End If
    End Sub

    Private Sub Order_Month_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Order_Month.CheckedChanged


    End Sub

    Private Sub Date_month_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_month.CheckedChanged
        If Date_month.Checked = True Then
            Date_Search_Month.Enabled = True
        Else
            Date_Search_Month.Enabled = False
        End If
    End Sub

    Private Sub Date_Age_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_Age.CheckedChanged
        ' The age boxes and their labels are usable only while the age filter is chosen.
        ' Fix_inputs also reads them only in that case.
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

    Private Sub Date_Date_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_Date.CheckedChanged
        ' Both the date-range and anniversary radios share one routine that works out the date
        ' picker state.
        Control_Date_Filter()
    End Sub

    Private Sub Date_anniversary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_anniversary.CheckedChanged
        Control_Date_Filter()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Date_Age_From_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Age_From.KeyPress
        ' Numbers_Only filters the key before it reaches the box. Val in Fix_inputs still reads
        ' whatever text ends up there.
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub Date_Age_From_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_Age_From.TextChanged

    End Sub

    Private Sub Date_Age_To_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Date_Age_To.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub Date_Age_To_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_Age_To.TextChanged

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub Date_Date_From_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call Date_Only(0, e)
    End Sub
    Public Sub Control_Date_Filter()

        ' Date pickers are active for the date-range, anniversary and does-not-exist filters. Only
        ' does-not-exist offers Ignore_Date_Filter, and when that box is checked the pickers are
        ' disabled.
        If Date_Date.Checked = True Or Date_anniversary.Checked = True Or Date_Does_Not_Exist.Checked Then
            If Date_Does_Not_Exist.Checked = True Then
                If Ignore_Date_Filter.Checked = False Then
                    Date_Date_From.Enabled = True
                    Date_Date_To.Enabled = True
                    Label4.Enabled = True
                    Label2.Enabled = True
                    Ignore_Date_Filter.Enabled = True
                Else
                    Ignore_Date_Filter.Enabled = False
                    Date_Date_From.Enabled = False
                    Date_Date_To.Enabled = False
                    Label4.Enabled = False
                    Label2.Enabled = False
                End If
            Else
                Ignore_Date_Filter.Enabled = False
                Date_Date_From.Enabled = True
                Date_Date_To.Enabled = True
                Label4.Enabled = True
                Label2.Enabled = True

            End If

        Else
            Ignore_Date_Filter.Enabled = False
            Date_Date_From.Enabled = False
            Date_Date_To.Enabled = False
            Label4.Enabled = False
            Label2.Enabled = False

        End If
    End Sub

    Private Sub Date_Does_Not_Exist_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date_Does_Not_Exist.CheckedChanged
        Call Control_Date_Filter()

        ' A missing date cannot be ordered by month or date, so ordering is forced to surname and
        ' locked until the radio is cleared.
        If Date_Does_Not_Exist.Checked = True Then
            Order_list.Enabled = False
            Order_Surname.Checked = True
            Ignore_Date_Filter.Enabled = True
        Else
            Order_list.Enabled = True
            Ignore_Date_Filter.Enabled = False
        End If

    End Sub

    Function Fix_inputs() As Integer
        ' Date_list is enabled only for date-based sort types, so the month, age and date checks
        ' below are skipped for types 1 and 2.
        If Date_list.Enabled = True Then 'month
            If Date_month.Checked = True Then
                Sort_month = Date_Search_Month.SelectedIndex + 1
            End If
            If Date_Age.Checked = True Then
                ' A blank age box stops the close and clears Format_Load_Now, so a pending Load
                ' Now does not go ahead.
                If Len(Trim(Date_Age_From.Text)) = 0 Then
                    MsgBox("Please enter a 'From Age' to search from", MsgBoxStyle.Information, Pc)
                    Format_Load_Now = 0

                    Return True
                Else
                    If Len(Trim(Date_Age_To.Text)) = 0 Then
                        MsgBox("Please enter a 'To Age' to search to", MsgBoxStyle.Information, Pc)
                        Format_Load_Now = 0
                        Return True
                    End If
                End If
                ' The ages are read with Val and stored in ascending order. From 18 and To 1
                ' become Sort_Age_From 1 and Sort_Age_To 18.
                Sort_Age_From = Val(Date_Age_From.Text)
                Sort_Age_To = Val(Date_Age_To.Text)
                If Sort_Age_From > Sort_Age_To Then
                    Call Swap_Number(Sort_Age_From, Sort_Age_To)
                End If
            End If
            If Date_Date.Checked = True Or Date_anniversary.Checked = True Or Date_Does_Not_Exist.Checked = True Then

                Dim lower_date As String
                Dim upper_date As String
                Dim anniversary_day_from As Integer
                Dim anniversary_day_to As Integer
                Dim anniversary_month_from As Integer
                Dim anniversary_month_to As Integer

                lower_date = ""
                upper_date = ""
                ' Reorders and writes back both pickers before the values are copied to the shared
                ' sort range.
                If Test_Date_Dates(Date_Date_From, Date_Date_To, lower_date, upper_date) = False Then
                    Return True
                End If
                Sort_Date_From = lower_date
                Sort_Date_To = upper_date

                If Date_anniversary.Checked = True Then

                    ' Recodes each bound as day times 100 plus month, using characters 1–2 and 4–5
                    ' of the converted date. "25/12/…" gives 25*100+12 = 2512, and "05/03/…" gives
                    ' 503. The same-year check in the close handler supports comparing only these
                    ' parts.
                    anniversary_day_from = Val(Left1(lower_date, 2))
                    anniversary_day_to = Val(Left1(upper_date, 2))

                    anniversary_month_from = Val(Mid1(lower_date, 4, 2))
                    anniversary_month_to = Val(Mid1(upper_date, 4, 2))

                    Sort_Date_From = (anniversary_day_from * 100) + anniversary_month_from
                    Sort_Date_To = (anniversary_day_to * 100) + anniversary_month_to
                End If

            End If
        End If

        ' 0 means the inputs are valid and the shared sort variables are filled.
        Return 0
    End Function

    Private Sub ToolStripButton_English_Click(sender As Object, e As EventArgs) Handles ToolStripButton_English.Click
        ' The plain-English dialog reads the shared sort variables, so they are checked and filled
        ' first. pass1 = 2 is the value this form sets before each child dialog.
        If Fix_inputs() = True Then Exit Sub
        pass1 = 2
        Format_Plain_English.ShowDialog()
    End Sub

    Private Sub Format_Sort_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Clears any earlier Load Now request each time the form is shown. Only the Load Now
        ' button sets it again.
        Format_Load_Now = 0

    End Sub

    Private Sub Family_Add_in_Surname_CheckedChanged(sender As Object, e As EventArgs) Handles Family_Add_in_Surname.CheckedChanged
        If Family_Add_in_Surname.Checked = True Then
            ' Showing hidden family members only has meaning when the other surnames are being
            ' added.
            Family_show_Hidden.Enabled = True
        Else
            Family_show_Hidden.Enabled = False
        End If

    End Sub

    Private Sub In_Use_In_surname_CheckedChanged(sender As Object, e As EventArgs) Handles In_Use_In_surname.CheckedChanged
        If In_Use_In_surname.Checked = True Then
            In_Use_In_surname_hidden.Enabled = True
        Else
            In_Use_In_surname_hidden.Enabled = False
        End If

    End Sub

    Private Sub ToolStripButton1_Save_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_Save.Click
        ' The inputs are checked before anything is written, so an invalid form is never saved.
        If Fix_inputs() = True Then Exit Sub
        Dim set_sort_name_yes_no As Integer
        Dim Filter_ID As Integer
        Dim cnt As Integer
        Dim Sort_sort_id As Integer
        Dim Sort_name As String
        Dim Search_for As Integer
        Dim Order_by As Integer
        Dim Date_order_by As Integer

        Try
            set_sort_name_yes_no = 0
            ' With a sort already loaded, Yes keeps its name and id and overwrites that row. No
            ' asks for a new title, like a first save.
            If Len(Current_loaded_filter_name) > 0 Then
                cnt = MsgBox("Currently you have a Sort loaded with the title " & _
                                      Current_loaded_filter_name & Carriage_R_D & _
                                      "Do you wish to resave settings under the same title name?", vbQuestion + vbYesNo, Pc)
                If cnt = vbNo Then
                    pass1 = 2
                    Format_Save.ShowDialog()
                    ' Format_Save reports cancel by setting pass1 to True. Otherwise it leaves the
                    ' new title in PassA.
                    If pass1 = True Then Exit Sub
                Else
                    PassA = Current_loaded_filter_name
                    Filter_ID = Current_loaded_filter_ID
                    set_sort_name_yes_no = True
                End If
            Else
                pass1 = 2
                Format_Save.ShowDialog()
                If pass1 = True Then Exit Sub
            End If

            ' New titles must differ from every existing one, ignoring case. A new row holding
            ' only the id and name is created and saved before its settings are written.
            If set_sort_name_yes_no = False Then
                Call OpenSE("Tbl_fusion_Sort_Group")
                For cnt = 0 To MaxRowSE
                    If UCase(ViewSE("Sort_Name", cnt)) = UCase(PassA) Then
                        MsgBox("Unable to save Sorts under the name just entered as you already have a sort saved with this name", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next
                ' get_unique_id supplies Filter_ID for the new row. A 0 result abandons the save.
                If get_unique_id(Filter_ID, 63) = 0 Then Exit Sub

                AddRowSE()
                RowDataSE("Sort_id", Filter_ID)
                RowDataSE("Sort_Name", PassA)
                UpdateRowSE()
                SaveSE()
            End If

            Current_loaded_filter_name = PassA
            Current_loaded_filter_ID = Filter_ID
            Me.Text = "Sort (Loaded Sort =" & PassA & ")"

            ' Reopens just this sort's row, so each EditSE below writes row 0.
            Call OpenSE("SELECT * FROM [Tbl_fusion_Sort_Group] WHERE [sort_id] =" & Filter_ID & ";")

            Call EditSE("Family_Format", 0, Family_Format.Checked)
            Call EditSE("Family_Add_in_Surname", 0, Family_Add_in_Surname.Checked)
            Call EditSE("Family_show_Hidden", 0, Family_show_Hidden.Checked)
            Call EditSE("In_Use_Family_surname", 0, In_Use_Family_surname.Checked)
            Call EditSE("In_Use_In_surname_hidden", 0, In_Use_In_surname_hidden.Checked)
            ' Stores the list index rather than the type code. If the security setting later hides
            ' a different set of entries, the same index can point at another entry.
            Call EditSE("Sort_list", 0, Sort_list.SelectedIndex)
            ' Packs the two checkboxes into one code: sort order adds 1 and preferred name adds 2.
            ' Both on gives 3. Retrieve unpacks the same four values.
            If Enable_sort_order.Checked = False And add_preferred.Checked = False Then Sort_sort_id = 0
            If Enable_sort_order.Checked = True And add_preferred.Checked = False Then Sort_sort_id = 1
            If Enable_sort_order.Checked = False And add_preferred.Checked = True Then Sort_sort_id = 2
            If Enable_sort_order.Checked = True And add_preferred.Checked = True Then Sort_sort_id = 3
            Call EditSE("Enable_sort", 0, Sort_sort_id)
            ' Each radio group is saved as a 1-based position. If no radio in a group is checked,
            ' the code stays 0, and Retrieve then leaves that group unchanged.
            If Search_All.Checked = True Then Search_for = 1
            If Search_exist.Checked = True Then Search_for = 2
            If Search_Not_exist.Checked = True Then Search_for = 3
            Call EditSE("Search_Criteria", 0, Search_for)
            If Order_Surname.Checked = True Then Order_by = 1
            If Order_Month.Checked = True Then Order_by = 2
            If Order_Date.Checked = True Then Order_by = 3
            Call EditSE("Order_date", 0, Order_by)
            If Date_All_Dates.Checked = True Then Date_order_by = 1
            If Date_month.Checked = True Then Date_order_by = 2
            If Date_Age.Checked = True Then Date_order_by = 3
            If Date_Date.Checked = True Then Date_order_by = 4
            If Date_anniversary.Checked = True Then Date_order_by = 5
            If Date_Does_Not_Exist.Checked = True Then Date_order_by = 6

            Call EditSE("Date_Search", 0, Date_order_by)
            Call EditSE("Month_list", 0, Date_Search_Month.SelectedIndex)
            Call EditSE("Date_Age_From", 0, Date_Age_From.Text)
            Call EditSE("Date_Age_to", 0, Date_Age_To.Text)
            ' Dates are stored in Date_Short_Time form. Retrieve assigns them straight back to the
            ' pickers' Value.
            Call EditSE("Date_Date_From", 0, Date_Short_Time(Date_Date_From.Value))
            Call EditSE("Date_Date_To", 0, Date_Short_Time(Date_Date_To.Value))

            Call SaveSE()
            ' When the cloud is active, the same settings are sent as one "☺"-separated string.
            ' The fields are in the same order as the column writes above, after the leading "8",
            ' the overwrite flag, the id and the name.
            If Cloud_Active = -1 Then Call Create_Cloud_Format("8" &
                           "☺" & set_sort_name_yes_no &
                           "☺" & Filter_ID &
                           "☺" & PassA &
                           "☺" & Family_Format.Checked &
                           "☺" & Family_Add_in_Surname.Checked &
                           "☺" & Family_show_Hidden.Checked &
                           "☺" & In_Use_Family_surname.Checked &
                           "☺" & In_Use_In_surname_hidden.Checked &
                           "☺" & Sort_list.SelectedIndex &
                           "☺" & Sort_sort_id &
                           "☺" & Search_for &
                           "☺" & Order_by &
                           "☺" & Date_order_by &
                           "☺" & Date_Search_Month.SelectedIndex &
                           "☺" & Date_Age_From.Text &
                           "☺" & Date_Age_To.Text &
                           "☺" & Date_Short_Time(Date_Date_From.Value) &
                           "☺" & Date_Short_Time(Date_Date_To.Value))
            MsgBox("The sort has been saved as '" & PassA & "'", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            Dim st As String
            st = ""
            err("Sort Save", ex, st, 0)
        End Try

    End Sub

    Private Sub ToolStripButton_Retrieve_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Retrieve.Click
        Try
            pass1 = 2
            ' Format_Load_File sets pass1 to 1 on cancel. Otherwise it returns the chosen name in
            ' PassA and the sort id in pass2.
            Format_Load_File.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Current_loaded_filter_name = PassA
            Current_loaded_filter_ID = pass2
            Me.Text = "Sort (Loaded Sort = " & PassA & ")"
            Call OpenSV("SELECT * FROM [Tbl_fusion_Sort_Group] WHERE [sort_id] =" & pass2 & ";")
            ' The chosen row may have been deleted since the list was shown. In that case the form
            ' title already names it, but no controls change.
            If MaxRowSV = -1 Then
                MsgBox("This record no longer exists", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Only the stored value 1 selects the family layout, and anything else selects
            ' individual. Checking one radio of a pair clears the other.
            If ViewSV("Family_Format", 0) = 1 Then
                Family_Format.Checked = True
            Else
                Individual_Format.Checked = True
            End If

            Family_Add_in_Surname.Checked = ViewSV("Family_Add_in_Surname", 0)
            Family_show_Hidden.Checked = ViewSV("Family_show_Hidden", 0)

            If ViewSV("In_Use_Family_surname", 0) = 1 Then
                In_Use_Family_surname.Checked = True
            Else
                In_Use_In_surname.Checked = True
            End If

            In_Use_In_surname_hidden.Checked = ViewSV("In_Use_In_surname_hidden", 0)
            ' Setting the index fires Sort_list_SelectedIndexChanged before Enable_sort_order is
            ' restored below. The dependent lists are therefore set up again when that checkbox's
            ' handler runs.
            Sort_list.SelectedIndex = ViewSV("Sort_list", 0)

            ' Unpacks the code written by Save. A value outside 0–3 leaves both checkboxes as they
            ' are.
            Select Case CInt(ViewSV("Enable_sort", 0))
                Case 0
                    Enable_sort_order.Checked = False
                    add_preferred.Checked = False
                Case 1
                    Enable_sort_order.Checked = True
                    add_preferred.Checked = False
                Case 2
                    Enable_sort_order.Checked = False
                    add_preferred.Checked = True
                Case 3
                    Enable_sort_order.Checked = True
                    add_preferred.Checked = True
            End Select
            Select Case CInt(ViewSV("Search_Criteria", 0))
                Case 1 : Search_All.Checked = True
                Case 2 : Search_exist.Checked = True
                Case 3 : Search_Not_exist.Checked = True

            End Select
            Select Case CInt(ViewSV("Order_date", 0))
                Case 1 : Order_Surname.Checked = True
                Case 2 : Order_Month.Checked = True
                Case 3 : Order_Date.Checked = True
            End Select

            ' Checking each radio fires its CheckedChanged handler, which sets the matching picker
            ' and age-box states.
            Select Case CInt(ViewSV("Date_Search", 0))
                Case 1 : Date_All_Dates.Checked = True
                Case 2 : Date_month.Checked = True
                Case 3 : Date_Age.Checked = True
                Case 4 : Date_Date.Checked = True
                Case 5 : Date_anniversary.Checked = True
                Case 6 : Date_Does_Not_Exist.Checked = True
            End Select
            Date_Search_Month.SelectedIndex = ViewSV("Month_list", 0)
            Date_Age_From.Text = ViewSV("Date_Age_From", 0)
            Date_Age_To.Text = ViewSV("Date_Age_to", 0)
            Date_Date_From.Value = ViewSV("Date_Date_From", 0)
            Date_Date_To.Value = ViewSV("Date_Date_To", 0)

            MsgBox("Sort '" & Current_loaded_filter_name & "' has been loaded", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            Dim st As String
            st = ""
            err("Sort Retrieve", ex, st, 0)
        End Try

    End Sub

    Private Sub ToolStripButton1_load_now_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_load_now.Click
        ' Marks the request to load the report at once and then runs the normal close path. If
        ' Fix_inputs fails there, it clears the flag again.
        Format_Load_Now = True
        ToolStripButton_Close_Click(sender, Dummy)

    End Sub

    Private Sub Date_list_Enter(sender As Object, e As EventArgs) Handles Date_list.Enter

    End Sub

    Private Sub Ignore_Date_Filter_CheckedChanged(sender As Object, e As EventArgs) Handles Ignore_Date_Filter.CheckedChanged
        ' Ignoring the date filter disables the pickers. Clearing it enables them regardless of
        ' which date radio is selected.
        If Ignore_Date_Filter.Checked = True Then
            Date_Date_From.Enabled = False
            Date_Date_To.Enabled = False
            Label4.Enabled = False
            Label2.Enabled = False
        Else
            Date_Date_From.Enabled = True
            Date_Date_To.Enabled = True
            Label4.Enabled = True
            Label2.Enabled = True
        End If
    End Sub

    Private Sub In_Use_Family_surname_CheckedChanged(sender As Object, e As EventArgs) Handles In_Use_Family_surname.CheckedChanged

    End Sub

    Private Sub Format_Sort_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        ' Character 26 is Ctrl+Z. Evralia_Sort_Change is not reset when this form closes, so the
        ' mode stays on until Ctrl+Z is pressed again.
        If Asc(e.KeyChar) = 26 Then
            ' The shared flag toggles between Nothing and True, so each Ctrl+Z flips the mode and
            ' shows its new state.
            If Evralia_Sort_Change = Nothing Then
                Evralia_Sort_Change = True
                MsgBox("Name Sort now ON. To cancel this mode either press Ctrl Z again or exit Pastoral Care", MsgBoxStyle.Information, Pc)

            Else
                MsgBox("Name Sort now OFF.", MsgBoxStyle.Information, Pc)
                Evralia_Sort_Change = Nothing
            End If

        End If

    End Sub
End Class
