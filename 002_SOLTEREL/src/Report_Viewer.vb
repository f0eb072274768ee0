' Builds the report chosen by shared global settings, shows it in an ActiveReports viewer, and
' offers printing, saving, loading, exporting, e-mail, SMS and preview-image actions on the
' finished document. Load trims the built-in toolbar, empties the people table and writes the
' active filter summary. Shown then runs the selected loader into Report_Viewer2 and polls it in
' Wait_until_report_finished until it completes, updating the progress bar and deciding when Close
' may work. Turn_icons_on enables the print, save, export and sharing tools once a document with
' pages exists. Dialogs opened here report their outcome through shared globals such as pass1,
' pass2 and PassA, and flags throughout use -1 for on and 0 for off.
Imports GrapeCity.ActiveReports.Viewer.Win
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.Viewer.Common.Model

Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Public Class Report_Viewer

    ''' <summary>
    ''' Declared without a type, so both fields are Object and every call on them (run, cancel,
    ''' State, Document) is resolved at run time; this is what lets Case 11 in Report_Viewer_Shown
    ''' put other report classes into them. Report_Viewer2 is the report that is shown, polled and
    ''' cancelled, while Report_Viewer3 only supplies extra pages in Case 11.
    ''' </summary>
    Private Report_Viewer2 = New GrapeCity.ActiveReports.SectionReport
    Private Report_Viewer3 = New GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' -1 while a report is being generated (set in Report_Viewer_Shown and cleared after the
    ''' wait); FormClosing cancels the report only when it is -1.
    ''' </summary>
    Dim report_active As Integer
    ''' <summary>
    ''' -1 in basic viewer mode, which keeps the people-count label hidden even when people were
    ''' found.
    ''' </summary>
    Dim Dont_Show_People_amount As Integer


    Private Sub Report_Viewer_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub

    ''' <summary>
    ''' Closing is refused while T_Close is disabled, which holds until Wait_until_report_finished
    ''' enables it, so any path that must close earlier, such as the Result = -1 path in Shown,
    ''' enables T_Close first.
    ''' </summary>
    Private Sub Report_Viewer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If T_Close.Enabled = False Then
            e.Cancel = True
        Else
            If report_active = -1 Then
                '**** 8/1/15 don't close if cancel fails due to nothing found
                On Error Resume Next
                Report_Viewer2.cancel()
            End If
            ' When the cancel branch ran, its On Error Resume Next stays in force for the rest of
            ' this handler, so a failure in any reset or disposal step below is passed over too.
            Disable_Progress_Bar = 0
            Close_Logo_Images()
            ' Cleared so Save_Roster_history does nothing for later prints until this flag is set
            ' again.
            Roster_Print_Active = 0
            Report_Viewer2.Document.Dispose()
            Report_Viewer2.Dispose()
            Report_Viewer2 = Nothing
            ' The window itself is not disposed here: disposing it while closing ends ShowDialog with an error.
        End If

    End Sub

    Private Sub Report_Viewer_HandleDestroyed(sender As Object, e As EventArgs) Handles Me.HandleDestroyed

    End Sub

    Private Sub Report_Viewer_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Help for key presses is looked up with the form's Tag, the same value the Help button
        ' passes.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Report_Viewer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim Reply As Boolean
        Dim wrtr2 As StreamWriter
        ' Character 26 is Ctrl+Z. It toggles a marker file whose existence alone, not its content,
        ' makes the print handlers show Manual_Printer_Select instead of the standard print
        ' dialog.
        If Asc(e.KeyChar) = 26 Then
            ' Any file error is swallowed, so a failed toggle shows no message.
            Try
                If System.IO.File.Exists(local_setting_path & "Preview_Printer_Select.Dat") Then
                    System.IO.File.Delete(local_setting_path & "Preview_Printer_Select.Dat")
                    MsgBox("Normal mode of selecting the printer is now active", MsgBoxStyle.Information, Pc)
                Else
                    wrtr2 = New StreamWriter(local_setting_path & "Preview_Printer_Select.Dat")
                    wrtr2.WriteLine(Now)
                    wrtr2.Close()
                    wrtr2.Dispose()
                    MsgBox("Special mode of selecting the printer is now active", MsgBoxStyle.Information, Pc)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls are created and
        ' Scale_Mode_Rescale_Set after, so the second call sees the finished controls.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Report_Viewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Surname_Memory_Keep_Adults_Together_Active = 0
            LoadHelp(Me)
            ' Built-in viewer toolbar items are removed by key, so printing and loading go through
            ' this form's own buttons and their extra steps such as manual printer choice and
            ' roster history.
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbPrint")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsSep1")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("cancelButton")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbRefresh")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbDefault")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsbBackToParent")
            Viewer1.Toolbar.ToolStrip.Items.RemoveByKey("tsSep2")
            Viewer1.MouseMode = MouseMode.Selection
            ' Basic mode hides the preview, directory, SMS and e-mail tools and the people count.
            If Basic_Report_Viewer = -1 Then
                ToolStripButton_preview.Visible = False
                ToolStripSeparator1.Visible = False
                T_Directory.Visible = False
                T_sms.Visible = False
                T_email.Visible = False
                ToolStripSeparator2.Visible = False
                Dont_Show_People_amount = -1
                ToolStrip_People_Amount_label.Visible = False
            End If
            ' The preview flag is read once and then reset to 0, so the next viewer opened without
            ' the flag set again hides the preview button.
            If Report_Preview_button_show = -1 Then
                ToolStripButton_preview.Visible = True
                Report_Preview_button_show = 0
                ToolStripSeparator3.Visible = True
            Else
                ToolStripButton_preview.Visible = False
                ToolStripSeparator3.Visible = False
            End If
            ' Trace: basic mode with the flag at -1 shows both the preview button and separator 3;
            ' basic mode with the flag at 0 hides the button, but this line turns separator 3 back
            ' on.
            If Report_Preview_button_show = 0 And Basic_Report_Viewer = -1 Then
                ToolStripSeparator3.Visible = True
            End If
            ' Both steps run before Shown starts the report: the people table is emptied so its
            ' row count later reflects only this run, and the filter summary is stored in
            ' Format_filters_in_use.
            Reset_SMS_Email_table()
            Find_Filters_In_Use()
        Catch ex As Exception
            err("Report Viewer Load", ex, "", 0)
        End Try

    End Sub
    Sub Save_Roster_history()
        'this saves a roster print out as a historical record. 1) save a record in table. 2) save the roster as a report so it can be viewed later on
        Dim table_id As Integer
        Dim roster_date As String
        Dim unique_number As Integer
        Dim counter As Integer
        ' Any failure in the pruning, the table save or the document save is skipped, so a history
        ' error does not raise into the print handlers that call this.
        On Error Resume Next
        ' Print handlers call this after every print; it only does work while Roster_Print_Active
        ' is nonzero.
        If Roster_Print_Active = 0 Then
            Exit Sub
        End If
        OpenSE("qry_roster_print_history")
        counter = 0
        ' Each row the loop reaches after the fourth has its .phs file and its row deleted.
        ' Example: with MaxRowSE = 5 the counter passes 4 at cc = 4, so rows 4 and 5 are targeted,
        ' and the new record is added afterwards.
        For cc = 0 To MaxRowSE
            counter += 1
            If counter > 4 Then
                table_id = ViewSE("print_history_id", cc)
                If System.IO.File.Exists(Roster_History_Path & table_id & ".phs") Then
                    System.IO.File.Delete(Roster_History_Path & table_id & ".phs")
                End If
                DeleteRowSE(cc)
            End If
        Next
        '---- save details to table
        If get_unique_id(unique_number, 30) = -1 Then
            ' A new row is added only when get_unique_id returns -1, and its id then names the
            ' .phs file saved below.
            AddRowSE()
            RowDataSE("print_history_id", unique_number)
            RowDataSE("Record", Now)
            UpdateRowSE()
        End If
        ' SaveSE is called once, after both the deletions and the new row.
        SaveSE()
        ' The viewer's current document is saved under Roster_History_Path as the id with a .phs
        ' extension, replacing any file of that name.
        roster_date = Roster_History_Path & unique_number & ".phs"
        If System.IO.File.Exists(roster_date) Then System.IO.File.Delete(roster_date)
        Viewer1.Document.Save(roster_date)
    End Sub


    ''' <summary>
    ''' Rebuilds Email_Sms_Master_Table with four columns; DataTable.Reset also drops every row, so
    ''' counts read in Shown belong only to the report run that follows.
    ''' </summary>
    Sub Reset_SMS_Email_table()
        ' Errors are skipped so a failure here does not stop the viewer from loading.
        On Error Resume Next
        Email_Sms_Master_Table.Columns.Clear()
        Email_Sms_Master_Table.Reset()
        Email_Sms_Master_Table.Columns.Add("Person_ID", GetType(Integer))
        Email_Sms_Master_Table.Columns.Add("Surname_ID", GetType(Integer))
        Email_Sms_Master_Table.Columns.Add("Surname", GetType(String))
        Email_Sms_Master_Table.Columns.Add("Given", GetType(String))
    End Sub
    Private Sub Find_Filters_In_Use()                                                      'this calculates the filter conditions
        ' Each section is built only when its title_*_mode is 1, lists its items with a trailing
        ' comma and ends with Carriage_R, and a section with nothing selected stays empty.
        ' Example: with only Fam_Active and Fam_Archive ticked, the family part becomes Family
        ' Conditions=Active,Archived, followed by Carriage_R.
        Dim filter_active_string As String = ""
        Dim filter_active_string_I As String = ""
        Dim Item_found As Integer
        If title_Conditions_mode = 1 Then
            filter_active_string = "Family Conditions="
            Item_found = 0
            If Format_Filters.Fam_Active.Checked Then
                filter_active_string &= "Active,"
                Item_found = -1
            End If
            If Format_Filters.Fam_Privacy.Checked Then
                filter_active_string &= "Privacy,"
                Item_found = -1
            End If
            If Format_Filters.Fam_Prospect.Checked Then
                filter_active_string &= "Prospect,"
                Item_found = -1
            End If
            If Format_Filters.Fam_Archive.Checked Then
                filter_active_string &= "Archived,"
                Item_found = -1
            End If
            ' Item_found becomes -1 once any box is ticked; with none ticked the header is dropped
            ' entirely rather than left without items.
            If Item_found = 0 Then
                filter_active_string = ""
            Else
                filter_active_string &= Carriage_R
            End If
            filter_active_string_I = "Individual Conditions="
            Item_found = 0
            If Format_Filters.In_Active.Checked Then
                filter_active_string_I &= "Active,"
                Item_found = -1
            End If
            If Format_Filters.In_Privacy.Checked Then
                filter_active_string_I &= "Privacy,"
                Item_found = -1
            End If
            If Format_Filters.In_Prospect.Checked Then
                filter_active_string_I &= "Prospect,"
                Item_found = -1
            End If
            If Format_Filters.In_Archive.Checked Then
                filter_active_string_I &= "Archived,"
                Item_found = -1
            End If
            If Format_Filters.In_Contacts.Checked Then
                filter_active_string_I &= "Contact,"
                Item_found = -1
            End If
            If Format_Filters.In_Deceased.Checked Then
                filter_active_string_I &= "Deceased,"
                Item_found = -1
            End If
            If Item_found = 0 Then
                filter_active_string_I = ""
            Else
                filter_active_string_I &= Carriage_R
            End If
        End If
        Dim filter_More_Active As String = ""
        If title_more_mode = 1 Then
            ' Gender, adult/child, school year, alphabetical and marital entries need
            ' Format_Filter_More_Active = -1, while the map and distance entries below only need
            ' Format_mapping = -1.
            If Format_Filter_More_Active = -1 Then
                If Format_Filters_More.Gender_option.Checked Then
                    If Format_Filters_More.Gender_UnKnown.Checked Then
                        filter_More_Active &= "Gender = Unknown,"
                    End If
                    If Format_Filters_More.Gender_Male.Checked Then
                        filter_More_Active &= "Gender = Male,"
                    End If
                    If Format_Filters_More.Gender_Female.Checked Then
                        filter_More_Active &= "Gender = Female,"
                    End If
                End If
                If Format_Filters_More.Adult_child_option.Checked Then
                    If Format_Filters_More.Adult_Find.Checked Then
                        filter_More_Active &= "Adult only,"
                    End If
                    If Format_Filters_More.child_Find.Checked Then
                        filter_More_Active = filter_More_Active & "Children only,"
                    End If
                End If
                If Format_Filters_More.school_year_option.Checked Then
                    filter_More_Active = filter_More_Active & "School Year between " & Format_Filters_More.school_from.Value & " and " & Format_Filters_More.school_to.Value & ","
                End If
                If Format_Alphabetical_active = -1 Then
                    filter_More_Active = filter_More_Active & "Alphabetical" & Format_Filters_More.Alpha_lower.Text & " to " & Format_Filters_More.Alpha_upper.Text & ","
                End If
                If Format_Marital_Status = -1 Then
                    filter_More_Active = filter_More_Active & "Marital Status=" & Format_Filters_More.Marital_option.SelectedItem.ToString & ","
                End If
            End If
            If Format_mapping = -1 Then
                If Format_Filters_More.Find_on_map.Checked Then
                    filter_More_Active = filter_More_Active & "On Map number " & Format_Filters_More.find_map.Text & " between" & Format_Filters_More.find_map_co1.Text & " & " & Format_Filters_More.Find_map_co2.Text & ","
                End If
                If Format_Filters_More.Find_on_distance.Checked Then
                    filter_More_Active = filter_More_Active & "Distance search " & Format_Filters_More.find_distance_km_from.Text & " to " & Format_Filters_More.Find_distance_km_to.Text & " Km from map " & Format_Filters_More.Find_distance_Map.Text & " " _
                                     & Format_Filters_More.Find_distance_Ref.Text & ","
                End If
            End If

            If Format_Filter_More_Active = -1 Then
                If Format_Filters_More.Family_position_load.Checked Then
                    If Format_Filters_More.Load_adults.Checked Then
                        filter_More_Active = filter_More_Active & "Load adults when a child passes through the filters,"
                    End If
                    If Format_Filters_More.Load_children.Checked Then
                        filter_More_Active = filter_More_Active & "Load children when a adult passes through the filters,"
                    End If
                End If
            End If
            ' One Carriage_R ends the whole More section, not each entry.
            If Len(filter_More_Active) > 0 Then filter_More_Active &= Carriage_R
        End If
        Dim filter_data_Active As String = ""
        Dim filter_data_active_go As Integer = 0
        If title_data_mode = 1 Then
            If Format_Filter_data_Active = -1 Then
                ' The with-data list gets its own Carriage_R when any field is checked.
                ' filter_data_active_go is then reset, so the without-data list decides its own
                ' line ending at the check after this block.
                If Format_Filters_Data.withdata.CheckedItems.Count > 0 Then
                    filter_data_Active = filter_data_Active & "Must have data in the following fields = "
                    For Each itm In Format_Filters_Data.withdata.CheckedItems()                 'this checks for checked fields
                        Dim ss As Integer = Format_Filters_Data.withdata.Items.IndexOf(itm)
                        filter_data_Active = filter_data_Active & Format_Filters_Data.withdata.Items(ss).ToString & ","
                        filter_data_active_go = -1
                    Next
                End If
                If filter_data_active_go = -1 Then
                    filter_data_Active = filter_data_Active & Carriage_R
                End If
                filter_data_active_go = 0
                If Format_Filters_Data.withoutdata.CheckedItems.Count > 0 Then
                    filter_data_Active = filter_data_Active & "Must 'Not' have data in the following fields = "
                    For Each itm In Format_Filters_Data.withoutdata.CheckedItems()                 'this checks for checked fields
                        Dim ss As Integer = Format_Filters_Data.withoutdata.Items.IndexOf(itm)
                        filter_data_Active = filter_data_Active & Format_Filters_Data.withoutdata.Items(ss).ToString & ","
                        filter_data_active_go = -1
                    Next
                End If
            End If
            If filter_data_active_go = -1 Then
                filter_data_Active = filter_data_Active & Carriage_R
            End If
        End If
        Dim role_filter_active As String = ""
        If title_filter_mode = 1 Then
            ' The four group lists are written as separate lines in the order any-of, not-any-of,
            ' all-of, not-all-of, each only when it has items.
            If Format_Filters.List_Or_Plus.Items.Count > 0 Then
                role_filter_active &= "Must BE in One of the following groups="
                For i = 0 To Format_Filters.List_Or_Plus.Items.Count - 1
                    role_filter_active = role_filter_active & Format_Filters.List_Or_Plus.Items(i).ToString & ","
                Next
                role_filter_active = role_filter_active & Carriage_R
            End If
            If Format_Filters.List_Or_Minus.Items.Count > 0 Then
                role_filter_active &= "Must NOT be in One of the following groups="
                For i = 0 To Format_Filters.List_Or_Minus.Items.Count - 1
                    role_filter_active = role_filter_active & Format_Filters.List_Or_Minus.Items(i).ToString & ","
                Next
                role_filter_active = role_filter_active & Carriage_R
            End If
            If Format_Filters.List_And_Plus.Items.Count > 0 Then
                role_filter_active &= "Must be in All of the following groups="
                For i = 0 To Format_Filters.List_And_Plus.Items.Count - 1
                    role_filter_active = role_filter_active & Format_Filters.List_And_Plus.Items(i).ToString & ","
                Next
                role_filter_active = role_filter_active & Carriage_R
            End If
            If Format_Filters.List_And_Minus.Items.Count > 0 Then
                role_filter_active &= "Must NOT be in ALL of the following groups="
                For i = 0 To Format_Filters.List_And_Minus.Items.Count - 1
                    role_filter_active = role_filter_active & Format_Filters.List_And_Minus.Items(i).ToString & ","
                Next
                role_filter_active = role_filter_active & Carriage_R
            End If
        End If
        Dim Tagging_filter As String = ""
        If title_tag_mode = 1 Then
            If Format_Filter_Tagging_Active = -1 Then
                ' The header is chosen from Include_option before scanning and is cleared again at
                ' the end if no member is checked.
                If Format_Filters_Tagging.Include_option.Checked Then
                    Tagging_filter = "Only allow the following people through the filters who have been tagged -" & Carriage_R
                Else
                    Tagging_filter = "Do not allow the following people through the filters who have been tagged -" & Carriage_R
                End If
                Item_found = 0
                For ii = 0 To Format_Filters_Tagging.Available_Members.Items.Count - 1
                    If Format_Filters_Tagging.Available_Members.GetItemChecked(ii) Then
                        Item_found = -1
                        Tagging_filter = Tagging_filter & Format_Filters_Tagging.Available_Members.Items(ii).ToString & ","
                    End If
                Next
                If Item_found = 0 Then
                    Tagging_filter = ""
                End If
            End If
        End If
        ' Sections are joined in a different order from the one they were built in: family,
        ' individual, groups, more, data, tagging.
        Format_filters_in_use = filter_active_string & filter_active_string_I & role_filter_active & filter_More_Active & filter_data_Active & Tagging_filter
    End Sub
    Private Sub Report_Viewer_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim Result As Integer
        Dim time_check3 As Integer
        Dim ss As Integer
        Dim ErrMessage As String
        Dim Report_Viewer3_document
        Try
            ' Both portrait counters start at zero for each run; Wait_until_report_finished
            ' compares Portrait_Error_Check_Count over time only while Portrait_Error_Check_Active
            ' is -1.
            Portrait_Error_Check_Active = 0
            Portrait_Error_Check_Count = 0
            ' The bar's range is the number of Master_Table rows, and the shared progress_bar
            ' value, starting at 0 here, is copied onto it while waiting.
            ProgressBar2.Maximum = Master_Table.Rows.Count                                  'set up for progress bar
            progress_bar = 0
            CursorFree()
            ' Refresh and DoEvents let the window paint before any report work begins.
            Me.Refresh()
            Application.DoEvents()
            If Disable_Progress_Bar = -1 Then
                ProgressBar2.Visible = False
                ToolStripSeparator5.Visible = False
            Else
                ProgressBar2.Visible = True
            End If
            ' Custom letters (type 5) have their template converted and their page settings stored
            ' in globals before any report is loaded.
            If Custom_Report_type = 5 Then
                load_custom_letter()
            End If
            ' Report_Mode_Operation picks the loader that fills Report_Viewer2; every case except
            ' 11 then continues to the shared printer clearing and LoadDocument below.
            Select Case Report_Mode_Operation
                Case 1              'general report
                    load_report(Report_Viewer2, Result)
                    ' load_report returns -1 when the report must not run; the form closes
                    ' without showing anything.
                    If Result = -1 Then
                        T_Close.Enabled = True : Me.Close()
                        Exit Sub
                    End If
                Case 2               ' this is a group  Visitation Report 
                    Visitation_Report_To_Launch.load_Visitation_Report(Report_Viewer2)
                Case 3              ' this is a finance report 
                    finance_Report_Tree_Launch.load_Finance_Report(Report_Viewer2)
                Case 4              '   this sets up a weekly report so that it can be saved
                    Weekly_Report_Tree_Launch.load_Weekly_Report(Report_Viewer2)
                Case 5              '   this sets up a roll report so that it can be saved
                    Roll_Report_Tree_Launch.load_Roll_Report(Report_Viewer2)
                Case 6              '   this sets up a child safe report so that it can be saved
                    ChildSafe_Report_To_Launch.load_CarePlus_Report(Report_Viewer2)
                Case 7              '   this sets up a library report so that it can be saved
                    Library_Report_Tree_Launch.load_Library_Report(Report_Viewer2)
                Case 8              '   this sets up a roster report so that it can be saved
                    Roster_Report_Tree_Launch.load_Roster_Report(Report_Viewer2)
                Case 9              '   this sets up a Registry report so that it can be saved
                    Registry_Report_Tree_Launch.load_Registry_Report(Report_Viewer2)
                Case 10              '   this sets up a Venue report so that it can be saved
                    Venue_Reports_Tree_Launch.load_Venue_Report(Report_Viewer2)
                Case 11         '   this sets up a Security report so that it can be saved
                    ' Case 11 builds two reports, runs both, appends the second one's pages to the
                    ' first and assigns the document directly, and GoTo skips the printer clearing
                    ' and LoadDocument that the other cases share.
                    Report_Viewer2 = New Security_Report_Display1
                    Report_Viewer3 = New Security_Report_Display2
                    report_active = -1
                    Report_Viewer2.run()
                    Report_Viewer3.run()
                    Report_Viewer2.Document.Pages.AddRange(Report_Viewer3.Document.Pages)
                    Viewer1.Document = Report_Viewer2.Document
                    GoTo check_progress
                Case 12              '   this sets up a Asset report so that it can be saved
                    Asset_Report_Tree_Launch.load_Asset_Report(Report_Viewer2)
                Case 13              '   this sets up a Class Room report so that it can be saved
                    Class_Room_Report_Tree_Launch.load_Class_Room_Report(Report_Viewer2)
            End Select
            Try
                If No_printer_installed = -1 Then
                    Report_Viewer2.Document.Printer.PrinterName = ""                   ' this removes the printer name saved within a report
                End If
            Catch ex2 As Exception
            End Try
            ' report_active is -1 during LoadDocument and the wait, so closing the form in that
            ' span cancels the report first.
            report_active = -1
            ' The viewer is given the report object rather than a finished document, and the wait
            ' below polls that object's State until it reports Completed.
            Viewer1.LoadDocument(Report_Viewer2)
check_progress:
            time_check3 = 150
            Wait_until_report_finished()
            report_active = 0
            ' With pages, Turn_icons_on enables every tool including e-mail and SMS, and the
            ' people check below may disable those two again; with no pages only Load is enabled,
            ' so a saved document can still be opened.
            If Viewer1.Document.Pages.Count > 0 Then
                Turn_icons_on()
            Else
                T_load.Enabled = True
            End If
            ' The bar is forced to full here because the wait loop never sets it to Maximum
            ' itself.
            ProgressBar2.Value = ProgressBar2.Maximum
            If Email_Sms_Master_Table.Rows.Count > 0 Then
                ToolStrip_People_Amount_label.Text = "Amount of people found = " & Email_Sms_Master_Table.Rows.Count
                ' In basic mode Dont_Show_People_amount is -1, so the count is set but stays
                ' hidden.
                If Dont_Show_People_amount = 0 Then
                    ToolStrip_People_Amount_label.Visible = True
                End If
                ' The e-mail and SMS buttons are only changed when visible, which excludes basic
                ' mode.
                If T_email.Visible Then
                    T_email.Enabled = True
                    T_sms.Enabled = True
                End If

            Else
                ToolStrip_People_Amount_label.Visible = False
                If T_email.Visible Then
                    T_email.Enabled = False
                    T_sms.Enabled = False
                End If
            End If
            CursorFree()
            Try                                                         'after report is finished the final routine waits for any last screen changes
                ' ss is one timer() unit ahead; the loop pumps messages until timer() goes above
                ' ss or drops below ss - 1, and the second bound also ends it if the clock wraps
                ' back.
                ss = timer()
                ss += 1
                While ss >= timer() And timer() >= ss - 1
                    Application.DoEvents()
                End While
                ProgressBar2.Visible = False
            Catch ex As Exception
            End Try

        Catch ex As GrapeCity.ActiveReports.ReportDataException

            ' Only ReportDataException is handled here; any other exception from a report loader
            ' is not caught by this handler.
            ErrMessage = ""
            err("Report Viewer Running Report", ex, ErrMessage, 0)
            Exit Sub
        End Try
    End Sub

    Sub Wait_until_report_finished()
        Dim time_check As Integer
        Dim time_check2 As Integer
        Dim error_count_now_check As Integer
        Dim close_enabled As Integer

        ' time_check is one timer() unit after entry. Once timer() passes it, T_Close is enabled a
        ' single time, guarded by close_enabled, so the user can close or cancel a long report
        ' after that first interval.
        time_check = timer()
        time_check += 1

        Try
            ' Every pass pumps messages, so the form stays responsive and the Cancel and Close
            ' buttons can be clicked while the report runs.
            While Not Report_Viewer2.State = GrapeCity.ActiveReports.SectionReport.ReportState.Completed
                If close_enabled = 0 Then
                    If time_check < timer() Then
                        close_enabled = -1
                        T_Close.Enabled = True
                    End If
                End If
                ' Stall check: the count is sampled at the start of each timer window. If
                ' Portrait_Error_Check_Count has not changed when the window ends, the engine is
                ' treated as stuck, the message is shown and waiting stops. A change seen when the
                ' window ends starts a new window.
                If Portrait_Error_Check_Active = -1 Then
                    ' time_check2 = 0 means no window has started yet; the first pass with the
                    ' check active opens one.
                    If time_check2 = 0 Then
                        time_check2 = timer()
                        time_check2 += 1
                        error_count_now_check = Portrait_Error_Check_Count
                    End If
                    If time_check2 < timer() Then
                        Application.DoEvents()
                        If error_count_now_check = Portrait_Error_Check_Count Then
                            MsgBox("You have just received an internal error within the Pastoral Care report engine caused by the report having too many portrait images within it." & Carriage_R_D & _
                                   "As a solution to this problem…" & Carriage_R_D & _
                                   "1) If you have the option to display a silhouette image for families that do not have a portrait it is recommended that you disable the silhouette option first." & Carriage_R & _
                                   "2) Instead of creating one report divide the report up into two or more segments by using the alphabetical filters available by pressing the ‘Filters’ button then the ‘More’ button. If you are creating a Classroom Manager Portrait report then divide the report into Classrooms by using the Classroom filters before running the report." & Carriage_R & _
                                   "3) If you are running a custom report position the objects so that you get less portrait images on a page or try reducing the image dimensions so that the portraits are smaller." & Carriage_R_D & _
                                   "If all else fails a function exists within the 'Pastoral Care Doctor' program for rebuilding portrait files into this editions format as previous editions often made the images larger than what is required. The Pastoral Care Dr program is found by pressing the windows Start button and choosing the Pastoral Care program group.", MsgBoxStyle.Information, Pc)
                            ' Exit While leaves polling even though the report is not Completed,
                            ' and T_Close is still enabled after the loop.
                            Exit While
                        End If
                        time_check2 = timer()
                        time_check2 += 1
                        error_count_now_check = Portrait_Error_Check_Count
                    End If
                End If
                ' Once any progress is reported, the bar switches from marquee to blocks so its
                ' value is shown.
                If progress_bar > 0 Then
                    If ProgressBar2.Style = ProgressBarStyle.Marquee Then
                        ProgressBar2.Style = ProgressBarStyle.Blocks
                    End If
                End If
                ' The bar only moves forward and stays below Maximum here. Example: with Maximum
                ' 200, progress_bar 50 sets the value to 50, a later 40 is ignored, and 200 is
                ' left for the caller to set.
                If ProgressBar2.Value < progress_bar And progress_bar < ProgressBar2.Maximum Then
                    ProgressBar2.Value = progress_bar
                End If
                Application.DoEvents()
            End While
            ' Reached on completion or after the stall message; exceptions are swallowed, so a
            ' failure while polling just ends the wait.
            T_Close.Enabled = True
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Loads the letter named by Custom_Report_to_run, records its page size, margins and document
    ''' title in the Custom_Letter_* globals, and rewrites it as rich text to Temp_letter.CsL under
    ''' local_setting_path.
    ''' </summary>
    Sub load_custom_letter()
        Dim Tx_Template As String
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer
        Dim File_Path As String
        Dim load_setting As New TXTextControl.LoadSettings
        Dim page_margins As New TXTextControl.PageMargins
        Dim page_size As New TXTextControl.PageSize
        Try
            File_Path = Custom_Letter_Path & Custom_Report_to_run & ".CsL"
            ' The old temp file is deleted first so that, if the rich-text save fails, no copy
            ' from an earlier letter remains.
            If System.IO.File.Exists(local_setting_path & "Temp_letter.CsL") Then
                System.IO.File.Delete(local_setting_path & "Temp_letter.CsL")
            End If
            ' The control is emptied first so nothing from an earlier letter mixes into this one.
            Cus_letter.ResetContents()
            Cus_letter.PageUnit = 4
            Cus_letter.Text = ""
            ' Load fills load_setting, so the page size, margins and title read below come from
            ' the letter file itself.
            Cus_letter.Load(File_Path, TXTextControl.StreamType.DevelopmentFormat, load_setting)
            page_margins = load_setting.PageMargins
            page_size = load_setting.PageSize
            Custom_Letter_Height = page_size.Height
            Custom_Letter_width = page_size.Width
            Custom_Letter_Margin_Left = page_margins.Left
            Custom_Letter_Margin_top = page_margins.Top
            Custom_Letter_Margin_Bottom = page_margins.Bottom
            Custom_Letter_Margin_Right = page_margins.Right
            Custom_Letter_Dont_print = load_setting.DocumentTitle
            ' A failed rich-text save only shows a message; the globals already set stay in place
            ' and the method carries on.
            Try
                Cus_letter.Save(local_setting_path & "Temp_letter.CsL", TXTextControl.StreamType.RichTextFormat)
            Catch ex7 As Exception
                MsgBox("Unable to load this letter because it is corrupt" & Carriage_R_D & _
                       "It is suggested you attempt to open this letter in Custom Letter as one of the images if any are in the letter could need replacing.", MsgBoxStyle.Information, Pc)
            End Try
            Cus_letter.ResetContents()
            Cus_letter.Text = ""
        Catch ex As Exception
            Tx_Template = ""
            err("Report Viewer loading letter", ex, Tx_Template, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles T_Close.Click
        Me.Close()                                              ' Closes this window
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles T_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Turn_icons_on()                                                     'makes icons accessible once report is completely ran.
        Toolstrip_drop_down_print.Enabled = True
        T_load.Enabled = True
        T_save.Enabled = True
        T_Export.Enabled = True
        T_email.Enabled = True
        T_sms.Enabled = True
        T_Directory.Enabled = True
        T_Cancel.Enabled = False
        ToolStripButton_preview.Enabled = True
    End Sub

    Private Sub T_save_Click(sender As Object, e As EventArgs) Handles T_save.Click
        Dim file_name As String
        Dim ErrMessage As String
        Dim Save_File_Dialog As SaveFileDialog
        Try
            Save_File_Dialog = New SaveFileDialog
            If Export_Path_Option = -1 Then                                         ' if an export folder is setup use that path
                If Len(Export_Default_Path) > 0 Then
                    Save_File_Dialog.InitialDirectory = Export_Default_Path
                End If
            End If
            Save_File_Dialog.Filter = "Report Document Files (*.rdf)|*.rdf"
            Save_File_Dialog.Title = "Save Report Document"
            Save_File_Dialog.DefaultExt = "rdf"
            Save_File_Dialog.FileName = ""
            ' Cancel ends the action with nothing saved, and an empty file name is refused with a
            ' message.
            If Save_File_Dialog.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            If Save_File_Dialog.FileName = "" Then
                MsgBox("Unable to continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            CursorBusy()
            file_name = Save_File_Dialog.FileName
            ' Any existing file of that name is removed before the document is written.
            If System.IO.File.Exists(file_name) Then
                System.IO.File.Delete(file_name)
            End If
            Viewer1.Document.Save(file_name)                        'save report in report document format
            CursorFree()
            MsgBox("The report has been saved to " & file_name, MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            ' Out-of-memory failures are recognised by text in the exception message and get a
            ' plain explanation instead of the general error report.
            If InStr(ex.Message, "OutOfMemory") > 0 Then
                MsgBox("Unable to save this report as Pastoral Care has hit a memory limit stopping this function" & _
                        "To reset the memory used by Pastoral Care exit the program and restart it again", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                ErrMessage = ""
                err("Report Viewer Save Report", ex, ErrMessage, 0)
            End If
        End Try
    End Sub

    Private Sub T_load_Click(sender As Object, e As EventArgs) Handles T_load.Click
        Dim file_name As String
        Dim ErrMessage As String
        Dim Open_File_Dialog As OpenFileDialog
        Dim Valid As Integer
        Try
            Open_File_Dialog = New OpenFileDialog
            ' Valid records whether the export folder was used; if not, the dialog starts in the
            ' RDFs folder beside the startup folder.
            Valid = 0
            If Export_Path_Option = -1 Then                                         ' if an export folder is setup use that path
                If Len(Export_Default_Path) > 0 Then
                    Valid = -1
                    Open_File_Dialog.InitialDirectory = Export_Default_Path
                End If
            End If
            If Valid = 0 Then
                Open_File_Dialog.InitialDirectory = System.Windows.Forms.Application.StartupPath & "\..\RDFs"
            End If
            Open_File_Dialog.Filter = "Report Document Files(*.rdf)|*.rdf"
            ' The dialog result is not checked; a cancelled dialog leaves FileName empty, so the
            ' Length test below skips loading.
            Open_File_Dialog.ShowDialog()
            CursorBusy()
            Try
                If No_printer_installed = -1 Then
                    Viewer1.Document.Printer.PrinterName = ""                   ' this removed the ability to saves a printer name within a report
                End If
            Catch ex2 As Exception
            End Try
            System.Windows.Forms.Application.DoEvents()
            If Open_File_Dialog.FileName.Length <> 0 Then
                ToolStrip_People_Amount_label.Text = ""
                Viewer1.LoadDocument(Open_File_Dialog.FileName)
            End If
            CursorFree()
            ' E-mail and SMS are turned off for loaded files, but Turn_icons_on below enables them
            ' again when the document has pages.
            T_email.Enabled = False
            T_sms.Enabled = False
            If Viewer1.Document.Pages.Count > 0 Then                                'if result of processing has a printable pages then turn printing icons back on
                Turn_icons_on()
            End If
        Catch ex As Exception
            If InStr(ex.Message, "OutOfMemory") > 0 Then
                MsgBox("Unable to load in the report as Pastoral Care has hit a memory limit stopping this function" & _
                        "To reset the memory used by Pastoral Care exit the program and restart it again", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                ErrMessage = ""
                err("Report Viewer Load Report", ex, ErrMessage, 0)
            End If
        End Try

    End Sub


    Private Sub T_Cancel_Click(sender As Object, e As EventArgs) Handles T_Cancel.Click
        ' Late-bound cancel on the running report; Close is enabled so the form can be shut
        ' afterwards.
        Report_Viewer2.cancel()
        T_Cancel.Enabled = False
        T_Close.Enabled = True
        MsgBox("The Report has been canceled", MsgBoxStyle.Information, Pc)
    End Sub

    Private Sub T_Export_Click(sender As Object, e As EventArgs) Handles T_Export.Click
        ' pass2 is cleared before the modal export dialog opens, so any value it returns starts
        ' from 0.
        pass2 = 0
        Dim dialog2 = New Report_Export
        dialog2.ShowDialog(Me)          'this loads as a dialogue window and freezes background window
    End Sub

    Private Sub T_Directory_Click(sender As Object, e As EventArgs) Handles T_Directory.Click
        Dim ErrMessage As String
        Try
            pass2 = 0
            Dim dialog2 = New Directory_Export
            dialog2.ShowDialog(Me)
            ' pass1 = -1 after the dialog is taken as success, and the document Directory_Setup &
            ' PassA & .rdf then replaces the viewer's document if that file exists.
            If pass1 = -1 Then
                If System.IO.File.Exists(Directory_Setup & PassA & ".rdf") Then
                    Viewer1.LoadDocument(Directory_Setup & PassA & ".rdf")
                End If
            End If
        Catch ex As Exception
            ErrMessage = ""
            err("Report Viewer Load Directory Report", ex, ErrMessage, 0)
        End Try
    End Sub

    Private Sub T_email_Click(sender As Object, e As EventArgs) Handles T_email.Click
        Try
            ' A Secure_Test result above 0 stops the action before anything is exported.
            If Secure_Test(30) > 0 Then
                Exit Sub
            End If
            CursorBusy()
            If System.IO.File.Exists(local_Data_Saving_Folder & "Temp_Email_Report.pdf") Then
                System.IO.File.Delete(local_Data_Saving_Folder & "Temp_Email_Report.pdf")       'This delete is for editions before C13 where did not save to the computer folder
            End If
            Dim pdfExport2 As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
            ' The whole document is exported to a fixed PDF path in local_Data_Saving_Folder
            ' before the e-mail dialog opens.
            pdfExport2.Export(Viewer1.Document, local_Data_Saving_Folder & "Temp_Email_Report.pdf")
            Email_Output_Format.ShowDialog()
        Catch ex As Exception
            err("Report Viewer Email", ex, "", 0)
        End Try
    End Sub

    Private Sub T_sms_Click(sender As Object, e As EventArgs) Handles T_sms.Click
        Try
            If Secure_Test(45) > 0 Then
                Exit Sub
            End If
            ' pass1 = 1 is set before the SMS format dialog. A pass2 of 2 from it ends here; any
            ' other pass2 is copied to pass1 and, with PassA and Sms_Mode = 7, is handed to the
            ' flexible SMS dialog.
            pass1 = 1
            SMS_Output_Format.ShowDialog()
            If pass2 = 2 Then                  'SMS_Flexi_load
                Exit Sub
            End If
            pass1 = pass2
            PassA = "Report Viewer SMS"
            Sms_Mode = 7
            B_Flexible_Sms_Control.ShowDialog()
        Catch ex As Exception
            err("Report Viewer Email", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_preview_Click(sender As Object, e As EventArgs) Handles ToolStripButton_preview.Click
        Dim ErrMessage As String
        Dim Full_path_to_preview As String
        Try
            CursorBusy()
            Full_path_to_preview = ""
            ' Custom reports use one extension per Custom_Report_type from 1 to 6; standard
            ' reports use .Rjg with Actual_Report_To_Save, or Selected_report_To_run when that is
            ' 0.
            If Custom_Report_type > 0 Then
                Select Case Custom_Report_type
                    Case 1
                        Full_path_to_preview = Preview_Path_User & Custom_Report_to_run & ".CDr"
                    Case 2
                        Full_path_to_preview = Preview_Path_User & Custom_Report_to_run & ".CDx"
                    Case 3
                        Full_path_to_preview = Preview_Path_User & Custom_Report_to_run & ".CRp"
                    Case 4
                        Full_path_to_preview = Preview_Path_User & Custom_Report_to_run & ".CRx"
                    Case 5
                        Full_path_to_preview = Preview_Path_User & Custom_Report_to_run & ".CLt"
                    Case 6
                        Full_path_to_preview = Preview_Path_User & Custom_Report_to_run & ".CFp"
                End Select
            Else
                If Actual_Report_To_Save = 0 Then
                    Full_path_to_preview = Preview_Path_User & Selected_report_To_run & ".Rjg"
                Else
                    Full_path_to_preview = Preview_Path_User & Actual_Report_To_Save & ".Rjg"
                End If
            End If
            ' The old preview is removed so the new image replaces it.
            If System.IO.File.Exists(Full_path_to_preview) Then
                System.IO.File.Delete(Full_path_to_preview)
            End If
            Try
                ' Units are switched to pixels so the page Width and Height used for the bitmap
                ' size and the drawing rectangle are pixel counts.
                Viewer1.Document.Pages(0).Units = Document.Section.Units.Pixels            'make scale working in pixels
                Dim image_to_save As New Bitmap(CInt(Viewer1.Document.Pages.Item(0).Width), CInt(Viewer1.Document.Pages.Item(0).Height))
                Dim g As Graphics = Graphics.FromImage(image_to_save)
                ' A new Bitmap starts transparent, and JPEG has no transparency, so the white fill
                ' keeps undrawn areas white instead of black.
                g.FillRectangle(New SolidBrush(Color.White), 0, 0, image_to_save.Width, image_to_save.Height)
                Viewer1.Document.Pages.Item(0).Draw(g, New RectangleF(0, 0, Viewer1.Document.Pages(0).Width, Viewer1.Document.Pages(0).Height))   'it only draws the first page
                Using target As IO.Stream = IO.File.Create(Full_path_to_preview) ' through a stream: GDI+ would take the path's backslashes literally here
                    ' The file holds JPEG data even though its extension is .Rjg.
                    image_to_save.Save(target, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                Report_Preview_Activated = -1                   ' resets the routine to load the new preview
                If Network = 0 Then
                    MsgBox("A Preview of this report has been saved" & Carriage_R_D _
                    & "Previews are viewed from the report tree where this report was activated from.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("A Preview of this report has been saved" & Carriage_R_D _
                    & "Previews are viewed from the report tree where this report was activated from" & Carriage_R_D _
                    & "Preview reports are saved on the local computer so that workstation can have a different set of Previews saved.", MsgBoxStyle.Information, Pc)
                End If

            Catch ex2 As Exception

            End Try
            ' Any failure while drawing or writing the image is swallowed by the inner Try, so no
            ' message appears and the cursor is still freed here.
            CursorFree()
        Catch ex As Exception
            CursorFree()
            ErrMessage = ""
            err("Report Viewer Preview", ex, ErrMessage, 0)
        End Try
    End Sub

    Private Sub Toolstrip_Print_Report_Click(sender As Object, e As EventArgs) Handles Toolstrip_Print_Report.Click
        Dim Reply As Boolean
        Dim ErrMessage As String
        Try
            CursorBusy()
            Viewer1.Document.Printer.DocumentName = "Pastoral Care Document"                                'this adds to the spool list so it can be renamed
            ' PageScaling.None prints pages at their own size; the booklet and multi-page handlers
            ' set other scaling.
            Viewer1.Document.PrintOptions.PageScaling = Extensibility.Printing.PageScaling.None
            If System.IO.File.Exists(local_setting_path & "Preview_Printer_Select.Dat") Then                'this allows for the manual selection of printer to print to rather than using the default
                CursorBusy()
                Manual_Printer_Select.ShowDialog()
                ' pass1 = -1 means the printer choice was cancelled, so nothing prints.
                If pass1 = -1 Then
                    Exit Sub
                End If
                Viewer1.Print(False, False, False)                              ' this line prints a report if a printer is manually selected
            Else
                Viewer1.Print(True, False, False)                                ' this line prints a report if a printer is not manually selected 
            End If
            ' History is saved only after Print returns without an exception; Save_Roster_history
            ' itself checks Roster_Print_Active.
            Save_Roster_history()
            CursorFree()
        Catch ex As Exception
            ' A missing printer is recognised by text in the exception message.
            If InStr(ex.Message, "No printer") > 0 Then                             'if no printer is detected it will report that instead of the normal error message
                MsgBox("Currently No Printers are installed to print this report", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ErrMessage = ""
            err("Report Viewer Printing", ex, ErrMessage, 0)
        End Try
    End Sub

    Private Sub Toolstrip_Print_Booklet_Click(sender As Object, e As EventArgs) Handles Toolstrip_Print_Booklet.Click
        Dim Reply As Boolean
        Dim ErrMessage As String
        Try
            ' Same flow as Toolstrip_Print_Report_Click, apart from the duplex setting and the
            ' scaling mode.
            CursorBusy()
            If Viewer1.Document.Printer.PrinterSettings.CanDuplex Then
                Viewer1.Document.Printer.PrinterSettings.Duplex = Printing.Duplex.Horizontal       'sets to horizontal printing if duplex supported
            End If
            Viewer1.Document.Printer.DocumentName = "Pastoral Care Document"                                'this adds to the spool list so it can be renamed
            Viewer1.Document.PrintOptions.PageScaling = Extensibility.Printing.PageScaling.AutoRotate_YCentered
            If System.IO.File.Exists(local_setting_path & "Preview_Printer_Select.Dat") Then                'this allows for the manual selection of printer to print to rather than using the default
                CursorBusy()
                Manual_Printer_Select.ShowDialog()
                If pass1 = -1 Then
                    Exit Sub
                End If
                Viewer1.Print(False, False, False)                              ' this line prints a report if a printer is manually selected
            Else
                Viewer1.Print(True, False, False)                                ' this line prints a report if a printer is not manually selected 
            End If
            ' As with the normal print, roster history follows only a print that raised no
            ' exception.
            Save_Roster_history()
            CursorFree()
        Catch ex As Exception
            If InStr(ex.Message, "No printer") > 0 Then                             'if no printer is detected it will report that instead of the normal error message
                MsgBox("Currently No Printers are installed to print this report", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ErrMessage = ""
            err("Report Viewer Printing", ex, ErrMessage, 0)
        End Try

    End Sub

    Private Sub MultiplePagesPerSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MultiplePagesPerSheetToolStripMenuItem.Click
        Dim Reply As Boolean

        Dim ErrMessage As String
        Try
            ' quantity_per_page returns the pages-per-sheet count in pass1, or -1 to cancel; the
            ' count is used at once because Manual_Printer_Select reuses pass1 below.
            quantity_per_page.ShowDialog()
            If pass1 = -1 Then
                Exit Sub
            End If
            CursorBusy()
            Viewer1.Document.Printer.DocumentName = "Pastoral Care Document"                                'this adds to the spool list so it can be renamed
            Viewer1.Document.PrintOptions.PagesPerSheet = pass1
            Viewer1.Document.PrintOptions.PageScaling = Extensibility.Printing.PageScaling.AutoScale
            ' Errors inside this inner Try, printing included, are swallowed, so the outer
            ' no-printer message only covers the steps before it.
            Try
                If System.IO.File.Exists(local_setting_path & "Preview_Printer_Select.Dat") Then                'this allows for the manual selection of printer to print to rather than using the default
                    CursorBusy()
                    Manual_Printer_Select.ShowDialog()
                    If pass1 = -1 Then
                        Exit Sub
                    End If
                    Viewer1.Print(False, False, False)                              ' this line prints a report if a printer is manually selected
                Else
                    Viewer1.Print(True, False, False)                                ' this line prints a report if a printer is not manually selected 
                End If
                Save_Roster_history()
            Catch ex2 As Exception

            End Try
            CursorFree()
        Catch ex As Exception
            If InStr(ex.Message, "No printer") > 0 Then                             'if no printer is detected it will report that instead of the normal error message
                MsgBox("Currently No Printers are installed to print this report", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ErrMessage = ""
            err("Report Viewer Printing", ex, ErrMessage, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The drop-down button has no action of its own; printing runs from its menu items.
    ''' </summary>
    Private Sub Toolstrip_drop_down_print_Click(sender As Object, e As EventArgs) Handles Toolstrip_drop_down_print.Click
    End Sub

    Private Sub Viewer1_DoubleClick(sender As Object, e As EventArgs) Handles Viewer1.DoubleClick

    End Sub

    Private Sub Viewer1_Load(sender As Object, e As EventArgs) Handles Viewer1.Load

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ProgressBar2_Click(sender As Object, e As EventArgs) Handles ProgressBar2.Click

    End Sub
End Class
