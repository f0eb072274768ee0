''' <summary>
''' A pre-flight dialog for loading a previous stocktake: the user picks a stored stocktake date, a
''' serial or tag display, and filter options, and the form closes with the choices left in the
''' shared pass variables and PassA. Load fills the three checked lists and the date list from saved
''' queries, and it sets the display option from whether Asset_Tag_Display.dat exists. Shown arms
''' the radio handlers through loaded and unloading, and FormClosing disarms them. The radio
''' handlers create or delete that file so the display choice persists. pass1 ends as 0 when Load is
''' used and -1 when Cancel is used.
''' </summary>
Public Class Asset_PreFlight_StockTake
    ''' <summary>
    ''' Starts at 0, so the radio handlers ignore the checks Load makes before Shown sets it to -1.
    ''' </summary>
    Dim loaded As Integer
    Dim unloading As Integer

    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the radio handlers from rewriting the settings file while the form closes.
        unloading = -1
    End Sub

    Private Sub Load_Borrow_Return_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Tag)

    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Load_Borrow_Return_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Change_To_Arial_10_Font(Category)
            Change_To_Arial_10_Font(Status)
            Change_To_Arial_10_Font(Asset_location)

            LoadHelp(Me)
            Me.Category.Items.Clear()
            Me.Status.Items.Clear()
            Me.Asset_location.Items.Clear()

            OpenSV("Qry_Asset_Category_List")
            ' Runs from row 0 through MaxRowSV inclusive, so MaxRowSV is treated as the last row
            ' index; each item shows the name and carries the id that Btn_Load_Click reads back
            ' with ListItemD.
            For loopC = 0 To MaxRowSV
                ListBuild(Category, ViewSV("Category", loopC), ViewSV("Category_id", loopC))
            Next


            OpenSV("Qry_Asset_Status_List")
            For loopC = 0 To MaxRowSV
                ListBuild(Status, ViewSV("Status", loopC), ViewSV("Status_id", loopC))
            Next

            OpenSV("Qry_Asset_Location_List")
            For loopC = 0 To MaxRowSV
                ListBuild(Asset_location, ViewSV("Location", loopC), ViewSV("Location_id", loopC))
            Next

            ' The file's presence is the whole setting: absent selects serial display and present
            ' selects tag display. The contents are never read.
            If System.IO.File.Exists(local_setting_path + "Asset_Tag_Display.dat") = False Then
                O_Serial.Checked = True
            Else
                O_Tag.Checked = True
            End If

            Old_Record.Items.Clear()
            OpenSV("Qry_Asset_Stocktake_Load_dates")

            For loopC = 0 To MaxRowSV
                ' The list shows a formatted date and stores Stock_date_id as the item data, which
                ' Btn_Load_Click copies into pass2.
                ListBuild(Old_Record, Date_Short_Time(ViewSV("Stock_Date", loopC)), ViewSV("Stock_date_id", loopC))
            Next

            CursorFree()

            ' With no stored dates the list is disabled, so Load can only show the selection
            ' message.
            If Old_Record.Items.Count > 0 Then
                Old_Record.SelectedIndex = 0
                Old_Record.Enabled = True
            Else
                Old_Record.Enabled = False
            End If
        Catch ex As Exception
            Dim st As String = ""
            ' Any failure while filling the lists is reported through err with this context label,
            ' and the form stays open.
            err("Run asset Preflight stocktake load", ex, st, 0)
        End Try
    End Sub


    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Try

            Dim AddedOR As Integer
            Dim Closebracket As String
            Dim PassD As String
            Dim PassX As String
            Dim PassSQL1 As String
            Dim AddedFilter As String
            Dim AcquisitionFilter As String
            Dim AddedFromDate As String
            Dim AddedToDate As String
            Dim StockDateExcludeFilter As String
            Dim StockDate As String

            ' A date must be chosen; this returns early without closing, so pass1 and PassA keep
            ' their earlier values.
            If Old_Record.SelectedIndex = -1 Then
                MsgBox("Please select a previous stocktake date to load first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            pass2 = ListItemD(Old_Record, Old_Record.SelectedIndex)
            PassC = ListDesc(Old_Record, -1)

            ' pass3 is -1 for serial display and 0 for tag display; pass4 is -1 only when all
            ' assets are chosen.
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


            Closebracket = ""

            ' Builds one bracketed OR group from the checked ids; for example, categories 3 and 5
            ' give "([category_id]=3 OR [Category_id]=5)". With nothing checked, the group stays
            ' empty and adds no condition.
            For loopC = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(loopC) = True Then
                    If Len(Closebracket) = 0 Then
                        Closebracket = Closebracket & "([category_id]=" & ListItemD(Category, loopC)
                        AddedOR = -1
                    Else
                        Closebracket = Closebracket & " OR [Category_id]=" & ListItemD(Category, loopC)
                    End If
                End If
            Next

            ' AddedOR is reset to 0 after closing the bracket so the status and location groups
            ' each get exactly one closing bracket of their own.
            If AddedOR = -1 Then
                Closebracket = Closebracket & ")"
                AddedOR = 0
            End If

            PassX = Closebracket

            Closebracket = ""

            For loopC = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(loopC) = True Then
                    If Len(Closebracket) = 0 Then
                        Closebracket = Closebracket & "([status_id]=" & ListItemD(Status, loopC)
                        AddedOR = -1
                    Else
                        Closebracket = Closebracket & " OR [status_id]=" & ListItemD(Status, loopC)
                    End If
                End If
            Next

            If AddedOR = -1 Then
                Closebracket = Closebracket & ")"
                AddedOR = 0
            End If

            PassD = Closebracket

            Closebracket = ""

            For loopC = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(loopC) = True Then
                    If Len(Closebracket) = 0 Then
                        Closebracket = Closebracket & "([location_id]=" & ListItemD(Asset_location, loopC)
                        AddedOR = -1
                    Else
                        Closebracket = Closebracket & " OR [location_id]=" & ListItemD(Asset_location, loopC)
                    End If
                End If
            Next

            If AddedOR = -1 Then
                Closebracket = Closebracket & ")"
                AddedOR = 0
            End If

            PassSQL1 = Closebracket

            ' Joins the non-empty groups with AND in the order category, status, location, then
            ' the date filters. If none applies, PassA stays empty.
            PassA = ""


            If Len(PassX) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & PassX
                Else
                    PassA = PassX
                End If
            End If

            If Len(PassD) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & PassD
                Else
                    PassA = PassD
                End If
            End If

            If Len(PassSQL1) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & PassSQL1
                Else
                    PassA = PassSQL1
                End If
            End If

            If Filter_added_date.Checked = True Then

                AddedFromDate = Added_from.Value
                AddedToDate = Added_To.Value
                Fix_actual_Dates(AddedFromDate, AddedToDate)
                ' The dates go into #-delimited date literals, and both ends of the range are
                ' inclusive.
                AddedFilter = "([Added] >=#" & AddedFromDate & "# AND [Added] <= #" & AddedToDate & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & AddedFilter
                Else
                    PassA = AddedFilter
                End If
            End If

            If Filter_Acquisition.Checked = True Then

                AddedFromDate = Acquisition_from.Value
                AddedToDate = Acquisition_to.Value
                Fix_actual_Dates(AddedFromDate, AddedToDate)
                AcquisitionFilter = "([Acquisition] >=#" & AddedFromDate & "# AND [Acquisition] <= #" & AddedToDate & "#) "
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & AcquisitionFilter
                Else
                    PassA = AcquisitionFilter
                End If
            End If

            If Stock_Exclude.Checked = True Then

                ' Uses the selected stocktake date's text rather than its id, so assets added
                ' after that stocktake are left out.
                StockDate = DB_Date_Format(ListDesc(Old_Record, Old_Record.SelectedIndex))
                StockDateExcludeFilter = "([Added] <=#" & StockDate & "# ) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & StockDateExcludeFilter
                Else
                    PassA = StockDateExcludeFilter
                End If
            End If
            ' 0 tells the caller to go ahead; Cancel sets -1 instead.
            pass1 = 0
            Close()
            Exit Sub

        Catch ex As Exception
            Dim st As String = ""
            err("Run asset Preflight stocktake run", ex, st, 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1

        Close()
    End Sub

    Private Sub Load_Borrow_Return_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        loaded = -1
        pass17 = 0
        ' loaded = -1 arms the radio handlers only once the form is on screen, after Load has set
        ' the initial option.
        unloading = 0 ' Process and Cancel close the form: shown again, the radio buttons save the choice again
        Asset_Pre_Tag_Active = 0

    End Sub

    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub Old_Record_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Old_Record.DoubleClick
        ' A double-click on a date runs the same path as the Load button, including its selection
        ' check.
        Btn_Load_Click(sender, Dummy)
    End Sub

    Private Sub Old_Record_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Old_Record.SelectedIndexChanged

    End Sub

    Private Sub Filter_added_date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_added_date.CheckedChanged
        ' The panel state only affects input; the filter itself tests Filter_added_date.Checked in
        ' Btn_Load_Click.
        If Filter_added_date.Checked = True Then
            added_panel.Enabled = True
        Else
            added_panel.Enabled = False
        End If
    End Sub

    Private Sub Filter_Acquisition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter_Acquisition.CheckedChanged
        If Filter_Acquisition.Checked = True Then
            Acquisition_Panel.Enabled = True
        Else
            Acquisition_Panel.Enabled = False
        End If
    End Sub

    Private Sub O_Serial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles O_Serial.CheckedChanged

        ' Both radio buttons raise CheckedChanged on a switch, so this handler acts only when
        ' serial is the option left checked.
        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub
        If O_Tag.Checked = True Then Exit Sub

        ' File errors are ignored, so a failed delete just leaves the tag setting in place for the
        ' next load.
        On Error Resume Next
        If System.IO.File.Exists(local_setting_path & "Asset_Tag_Display.dat") Then
            System.IO.File.Delete(local_setting_path & "Asset_Tag_Display.dat")

        End If

    End Sub

    Private Sub O_Tag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles O_Tag.CheckedChanged
        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub

        If O_Serial.Checked = True Then Exit Sub

        On Error Resume Next
        ' Only the file's existence matters to Load; the timestamp written here is never read
        ' back.
        Dim sw As New System.IO.StreamWriter(SOLTEREL.local_setting_path & "Asset_Tag_Display.dat")
        ' Write the Date to the file.
        sw.WriteLine(Now)
        ' Close the file.
        sw.Close()
        sw.Dispose()
    End Sub
End Class
