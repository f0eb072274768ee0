' Runs the dashboard form's chart buttons, its library loan view and its menu strip. The chart
' buttons rebuild Global_Checklist (and Global_Checklist2) from grid rows and set the shared
' pass1, PassA and pass10 values before calling Run_Chart, so those values must be set first.
' Choosing a library project calls load_library, which queries that library's loans and splits
' them into overdue and current grids by due date. Double-clicking a loan passes its person id and
' borrower name through pass1 and PassA to a modal audit dialog. Clicks on Menu1 to Menu8
' highlight the clicked label, reset the others and switch Program_Selection by index through
' change_Function. When return_to_Church_tab is -1, the view then goes back to the Menu2 page.
Imports TXTextControl
Imports TxSpell
Imports System.Data.SqlClient
Imports Xceed.Ftp

Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one pre-checked Global_Checklist item for each Group_Grid row, taking its text from
    ''' column 0 and its id from column 1, then draws chart mode 3. Val turns a blank or non-numeric
    ''' id cell into 0 rather than throwing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim Sv_Desc As String
        Dim Sv_id As Integer

        ' Clearing first stops repeated clicks from adding the same groups twice.
        Global_Checklist.Items.Clear()
        For x = 0 To Group_Grid.Rows.Count() - 1
            Sv_Desc = Group_Grid.Rows(x).Cells(0).Value
            Sv_id = Val(Group_Grid.Rows(x).Cells(1).Value)
            Global_Checklist.Items.Add(New Common_ListItem.ItemData(Sv_Desc, Sv_id), True)
        Next

        ' PassA carries the selected group description and pass1 chooses the chart mode. Run_Chart
        ' reads both, so they are set before the call.
        PassA = ListDesc(Group_Choice, -1)
        pass1 = 3
        Run_Chart()
    End Sub

    ''' <summary>
    ''' Draws chart mode 4 from whatever checklist and pass values are already in place. No
    ''' checklist is rebuilt here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        pass1 = 4
        Run_Chart()
    End Sub

    ''' <summary>
    ''' Builds two pre-checked checklists before drawing chart mode 5. Finance categories go into
    ''' Global_Checklist and attendance categories into Global_Checklist2, and each item holds the
    ''' description, id and type from columns 0 to 2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Dim Sv_Desc As String
        Dim Sv_id As Integer
        Dim sv_type As Integer

        Global_Checklist.Items.Clear()
        Global_Checklist2.Items.Clear()
        ' The caption joins the two combo descriptions. For example, "A" and "B" give "A to B".
        PassA = ComboDesc(Weekly_from, -1) + " to " + ComboDesc(Weekly_to, -1)
        For x = 0 To Finance_Cat.Rows.Count() - 1
            Sv_Desc = Finance_Cat.Rows(x).Cells(0).Value
            ' The finance id and type cells are assigned without Val, so they must hold numeric
            ' values or the implicit conversion throws. The attendance loop below uses Val
            ' instead.
            Sv_id = Finance_Cat.Rows(x).Cells(1).Value
            sv_type = Finance_Cat.Rows(x).Cells(2).Value
            Global_Checklist.Items.Add(New Common_ListItem.ItemData5(Sv_Desc, Sv_id, sv_type), True)
        Next
        For x = 0 To Att_Cat.Rows.Count() - 1
            Sv_Desc = Att_Cat.Rows(x).Cells(0).Value
            Sv_id = Val(Att_Cat.Rows(x).Cells(1).Value)
            sv_type = Val(Att_Cat.Rows(x).Cells(2).Value)
            Global_Checklist2.Items.Add(New Common_ListItem.ItemData5(Sv_Desc, Sv_id, sv_type), True)
        Next

        pass1 = 5
        pass10 = Weekly_Row  ' flag was the activity recorded in alteast one group

        Run_Chart()
    End Sub

    ''' <summary>
    ''' Switches the visible function page by index. DoEvents first processes pending window
    ''' messages, such as the repaint of the menu styling the caller has just set, before the index
    ''' change fires Program_Selection's handlers.
    ''' </summary>
    Public Sub change_Function(ByVal fn As Integer)
        Application.DoEvents()

        Program_Selection.SelectedIndex = fn
    End Sub

    ''' <summary>
    ''' While library_dont_load is nonzero, index changes neither reload loans nor touch the saved
    ''' settings. Otherwise the chosen index is kept in Save_dashboard_Librarys_Project, and
    ''' save_change is set to -1, the true value this code uses throughout, to mark a pending
    ''' change.
    ''' </summary>
    Private Sub Library_Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Library_Project.SelectedIndexChanged
        If library_dont_load = 0 Then
            load_library()
            Save_dashboard_Librarys_Project = Library_Project.SelectedIndex
            save_change = -1
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the overdue and current loan grids for the library chosen in Library_Project. Each
    ''' loan's due date is its loan date plus loan_days, and the loan is filed by comparing
    ''' whole-day serial numbers with today.
    ''' </summary>
    Public Sub load_library()

        Dim day_now As Integer
        Dim LibraryId, SqlView As String
        Dim Date_ToDay As Integer
        Dim Asset_ID As String
        Dim ISBN As String
        Dim Loan_date As String
        Dim Loan_Days As Integer
        Dim Return_Date, Title As String
        Dim Borrower As String
        Dim Person_Choice, surname_id As Integer
        Dim Borrower_Expire_Date As Integer
        Dim day_expire As Integer


        Try
            ' CursorBusy and CursorFree bracket the reload.
            CursorBusy()
            Loan_OverDue.Rows.Clear()
            Loan_Current.Rows.Clear()

            ' DateSerial drops the time of day, so Date_ToDay is a whole OLE Automation day number
            ' for today and comparisons work by calendar day only.
            day_now = Now.Day
            Date_ToDay = DateSerial(Year(Now), Month(Now), day_now).ToOADate


            ' The library id is joined as plain text into the WHERE clause, so it must be the
            ' numeric id of the selected entry.
            library_id = ComboItemD(Library_Project, -1)
            LibraryId = CStr(library_id)

            SqlView = "SELECT * FROM [qry_library_on_loan] where [library_id] = " + LibraryId + ";"
            OpenSV(SqlView)


            ' The loop runs from 0 through MaxRowSV inclusive, over the rows that OpenSV loaded.
            For sv_cnt = 0 To MaxRowSV
                Asset_ID = ViewSV("asset_id", sv_cnt)
                ISBN = ViewSV("ISBN", sv_cnt)
                ' Loan_date is kept as a display string. DateAdd converts it back to a date, so
                ' the due date relies on that string parsing back under the current culture.
                Loan_date = Date_Short_Time(ViewSV("Loan_date", sv_cnt))
                Loan_Days = ViewSV("loan_days", sv_cnt)
                ' For example, a loan on the 1st with loan_days of 14 is due on the 15th.
                Dim Loan_Expire As Date = DateAdd("d", Loan_Days, Loan_date)
                Return_Date = Date_Short_Time(Loan_Expire)
                Title = ViewSV("title", sv_cnt)
                Borrower = ViewSV("name", sv_cnt) & " " & ViewSV("surname", sv_cnt)
                Person_Choice = ViewSV("person_id", sv_cnt)
                surname_id = ViewSV("surname_id", sv_cnt)
                day_expire = Loan_Expire.Day

                ' Rebuilding the due date through DateSerial strips its time, which makes it a
                ' whole day number comparable with Date_ToDay.
                Borrower_Expire_Date = DateSerial(Year(Loan_Expire), Month(Loan_Expire), day_expire).ToOADate

                ' A loan is overdue only when today is strictly later than its due date. With a
                ' due date of the 15th, the loan counts as current on the 15th and as overdue from
                ' the 16th.
                If Date_ToDay > Borrower_Expire_Date Then
                    ' Column order matters: both double-click handlers read the borrower name from
                    ' cell 5 and the person id from cell 6.
                    Loan_OverDue.Rows.Add(Asset_ID, ISBN, Title, Loan_date, Return_Date, Borrower, Person_Choice, surname_id)
                Else
                    Loan_Current.Rows.Add(Asset_ID, ISBN, Title, Loan_date, Return_Date, Borrower, Person_Choice, surname_id)
                End If
            Next sv_cnt

            ' An empty grid is disabled and greyed out. A filled one is enabled, copies its
            ' background from dummy_grid and gets aquamarine headers. EnableHeadersVisualStyles is
            ' turned off in both branches because header colours are ignored while visual styles
            ' are on.
            If Loan_OverDue.Rows.Count = 0 Then
                Loan_OverDue.Enabled = False
                Loan_OverDue.EnableHeadersVisualStyles = False
                Loan_OverDue.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
                Loan_OverDue.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Loan_OverDue.BackgroundColor = Color.LightGray
                Loan_OverDue.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Loan_OverDue.ClearSelection()
            Else
                Loan_OverDue.Enabled = True
                Loan_OverDue.EnableHeadersVisualStyles = False
                Loan_OverDue.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
                Loan_OverDue.BackgroundColor = dummy_grid.BackgroundColor
                Loan_OverDue.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            End If

            If Loan_Current.Rows.Count = 0 Then
                Loan_Current.Enabled = False
                Loan_Current.EnableHeadersVisualStyles = False
                Loan_Current.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
                Loan_Current.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Loan_Current.BackgroundColor = Color.LightGray
                Loan_Current.ColumnHeadersDefaultCellStyle.ForeColor = Color.Gray
                Loan_Current.ClearSelection()
            Else
                Loan_Current.Enabled = True
                Loan_Current.EnableHeadersVisualStyles = False
                Loan_Current.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
                Loan_Current.BackgroundColor = dummy_grid.BackgroundColor
                Loan_Current.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
            End If

            ' Removes the highlight from each grid's current row after filling, so neither grid
            ' opens with a row shown selected. The row-count test keeps empty grids out of this
            ' step.
            If Loan_OverDue.Rows.Count > 0 Then
                If Loan_OverDue.CurrentRow.Index > -1 Then
                    Loan_OverDue.Rows(Loan_OverDue.CurrentRow.Index).Selected = False
                End If
            End If
            If Loan_Current.Rows.Count > 0 Then
                If Loan_Current.CurrentRow.Index > -1 Then
                    Loan_Current.Rows(Loan_Current.CurrentRow.Index).Selected = False
                End If
            End If

            CursorFree()
        Catch ex As Exception
            Dim Msg As String = ""
            err("Library Analysis", ex, Msg, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the individual audit dialog for the current row of the overdue grid, with the person
    ''' id in pass1 and the borrower name in PassA. ShowDialog blocks until the dialog closes.
    ''' </summary>
    Private Sub Loan_OverDue_DoubleClick(sender As Object, e As EventArgs) Handles Loan_OverDue.DoubleClick
        If Loan_OverDue.Rows.Count > 0 Then
            pass1 = Loan_OverDue.Rows(Loan_OverDue.CurrentRow.Index).Cells(6).Value
            PassA = Loan_OverDue.Rows(Loan_OverDue.CurrentRow.Index).Cells(5).Value
            Dashboard_Library_Individual_Audit.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Entering the overdue grid clears the highlighted row in the current-loans grid, so only the
    ''' focused grid shows a selection.
    ''' </summary>
    Private Sub Loan_OverDue_GotFocus(sender As Object, e As EventArgs) Handles Loan_OverDue.GotFocus
        If Loan_Current.Rows.Count > 0 Then
            If Loan_Current.CurrentRow.Index > -1 Then
                Loan_Current.Rows(Loan_Current.CurrentRow.Index).Selected = False
            End If
        End If

    End Sub

    Private Sub Loan_Current_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Loan_Current.CellContentClick

    End Sub

    ''' <summary>
    ''' Works the same as the overdue double-click, using the same cell layout set in load_library.
    ''' </summary>
    Private Sub Loan_Current_DoubleClick(sender As Object, e As EventArgs) Handles Loan_Current.DoubleClick
        If Loan_Current.Rows.Count > 0 Then
            pass1 = Loan_Current.Rows(Loan_Current.CurrentRow.Index).Cells(6).Value
            PassA = Loan_Current.Rows(Loan_Current.CurrentRow.Index).Cells(5).Value
            Dashboard_Library_Individual_Audit.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors Loan_OverDue_GotFocus: entering this grid removes the overdue grid's highlight.
    ''' </summary>
    Private Sub Loan_Current_GotFocus(sender As Object, e As EventArgs) Handles Loan_Current.GotFocus
        If Loan_OverDue.Rows.Count > 0 Then
            If Loan_OverDue.CurrentRow.Index > -1 Then
                Loan_OverDue.Rows(Loan_OverDue.CurrentRow.Index).Selected = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the backup history dialog modally.
    ''' </summary>
    Private Sub btn_History_Click(sender As Object, e As EventArgs) Handles btn_History.Click
        Dashboard_Backup_History.ShowDialog()
    End Sub

    ''' <summary>
    ''' Delegates to the public Activate_Alerts, so a click and a direct call to that method behave
    ''' the same.
    ''' </summary>
    Private Sub Menu1_Click(sender As Object, e As EventArgs) Handles Menu1.Click
        Activate_Alerts()
    End Sub


    ''' <summary>
    ''' Marks Menu1 as the active tab with a single border and the colour named in
    ''' Current_Active_Tab_colour, resets Menu2 to Menu12 to no border and WhiteSmoke, then shows
    ''' page 9.
    ''' </summary>
    Public Sub Activate_Alerts()
        Dim Found As Integer

        Menu1.BorderStyle = BorderStyle.FixedSingle
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke

        change_Function(9)

        ' A pending return flag is cleared before return_to_church_menu runs, so the jump back to
        ' the Menu2 page (index 0) happens once per setting and overrides page 9.
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If

        ' Runs only on the first visit while Dashboard_Alert_Active is 0. Setting
        ' First_Time_Alerts to -1 stops later visits from repeating it.
        If Dashboard_Alert_Active = 0 And First_Time_Alerts = 0 Then
            First_Time_Alerts = -1
            Found = 0

            ' Preselects the first row of the first non-empty grid, trying CarePlus alerts, then
            ' date alerts, then conflicts. If either of the first two had rows, the conflict
            ' grid's first row is deselected and Btn_Conflict is disabled.
            If CarePlus_Alert_Displays.Rows.Count > 0 Then
                CarePlus_Alert_Displays.Rows(0).Selected = True
                Found = -1
            End If

            If Found = 0 Then
                If Date_Alert_Displays.Rows.Count > 0 Then
                    Date_Alert_Displays.Rows(0).Selected = True
                    Found = -1
                End If
            End If

            If Found = 0 Then
                If Conflict_Grid.Rows.Count > 0 Then Conflict_Grid.Rows(0).Selected = True

            Else
                If Conflict_Grid.Rows.Count > 0 Then Conflict_Grid.Rows(0).Selected = False
                Btn_Conflict.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the Menu2-selected styling and shows page 0. Unlike Menu2_Click it does not check
    ''' return_to_Church_tab, so it never calls itself.
    ''' </summary>
    Public Sub return_to_church_menu()

        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.FixedSingle
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke


        change_Function(0)
    End Sub

    ''' <summary>
    ''' Each menu handler selects its own label, resets the rest and shows a page. Menu2 to Menu8
    ''' map to pages 0 to 6.
    ''' </summary>
    Private Sub Menu2_Click(sender As Object, e As EventArgs) Handles Menu2.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.FixedSingle
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke


        ' The page is switched before the return check, so on a pending return the chosen page is
        ' set first and then replaced by page 0.
        change_Function(0)
        ' For Menu2 the return call reapplies the same state, so the only lasting effect is
        ' clearing the flag.
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Selects Menu3 and shows page 1, then honours any pending return to the Menu2 page.
    ''' </summary>
    Private Sub Menu3_Click(sender As Object, e As EventArgs) Handles Menu3.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.FixedSingle
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke

        change_Function(1)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Selects Menu4 and shows page 2. A pending return still moves the view to page 0 afterwards.
    ''' </summary>
    Private Sub Menu4_Click(sender As Object, e As EventArgs) Handles Menu4.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.FixedSingle
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke

        change_Function(2)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Selects Menu5 and shows page 3, then applies any pending return to the Menu2 page.
    ''' </summary>
    Private Sub Menu5_Click(sender As Object, e As EventArgs) Handles Menu5.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.FixedSingle
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke

        change_Function(3)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Selects Menu6 and shows page 4, then applies any pending return to the Menu2 page.
    ''' </summary>
    Private Sub Menu6_Click(sender As Object, e As EventArgs) Handles Menu6.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.FixedSingle
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke

        change_Function(4)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub
    ''' <summary>
    ''' Selects Menu7 and shows page 5. A pending return flag replaces it with page 0.
    ''' </summary>
    Private Sub Menu7_Click(sender As Object, e As EventArgs) Handles Menu7.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.FixedSingle
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke

        change_Function(5)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Selects Menu8 and shows page 6. A pending return flag replaces it with page 0.
    ''' </summary>
    Private Sub Menu8_Click(sender As Object, e As EventArgs) Handles Menu8.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.FixedSingle
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None

        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke

        change_Function(6)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

End Class
