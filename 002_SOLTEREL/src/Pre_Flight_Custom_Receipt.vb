''' <summary>
''' A form for choosing a finance project and a period, listing the people with finance values in
''' that period, and passing the checked people on for receipts. Load fills the year and project
''' lists and then the date lists, and Shown sets loaded to -1, which lets project changes take
''' effect. btn_load reads the finance rows for the period and builds the checked list with each
''' person's total from Master_Table. btn_Process copies the checked entries into
''' Startup_Shutdown.Finance_Receipt_Listbox and sets pass1 to 0, while cancel sets pass1 to -1.
''' Changing the period, project or exclude option clears the list, so totals from an earlier period
''' are not processed.
''' </summary>
Public Class Pre_Flight_Custom_Receipt
    Private Sub Pre_Flight_Custom_Receipt_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Pre_Flight_Custom_Receipt_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key presses are passed to the help handler, with the form's Tag used as the help key.
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' the scaling calls bracket the creation of the designer controls.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub


    Private Sub Pre_Flight_Custom_Receipt_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim star_location As Integer
        Dim MyId As String
        Try
            ' loaded becomes -1 only once Shown has fired, so a later run of this handler only
            ' refreshes the date lists and leaves the year and project lists as they are.
            If loaded = -1 Then
                Load_dates()
                Exit Sub
            End If
            Common_Scaling.Change_To_Arial_10_Font(people)

            Call Help_Setup.LoadHelp(Me)
            ' The years 2005 to 2030 are added in order, so the current year's index is year minus
            ' 2005; for 2024 that is index 19. If the current year is outside the range,
            ' star_location stays -1 and no year is selected.
            star_location = -1
            For x = 2005 To 2030
                A_Year.Items.Add(x)

                If x = Now.Year Then
                    star_location = x
                End If

            Next
            If star_location > -1 Then A_Year.SelectedIndex = star_location - 2005


            Call DB_Family_View_Single.OpenSV("Qry_finance_load_project")


            ' The loop runs up to MaxRowSV inclusive, so the value is used as the last row index
            ' of the view opened just above.
            For j As Integer = 0 To Startup_Shutdown.MaxRowSV
                Common_Combobox.ComboBuild(Project, DB_Family_View_Single.ViewSV("finance_project", j), DB_Family_View_Single.ViewSV("finance_project_id", j))
            Next

            ' Restoring the saved project fires SelectedIndexChanged, but loaded is still 0 here,
            ' so that handler exits at once. The Load_dates call below fills the dates for the
            ' restored project instead.
            If Project.Items.Count > 0 Then Project_Listbox_Postion.Retrieve_Project_Position(4, Project)


            Load_dates()
        Catch ex As Exception
            MyId = ""
            Call Error_Control.err("Finance Receipt Setup Load", ex, MyId, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Both date lists are cleared first. They are then refilled only when a project is selected,
    ''' with the same dates and finance_date_id values, and both start on the first date. With no
    ''' project selected, both lists stay empty.
    ''' </summary>
    Public Sub Load_dates()
        a_From.Items.Clear()
        A_To.Items.Clear()
        If Project.SelectedIndex > -1 Then
            'load this into the Query viewer first
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_finance_load_dates] WHERE [finance_project_id]=" & Common_Combobox.ComboItemD(Project, Project.SelectedIndex) & ";")

            Dim short_date As String
            Dim Result As Integer
            For j = 0 To Startup_Shutdown.MaxRowSV
                short_date = Common_Dates.Date_Short_Time(DB_Family_View_Single.ViewSV("finance_date", j))
                Result = DB_Family_View_Single.ViewSV("finance_date_id", j)
                Call Common_Combobox.ComboBuild(a_From, short_date, Result)
                Call Common_Combobox.ComboBuild(A_To, short_date, Result)
            Next

            If a_From.Items.Count > 0 Then
                a_From.SelectedIndex = 0
                A_To.SelectedIndex = 0
            End If


        End If

    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        ' pass1 tells the caller how the form ended: -1 here for cancel, 0 from btn_Process.
        pass1 = -1
        Me.Close()

    End Sub


    ''' <summary>
    ''' Range mode uses the From/To date lists instead of the year, so the year label is blanked and
    ''' any loaded people are cleared.
    ''' </summary>
    Private Sub R_Range_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles R_Range.CheckedChanged
        Date_Panel.Enabled = True
        A_Year.Enabled = False
        fin_label.Text = ""
        people.Items.Clear()
        btn_Process.Enabled = False
        btn_Process.Enabled = False
    End Sub


    Private Sub r_Financial_CheckedChanged(sender As Object, e As EventArgs) Handles r_Financial.CheckedChanged
        Date_Panel.Enabled = False
        A_Year.Enabled = True
        fin_label.Text = ""
        ' With address_format 0, the financial year runs July to June, written day-first when
        ' Roster_Date_Ausy_USA is 1 and month-first otherwise. Any other address_format gives
        ' April to March. For year 2024 the first case shows "01/07/2023 to 30/06/2024". Trim
        ' removes the leading space that Str puts before a positive number.
        If address_format = 0 Then
            If Roster_Date_Ausy_USA = 1 Then
                fin_label.Text = "01/07/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 30/06/" & A_Year.Text
            Else
                fin_label.Text = "07/01/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 06/30/" & A_Year.Text
            End If
        Else
            fin_label.Text = "01/04/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 31/03/" & A_Year.Text
        End If

        people.Items.Clear()
    End Sub

    Private Sub R_Calender_CheckedChanged(sender As Object, e As EventArgs) Handles R_Calender.CheckedChanged
        Date_Panel.Enabled = False
        A_Year.Enabled = True
        fin_label.Text = ""
        people.Items.Clear()
        btn_Process.Enabled = False
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub A_Year_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles A_Year.SelectedIndexChanged
        ' This uses the same label rules as r_Financial_CheckedChanged, but calendar mode shows no
        ' label.
        If R_Calender.Checked = True Then
            fin_label.Text = ""
        ElseIf address_format <> 0 Then
            fin_label.Text = "01/04/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 31/03/" & A_Year.Text
        ElseIf Roster_Date_Ausy_USA = 1 Then
            fin_label.Text = "01/07/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 30/06/" & A_Year.Text
        Else
            fin_label.Text = "07/01/" & Trim(Str(Val(A_Year.Text) - 1)) & " to 06/30/" & A_Year.Text
        End If
        people.Items.Clear()
        btn_Process.Enabled = False

    End Sub

    Private Sub btn_Process_Click(sender As System.Object, e As System.EventArgs) Handles btn_Process.Click
        Dim MyId As String
        Try
            ' Processing needs at least one checked person. This also blocks processing after any
            ' change has cleared the list.
            If people.CheckedItems.Count = 0 Then
                MsgBox("Please select the people you would like to create a receipt for first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            'this should be spot where I can add the list box for each attendee
            Call Retrieveing_specific_data.Make_Master_Table_From_checked_listbox2(people)

            ' The shared list is cleared before refilling, so it holds only this run's checked
            ' people, taken from column 2 of each stored entry.
            Startup_Shutdown.Finance_Receipt_Listbox.Items.Clear()
            For I As Integer = 0 To people.Items.Count - 1
                If people.GetItemChecked(I) Then
                    Startup_Shutdown.Finance_Receipt_Listbox.Items.Add(CommonClass.ListItemD10(people, 2, I))
                End If
            Next
            pass1 = 0
            Me.Close()
        Catch ex As Exception
            MyId = ""
            Call Error_Control.err("Finance Receipt Process", ex, MyId, 0)
        End Try
    End Sub

    Private Sub btn_load_Click(sender As System.Object, e As System.EventArgs) Handles btn_load.Click
        'If no finance_project_id has been chosen - leave
        Dim start_date, end_date As String
        Dim persons_id As Integer
        Dim display_info As Object
        Dim Total_finance_values As Single
        Dim MyId As String
        Try
            If Project.SelectedIndex = -1 Then
                Call MsgBox("Unable to load people until a finance project has been chosen", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            people.Items.Clear()
            ' Both dates start empty. If no mode is checked they stay empty, and the length check
            ' below stops the load.
            start_date = "" : end_date = ""

            'these sets the dates
            If R_Calender.Checked = True Then
                'calculate to and from financiall
                If Roster_Date_Ausy_USA = 1 Then
                    ' A calendar year always starts on 01/01. Only the end date changes form:
                    ' 31/12 day-first or 12/31 month-first.
                    start_date = "01/01/" & A_Year.Text
                    end_date = "31/12/" & A_Year.Text
                Else
                    start_date = "01/01/" & A_Year.Text
                    end_date = "12/31/" & A_Year.Text
                End If

            End If

            If r_Financial.Checked = True Then
                'calculate to and from financiall
                If address_format = 0 Then
                    If Roster_Date_Ausy_USA = 1 Then
                        ' Val(A_Year.Text) - 1 gives the previous year as a number, which is
                        ' joined directly to the string. For 2024 this gives "01/07/2023".
                        start_date = "01/07/" & Val(A_Year.Text) - 1
                        end_date = "30/06/" & A_Year.Text
                    Else
                        start_date = "07/01/" & Val(A_Year.Text) - 1
                        end_date = "06/30/" & A_Year.Text
                    End If

                Else
                    start_date = "01/04/" & Val(A_Year.Text) - 1
                    end_date = "31/03/" & A_Year.Text
                End If

            End If

            If R_Range.Checked = True Then
                ' Range mode takes the displayed text of the two chosen dates. If nothing is
                ' selected, ToString throws and the error goes to the Catch below.
                start_date = a_From.SelectedItem.ToString
                end_date = A_To.SelectedItem.ToString

            End If

            If Len(start_date) = 0 Or Len(end_date) = 0 Then
                Call MsgBox("Unable to load report until the appropriate dates are selected", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            'save final date range
            Call CommonSub.CursorBusy()
            ' The receipt dates are saved before Fix_actual_Dates is called. Because strings are
            ' assigned, these globals keep the dates as built here.
            Receipt_From_Date = start_date
            Receipt_To_Date = end_date

            'this is for the data retrieval

            Call Common_Dates.Fix_actual_Dates(start_date, end_date)


            ' The # delimiters pass start_date and end_date as date literals, so only finance rows
            ' of the chosen project within the inclusive range are read into the view.
            Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_finance_individual_analysis] WHERE [finance_project_id]=" & Common_Combobox.ComboItemD(Project, Project.SelectedIndex) & " AND ([finance_date]>= #" & start_date & "# AND [finance_date]<=  #" & end_date & "#);")
            Call DB_Family_View_Single2.OpenSV2("Qry_finance_pin_order")
            For j As Integer = 0 To Master_Table.Rows.Count - 1

                ' Column 3 of each Master_Table row is the person id used for matching. Columns 0
                ' and 1 form the display name.
                persons_id = Master_Table.Rows.Item(j).Item(3)

                'here we find out if this person has any values attached
                display_info = DataRow_Retrieve_Data.LRow2("person_id=" & persons_id) 'we are trying to find if there are any values attached to the person
                ' Only people with at least one matching finance row are considered for the list.
                If display_info.length > 0 Then     'the length is either a count of rows - which indicates that there are finance details

                    Total_finance_values = 0
                    'for each of the results add them together to get total
                    For Each display_info In DataRow_Retrieve_Data.LRow("person_id =" & persons_id)
                        ' The person's total is the sum of the Data field over all of their
                        ' matching rows. For example, rows of 20 and 35 give 55.
                        Total_finance_values = Total_finance_values + DataRow_Retrieve_Data.Mrow(display_info, "Data")
                    Next

                    ' A person is listed when their total is above zero. When a_Exclude is
                    ' unchecked, people with zero or negative totals are listed as well.
                    If Total_finance_values > 0 Or a_Exclude.Checked = False Then
                        ' The arguments are default decimal places, default leading digit,
                        ' parentheses for negative values and digit grouping.
                        Dim Total_total As String = FormatCurrency(Total_finance_values, -1, TriState.UseDefault, TriState.True, TriState.True)
                        Call CommonClass.ListBuild10(people, Master_Table.Rows.Item(j).Item(0) & " " & Master_Table.Rows.Item(j).Item(1) & " " & Total_total, persons_id, Total_total)
                    End If
                End If
            Next
            ' The tag, untag, list and process controls are enabled only when the load produced at
            ' least one person.
            If people.Items.Count > 0 Then
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                people.Enabled = True
                btn_Process.Enabled = True
            Else
                btn_tag.Enabled = False
                btn_untag.Enabled = False
                people.Enabled = False
                btn_Process.Enabled = False
            End If


        Catch ex As Exception
            MyId = ""
            Call Error_Control.err("Finance Receipt Load People", ex, MyId, 0)
        End Try

    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        ' loaded is an Integer, so comparing it with False tests for 0, meaning Shown has not
        ' fired yet. This keeps the selections made during Load from saving the position or
        ' reloading the dates.
        If loaded = False Then
            Exit Sub
        End If
        ' The new choice is saved under slot 4, the same slot Load restores from.
        Project_Listbox_Postion.Save_Project_Position(4, Project)
        Call Load_dates()
        people.Items.Clear()
        btn_Process.Enabled = False
    End Sub

    ''' <summary>
    ''' Set to -1 in Shown and read by the Load and Project handlers to tell startup apart from user
    ''' changes.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Pre_Flight_Custom_Receipt_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    ''' <summary>
    ''' A new range end makes the listed totals out of date, so the list is cleared.
    ''' </summary>
    Private Sub a_From_SelectedIndexChanged(sender As Object, e As EventArgs) Handles a_From.SelectedIndexChanged
        people.Items.Clear()
    End Sub

    Private Sub A_To_SelectedIndexChanged(sender As Object, e As EventArgs) Handles A_To.SelectedIndexChanged
        people.Items.Clear()
    End Sub

    Private Sub a_Exclude_CheckedChanged(sender As Object, e As EventArgs) Handles a_Exclude.CheckedChanged
        people.Items.Clear()
        btn_Process.Enabled = False

    End Sub

    ''' <summary>
    ''' Checks every entry in the people list so that all of them are processed.
    ''' </summary>
    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        For I As Integer = 0 To people.Items.Count - 1
            people.SetItemChecked(I, True)
        Next

    End Sub

    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For I As Integer = 0 To people.Items.Count - 1
            people.SetItemChecked(I, False)
        Next
    End Sub
End Class
