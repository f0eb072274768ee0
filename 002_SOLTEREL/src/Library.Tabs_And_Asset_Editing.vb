' Runs the library window. The Project selector picks the active library, and its ID is kept in
' current_library and library_id for the form's queries. Item_list switches the hidden TabControl
' between the two asset grids and the report area. Child dialogs receive the shared pass1, pass2,
' pass4, PassA, PassB and PassC values before ShowDialog and are read back afterwards. A pass1 of
' -1 triggers a reload after asset add or edit, but after renewal it means nothing was chosen.
' Closing the form disposes the dialogs and pre-flight windows and clears the lock row before
' returning to the main menu.
Partial Public Class Library
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False until Library_Shown runs, so Project_SelectedIndexChanged ignores selection
    ''' changes made before the form is shown.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Parallel arrays filled by load_Asset_Type_AND_Category: index i of the name array matches
    ''' index i of the ID array.
    ''' </summary>
    Private Asset_Mem_Category() As String
    Private Asset_Mem_Category_ID() As Integer
    Dim new_Library As Integer
    ''' <summary>
    ''' ID of the library last loaded. Each selection is compared with it so that reselecting the
    ''' same library skips the reload, and it is used to clear that library's lock row when moving
    ''' to another.
    ''' </summary>
    Dim current_library As Integer

    ''' <summary>
    ''' Runs the chosen report for the selected library. It refuses when no libraries exist or no
    ''' report is selected, and it opens the viewer only if the pre-flight check passes.
    ''' </summary>
    Private Sub ToolStripButton_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Process.Click
        Try
            If Project.Items.Count = 0 Then
                MsgBox("Unable to run any reports as no Library names have been setup yet", vbInformation, Pc)
                Exit Sub
            End If

            If Selected_report_To_run = 0 Then
                MsgBox("Please select a report to run before continuing", vbInformation, Pc)
                Exit Sub
            End If
            ' pass2 carries the selected library ID into Pre_Flight_Library_Test.
            pass2 = ComboItemD(Project, Project.SelectedIndex)
            ' A result of -1 cancels the run, so the viewer is never opened.
            If Pre_Flight_Library_Test() = -1 Then Exit Sub

            Report_Preview_button_show = True
            Report_Pre_Setup()

            ' Assigned before ShowDialog so the value is in place while the modal viewer runs; the
            ' viewer is disposed once it closes.
            Report_Mode_Operation = 7
            Dim viewer As New Report_Viewer
            viewer.ShowDialog()
            viewer.Dispose()
        Catch ex As Exception
            err("Library Main Report Area Process", ex, "", 0)
        End Try

    End Sub
    ''' <summary>
    ''' Removes the tbl_library_locked rows for the selected library, but only in network mode and
    ''' while Panel1 is enabled. Errors are swallowed, so a failed delete does not stop the form
    ''' closing.
    ''' </summary>
    Private Sub Unlock_network()
        If Network = True Then
            If Panel1.Enabled = True Then
                Try
                    OpenSE("SELECT * FROM [tbl_library_locked] WHERE [library_locked]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
    Private Sub loan_days_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles loan_days.KeyPress
        Numbers_Only(e, 0)
    End Sub
    ''' <summary>
    ''' Handles a library switch once the form is shown. It disposes the add, mask, borrow/return
    ''' and filter dialogs so their next use creates them afresh, then clears the previous library's
    ''' lock row and reloads the limits, lookups and totals.
    ''' </summary>
    Private Sub Project_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Project.SelectedIndexChanged
        If loaded = False Then Exit Sub

        If Project.SelectedIndex > -1 Then
            Library_Asset_Add.Dispose()
            Library_Asset_Add_Mask.Dispose()
            Load_Borrow_Return.Dispose()
            Library_Asset_Filters.Dispose()
            ' This exit comes after the dialogs are disposed, so reselecting the same library
            ' still closes them but keeps the grids and details as they are.
            If current_library = ComboItemD(Project, Project.SelectedIndex) Then Exit Sub
            'close edit library if it reopens
            If Network = True Then
                If current_library > -1 Then
                    If Panel1.Enabled = True Then
                        Try
                            ' The old ID is read here before current_library is reassigned further
                            ' down; swapping these steps would clear the new library's lock row
                            ' instead.
                            Dim q As Integer = current_library
                            OpenSE("SELECT * FROM [tbl_library_locked] WHERE [library_locked]=" & q & ";")
                            DeleteAllRowsSE()
                            SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
        End If
        ' Clears the details of the previously shown asset so nothing from the old library stays
        ' on screen.
        D_Borrower.Text = ""
        D_Borrowed.Text = ""
        D_Due.Text = ""
        D_Reserved.Text = ""
        D_id.Text = ""
        OpenSV("SELECT * FROM [tbl_library_name] WHERE [library_ID]=" & ComboItemD(Project, Project.SelectedIndex) & ";")
        ' borrow_amount from the first row of the library record becomes the loan limit for this
        ' library.
        library_maximum_loan_assets = ViewSV("borrow_amount", 0)
        new_Library = True
        ' The new ID is stored both in current_library, for the next comparison, and in
        ' library_id.
        current_library = ComboItemD(Project, Project.SelectedIndex)
        Save_Project_Position(5, Project)
        Library_Name = ComboDesc(Project, -1)
        library_id = ComboItemD(Project, Project.SelectedIndex)
        ' library_id must already hold the new ID here because load_Asset_Type_AND_Category builds
        ' its queries from it.
        load_Asset_Type_AND_Category()
        Turn_Grid_Off()
        Totals_Update(0)
    End Sub
    ''' <summary>
    ''' Fills the resource and category arrays from two queries filtered by library_id. Each ReDim
    ''' to MaxRowSV gives one slot per row; for example, three resource rows give MaxRowSV 2 and
    ''' indexes 0 to 2. If MaxRowSV is -1 for an empty result, ReDim yields an empty array and the
    ''' loop does not run.
    ''' </summary>
    Public Sub load_Asset_Type_AND_Category()
        OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        ReDim Asset_Mem_Type(MaxRowSV)
        ReDim Asset_Mem_Type_ID(MaxRowSV)
        For i = 0 To MaxRowSV
            Asset_Mem_Type(i) = ViewSV("resource", i)
            Asset_Mem_Type_ID(i) = ViewSV("resource_id", i)
        Next i
        ' ReDim without Preserve discards the earlier contents, so no entries from a previously
        ' selected library survive.
        OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
        ReDim Asset_Mem_Category(MaxRowSV)
        ReDim Asset_Mem_Category_ID(MaxRowSV)
        For i = 0 To MaxRowSV
            Asset_Mem_Category(i) = ViewSV("catagory", i)
            Asset_Mem_Category_ID(i) = ViewSV("catagory_id", i)
        Next i
    End Sub
    ''' <summary>
    ''' Teardown order: child dialogs and pre-flight windows are disposed first. The lock is then
    ''' cleared while Project still shows this library, and only after that does control return to
    ''' the main menu.
    ''' </summary>
    Private Sub Library_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Library_Asset_Add.Dispose()
        Library_Asset_Add_Mask.Dispose()
        Library_Asset_Edit.Dispose()
        Load_Borrow_Return.Dispose()
        Library_Asset_Filters.Dispose()
        Close_Preflight_Windows()
        Unlock_network()
        Return_To_Main_Menu(Me)
    End Sub
    Private Sub Library_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub
    ''' <summary>
    ''' Disposes the report pre-flight windows so none stays open after the library form closes.
    ''' </summary>
    Sub Close_Preflight_Windows()
        PreFlight_Library_Catalogue.Dispose()
        PreFlight_Library_Loan_Filters.Dispose()
        PreFlight_Library_Filters.Dispose()
        PreFlight_Library_Reserves_Filters.Dispose()
        PreFlight_Library_Copies.Dispose()
        PreFlight_Library_History_Filters.Dispose()
        PreFlight_Library_BarCode_Catalogue.Dispose()
        PreFight_Library_Person.Dispose()
        Pre_flight_Labels.Dispose()
    End Sub
    ''' <summary>
    ''' Shows the format filter dialog. The toolbar icon is set to Filter_None only when the plain,
    ''' tagging and more filters are all inactive.
    ''' </summary>
    Private Sub ToolStripButton_Filters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Filters.Click
        Format_Filters.ShowDialog()

        If Format_Filter_Active = False And Format_Filter_Tagging_Active = 0 And
            Format_Filter_More_Active = False Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If

        ' The flag is cleared before acting so one request runs once. Item_list positions 0 and 1
        ' reload the asset grids, and any other position runs the report.
        If Format_Load_Now = True Then
            Format_Load_Now = False
            If Item_list.SelectedIndex = 0 Or Item_list.SelectedIndex = 1 Then
                ToolStripButton_Load_Click(sender, Dummy)
            Else
                ToolStripButton_Process_Click(sender, Dummy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Value1 of the chosen ItemData is the tab index. Tabs 0 and 1 are the two asset grids, which
    ''' enable Load and disable the report tools; tab 2 is the report area.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        Dim x As Integer = CType(Item_list.SelectedItem, ItemData).Value1
        TabControl.SelectedIndex = x   'tabcontrol SET TO INVISIBLE MODE 

        If x = 0 Or x = 1 Then
            ToolStripButton_Load.Enabled = True
            ToolStripButton_Process.Enabled = False
            ToolStripButton_format.Enabled = False

            ' Control needs at least one row in the loan grid, whichever of tabs 0 or 1 is shown.
            If Assets_for_loaning_n.Rows.Count > 0 Then
                ToolStripButton_Control.Enabled = True
            Else
                ToolStripButton_Control.Enabled = False
            End If
        End If
        If x = 2 Then
            ToolStripButton_Load.Enabled = False
            ToolStripButton_format.Enabled = True
            ' Process is enabled only once a report has been chosen in the tree.
            If Selected_report_To_run > 0 Then
                ToolStripButton_Process.Enabled = True
            Else
                ToolStripButton_Process.Enabled = False
            End If
        End If

        If x = 0 Then
            Try
                If Assets_for_loaning_n.Rows.Count > 0 Then
                    If Assets_for_loaning_n.CurrentRow.Index > -1 Then
                        ' Review is enabled only when the current row's second cell holds more
                        ' than nine characters: a 10-character value enables it, a 9-character one
                        ' does not. A missing current row throws, and the catch disables the
                        ' button.
                        If Len(Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(1).Value) > 9 Then
                            toolstrip_Review.Enabled = True
                        Else
                            toolstrip_Review.Enabled = False
                        End If
                    End If
                End If
            Catch ex As Exception
                toolstrip_Review.Enabled = False
            End Try
        End If

        If x = 1 Then
            Try
                If record.Rows.Count > 0 Then
                    If record.CurrentRow.Index > -1 Then
                        ' Applies the same ten-character rule to the current row of the record
                        ' grid on tab 1.
                        If Len(record.Rows(record.CurrentRow.Index).Cells(1).Value) > 9 Then
                            toolstrip_Review.Enabled = True
                        Else
                            toolstrip_Review.Enabled = False
                        End If
                    End If
                End If
            Catch ex As Exception
                toolstrip_Review.Enabled = False
            End Try
        End If

        If x = 2 Then
            ' Review is never available in the report area.
            toolstrip_Review.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Runs once the form is visible. Pending UI events are processed first, then loaded is set so
    ''' later Project changes take effect. With no libraries the setup panel is disabled and the
    ''' user is told how to create one; the report tree is built in either case.
    ''' </summary>
    Private Sub Library_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        loaded = True
        If Project.Items.Count = 0 Then
            setup_panel.Enabled = False
            MsgBox("Currently the Library Program is yet to be setup with any Library Names" & Carriage_R_D &
                   "To create a Library name return to the main menu then choose the Setup option then choose Library", vbInformation, Pc)
        Else
            Totals_Update(0)
        End If
        Library_Report_Tree_Build.Build_Library_Report_tree(Report_tree, ImageList1)
    End Sub

    Private Sub btn_history_Click(sender As Object, e As EventArgs) Handles btn_Audit.Click
        If People.SelectedIndex = -1 Then
            MsgBox("Please select a person first to obtain the history details on them", vbInformation, Pc)
            Exit Sub
        End If
        ' The person ID from column 1 goes in pass1, and columns 3 and 2 of the selected entry go
        ' in PassA and PassB for the audit dialog.
        pass1 = ListItemD8(People, 1, -1)
        PassA = ListItemD8(People, 3, People.SelectedIndex)
        PassB = ListItemD8(People, 2, People.SelectedIndex)
        Library_Individual_Audit.ShowDialog()
    End Sub
    Private Sub btn_report_Click(sender As Object, e As EventArgs)
        Library_Individual_Audit_Report.ShowDialog()
    End Sub
    ''' <summary>
    ''' Renews the selected loan. The asset ID and person ID go in pass1 and pass2, and the asset
    ''' title and the person's columns 3 and 2, joined by a space, go in PassA and PassB.
    ''' </summary>
    Private Sub btn_renew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_renew.Click
        Try

            Dim error_handle As Integer
            If Assets_borrowed.SelectedIndex = -1 Then
                error_handle = MsgBox("Please select an asset that has been borrowed first before continuing", vbInformation, Pc)
                Exit Sub
            End If

            If People.SelectedIndex = -1 Then
                error_handle = MsgBox("Please select a persons name before continuing", vbInformation, Pc)
                Exit Sub
            End If
            pass1 = ListItemD(Assets_borrowed, -1)
            ' Pass0 keeps the asset ID because the dialog overwrites pass1, setting it to -1 when
            ' nothing was chosen.
            Dim Pass0 = pass1
            pass2 = ListItemD8(People, 1, -1)
            PassA = ListDesc(Assets_borrowed, -1)
            PassB = ListItemD8(People, 3, People.SelectedIndex) + " " + ListItemD8(People, 2, People.SelectedIndex)

            Library_Renew_Loan.ShowDialog()
            If pass1 = -1 Then Exit Sub   'no selection has been made
            ' On return, PassA, PassC and PassB are copied into cells 9, 10 and 11 of the first
            ' record row whose ID equals Pass0.
            Totals_Update(0)
            For i = 0 To record.Rows.Count - 1
                If record.Rows(i).Cells(0).Value = Pass0 Then
                    record.Rows(i).Cells(9).Value = PassA
                    record.Rows(i).Cells(10).Value = PassC
                    record.Rows(i).Cells(11).Value = PassB
                    Exit For
                End If
            Next i
            ' PassA and PassC also refresh the borrowed and due fields, but only when the details
            ' panel shows the same asset. Val of an empty D_id gives 0.
            If Val(D_id.Text) = Pass0 Then
                D_Borrowed.Text = PassA
                D_Due.Text = PassC
            End If
        Catch ex As Exception
            err("Library ReNew Loan", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_reserve_details_Click(sender As Object, e As EventArgs) Handles btn_reserve_details.Click
        If People.SelectedIndex = -1 Then
            MsgBox("Please select a person first to obtain the history details on them", vbInformation, Pc)
            Exit Sub
        End If
        ' pass4 is reset to 0 so that only a -1 written by this run of the dialog triggers the
        ' refresh below.
        pass4 = 0
        pass1 = ListItemD8(People, 1, -1)
        PassA = ListItemD8(People, 3, People.SelectedIndex)
        PassB = ListItemD8(People, 2, People.SelectedIndex)
        Library_Indvidual_Reserve_Details.ShowDialog()
        ' On -1 the person's lists are rebuilt and the on-hold total is recounted as MaxRowSV+1.
        ' For example, MaxRowSV 4 shows 5, and an empty result shows 0.
        If pass4 = -1 Then
            People_SelectedIndexChanged(sender, Dummy)
            OpenSV("SELECT * FROM [qry_library_on_hold_total] Where [Library_id] =" & library_id & ";")
            If MaxRowSV > -1 Then
                on_hold_total.Text = (MaxRowSV + 1)
            Else
                on_hold_total.Text = "0"
            End If
        End If
    End Sub
    Private Sub btn_Asset_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Asset_Add.Click
        Try
            If Project.SelectedIndex = -1 Then MsgBox("Unable to enter this area until a Library Name has been created in the Pastoral Care setup area.", vbInformation, Pc) : Exit Sub

            ' The selected library ID goes in pass1. If the add dialog returns -1, the assets are
            ' reloaded, and if the asset panel was disabled it is enabled along with search, with
            ' both grids' row text reset to black.
            pass1 = ComboItemD(Project, -1)
            Library_Asset_Add.ShowDialog()
            If pass1 = -1 Then
                Load_Assets()
                If Asset_panel.Enabled = False Then
                    Asset_panel.Enabled = True
                    Btn_search.Enabled = True
                    Assets_for_loaning_n.EnableHeadersVisualStyles = True
                    For i = 0 To Assets_for_loaning_n.Rows.Count - 1
                        Assets_for_loaning_n.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    Next i
                    record.EnableHeadersVisualStyles = True
                    For i = 0 To record.Rows.Count - 1
                        record.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    Next i
                End If
            End If
            ' Totals are refreshed whether or not the dialog returned -1.
            Totals_Update(0)
        Catch ex As Exception
            err("Library Add Asset", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_Asset_Edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Asset_Edit.Click
        Try
            Dim error_handle As Integer
            If record.Rows.Count = 0 Then
                error_handle = MsgBox("Please select an asset to Edit", vbInformation, Pc)
                Exit Sub
            End If
            ' The asset ID is in cell 0 of the record grid's current row; an ID of 0 marks a
            ' deleted asset, which is refused.
            Dim NewID As Integer = record.Rows(record.CurrentRow.Index).Cells(0).Value
            If NewID = 0 Then
                error_handle = MsgBox("This asset has already been deleted, unable to view or edit this row", vbInformation, Pc)
                Exit Sub
            End If
            pass1 = NewID
            ' Both grids' current asset IDs are saved before the dialog so their selection can be
            ' restored after Load_Assets rebuilds the rows. current_selected2 stays -1 when the
            ' loan grid has no current row.
            Dim current_selected As Integer = record.Rows(record.CurrentRow.Index).Cells(0).Value
            Dim current_selected2 As Integer = -1
            If Assets_for_loaning_n.CurrentRow IsNot Nothing Then current_selected2 = Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(0).Value
            Library_Asset_Edit.ShowDialog()
            ' A -1 from the dialog triggers the reload; in each grid the first matching row is
            ' then selected and made current.
            If pass1 = -1 Then
                Load_Assets()
                For i = 0 To record.Rows.Count - 1
                    If Val(record.Rows(i).Cells(0).Value) = current_selected Then
                        record.Rows(i).Selected = True
                        record.CurrentCell = record(0, i)
                        Exit For
                    End If
                Next i
                For i = 0 To Assets_for_loaning_n.Rows.Count - 1
                    If Val(Assets_for_loaning_n.Rows(i).Cells(0).Value) = current_selected2 Then
                        Assets_for_loaning_n.Rows(i).Selected = True
                        Assets_for_loaning_n.CurrentCell = Assets_for_loaning_n(0, i)
                        Exit For
                    End If
                Next i
            End If
        Catch ex As Exception
            err("Library Edit Asset", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Asset_History_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Asset_History.Click
        ' Needs a current record row. ID 0 marks a deleted asset, and cell 6 goes in PassA for the
        ' history dialog.
        If record.CurrentRow IsNot Nothing AndAlso record.CurrentRow.Index > -1 Then
            pass1 = Val(record.Rows(record.CurrentRow.Index).Cells(0).Value)
            If pass1 = 0 Then MsgBox("Unable to view the asset history as this item has been deleted", vbInformation, Pc) : Exit Sub
            PassA = record.Rows(record.CurrentRow.Index).Cells(6).Value
            Library_Asset_History.ShowDialog()
        End If
    End Sub
    Private Sub People_DoubleClick(sender As Object, e As EventArgs) Handles People.DoubleClick
        ' A double-click goes through the audit button, so the same selection check applies.
        btn_Audit.PerformClick()
    End Sub
    ''' <summary>
    ''' Rebuilds the selected person's loaned and on-hold lists for the current library and disables
    ''' the action buttons until an item is picked. Each list and its label are enabled only when
    ''' the list has entries.
    ''' </summary>
    Private Sub People_SelectedIndexChanged(sender As Object, e As EventArgs) Handles People.SelectedIndexChanged
        Try
            If People.SelectedIndex = -1 Then Exit Sub
            Label3.Text = "Assets Loaned (" & People.SelectedItem.ToString & ")"
            Label4.Text = "Assets Reserved (" & People.SelectedItem.ToString & ")"
            Assets_borrowed.Items.Clear()
            assets_on_hold.Items.Clear()
            assets_on_hold.Enabled = False
            btn_reserve_details.Enabled = False
            btn_return.Enabled = False
            btn_renew.Enabled = False
            ' Column 1 of the People entry is the person ID used in both queries.
            Dim person_id As Integer = ListItemD8(People, 1, People.SelectedIndex)
            OpenSV("SELECT * FROM [qry_library_assets_on_loan] WHERE [Library_id] =" & library_id & " AND [Person_id]=" & person_id & ";")
            For i = 0 To MaxRowSV
                ListBuild(Assets_borrowed, ViewSV("Title", i), ViewSV("asset_id", i))
            Next i
            OpenSV("SELECT * FROM [qry_library_assets_on_hold] WHERE [Library_id] =" & library_id & " AND [Person_id]=" & person_id & ";")
            For i = 0 To MaxRowSV
                ListBuild(assets_on_hold, ViewSV("Title", i), ViewSV("asset_id", i))
            Next i
            If Assets_borrowed.Items.Count > 0 Then
                Label3.Enabled = True
                Assets_borrowed.Enabled = True
            Else
                Label3.Enabled = False
                Assets_borrowed.Enabled = False
            End If
            If assets_on_hold.Items.Count > 0 Then
                Label4.Enabled = True
                assets_on_hold.Enabled = True
            Else
                Label4.Enabled = False
                assets_on_hold.Enabled = False
            End If
        Catch ex As Exception
            err("Library Access People items", ex, "", 0)
        End Try
    End Sub
    Private Sub Assets_borrowed_DoubleClick(sender As Object, e As EventArgs) Handles Assets_borrowed.DoubleClick
        ' Opens the asset history using the loaned item's ID and title.
        pass1 = ListItemD(Assets_borrowed, -1)
        PassA = ListDesc(Assets_borrowed, -1)
        Library_Asset_History.ShowDialog()
    End Sub
    ''' <summary>
    ''' Focusing one list clears the other's selection and buttons, so renew/return and reserve
    ''' details are never active at the same time.
    ''' </summary>
    Private Sub Assets_borrowed_GotFocus(sender As Object, e As EventArgs) Handles Assets_borrowed.GotFocus
        btn_reserve_details.Enabled = False
        assets_on_hold.SelectedIndex = -1
    End Sub
    Private Sub Assets_borrowed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Assets_borrowed.SelectedIndexChanged
        If Assets_borrowed.SelectedIndex > -1 Then
            btn_return.Enabled = True
            btn_renew.Enabled = True
        Else
            btn_return.Enabled = False
            btn_renew.Enabled = False
        End If
    End Sub
    Private Sub assets_on_hold_DoubleClick(sender As Object, e As EventArgs) Handles assets_on_hold.DoubleClick
        btn_reserve_details.PerformClick()
    End Sub
    ''' <summary>
    ''' The mirror of Assets_borrowed_GotFocus: it clears the loan selection and disables return and
    ''' renew.
    ''' </summary>
    Private Sub assets_on_hold_GotFocus(sender As Object, e As EventArgs) Handles assets_on_hold.GotFocus
        Assets_borrowed.SelectedIndex = -1
        btn_return.Enabled = False
        btn_renew.Enabled = False
    End Sub
    Private Sub assets_on_hold_SelectedIndexChanged(sender As Object, e As EventArgs) Handles assets_on_hold.SelectedIndexChanged
        If assets_on_hold.SelectedIndex > -1 Then
            btn_reserve_details.Enabled = True
        Else
            btn_reserve_details.Enabled = False
        End If
    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Tag, 6)
    End Sub

    Private Sub record_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles record.CellContentClick

    End Sub

    Private Sub record_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles record.CellDoubleClick
        ' A double-click goes through the edit button, so its deleted-row and empty-grid checks
        ' still apply.
        btn_Asset_Edit.PerformClick()
    End Sub

End Class
