''' <summary>
''' Collects filter choices for a standard asset report and returns them to the caller through
''' shared variables before closing. Load fills the category, status and location checked lists from
''' three list queries and picks serial or tag display from whether a settings file exists. Process
''' turns each list's checked items into a bracketed OR clause and each enabled date filter into a
''' range clause, joins them with AND into PassA, copies the search boxes into PassB to PassE, and
''' sets pass1 to 0; Cancel sets pass1 to -1 instead. Shown sets loaded, which gates the file writes
''' made by the display option handlers.
''' </summary>
Public Class Asset_PreFlight_Standard_Report

    ''' <summary>
    ''' Starts at 0 and only Shown sets it to -1. While it is 0, the option button handlers exit
    ''' without touching the settings file. Once it is -1, Load skips repopulating the lists.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 when the form starts closing, so option changes raised during teardown leave the
    ''' settings file alone.
    ''' </summary>
    Dim unloading As Integer

    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        unloading = -1

    End Sub

    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Call LoadHelpKey(e, Me.Tag)

    End Sub

    Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs
        ' after it, so the two calls bracket control creation.
        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Load_Borrow_Return_Load(sender As Object, e As EventArgs) Handles Me.Load

        Try

            If loaded = -1 Then Exit Sub

            Call Change_To_Arial_10_Font(Category)
            Call Change_To_Arial_10_Font(Status)
            Call Change_To_Arial_10_Font(Asset_location)

            Call LoadHelp(Me)

            ' Clearing first keeps a repeated load from duplicating list items.
            Category.Items.Clear()
            Status.Items.Clear()
            Asset_location.Items.Clear()


            ' OpenSV loads a query result that ViewSV reads by column and row, for rows 0 to
            ' MaxRowSV. ListBuild stores each display text with its id, and Process reads the id
            ' back with ListItemD.
            Call OpenSV("Qry_Asset_Category_List")
            For n = 0 To MaxRowSV
                Call ListBuild(Category, ViewSV("Category", n), ViewSV("Category_id", n))
            Next

            Call OpenSV("Qry_Asset_Status_List")
            For n = 0 To MaxRowSV
                Call ListBuild(Status, ViewSV("Status", n), ViewSV("Status_id", n))
            Next

            Call OpenSV("Qry_Asset_Location_List")
            For n = 0 To MaxRowSV
                Call ListBuild(Asset_location, ViewSV("Location", n), ViewSV("Location_id", n))
            Next

            ' Only the file's presence matters, not its contents: if it is absent, serial display
            ' is chosen. The Checked change fires the option handlers, but loaded is still 0, so
            ' they do not rewrite the file.
            If Not My.Computer.FileSystem.FileExists(local_setting_path & "Asset_Tag_Display.dat") Then
                O_Serial.Checked = True
            Else
                O_Tag.Checked = True
            End If

        Catch ex As Exception
            Call err("load asset Preflight standard ", ex, "", 0)
        End Try

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        ' A -1 tells the form's opener that the user cancelled. Process leaves 0 instead.
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub Load_Borrow_Return_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Clears the image-only flag and the pre-tag state left by an earlier run. Process sets
        ' them again only if the user runs the report.
        pass17 = 0
        ' From this point on, serial/tag option changes are saved to the settings file.
        loaded = -1

        pass17 = 0
        Asset_Pre_Tag_Active = 0

        ' When pass16 equals 2456, the image-only checkbox appears and PreTag_assets moves down
        ' from 531 to 542 pixels to make room for it.
        If pass16 = 2456 Then
            Image_only.Visible = True
            PreTag_assets.Top = 542
        Else
            Image_only.Visible = False
            PreTag_assets.Top = 531
        End If

        ' Process checks PreTag_assets.Visible, so for these three report numbers the pre-tag
        ' dialog is never offered and Asset_Pre_Tag_Active stays 0.
        If Selected_report_To_run = 1411 Or Selected_report_To_run = 1412 Or Selected_report_To_run = 1413 Then  'asset borrow stuff
            PreTag_assets.Visible = False
            Exit Sub
        End If

        PreTag_assets.Visible = True

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click

        Call LoadHelpButton(Me.Tag)

    End Sub

    ''' <summary>
    ''' Each date filter checkbox only enables or disables its panel. Process decides from the
    ''' checkbox, not from the panel.
    ''' </summary>
    Private Sub Filter_added_date_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_added_date.CheckedChanged

        'added date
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

        ' Pc is used as the message box title. Any answer other than No goes on to clear the
        ' filters.
        Dim mct As Integer = MsgBox("Please confirm that you wish to reset all filters", vbYesNo + vbQuestion, Pc)

        If mct = vbNo Then
            Exit Sub
        End If

        ' Each item is unchecked and the selection highlight is cleared. Setting the date
        ' checkboxes to False below also disables their panels through their CheckedChanged
        ' handlers.
        For n = 0 To Status.Items.Count - 1
            Status.SetItemChecked(n, False)
        Next

        Status.SelectedIndex = -1

        For n = 0 To Category.Items.Count - 1
            Category.SetItemChecked(n, False)
        Next

        Category.SelectedIndex = -1

        For n = 0 To Asset_location.Items.Count - 1
            Asset_location.SetItemChecked(n, False)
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

        Dim pass As String
        ' Set to -1 once a list yields its first id, so the closing bracket is added only to a
        ' clause that was opened.
        Dim pass_found As Integer

        Try
            pass = ""

            ' For example, categories with ids 3 and 7 checked give "([category_id]=3 OR
            ' [Category_id]=7)". With nothing checked the string stays empty and no clause is
            ' added.
            For n = 0 To Category.Items.Count - 1
                If Category.GetItemChecked(n) Then
                    If Len(pass) = 0 Then  'first entry
                        pass = pass & "([category_id]=" & ListItemD(Category, n)
                        pass_found = -1
                    Else
                        pass = pass & " OR [Category_id]=" & ListItemD(Category, n)
                    End If
                End If
            Next

            ' Resetting pass_found to 0 stops the next list from closing a bracket it never
            ' opened.
            If pass_found = -1 Then  'terminate bracket
                pass = pass & ")"
                pass_found = 0
            End If

            Dim pass_1 As String = pass
            pass = ""

            For n = 0 To Status.Items.Count - 1
                If Status.GetItemChecked(n) Then
                    If Len(pass) = 0 Then  'first entry
                        pass = pass & "([status_id]=" & ListItemD(Status, n)
                        pass_found = -1
                    Else
                        pass = pass & " OR [status_id]=" & ListItemD(Status, n)
                    End If
                End If
            Next

            If pass_found = -1 Then  'terminate bracket
                pass = pass & ")"
                pass_found = 0
            End If

            Dim pass_2 As String = pass
            pass = ""

            For n = 0 To Asset_location.Items.Count - 1
                If Asset_location.GetItemChecked(n) Then
                    If Len(pass) = 0 Then  'first entry
                        pass = pass & "([location_id]=" & ListItemD(Asset_location, n)
                        pass_found = -1
                    Else
                        pass = pass & " OR [location_id]=" & ListItemD(Asset_location, n)
                    End If
                End If
            Next

            If pass_found = -1 Then  'terminate bracket
                pass = pass & ")"
                pass_found = 0
            End If

            Dim pass_3 As String = pass

            ' Only non-empty parts are joined, so no AND is left dangling. With category and
            ' location clauses but no status clause, PassA becomes "(category clause) AND
            ' (location clause)".
            PassA = ""

            If Len(pass_1) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & pass_1
                Else
                    PassA = pass_1
                End If
            End If

            If Len(pass_2) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & pass_2
                Else
                    PassA = pass_2
                End If
            End If

            If Len(pass_3) > 0 Then
                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & pass_3
                Else
                    PassA = pass_3
                End If
            End If

            'added date
            Dim pass_t1 As String
            Dim pass_t2 As String
            Dim pass_t3 As String

            If Filter_added_date.Checked = True Then
                ' The picker values become strings, and Fix_actual_Dates may adjust both by
                ' reference before they go into #-delimited date literals. Both range ends are
                ' inclusive, through >= and <=.
                pass_t1 = Added_from.Value
                pass_t2 = Added_To.Value
                Call Fix_actual_Dates(pass_t1, pass_t2)

                pass_t3 = "([Added] >=#" & pass_t1 & "# AND [Added] <= #" & pass_t2 & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & pass_t3
                Else
                    PassA = pass_t3
                End If
            End If

            If Filter_Acquisition.Checked = True Then
                pass_t1 = Acquisition_from.Value
                pass_t2 = Acquisition_to.Value
                Call Fix_actual_Dates(pass_t1, pass_t2)

                pass_t3 = "([Acquisition] >=#" & pass_t1 & "# AND [Acquisition] <= #" & pass_t2 & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & pass_t3
                Else
                    PassA = pass_t3
                End If
            End If

            If Filter_Warranty.Checked = True Then
                pass_t1 = Warranty_From.Value
                pass_t2 = Warranty_To.Value
                Call Fix_actual_Dates(pass_t1, pass_t2)

                pass_t3 = "([Warranty] >=#" & pass_t1 & "# AND [Warranty] <= #" & pass_t2 & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & pass_t3
                Else
                    PassA = pass_t3
                End If
            End If

            If Filter_Compliance.Checked = True Then
                pass_t1 = Compliance_From.Value
                pass_t2 = Compliance_To.Value
                Call Fix_actual_Dates(pass_t1, pass_t2)

                pass_t3 = "([Compliance] >=#" & pass_t1 & "# AND [Compliance] <= #" & pass_t2 & "#) "

                If Len(PassA) > 0 Then
                    PassA = PassA & " AND " & pass_t3
                Else
                    PassA = pass_t3
                End If
            End If

            ' Search texts are trimmed and uppercased. Empty boxes give empty strings, which the
            ' caller receives unchanged.
            PassB = UCase(Trim(Asset_Search.Text))
            PassC = UCase(Trim(Used_By_Search.Text))
            PassD = UCase(Trim(Serial_Search.Text))
            PassE = UCase(Trim(Tag_Search.Text))

            ' pass2 tells the caller which identifier to display: 0 for serial, -1 for tag.
            If O_Serial.Checked Then
                pass2 = 0
            Else
                pass2 = -1
            End If

            pass17 = Image_only.Checked

            ' pass1 is cleared before the optional pre-tag dialog runs. After that, a -1 can only
            ' come from that dialog.
            pass1 = 0

            If PreTag_assets.Visible = True Then
                If PreTag_assets.Checked = True Then
                    ' If the pre-tag dialog returns -1, this form stays open so the user can
                    ' change filters or cancel.
                    Asset_PreFlight_Tag.ShowDialog()
                    If pass1 = -1 Then
                        Exit Sub
                    End If
                Else
                    Asset_Pre_Tag_Active = 0
                End If
            Else
                Asset_Pre_Tag_Active = 0
            End If

            ' pass1 = 0 tells the caller to continue. Cancel closes the form with -1 instead.
            pass1 = 0  'load stage
            Me.Close()
            Exit Sub

        Catch ex As Exception
            Call err("Run asset Preflight standard load", ex, "", 0)
        End Try

    End Sub

    Private Sub O_Serial_CheckedChanged(sender As Object, e As EventArgs) Handles O_Serial.CheckedChanged
        ' Errors from the file operations are ignored, so a failed delete does not interrupt the
        ' option change.
        On Error Resume Next

        ' Skips changes made while Load sets the initial option, and changes raised while the form
        ' closes.
        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub

        ' Removing the marker file makes serial display the default the next time Load runs.
        If My.Computer.FileSystem.FileExists(local_setting_path & "Asset_Tag_Display.dat") Then
            My.Computer.FileSystem.DeleteFile(local_setting_path & "Asset_Tag_Display.dat")
        End If

    End Sub

    Private Sub O_Tag_CheckedChanged(sender As Object, e As EventArgs) Handles O_Tag.CheckedChanged
        On Error Resume Next

        If loaded = 0 Then Exit Sub
        If unloading = -1 Then Exit Sub

        Dim file As System.IO.StreamWriter
        ' Overwrites the marker file rather than appending to it. The timestamp written is never
        ' read back, because Load only checks that the file exists.
        file = My.Computer.FileSystem.OpenTextFileWriter(local_setting_path & "Asset_Tag_Display.dat", False)
        file.WriteLine(Now)
        file.Close()

        file.Dispose()

    End Sub

    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click

        Try
            ' pass3 is reset so that only a -1 left by the find dialog skips filling the box.
            ' PassA is reused here to carry the chosen value back from that dialog.
            pass3 = 0
            Asset_Find_Used_By.ShowDialog()

            If pass3 = -1 Then
                Exit Sub
            End If

            Used_By_Search.Text = (Trim(PassA))
            Exit Sub

        Catch ex As Exception
            Call err("Asset Find People", ex, "", 0)
        End Try

    End Sub

    Private Sub Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Status.SelectedIndexChanged

    End Sub
End Class
