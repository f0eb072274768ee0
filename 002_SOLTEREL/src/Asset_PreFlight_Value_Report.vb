' Collects filter choices for an asset value report and leaves them in shared variables instead of
' returning them: PassA receives a combined condition string, PassB–PassE the search texts, pass2
' the serial/tag choice, pass3 the ignore-value flag and pass1 whether to proceed. Load fills the
' three checked lists from queries, and Process turns the checked items, enabled date ranges and
' text boxes into those values and then closes the form. The serial/tag choice is kept between
' sessions only by whether a marker file exists in the local settings folder. When the pre-tag
' option is visible and checked, another dialog runs before closing, and cancelling it keeps this
' form open.
Imports System.IO
Public Class Asset_PreFlight_Value_Report
    ''' <summary>
    ''' loaded becomes -1 once the form is shown, which stops Load from refilling the lists and lets
    ''' the radio handlers persist changes. unloading becomes -1 on closing so that radio changes
    ''' fired during teardown leave the marker file alone.
    ''' </summary>
    Private loaded, unloading As Int32
    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        unloading = -1
    End Sub

    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        MyBase.New()
        ' The two scaling calls bracket InitializeComponent, so the first runs before the controls
        ' exist and the second runs after.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Load_Borrow_Return_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            ' The guard stops the lists from being cleared and rebuilt if Load runs again on a
            ' form that has already been shown.
            If loaded = -1 Then
                Exit Sub
            End If
            Change_To_Arial_10_Font(Category)
            Change_To_Arial_10_Font(Status)
            Change_To_Arial_10_Font(Asset_location)
            LoadHelp(Me)
            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()
            ' OpenSV loads a query into a shared view that ViewSV reads by column and row. The
            ' loops run from 0 to MaxRowSV inclusive. ListBuild is given both the display text and
            ' its id, and Process later reads each item back through ListItemD.
            OpenSV("Qry_Asset_Category_List")

            For a As Integer = 0 To MaxRowSV
                Call CommonClass.ListBuild(Category, DB_Family_View_Single.ViewSV("Category", a), DB_Family_View_Single.ViewSV("Category_id", a))
            Next a
            OpenSV("Qry_Asset_Status_List")

            For a As Integer = 0 To MaxRowSV
                Call CommonClass.ListBuild(Status, DB_Family_View_Single.ViewSV("Status", a), DB_Family_View_Single.ViewSV("Status_id", a))
            Next a
            OpenSV("Qry_Asset_Location_List")

            For a As Integer = 0 To MaxRowSV
                Call CommonClass.ListBuild(Asset_location, DB_Family_View_Single.ViewSV("Location", a), DB_Family_View_Single.ViewSV("Location_id", a))
            Next a
            ' A missing marker file selects serial and an existing one selects tag. loaded is
            ' still 0 here, so this initial setting does not write or delete the file.
            If Not File.Exists(local_setting_path & "Asset_Tag_Display.dat") Then
                O_Serial.Checked = True
            Else
                O_Tag.Checked = True
            End If

        Catch ex As Exception
            Dim results As String = ""
            err("Run asset Preflight value load", ex, results, 0)
        End Try
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' pass1 = -1 tells the caller the dialog was cancelled. Closing a modal dialog keeps the
        ' form, so its state survives.
        pass1 = -1
        Me.Close()
    End Sub
    Private Sub Load_Borrow_Return_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Shown fires after Load, so the radio buttons start persisting only from this point.
        loaded = -1
        pass17 = 0
        Asset_Pre_Tag_Active = 0

    End Sub
    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Each of the four filter checkboxes enables or disables its panel of date pickers, and
    ''' Process reads a date range only when its checkbox is checked.
    ''' </summary>
    Private Sub Filter_added_date_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_added_date.CheckedChanged
        If Filter_added_date.Checked = True Then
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
    Private Sub Filter_Warranty_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Warranty.CheckedChanged
        If Filter_Warranty.Checked = True Then
            Warranty_Panel.Enabled = True
        Else
            Warranty_Panel.Enabled = False
        End If
    End Sub
    Private Sub Filter_Compliance_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_Compliance.CheckedChanged
        If Filter_Compliance.Checked = True Then
            Compliance_Panel.Enabled = True
        Else
            Compliance_Panel.Enabled = False
        End If
    End Sub
    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles Btn_Reset.Click
        Dim a As Int32

        Dim msg As Int32 = MsgBox("Please confirm that you wish to reset all filters", vbQuestion + vbYesNo, Pc)
        If msg = vbNo Then
            Exit Sub
        End If
        ' Every item is unchecked and the selection is cleared as well, so no highlighted row
        ' remains.
        For a = 0 To Status.Items.Count - 1
            Status.SetItemChecked(a, False)
        Next
        Status.SelectedIndex = -1
        For a = 0 To Category.Items.Count - 1
            Category.SetItemChecked(a, False)
        Next
        Category.SelectedIndex = -1
        For a = 0 To Asset_location.Items.Count - 1
            Asset_location.SetItemChecked(a, False)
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
    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click

        Try
            ' first_item is an Int32 that is assigned True, which is stored as -1, and the
            ' comparison with True still holds. It records that an opening parenthesis was written
            ' so the group can be closed. For example, category ids 3 and 7 checked give
            ' "([category_id]=3 OR [Category_id]=7)". The flag is reset after each group.
            Dim first_item As Int32
            Dim list_running As String = ""

            ' cat
            For a As Integer = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(a) = True Then
                    If Len(list_running) = 0 Then
                        list_running = list_running & "([category_id]=" & CommonClass.ListItemD(Category, a)
                        first_item = True
                    Else
                        list_running = list_running & " OR [Category_id]=" & CommonClass.ListItemD(Category, a)
                    End If
                End If
            Next a
            If first_item = True Then
                list_running = list_running & ")"
                first_item = False
            End If
            Dim cat As String = list_running
            ' status
            list_running = ""
            For a As Integer = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(a) = True Then
                    If Len(list_running) = 0 Then
                        list_running = list_running & "([status_id]=" & CommonClass.ListItemD(Status, a)
                        first_item = True
                    Else
                        list_running = list_running & " OR [status_id]=" & CommonClass.ListItemD(Status, a)
                    End If
                End If
            Next a
            If first_item = True Then
                list_running = list_running & ")"
                first_item = False
            End If
            Dim stat As String = list_running
            ' asset location
            list_running = ""
            For a As Integer = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(a) = True Then
                    If Len(list_running) = 0 Then
                        list_running = list_running & "([location_id]=" & CommonClass.ListItemD(Asset_location, a)
                        first_item = True
                    Else
                        list_running = list_running & " OR [location_id]=" & CommonClass.ListItemD(Asset_location, a)
                    End If
                End If
            Next a
            If first_item = True Then
                list_running = list_running & ")"
                first_item = False
            End If
            Dim loc As String = list_running

            ' PassA is rebuilt from empty, and each non-empty group is joined with AND. With
            ' categories and statuses checked the result is "(…category…) AND (…status…)". With
            ' nothing checked and no date filter, PassA stays "".
            PassA = ""

            If Len(cat) > 0 Then
                If Len(PassA) > 0 Then
                    PassA &= " AND " & cat
                Else
                    PassA = cat

                End If

            End If
            If Len(stat) > 0 Then
                If Len(PassA) > 0 Then
                    PassA &= " AND " & stat
                Else
                    PassA = stat

                End If

            End If
            If Len(loc) > 0 Then
                If Len(PassA) > 0 Then
                    PassA &= " AND " & loc
                Else
                    PassA = loc

                End If

            End If
            ' added date
            If Filter_added_date.Checked Then

                ' The picker values become strings, and Fix_actual_Dates is called on both before
                ' they are placed inside #…# date literals. Both ends of the range are inclusive.
                ' The same pattern repeats for the acquisition, warranty and compliance dates.
                Dim From_Date As String = Added_from.Value
                Dim To_Date As String = Added_To.Value
                Fix_actual_Dates(From_Date, To_Date)
                Dim temp2 As String = "([Added] >=#" & From_Date & "# AND [Added] <= #" & To_Date & "#) "
                If Len(PassA) > 0 Then
                    PassA &= " AND " & temp2
                Else
                    PassA = temp2

                End If
            End If
            'acquisition date
            If Filter_Acquisition.Checked Then
                Dim From_Date As String = Acquisition_from.Value
                Dim To_Date As String = Acquisition_to.Value
                Fix_actual_Dates(From_Date, To_Date)
                Dim temp2 As String = "([Acquisition] >=#" & From_Date & "# AND [Acquisition] <= #" & To_Date & "#) "

                If Len(PassA) > 0 Then
                    PassA &= " AND " & temp2
                Else
                    PassA = temp2
                End If
            End If
            'Warranty date
            If Filter_Warranty.Checked Then
                Dim From_Date As String = Warranty_From.Value
                Dim To_Date As String = Warranty_To.Value
                Fix_actual_Dates(From_Date, To_Date)
                Dim temp2 As String = "([Warranty] >=#" & From_Date & "# AND [Warranty] <= #" & To_Date & "#) "

                If Len(PassA) > 0 Then
                    PassA &= " AND " & temp2
                Else
                    PassA = temp2
                End If
            End If
            'compliance date
            If Filter_Compliance.Checked Then
                Dim From_Date As String = Compliance_From.Value
                Dim To_Date As String = Compliance_To.Value
                Fix_actual_Dates(From_Date, To_Date)
                Dim temp2 As String = "([Compliance] >=#" & From_Date & "# AND [Compliance] <= #" & To_Date & "#) "

                If Len(PassA) > 0 Then
                    PassA &= " AND " & temp2
                Else
                    PassA = temp2
                End If

            End If

            'SEARCH....

            PassB = UCase(Trim(Asset_Search.Text))
            ' The search texts are trimmed and upper-cased, and a blank box gives "".
            PassC = UCase(Trim(Used_By_Search.Text))
            PassD = UCase(Trim(Serial_Search.Text))
            PassE = UCase(Trim(Tag_Search.Text))

            ' pass2 is 0 for the serial display and -1 for the tag display.
            If O_Serial.Checked = True Then

                pass2 = 0

            Else

                pass2 = -1

            End If

            pass3 = Ignore_Value.Checked

            ' pass1 is reset before the optional pre-tag dialog, so a -1 seen afterwards can only
            ' have come from that dialog. In that case this form stays open with its filters
            ' intact.
            pass1 = 0
            If PreTag_assets.Visible = True And PreTag_assets.Checked = True Then
                Asset_PreFlight_Tag.ShowDialog()
                If pass1 = -1 Then
                    Exit Sub
                End If
            Else
                ' When pre-tagging is not chosen, Asset_Pre_Tag_Active is cleared so no earlier
                ' pre-tag state carries over.
                Asset_Pre_Tag_Active = 0
            End If

            ' pass1 is set to 0 again after the pre-tag dialog, so the caller reads this close as
            ' proceed and not cancel.
            pass1 = 0
            Me.Close()

        Catch ex As Exception
            Dim results As String = ""
            err("Run asset Preflight value run", ex, results, 0)
        End Try

    End Sub


    Private Sub O_Serial_CheckedChanged(sender As Object, e As EventArgs) Handles O_Serial.CheckedChanged
        ' Errors are skipped, so a failed delete only means the choice is not remembered. The
        ' loaded and unloading checks keep the file untouched during Load and closing.
        On Error Resume Next
        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub
        ' Removing the marker makes the next Load select serial.
        If File.Exists(local_setting_path & "Asset_Tag_Display.dat") Then
            File.Delete(local_setting_path & "Asset_Tag_Display.dat")
        End If
    End Sub

    Private Sub O_Tag_CheckedChanged(sender As Object, e As EventArgs) Handles O_Tag.CheckedChanged
        On Error Resume Next
        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub
        ' The file holds the current time, but Load checks only whether it exists. StreamWriter
        ' replaces any earlier content.
        Dim objWriter As New System.IO.StreamWriter(local_setting_path & "Asset_Tag_Display.dat")
        objWriter.WriteLine(Now())
        objWriter.Close()
        objWriter.Dispose()
    End Sub


    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click

        Try
            ' pass3 and PassA are borrowed as the cancel flag and the picked name for the people
            ' finder. This does no harm because Process assigns both again before closing.
            pass3 = 0
            Asset_Find_Used_By.ShowDialog()
            If pass3 = -1 Then
                Exit Sub
            Else
                Used_By_Search.Text = Trim(PassA)
            End If

        Catch ex As Exception
            Dim results As String = ""
            err("Asset Find People", ex, results, 0)
        End Try
    End Sub
End Class
