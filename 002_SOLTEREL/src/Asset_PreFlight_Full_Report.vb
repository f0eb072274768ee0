''' <summary>
''' This form collects report filters and field choices into the shared Pass variables. It then
''' closes and leaves the caller to read them.
''' </summary>
Public Class Asset_PreFlight_Full_Report
    ''' <summary>
    ''' Set to -1 by the Shown handler, after which the Load handler returns without rebuilding the
    ''' lists, so checks made on an earlier showing of this instance stay in place.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)

    End Sub

    ''' <summary>
    ''' The two scaling calls bracket InitializeComponent: the first runs before the designer
    ''' controls exist and the second after they are created.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub Load_Borrow_Return_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try


            ' Once Shown has run, loaded is -1, and any later Load on this instance exits here
            ' instead of clearing and refilling the lists.
            If loaded = -1 Then
                Exit Sub
            End If


            'form font
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Category)
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Status)
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Asset_location)
            Call Common_Scaling.Change_To_Arial_10_Font(Me.Fields_Include)


            Call LoadHelp(Me)

            ' Clearing before the fill keeps a repeated load from adding each category, status and
            ' location a second time.
            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()

            ' Each query is opened and then read row by row from 0 to MaxRowSV, with the text
            ' shown in the list and the id kept as the item's data for ListItemD to read back when
            ' filters are built.
            Call OpenSV("Qry_Asset_Category_List")
            For a1 = 0 To MaxRowSV
                Call ListBuild(Category, ViewSV("Category", a1), ViewSV("Category_id", a1))
            Next

            Call OpenSV("Qry_Asset_Status_List")
            For b1 = 0 To MaxRowSV
                Call ListBuild(Status, ViewSV("Status", b1), ViewSV("Status_id", b1))
            Next
            Call OpenSV("Qry_Asset_Location_List")
            For a1 = 0 To MaxRowSV
                Call ListBuild(Asset_location, ViewSV("Location", a1), ViewSV("Location_id", a1))
            Next


            ' These ids matter: btn_Process_Click maps id n to the flag pass(n+3), so Category (1)
            ' sets pass4 and Asset Image (13) sets pass16. Renumbering here changes which flag
            ' each field drives.
            Call ListBuild(Fields_Include, "Category", 1)
            Call ListBuild(Fields_Include, "Status", 2)
            Call ListBuild(Fields_Include, "Location", 3)
            Call ListBuild(Fields_Include, "Used By", 4)
            Call ListBuild(Fields_Include, "Serial #", 5)
            Call ListBuild(Fields_Include, "Asset Tag", 6)
            Call ListBuild(Fields_Include, "Value", 7)
            Call ListBuild(Fields_Include, "Added Date", 8)
            Call ListBuild(Fields_Include, "Acquisition Date", 9)
            Call ListBuild(Fields_Include, "Warranty Expiry", 10)
            Call ListBuild(Fields_Include, "Next Compliance", 11)
            Call ListBuild(Fields_Include, "Notes", 12)
            Call ListBuild(Fields_Include, "Asset Image", 13)
            ' Every field starts included; Reset restores the same default.
            For a1 = 0 To Me.Fields_Include.Items.Count - 1
                Me.Fields_Include.SetItemChecked(a1, True)
            Next

        Catch Ex As Exception
            ' The procedure name passed to err is left empty; only the description string
            ' identifies where the failure happened.
            Dim strCurrentProcedure As String = ""
            Call err("load Preflight full report filters", Ex, strCurrentProcedure, 0)
        End Try
    End Sub

    Private Sub Btn_Load_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        ' Closing a modal dialog keeps its instance, and the user's choices, for the next showing.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Load_Borrow_Return_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' Marks the form as already loaded and clears the image-only flag and the pre-tag state,
        ' so each showing starts with no pre-tag selection active.
        loaded = -1

        pass17 = 0
        Asset_Pre_Tag_Active = 0


    End Sub

    Private Sub Btn_help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Filter_added_date_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_added_date.CheckedChanged
        ' Each date filter checkbox enables or disables its panel of from/to pickers. Reset
        ' unchecks all four, which runs these handlers and disables every panel.
        If Me.Filter_added_date.Checked = True Then
            Me.added_panel.Enabled = True
        Else
            Me.added_panel.Enabled = False
        End If

    End Sub

    Private Sub Filter_Acquisition_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Acquisition.CheckedChanged
        If Me.Filter_Acquisition.Checked = True Then
            Me.Acquisition_Panel.Enabled = True
        Else
            Me.Acquisition_Panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Warranty_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Warranty.CheckedChanged
        If Me.Filter_Warranty.Checked = True Then
            Me.Warranty_Panel.Enabled = True
        Else
            Me.Warranty_Panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Compliance_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Compliance.CheckedChanged
        If Me.Filter_Compliance.Checked = True Then
            Me.Compliance_Panel.Enabled = True
        Else
            Me.Compliance_Panel.Enabled = False
        End If
    End Sub

    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles Btn_Reset.Click
        Dim intFldCtr As Integer
        ' Any answer other than No proceeds, so only an explicit No keeps the current filters.
        intFldCtr = MsgBox("Please confirm that you wish to reset all filters", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
        If intFldCtr <> vbNo Then

            For intFldCtr = 0 To Status.Items.Count - 1
                Status.SetItemChecked(intFldCtr, False)
            Next
            ' Setting SelectedIndex to -1 clears the highlight as well as the checks.
            Status.SelectedIndex = -1

            For intFldCtr = 0 To Category.Items.Count - 1
                Category.SetItemChecked(intFldCtr, False)
            Next
            Category.SelectedIndex = -1

            For intFldCtr = 0 To Asset_location.Items.Count - 1
                Asset_location.SetItemChecked(intFldCtr, False)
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

            For intFldCtr = 0 To Fields_Include.Items.Count - 1
                Fields_Include.SetItemChecked(intFldCtr, True)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Builds one filter string in PassA by joining the category, status, location and date
    ''' conditions with AND. Text searches go to PassB to PassE, and the field flags go to pass4 to
    ''' pass16. The form closes only if any pre-tag dialog was not cancelled.
    ''' </summary>
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Try


            Dim LoadLogic As String
            Dim First As Integer
            Dim Status_Filter As String
            Dim Category_Filter As String
            Dim location_Filter As String
            Dim from_date As String
            Dim to_date As String
            Dim date_Filter As String
            Dim Acquisition_Filter As String
            Dim Warranty_Filter As String
            Dim Compliance_Filter As String

            LoadLogic = ""

            ' Checked items become an OR group. With category ids 2 and 5 checked, the result is
            ' "([category_id]=2 OR [Category_id]=5)", and with none checked the filter stays
            ' empty.
            For fldctr = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(fldctr) = True Then
                    If Len(LoadLogic) = 0 Then
                        LoadLogic = LoadLogic & "([category_id]=" & ListItemD(Category, fldctr)
                        ' First records that an opening parenthesis was written, so the closing
                        ' one is added only when at least one item was checked.
                        First = -1
                    Else
                        LoadLogic = LoadLogic & " OR [Category_id]=" & ListItemD(Category, fldctr)
                    End If
                End If
            Next

            If First = -1 Then
                LoadLogic = LoadLogic & ")"
                ' Resetting First here keeps the status and location groups from getting a stray
                ' closing parenthesis when none of their items are checked.
                First = 0
            End If
            Category_Filter = LoadLogic
            LoadLogic = ""
            For fldctr = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(fldctr) = True Then
                    If Len(LoadLogic) = 0 Then
                        LoadLogic = LoadLogic & "([status_id]=" & ListItemD(Status, fldctr)
                        First = -1
                    Else
                        LoadLogic = LoadLogic & " OR [status_id]=" & ListItemD(Status, fldctr)
                    End If
                End If
            Next

            If First = -1 Then
                LoadLogic = LoadLogic & ")"
                First = 0
            End If
            Status_Filter = LoadLogic
            LoadLogic = ""
            For fldctr = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(fldctr) = True Then
                    If Len(LoadLogic) = 0 Then
                        LoadLogic = LoadLogic & "([location_id]=" & ListItemD(Asset_location, fldctr)
                        First = -1
                    Else
                        LoadLogic = LoadLogic & " OR [location_id]=" & ListItemD(Asset_location, fldctr)
                    End If
                End If
            Next
            If First = -1 Then
                LoadLogic = LoadLogic & ")"
                First = 0
            End If
            location_Filter = LoadLogic
            ' PassA is rebuilt from scratch on each run. This matters because the people finder
            ' also writes to PassA.
            PassA = ""
            ' Each non-empty group is added with AND only if something is already in PassA. With
            ' only status and location chosen, the result is "(status…) AND (location…)", with no
            ' leading AND.
            If Len(Category_Filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Category_Filter
                Else
                    PassA = Category_Filter
                End If
            End If
            If Len(Status_Filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Status_Filter
                Else
                    PassA = Status_Filter
                End If
            End If
            If Len(location_Filter) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & location_Filter
                Else
                    PassA = location_Filter
                End If
            End If

            If Filter_added_date.Checked = True Then
                ' The picker values go through Fix_actual_Dates before they are placed between #
                ' delimiters, with both ends inclusive through >= and <=.
                from_date = Added_from.Value
                to_date = Added_To.Value
                Call Fix_actual_Dates(from_date, to_date)

                date_Filter = "([Added] >=#" & from_date & "# AND [Added] <= #" & to_date & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & date_Filter
                Else
                    PassA = date_Filter
                End If
            End If
            If Filter_Acquisition.Checked = True Then
                from_date = Acquisition_from.Value
                to_date = Acquisition_to.Value
                Call Fix_actual_Dates(from_date, to_date)

                Acquisition_Filter = "([Acquisition] >=#" & from_date & "# AND [Acquisition] <= #" & to_date & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Acquisition_Filter
                Else
                    PassA = Acquisition_Filter
                End If
            End If
            If Filter_Warranty.Checked = True Then
                from_date = Warranty_From.Value
                to_date = Warranty_To.Value
                Call Fix_actual_Dates(from_date, to_date)

                Warranty_Filter = "([Warranty] >=#" & from_date & "# AND [Warranty] <= #" & to_date & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Warranty_Filter
                Else
                    PassA = Warranty_Filter
                End If
            End If
            If Filter_Compliance.Checked = True Then
                from_date = Compliance_From.Value
                to_date = Compliance_To.Value
                Call Fix_actual_Dates(from_date, to_date)

                Compliance_Filter = "([Compliance] >=#" & from_date & "# AND [Compliance] <= #" & to_date & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & Compliance_Filter
                Else
                    PassA = Compliance_Filter
                End If
            End If

            ' The search texts are trimmed and upper-cased, so a search of " abc " is passed on as
            ' "ABC".
            PassB = UCase(Trim(Me.Asset_Search.Text))
            PassC = UCase(Trim(Me.Used_By_Search.Text))
            PassD = UCase(Trim(Me.Serial_Search.Text))
            PassE = UCase(Trim(Me.Tag_Search.Text))

            ' All thirteen field flags are cleared first, so a field unchecked since the last run
            ' is not left flagged.
            pass4 = 0
            pass5 = 0
            pass6 = 0
            pass7 = 0
            pass8 = 0
            pass9 = 0
            pass10 = 0
            pass11 = 0
            pass12 = 0
            pass13 = 0
            pass14 = 0
            pass15 = 0
            pass16 = 0

            For A3 = 0 To Fields_Include.Items.Count - 1
                If Fields_Include.GetItemChecked(A3) = True Then
                    ' The item's stored id, not its position in the list, picks the flag. For
                    ' example, "Value" has id 7 and sets pass10.
                    Select Case ListItemD(Fields_Include, A3)

                        Case 1 : pass4 = -1
                        Case 2 : pass5 = -1
                        Case 3 : pass6 = -1
                        Case 4 : pass7 = -1
                        Case 5 : pass8 = -1
                        Case 6 : pass9 = -1
                        Case 7 : pass10 = -1
                        Case 8 : pass11 = -1
                        Case 9 : pass12 = -1
                        Case 10 : pass13 = -1
                        Case 11 : pass14 = -1
                        Case 12 : pass15 = -1
                        Case 13 : pass16 = -1

                    End Select
                End If

            Next

            ' The checkbox's Boolean state is stored in pass17; the Shown handler resets it to 0.
            pass17 = Image_only.Checked

            ' pass1 is cleared before the pre-tag dialog so that only that dialog setting it to -1
            ' counts as a cancel.
            pass1 = 0
            If PreTag_assets.Visible = True And PreTag_assets.Checked = True Then
                Asset_PreFlight_Tag.ShowDialog()

                If pass1 = -1 Then
                    ' On a cancelled pre-tag dialog the method returns without closing, leaving
                    ' the user on this form with the filters intact.
                    Exit Sub
                End If
            Else
                ' Without pre-tagging, the pre-tag state is cleared so the report does not use a
                ' selection left over from an earlier run.
                Asset_Pre_Tag_Active = 0

            End If
            ' pass1 is 0 when the form closes after a run. The Cancel button sets it to -1, which
            ' is how the caller tells the two outcomes apart.
            pass1 = 0
            Me.Close()
            Exit Sub
        Catch Ex As Exception
            Dim strCurrentProcedure As String = ""
            Call err("run Preflight full report filters", Ex, strCurrentProcedure, 0)

        End Try
    End Sub

    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click
        Try
            ' The finder dialog sets pass3 to -1 when cancelled, and this handler then leaves the
            ' Used By text unchanged.
            pass3 = 0
            Asset_Find_Used_By.ShowDialog()
            If pass3 = -1 Then
                Exit Sub
            End If

            ' After a completed search the finder leaves its choice in PassA, which is copied
            ' here. Any filter string in PassA is overwritten, but Process rebuilds PassA anyway.
            Used_By_Search.Text = Trim(PassA)


        Catch Ex As Exception
            Dim strCurrentProcedure As String = ""
            Call err("Asset Find People", Ex, strCurrentProcedure, 0)
        End Try
    End Sub
End Class
