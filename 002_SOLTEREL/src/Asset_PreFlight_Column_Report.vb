''' <summary>
''' Gathers the settings for an asset preflight column report in a modal dialog and returns them to
''' the caller through shared globals. Load fills three checked lists (category, status, location)
''' from queries and fills five column combos with the same field choices. Shown reads PASS1 to
''' decide whether three, four or five columns are visible. Process checks that a column is chosen
''' and writes the field ids to PASS3 through PASS7. It also builds a bracketed AND/OR filter string
''' in PassA from the checked lists and ticked date ranges, and puts the upper-cased search texts in
''' PassB through PassE. When the form closes, PASS1 holds 0 to run the report or -1 to cancel, and
''' the optional pre-tag dialog can stop a run by returning -1 in PASS1.
''' </summary>
Public Class Asset_PreFlight_Column_Report
    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub
    ''' <summary>
    ''' Every key pressed on the form is handed to the help helper with the form's Tag, the same Tag
    ''' the help button passes.
    ''' </summary>
    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Call HELP_SETUP.Loadhelpkey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Shown sets this to -1 and nothing sets it back, so it marks that the form has been displayed
    ''' once; Load checks it to avoid clearing and refilling the lists.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' The number of report columns offered, copied from PASS1 in Shown: 1 shows Column1 to
    ''' Column3, 2 adds Column4, and 3 adds Column5. Process uses it to decide which columns must
    ''' not all be blank.
    ''' </summary>
    Dim Current_mode As Integer

    ''' <summary>
    ''' Scaling setup runs on both sides of InitializeComponent: one call before the controls are
    ''' created and one after they exist.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Fills every selection control. Errors are caught and reported with the step name, so a
    ''' failed query leaves the form open with whatever lists were already built.
    ''' </summary>
    Private Sub Load_Borrow_Return_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try


            ' After the first showing, a repeated Load leaves the lists, ticks and column choices
            ' exactly as the user left them, matching the cancel path that keeps this form for the
            ' next showing.
            If loaded = -1 Then
                Exit Sub
            End If

            'check font
            Call Common_Scaling.Change_To_Arial_10_Font(Category)
            Call Common_Scaling.Change_To_Arial_10_Font(Status)
            Call Common_Scaling.Change_To_Arial_10_Font(Asset_location)


            Call HELP_SETUP.LoadHelp(Me)
            ' The lists are cleared before refilling so that a second build cannot add duplicate
            ' entries.
            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()

            ' Each query result is read row by row from 0 to MaxRowsv, and each item is added with
            ' its display text and its id as item data. Process reads that id back with ListItemD
            ' when it builds the filter.
            Call opensv("Qry_Asset_Category_List")
            For X = 0 To MaxRowsv
                Call CommonClass.ListBuild(Category, Viewsv("Category", X), Viewsv("Category_id", X))
            Next

            Call opensv("Qry_Asset_Status_List")
            For X = 0 To MaxRowsv
                Call CommonClass.ListBuild(Status, Viewsv("Status", X), Viewsv("Status_id", X))
            Next

            Call opensv("Qry_Asset_Location_List")
            For X = 0 To MaxRowsv
                Call CommonClass.ListBuild(Asset_location, Viewsv("Location", X), Viewsv("Location_id", X))
            Next

            ' Every column combo gets the same items in the same order. Index 0 is always "Blank
            ' Field" with value -1, which the SelectedIndexChanged handlers rely on. The other
            ' items carry field ids 1 to 11, which Process passes on; for example, "Value" gives
            ' 7.
            Call Common_Combobox.ComboBuild(Column1, "Blank Field", -1)
            Call Common_Combobox.ComboBuild(Column1, "Category", 1)
            Call Common_Combobox.ComboBuild(Column1, "Status", 2)
            Call Common_Combobox.ComboBuild(Column1, "Location", 3)
            Call Common_Combobox.ComboBuild(Column1, "Used By", 4)
            Call Common_Combobox.ComboBuild(Column1, "Serial #", 5)
            Call Common_Combobox.ComboBuild(Column1, "Asset Tag", 6)
            Call Common_Combobox.ComboBuild(Column1, "Value", 7)
            Call Common_Combobox.ComboBuild(Column1, "Added Date", 8)
            Call Common_Combobox.ComboBuild(Column1, "Acquisition Date", 9)
            Call Common_Combobox.ComboBuild(Column1, "Warranty Expiry", 10)
            Call Common_Combobox.ComboBuild(Column1, "Next Compliance", 11)

            Call Common_Combobox.ComboBuild(Column2, "Blank Field", -1)
            Call Common_Combobox.ComboBuild(Column2, "Category", 1)
            Call Common_Combobox.ComboBuild(Column2, "Status", 2)
            Call Common_Combobox.ComboBuild(Column2, "Location", 3)
            Call Common_Combobox.ComboBuild(Column2, "Used By", 4)
            Call Common_Combobox.ComboBuild(Column2, "Serial #", 5)
            Call Common_Combobox.ComboBuild(Column2, "Asset Tag", 6)
            Call Common_Combobox.ComboBuild(Column2, "Value", 7)
            Call Common_Combobox.ComboBuild(Column2, "Added Date", 8)
            Call Common_Combobox.ComboBuild(Column2, "Acquisition Date", 9)
            Call Common_Combobox.ComboBuild(Column2, "Warranty Expiry", 10)
            Call Common_Combobox.ComboBuild(Column2, "Next Compliance", 11)

            Call Common_Combobox.ComboBuild(Column3, "Blank Field", -1)
            Call Common_Combobox.ComboBuild(Column3, "Category", 1)
            Call Common_Combobox.ComboBuild(Column3, "Status", 2)
            Call Common_Combobox.ComboBuild(Column3, "Location", 3)
            Call Common_Combobox.ComboBuild(Column3, "Used By", 4)
            Call Common_Combobox.ComboBuild(Column3, "Serial #", 5)
            Call Common_Combobox.ComboBuild(Column3, "Asset Tag", 6)
            Call Common_Combobox.ComboBuild(Column3, "Value", 7)
            Call Common_Combobox.ComboBuild(Column3, "Added Date", 8)
            Call Common_Combobox.ComboBuild(Column3, "Acquisition Date", 9)
            Call Common_Combobox.ComboBuild(Column3, "Warranty Expiry", 10)
            Call Common_Combobox.ComboBuild(Column3, "Next Compliance", 11)

            Call Common_Combobox.ComboBuild(Column4, "Blank Field", -1)
            Call Common_Combobox.ComboBuild(Column4, "Category", 1)
            Call Common_Combobox.ComboBuild(Column4, "Status", 2)
            Call Common_Combobox.ComboBuild(Column4, "Location", 3)
            Call Common_Combobox.ComboBuild(Column4, "Used By", 4)
            Call Common_Combobox.ComboBuild(Column4, "Serial #", 5)
            Call Common_Combobox.ComboBuild(Column4, "Asset Tag", 6)
            Call Common_Combobox.ComboBuild(Column4, "Value", 7)
            Call Common_Combobox.ComboBuild(Column4, "Added Date", 8)
            Call Common_Combobox.ComboBuild(Column4, "Acquisition Date", 9)
            Call Common_Combobox.ComboBuild(Column4, "Warranty Expiry", 10)
            Call Common_Combobox.ComboBuild(Column4, "Next Compliance", 11)

            Call Common_Combobox.ComboBuild(Column5, "Blank Field", -1)
            Call Common_Combobox.ComboBuild(Column5, "Category", 1)
            Call Common_Combobox.ComboBuild(Column5, "Status", 2)
            Call Common_Combobox.ComboBuild(Column5, "Location", 3)
            Call Common_Combobox.ComboBuild(Column5, "Used By", 4)
            Call Common_Combobox.ComboBuild(Column5, "Serial #", 5)
            Call Common_Combobox.ComboBuild(Column5, "Asset Tag", 6)
            Call Common_Combobox.ComboBuild(Column5, "Value", 7)
            Call Common_Combobox.ComboBuild(Column5, "Added Date", 8)
            Call Common_Combobox.ComboBuild(Column5, "Acquisition Date", 9)
            Call Common_Combobox.ComboBuild(Column5, "Warranty Expiry", 10)
            Call Common_Combobox.ComboBuild(Column5, "Next Compliance", 11)


        Catch ex As Exception
            Dim TR = ""
            Call Error_Control.err("Load Preflight column filters", ex, TR, 0)
        End Try
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' -1 tells the caller that nothing was chosen. Closing a modal dialog keeps this form and
        ' its choices for the next showing.
        Pass1 = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets up the form for the caller's mode each time this runs. PASS1 is read here, so the
    ''' caller must set it before showing the form.
    ''' </summary>
    Private Sub Load_Borrow_Return_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' PASS17 and Asset_Pre_Tag_Active start at 0 on each showing. Process clears
        ' Asset_Pre_Tag_Active again when pre-tagging is not requested.
        PASS17 = 0
        loaded = -1

        Current_mode = PASS1

        Asset_Pre_Tag_Active = 0


        ' Any value other than 1, 2 or 3 leaves the column visibility as designed. Process then
        ' has no matching case and skips the blank-column check entirely.
        Select Case Current_mode
            Case 1
                Label15.Visible = False
                Column4.Visible = False
                Label16.Visible = False
                Column5.Visible = False
            Case 2
                Label15.Visible = True
                Column4.Visible = True
                Label16.Visible = False
                Column5.Visible = False
            Case 3
                Label15.Visible = True
                Column4.Visible = True
                Label16.Visible = True
                Column5.Visible = True
        End Select

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call HELP_SETUP.LoadhelpButton(Me.Tag)
    End Sub
#Region " Check boxes"
    ''' <summary>
    ''' Each date panel is enabled only while its check box is ticked. Process decides whether to
    ''' use a range from the check box alone, not from the panel state.
    ''' </summary>
    Private Sub Filter_added_date_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_added_date.CheckedChanged
        If Filter_added_date.Checked Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Acquisition_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Acquisition.CheckedChanged
        If Filter_Acquisition.Checked Then
            Acquisition_Panel.Enabled = True
        Else
            Acquisition_Panel.Enabled = False
        End If
    End Sub
    Private Sub Filter_Warranty_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Warranty.CheckedChanged
        If Filter_Warranty.Checked Then
            Warranty_Panel.Enabled = True
        Else
            Warranty_Panel.Enabled = False
        End If
    End Sub
    Private Sub Filter_Compliance_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Compliance.CheckedChanged
        If Filter_Compliance.Checked Then
            Compliance_Panel.Enabled = True
        Else
            Compliance_Panel.Enabled = False
        End If
    End Sub

#End Region

#Region " text boxes"
    ''' <summary>
    ''' Asks for confirmation first; PC is the message box title. It then clears the three checked
    ''' lists, unticks the four date check boxes (their CheckedChanged handlers disable the panels),
    ''' and empties the search boxes. Column choices and the date picker values are kept.
    ''' </summary>
    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles Btn_Reset.Click
        Dim MR As Integer
        MR = MsgBox("Please confirm that you wish to reset all filters", vbQuestion + vbYesNo, PC)
        If MR = vbNo Then
            Exit Sub
        End If

        'reset checklists
        For X = 0 To Status.Items.Count - 1
            Status.SetItemChecked(X, False)
        Next
        Status.SelectedIndex = -1

        For X = 0 To Category.Items.Count - 1
            Category.SetItemChecked(X, False)
        Next
        Category.SelectedIndex = -1

        For X = 0 To Asset_location.Items.Count - 1
            Asset_location.SetItemChecked(X, False)
        Next
        Asset_location.SelectedIndex = -1

        Filter_added_date.Checked = False
        Filter_Acquisition.Checked = False
        Filter_Warranty.Checked = False
        Filter_Compliance.Checked = False

        Asset_Search.Text = ""
        Serial_Search.Text = ""
        Used_By_Search.Text = ""
        Tag_Search.Text = ""


    End Sub

    ''' <summary>
    ''' Validates the column choices, then publishes columns, filters and search texts to the
    ''' globals in that order. The pre-tag dialog runs last and may cancel the run. Errors are
    ''' reported and leave the form open.
    ''' </summary>
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Try
            'check that at least one column has been selected.
            Select Case Current_mode
                Case 1
                    If Column1.SelectedIndex = -1 And Column2.SelectedIndex = -1 And Column3.SelectedIndex = -1 Then
                        MsgBox("Please select at least one column to add a data field to before running the report.", vbInformation, PC)
                        Column1.Focus()
                        Exit Sub
                    End If
                Case 2
                    If Column1.SelectedIndex = -1 And Column2.SelectedIndex = -1 And Column3.SelectedIndex = -1 And Column4.SelectedIndex = -1 Then
                        MsgBox("Please select at least one column to add a data field to before running the report.", vbInformation, PC)
                        Column1.Focus()
                        Exit Sub
                    End If
                Case 3
                    If Column1.SelectedIndex = -1 And Column2.SelectedIndex = -1 And Column3.SelectedIndex = -1 And Column4.SelectedIndex = -1 And Column5.SelectedIndex = -1 Then
                        MsgBox("Please select at least one column to add a data field to before running the report.", vbInformation, PC)
                        Column1.Focus()
                        Exit Sub
                    End If
            End Select

            'place the column information in to the global variables
            If Column1.SelectedIndex = -1 Then
                PASS3 = -1
            Else
                PASS3 = CInt(Common_Combobox.ComboItemD(Column1, Column1.SelectedIndex))
            End If

            If Column2.SelectedIndex = -1 Then
                PASS4 = -1
            Else
                PASS4 = CInt(Common_Combobox.ComboItemD(Column2, Column2.SelectedIndex))
            End If

            If Column3.SelectedIndex = -1 Then
                PASS5 = -1
            Else
                PASS5 = CInt(Common_Combobox.ComboItemD(Column3, Column3.SelectedIndex))
            End If

            If Column4.SelectedIndex = -1 Then
                PASS6 = -1
            Else
                PASS6 = CInt(Common_Combobox.ComboItemD(Column4, Column4.SelectedIndex))
            End If

            If Column5.SelectedIndex = -1 Then
                PASS7 = -1
            Else
                PASS7 = CInt(Common_Combobox.ComboItemD(Column5, Column5.SelectedIndex))
            End If

            'build filters
            Dim Response As String
            ' Filter_length acts as a flag: it is -1 while a parenthesised group is open and is
            ' reset to 0 once the group is closed, so the next list starts clean. As an Integer
            ' local it begins at 0.
            Dim Filter_length As Integer
            'category
            Response = ""

            ' The first checked item opens the group and later ones are joined with OR. Checking
            ' categories with ids 3 and 7 gives "([category_id]=3 OR [Category_id]=7)". With
            ' nothing checked, Response stays empty and no group is produced.
            For X = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(X) Then
                    If Len(Response) = 0 Then
                        Response = Response & "([category_id]=" & CommonClass.ListItemD(Category, X)
                        Filter_length = -1
                    Else
                        Response = Response & " OR [Category_id]=" & CommonClass.ListItemD(Category, X)
                    End If
                End If
            Next

            If Filter_length = -1 Then
                Response = Response & ")"
                Filter_length = 0
            End If
            Dim Category_Filter As String
            Category_Filter = Response
            Response = ""

            ' Status follows the same open, OR, close pattern with its own id column. Response is
            ' emptied beforehand so the category text does not leak in.
            For X = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(X) Then
                    If Len(Response) = 0 Then
                        Response = Response & "([status_id]=" & CommonClass.ListItemD(Status, X)
                        Filter_length = -1
                    Else
                        Response = Response & " OR [status_id]=" & CommonClass.ListItemD(Status, X)
                    End If
                End If
            Next

            If Filter_length = -1 Then
                Response = Response & ")"
                Filter_length = 0
            End If
            Dim status_filter As String
            status_filter = Response

            Response = ""

            ' Location uses the same pattern again, and its result goes into location_filter.
            For X = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(X) Then
                    If Len(Response) = 0 Then
                        Response = Response & "([location_id]=" & CommonClass.ListItemD(Asset_location, X)
                        Filter_length = -1
                    Else
                        Response = Response & " OR [location_id]=" & CommonClass.ListItemD(Asset_location, X)
                    End If
                End If
            Next

            If Filter_length = -1 Then
                Response = Response & ")"
                Filter_length = 0
            End If

            Dim location_filter As String
            location_filter = Response

            ' PassA is rebuilt from empty on every run. Each non-empty part is joined with AND, so
            ' a category group and a location group give "(...) AND (...)". If nothing is checked
            ' or ticked, PassA stays empty.
            PassA = ""
            If Len(Category_Filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Category_Filter
                Else
                    PassA = Category_Filter
                End If
            End If

            If Len(status_filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & status_filter
                Else
                    PassA = status_filter
                End If
            End If

            If Len(location_filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & location_filter
                Else
                    PassA = location_filter
                End If
            End If


            ' A date range adds a part only when its check box is ticked. The picker values are
            ' converted to strings, passed to Fix_actual_Dates, and then placed between # marks,
            ' which delimit date literals in this filter syntax. Both ends use >= and <=, so the
            ' range is inclusive.
            If Filter_added_date.Checked Then
                Dim Filter_From As String
                Dim Filter_To As String
                Filter_From = Added_from.Value
                Filter_To = Added_To.Value

                Call Fix_actual_Dates(Filter_From, Filter_To)

                Dim added_Filter As String
                added_Filter = "([Added] >=#" & Filter_From & "# AND [Added] <= #" & Filter_To & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & added_Filter
                Else
                    PassA = added_Filter
                End If

            End If

            ' Acquisition, warranty and compliance ranges repeat the added-date steps, each on its
            ' own field and with its own pair of pickers.
            If Filter_Acquisition.Checked Then
                Dim Filter_From As String
                Dim Filter_To As String
                Filter_From = Acquisition_from.Value
                Filter_To = Acquisition_to.Value

                Call Fix_actual_Dates(Filter_From, Filter_To)

                Dim aquisition_Filter As String
                aquisition_Filter = "([Acquisition] >=#" & Filter_From & "# AND [Acquisition] <= #" & Filter_To & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & aquisition_Filter
                Else
                    PassA = aquisition_Filter
                End If
            End If

            If Filter_Warranty.Checked Then
                Dim Filter_From As String
                Dim Filter_To As String
                Filter_From = Warranty_From.Value
                Filter_To = Warranty_To.Value

                Call Fix_actual_Dates(Filter_From, Filter_To)

                Dim Warranty_Filter As String
                Warranty_Filter = "([Warranty] >=#" & Filter_From & "# AND [Warranty] <= #" & Filter_To & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Warranty_Filter
                Else
                    PassA = Warranty_Filter
                End If
            End If

            If Filter_Compliance.Checked Then
                Dim Filter_From As String
                Dim Filter_To As String
                Filter_From = Compliance_From.Value
                Filter_To = Compliance_To.Value

                Call Fix_actual_Dates(Filter_From, Filter_To)

                Dim Compliance_Filter As String
                Compliance_Filter = "([Compliance] >=#" & Filter_From & "# AND [Compliance] <= #" & Filter_To & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Compliance_Filter
                Else
                    PassA = Compliance_Filter
                End If
            End If


            ' The free-text searches are trimmed and upper-cased, so an entry of only spaces
            ' becomes empty. They travel separately in PassB to PassE rather than inside PassA.
            PassB = UCase(Trim(Asset_Search.Text))
            PassC = UCase(Trim(Used_By_Search.Text))
            PassD = UCase(Trim(Serial_Search.Text))
            PassE = UCase(Trim(Tag_Search.Text))

            ' PASS1 is cleared before the pre-tag dialog, so a -1 seen afterwards can only have
            ' come from that dialog. That -1 exits without closing this form, leaving every choice
            ' in place to adjust.
            PASS1 = 0

            ' The pre-tag dialog runs only when the option is both visible and ticked. In every
            ' other case pre-tagging is switched off.
            If PreTag_assets.Visible = True And PreTag_assets.Checked = True Then
                Asset_PreFlight_Tag.ShowDialog()
                If PASS1 = -1 Then
                    Exit Sub
                End If
            Else
                Asset_Pre_Tag_Active = 0
            End If

            ' 0 after closing tells the caller to run the report, while btn_Cancel_Click leaves -1
            ' instead.
            PASS1 = 0
            Me.Close()
        Catch ex As Exception
            Dim TR = ""
            Call Error_Control.err("Run Preflight column filters", ex, TR, 0)
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Choosing "Blank Field" at index 0 clears the selection, so Process treats it the same as
    ''' never choosing a column. Setting -1 raises this handler again, but -1 is not 0, so the
    ''' second call does nothing.
    ''' </summary>
    Private Sub Column1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Column1.SelectedIndexChanged
        If Column1.SelectedIndex = 0 Then
            Column1.SelectedIndex = -1
        End If
    End Sub

    Private Sub Column2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Column2.SelectedIndexChanged
        If Column2.SelectedIndex = 0 Then
            Column2.SelectedIndex = -1
        End If
    End Sub

    Private Sub Column3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Column3.SelectedIndexChanged
        If Column3.SelectedIndex = 0 Then
            Column3.SelectedIndex = -1
        End If
    End Sub

    Private Sub Column4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Column4.SelectedIndexChanged
        If Column4.SelectedIndex = 0 Then
            Column4.SelectedIndex = -1
        End If
    End Sub

    Private Sub Column5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Column5.SelectedIndexChanged
        If Column5.SelectedIndex = 0 Then
            Column5.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' PASS3 and PassA are borrowed to carry the people finder's answer: -1 in PASS3 means nothing
    ''' was picked, otherwise PassA holds the name. Process overwrites both before closing, so this
    ''' reuse never reaches the report.
    ''' </summary>
    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click
        Try


            PASS3 = 0
            Asset_Find_Used_By.ShowDialog()
            If PASS3 = -1 Then
                Exit Sub
            End If
            ' The chosen name is trimmed into the Used By box, and Process later upper-cases it
            ' into PassC.
            Used_By_Search.Text = Trim(PassA)
        Catch ex As Exception
            Dim TR = ""
            Call Error_Control.err("Asset Find People", ex, TR, 0)
        End Try
    End Sub

End Class
