''' <summary>
''' Lets the user pick a stocktake date (a new one or an existing one), edit or delete existing
''' dates, and choose filters on category, status, location, added date and acquisition date.
''' Btn_Load_Click turns those choices into shared values: pass2 holds the date id, PassB the date
''' text, pass3 and pass4 display flags, and PassA a WHERE clause. It then closes this form and
''' opens Asset_Stocktake as a dialog, while Cancel sets pass1 to -1 instead. The tag-or-serial
''' display choice is kept between runs by whether a marker file exists in local_setting_path. The
''' loaded and unloading flags stop the radio handlers from rewriting that file during setup or
''' while the form closes.
''' </summary>
Public Class Asset_StockTake_Load
    ''' <summary>
    ''' Starts at 0 and is set to -1 by the Shown handler. While it is 0, the radio handlers ignore
    ''' changes, so Load can set O_Serial or O_Tag without touching the marker file. Once it is -1,
    ''' a later Load event skips rebuilding.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 by FormClosing and back to 0 by Shown, so radio changes raised while the form
    ''' closes are never saved as the display choice.
    ''' </summary>
    Dim unloading As Integer
    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        unloading = -1
    End Sub

    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Auto scaling mode is set before the designer controls are created, and the rescale is
    ''' applied only after InitializeComponent has built them.
    ''' </summary>
    Public Sub New()

        ' Scaling
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Scaling
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Load_Borrow_Return_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim err_text As String
        Try
            ' After the first Shown, loaded is -1, so a reused instance keeps its existing lists
            ' and checks instead of reloading them.
            If loaded = -1 Then Exit Sub

            Common_Scaling.Change_To_Arial_10_Font(Category)

            Common_Scaling.Change_To_Arial_10_Font(Status)

            Common_Scaling.Change_To_Arial_10_Font(Asset_location)


            'help
            Help_Setup.LoadHelp(Me)

            ' The lists are cleared before refilling, so a fresh load never shows an entry twice.
            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()

            OpenSV("Qry_Asset_Category_List")
            ' MaxRowSV is used as the last row index, so the loop reads rows 0 through MaxRowSV
            ' inclusive; a value of -1 makes it run zero times.
            For loopCounter = 0 To Startup_Shutdown.MaxRowSV
                ' ListBuild stores the visible text together with its id, and ListItemD reads that
                ' id back later when the WHERE clause is built.
                ListBuild(Category, ViewSV("Category", loopCounter), ViewSV("Category_id", loopCounter))
            Next

            OpenSV("Qry_Asset_Status_List")
            For loopCounter = 0 To Startup_Shutdown.MaxRowSV
                ListBuild(Status, ViewSV("Status", loopCounter), ViewSV("Status_id", loopCounter))
            Next

            OpenSV("Qry_Asset_Location_List")
            For loopCounter = 0 To Startup_Shutdown.MaxRowSV
                ListBuild(Asset_location, ViewSV("Location", loopCounter), ViewSV("Location_id", loopCounter))
            Next

            ' Checking View_Record raises its CheckedChanged handler when the value actually
            ' changes, which fills Old_Record from the database; the count test below depends on
            ' that fill having run.
            View_Record.Checked = True
            If Old_Record.Items.Count = 0 Then
                Add_Record.Checked = True
            End If

            ' The marker file's presence means tag display and its absence means serial display.
            ' Because loaded is still 0 here, the radio handlers return without writing or
            ' deleting the file.
            If System.IO.File.Exists(local_setting_path & "Asset_Tag_Display.dat") = False Then
                O_Serial.Checked = True
            Else
                O_Tag.Checked = True
            End If

        Catch ex As Exception
            err_text = ""
            err("Asset Stocktake filters load", ex, err_text, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Both branches must set pass2 (the stocktake date id) and PassB (its text) before the filter
    ''' clauses are built. Any early Exit Sub leaves this form open with nothing passed on.
    ''' </summary>
    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Dim pass1a As String
        Dim pass1b As String
        Dim inCounter As Integer
        Dim unique_id As Integer

        Dim Category_List As String
        Dim Status_List As String
        Dim Location_List As String
        Dim any_items As Integer
        Dim To_date As String
        Dim From_Date As String
        Dim err_text As String

        Dim add_date_list As String
        Dim Acquisition_Date_List As String
        Dim Stock_take_list As String

        Try
            ' check that a date was chosen

            If Add_Record.Checked = True Then
                ' pass1a is the short date text stored in the table, and pass1b is the same date
                ' in database format for the #...# literal in the duplicate query.
                Cloud_Global_Date = Convert_Date_For_Cloud(add_date.Value)
                pass1a = Date_Short_Time(add_date.Value)
                pass1b = DB_Date_Format(pass1a)
                PassB = pass1a
                ' check that this date is not already used
                OpenSE("SELECT * FROM [tbl_asset_Stock_Date] WHERE [stock_date] = #" & pass1b & "#;")
                ' MaxRowSE above -1 means at least one row already has this date, so a second
                ' stocktake with the same date is refused.
                If MaxRowSE > -1 Then
                    inCounter = MsgBox("This date has already been used. Please enter another date or choose the View / Alter option to edit an existing date.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                ' lets add the record

                If get_unique_id(unique_id, 85) = -1 Then


                    ' Reached only when get_unique_id returned -1; any other result leaves without
                    ' adding a row. The new row goes into the same SE result set that the
                    ' duplicate check just opened empty.
                    AddRowSE()

                    RowDataSE("stock_date_Id", unique_id)
                    RowDataSE("Stock_date", pass1a)

                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex As Exception
                        ' Rethrowing sends a failed save to the outer Catch, so it is reported
                        ' through err and the stocktake dialog is never opened.
                        Throw
                    End Try
                    pass2 = unique_id

                Else
                    Exit Sub
                End If

            Else

                ' selected a stocktake date
                If Old_Record.SelectedIndex = -1 Then
                    MsgBox("Please select a previous stocktake date to load first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If


                ' An existing date supplies its id from the list item and its text from the list
                ' description; the cloud date is derived from that text.
                pass2 = ListItemD(Old_Record, Old_Record.SelectedIndex)
                PassB = (ListDesc(Old_Record, Old_Record.SelectedIndex))
                Cloud_Global_Date = Convert_Date_For_Cloud(PassB)

            End If


            ' pass3 is -1 for serial display and 0 for tag display; pass4 is -1 when all assets
            ' are chosen and 0 otherwise.
            If O_Serial.Checked = True Then
                pass3 = -1
            Else
                pass3 = 0
            End If

            If O_All_Assets.Checked = True Then
                pass4 = -1
            Else
                pass4 = 0
            End If

            ' create WHERE clause
            Category_List = ""
            ' Checked items are joined with OR inside one parenthesis. For example, checked ids 3
            ' and 7 give ([category_id]=3 OR [Category_id]=7). any_items marks that the bracket
            ' was opened, and it is reset to 0 after closing so the next list starts fresh. With
            ' nothing checked, the clause stays empty and adds no filter.
            For inCounter = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(inCounter) Then
                    If Len(Category_List) = 0 Then
                        Category_List = Category_List & "([category_id]=" & ListItemD(Category, inCounter)
                        any_items = -1
                    Else
                        Category_List = Category_List & " OR [Category_id]=" & ListItemD(Category, inCounter)
                    End If
                End If
            Next inCounter
            If any_items = -1 Then
                Category_List = Category_List & ")"
                any_items = 0
            End If

            ' add_date_list carries the category clause into the AND-joining step below, because
            ' Category_List is reused as the builder for the status and location clauses.
            add_date_list = Category_List

            Category_List = ""
            For inCounter = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(inCounter) Then
                    If Len(Category_List) = 0 Then
                        Category_List = Category_List & "([status_id]=" & ListItemD(Status, inCounter)
                        any_items = -1
                    Else
                        Category_List = Category_List & " OR [status_id]=" & ListItemD(Status, inCounter)
                    End If
                End If
            Next inCounter
            If any_items = -1 Then
                Category_List = Category_List & ")"
                any_items = 0
            End If
            Status_List = Category_List

            Category_List = ""
            For inCounter = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(inCounter) Then
                    If Len(Category_List) = 0 Then
                        Category_List = Category_List & "([location_id]=" & ListItemD(Asset_location, inCounter)
                        any_items = -1
                    Else
                        Category_List = Category_List & " OR [location_id]=" & ListItemD(Asset_location, inCounter)
                    End If
                End If
            Next inCounter
            If any_items = -1 Then
                Category_List = Category_List & ")"
                any_items = 0
            End If
            Location_List = Category_List
            ' PassA is rebuilt from empty, and each non-empty clause is appended with AND. For
            ' example, categories and locations checked but no status gives (category clause) AND
            ' (location clause).
            PassA = ""
            If Len(add_date_list) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & add_date_list
                Else
                    PassA = add_date_list
                End If
            End If
            If Len(Status_List) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Status_List
                Else
                    PassA = Status_List
                End If
            End If
            If Len(Location_List) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Location_List
                Else
                    PassA = Location_List
                End If
            End If

            'Filter on Added Date
            If Filter_added_date.Checked = True Then
                ' To_date takes the Added_from value and From_Date takes Added_To. Both go through
                ' Fix_actual_Dates before being placed in an inclusive range: Added at or after
                ' the first value and at or before the second.
                To_date = Added_from.Value
                From_Date = Added_To.Value
                Fix_actual_Dates(To_date, From_Date)
                Acquisition_Date_List = "([Added] >=#" & To_date & "# AND [Added] <= #" & From_Date & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Acquisition_Date_List
                Else
                    PassA = Acquisition_Date_List
                End If
            End If

            'Filter on Acquisition Date
            If Filter_Acquisition.Checked = True Then
                ' Works the same way as the added-date range, but the bounds come from the
                ' acquisition pickers and the clause tests the Acquisition column.
                To_date = Acquisition_from.Value
                From_Date = Acquisition_to.Value
                Fix_actual_Dates(To_date, From_Date)
                Acquisition_Date_List = "([Acquisition] >=#" & To_date & "# AND [Acquisition] <= #" & From_Date & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Acquisition_Date_List
                Else
                    PassA = Acquisition_Date_List
                End If
            End If


            'Filter on Stocktake Date
            If Stock_Exclude.Checked = True Then
                ' The stocktake date text is worked out again from whichever mode is active, so
                ' only assets added on or before that date pass this filter.
                If Add_Record.Checked = True Then
                    pass1a = Date_Short_Time(add_date.Value)
                Else
                    pass1a = ListDesc(Old_Record, Old_Record.SelectedIndex)
                End If
                pass1b = DB_Date_Format(pass1a)
                Stock_take_list = "([Added] <=#" & pass1b & "# ) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Stock_take_list
                Else
                    PassA = Stock_take_list
                End If
            End If


            ' pass1 is 0 on this path and -1 on the cancel path. Every pass value is set before
            ' this form closes and Asset_Stocktake opens modally.
            pass1 = 0
            Me.Close()
            Asset_Stocktake.ShowDialog()
        Catch ex As Exception
            err_text = ""
            err("Asset Stocktake filters load2", ex, err_text, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Marks a cancelled load in pass1 and closes without setting any filter values.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Load_Borrow_Return_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
        unloading = 0 ' Process and Cancel close the form: shown again, the radio buttons save the choice again
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Rebuilds Old_Record from the stored stocktake dates, formatting each one with
    ''' Date_Short_Time so its text matches the comparison made in btn_edit_date_Click. The edit,
    ''' delete and list controls are enabled only when at least one date exists, and the first date
    ''' is selected.
    ''' </summary>
    Private Sub View_Record_CheckedChanged(sender As Object, e As EventArgs) Handles View_Record.CheckedChanged
        Dim inCounter As Integer

        Try
            CursorBusy()
            Old_Record.Items.Clear()
            OpenSV("Qry_Asset_Stocktake_Load_dates")
            For inCounter = 0 To MaxRowSV
                ListBuild(Old_Record, Date_Short_Time(ViewSV("Stock_Date", inCounter)), ViewSV("Stock_date_id", inCounter))
            Next inCounter
            CursorFree()
            If Old_Record.Items.Count > 0 Then
                Old_Record.SelectedIndex = 0
                btn_Delete.Enabled = True
                Old_Record.Enabled = True
                btn_edit_date.Enabled = True
            Else
                btn_Delete.Enabled = False
                Old_Record.Enabled = False
                btn_edit_date.Enabled = False
            End If
            add_date.Enabled = False
        Catch ex As Exception
            err("StockTake View Record Option", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' The selected date text goes to Common_Edit_Date through PassA, and the new date is read back
    ''' from PassA afterwards. A pass1 value of -1 from that dialog means nothing is changed.
    ''' </summary>
    Private Sub btn_edit_date_Click(sender As Object, e As EventArgs) Handles btn_edit_date.Click
        Dim inCounter As Integer
        Dim Cloud_old_date As String
        Dim cloud_new_date As String

        If Old_Record.Items.Count = 0 Then
            MsgBox("Unable to load any StockTake dates as none exist", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If Old_Record.SelectedIndex = -1 Then
            MsgBox("Please select which StockTake date that you wish to edit", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        PassA = Old_Record.SelectedItem.ToString
        Cloud_old_date = PassA
        Common_Edit_Date.ShowDialog()
        If pass1 <> -1 Then
            cloud_new_date = Date_Short_Time(PassA)
            ' The new date is compared with every listed date text, so two stocktakes can never
            ' share a date after an edit.
            For inCounter = 0 To Old_Record.Items.Count - 1
                If ListDesc(Old_Record, inCounter) = cloud_new_date Then
                    inCounter = MsgBox("Unable to change to this date as it already exists, please choose a date which has not been used yet.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next inCounter

            ' The row is found by the selected item's id, and its first row gets the new date.
            OpenSE("SELECT * FROM [tbl_Asset_Stock_Date] WHERE [stock_date_id] = " & ListItemD(Old_Record, Old_Record.SelectedIndex) & " ;")
            If MaxRowSE > -1 Then
                EditSE("Stock_Date", 0, cloud_new_date)
                Try
                    SaveSE()
                Catch ex As Exception
                    err("StockTake Edit Date", ex, "", 0)
                    Exit Sub
                End Try
                ' The cloud message is sent only after a successful save and joins a leading code
                ' with the old and new dates, both converted for the cloud.
                If Cloud_Active = -1 Then
                    Cloud_Data = "8☺" & Convert_Date_For_Cloud(Cloud_old_date) & "☺" & Convert_Date_For_Cloud(cloud_new_date)
                    Create_Cloud_Asset(Cloud_Data)
                End If
            End If
            ' Reloading the list shows the edited date and reapplies the first-item selection and
            ' button states.
            View_Record_CheckedChanged(sender, Dummy)
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected stocktake date after a Yes/No confirmation, sends the matching cloud
    ''' message, and removes the entry from the list.
    ''' </summary>
    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Dim A As String
        Dim inCounter As Integer
        Dim Good_date As String
        Dim File_name As String
        Dim display_string As String


        Try
            ' check that a date has been chosen
            If Old_Record.SelectedIndex = -1 Then
                MsgBox("Please choose a StockTake Date to delete", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            display_string = "Please note all records attached to this date will be deleted if you continue." & Carriage_R_D _
                             & "Do you wish to continue?"
            inCounter = MsgBox(display_string, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            If inCounter = MsgBoxResult.No Then Exit Sub

            A = ListDesc(Old_Record, -1)
            Good_date = Date_Short_Time(A)
            File_name = DB_Date_Format(Good_date)
            File_name = File_name.Replace("/", "_")

            ' The row is matched by the selected item's id, and only the first matching row is
            ' deleted.
            OpenSE("SELECT * FROM [tbl_Asset_Stock_Date] WHERE [stock_date_id]=" & ListItemD(Old_Record, Old_Record.SelectedIndex) & ";")
            If MaxRowSE > -1 Then
                DeleteRowSE(0)
            End If
            Try
                ' A failed save is rethrown to the outer Catch, so the cloud message is not sent
                ' and the list entry stays.
                SaveSE()
            Catch ex As Exception
                Throw
            End Try
            If Cloud_Active = -1 Then
                Cloud_Data = "9☺" & Convert_Date_For_Cloud(ListDesc(Old_Record, -1)) & "☺" & ""
                Create_Cloud_Asset(Cloud_Data)
            End If
            ' Both buttons stay disabled until View_Record_CheckedChanged refreshes the list and
            ' enables them again.
            btn_Delete.Enabled = False
            btn_edit_date.Enabled = False
            Old_Record.Items.RemoveAt(Old_Record.SelectedIndex)
        Catch ex As Exception
            err("Delete Stocktake Date", ex, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' Add mode empties and locks the existing-date list, so Btn_Load_Click can only take the
    ''' add_date value.
    ''' </summary>
    Private Sub Add_Record_CheckedChanged(sender As Object, e As EventArgs) Handles Add_Record.CheckedChanged
        btn_Delete.Enabled = False
        btn_edit_date.Enabled = False
        Old_Record.Enabled = False
        add_date.Enabled = True
        Old_Record.Items.Clear()
    End Sub

    Private Sub Old_Record_DoubleClick(sender As Object, e As EventArgs) Handles Old_Record.DoubleClick
        ' A double-click runs exactly the same load as the Load button, including its selection
        ' check.
        Btn_Load_Click(sender, Dummy)
    End Sub

    Private Sub Old_Record_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Old_Record.SelectedIndexChanged

    End Sub

    Private Sub Filter_added_date_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_added_date.CheckedChanged
        If Filter_added_date.Checked = True Then
            ' The date pickers inside the panel can only be used while this filter is checked,
            ' which matches the Checked test in Btn_Load_Click.
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Acquisition_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Acquisition.CheckedChanged
        If Filter_Acquisition.Checked = True Then
            Acquisition_Panel.Enabled = True
        Else
            Acquisition_Panel.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Deleting the marker file saves serial display as the choice. The code returns early before
    ''' the first Shown, while closing, or when O_Tag is still checked, and file errors are skipped
    ''' by On Error Resume Next.
    ''' </summary>
    Private Sub O_Serial_CheckedChanged(sender As Object, e As EventArgs) Handles O_Serial.CheckedChanged
        'tag 309
        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub
        If O_Tag.Checked = True Then Exit Sub
        On Error Resume Next
        If System.IO.File.Exists(local_setting_path & "Asset_Tag_Display.dat") Then
            System.IO.File.Delete(local_setting_path & "Asset_Tag_Display.dat")
        End If
    End Sub

    Private Sub O_Tag_CheckedChanged(sender As Object, e As EventArgs) Handles O_Tag.CheckedChanged
        'tag 309
        Dim outfile As System.IO.StreamWriter
        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub
        If O_Serial.Checked = True Then Exit Sub
        On Error Resume Next
        ' Creating the file saves tag display as the choice; Load only tests that the file exists,
        ' so the timestamp written inside it is never read there.
        outfile = New System.IO.StreamWriter(local_setting_path & "Asset_Tag_Display.dat")
        outfile.WriteLine(Now)
        outfile.Close()
        outfile.Dispose()
    End Sub
End Class
