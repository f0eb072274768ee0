' Part of the Library form that lends and returns assets and opens the related management dialogs.
' Lending runs a chain of guard checks, each of which can stop the action: the selection, the loan
' period, the asset's library, an existing loan, the asset's status, the reservation queue and the
' borrower's loan limit. It then writes the loan row, a history row, an optional cloud message and
' the new asset status, in that order. Returning deletes the loan, asks a dialog whether a
' reserving person will take the asset, and sets the status to on shelf or on hold. Both handlers
' read through the OpenSV/ViewSV helpers, write through the OpenSE/EditSE helpers, and pass values
' to dialogs through shared pass variables before refreshing the grids and totals.
Partial Public Class Library
    Inherits System.Windows.Forms.Form

    Private Sub btn_Loan_Click(sender As Object, e As EventArgs) Handles btn_Loan.Click
        Dim i As Integer
        Try
            ' Both a person and an asset row are needed before any database work, because later
            ' lines read the selected person and the grid's current row.
            If People.SelectedIndex = -1 Then
                i = MsgBox("Please Select a person to loan an asset to", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Assets_for_loaning_n.Rows.Count = 0 Then
                i = MsgBox("Currently no assets have been loaded in yet", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' Builds the display name from list columns 3 and 2 of the selected person; it is used
            ' only in messages and in the borrower grid cell.
            Dim pers_name As String = ListItemD8(People, 3, People.SelectedIndex) + " " + ListItemD8(People, 2, People.SelectedIndex)
            ' Val turns an empty or non-numeric first cell into 0, which the deleted-line check
            ' below catches.
            Dim asset_id As Integer = Val(Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells.Item(0).Value)
            Dim person_id As Integer = ListItemD8(People, 1, -1)

            Dim asset_name As String
            asset_name = Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells.Item(3).Value

            ' Val reads only the leading number, so "14 days" gives 14, while "abc", "0" or "0.5"
            ' are all below 1 and rejected.
            If Val(Trim(loan_days.Text)) < 1 Then
                i = MsgBox("Please enter a loan period for borrowing the '" + asset_name + "' asset", MsgBoxStyle.Information, Pc)
                loan_days.Focus()
                Exit Sub
            End If

            'check if asset_id really exists
            If asset_id = 0 Then
                ' A zero id means the grid row has no usable asset id, so the lookups below would
                ' find nothing meaningful.
                i = MsgBox("This asset line has been deleted, you need to choose an asset before attempting to borrow it", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            'this code checks to see if the asset has already been loaned
            OpenSV("SELECT * FROM [tbl_library_asset] where [asset_id]=" & asset_id & ";")
            ' MaxRowSV is the last row index of the read query, so -1 means no rows; the same test
            ' is used after every OpenSV call below.
            If MaxRowSV = -1 Then
                i = MsgBox("There is no record of this asset belonging to any library within Pastoral Care", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                ' Only assets whose library_id matches the currently loaded library may be lent
                ' from this form.
                If ViewSV("library_id", 0) <> library_id Then
                    i = MsgBox("This asset does not belong to the library that is currently loaded but rather belongs to another library within Pastoral Care. Unable to loan this asset.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If

            OpenSV("SELECT * FROM [qry_library_loan_check] WHERE [asset_id] =" & asset_id & ";")


            ' Any row here means the asset is already on loan; the message differs only by whether
            ' the current borrower is the selected person, and either way the loan stops.
            If MaxRowSV > -1 Then
                Dim surname As String
                surname = ViewSV("surname", 0)
                Dim borrower As String = ViewSV("name", 0) & " " & surname
                Dim Loan_date_PL As String = Date_Short_Time(ViewSV("Loan_date", 0))
                Dim loan_length As Integer = ViewSV("loan_days", 0)
                ' Due date is loan date plus loan_days, e.g. a loan dated the 1st with 14 days is
                ' shown as due on the 15th.
                Dim loan_end_date As String = DateAdd("d", loan_length, Loan_date_PL).ToString(Forced_Date_Format)
                If ViewSV("person_id", 0) = person_id Then
                    i = MsgBox(borrower & " already has this asset on loan to them, they borrowed it on the " & Loan_date_PL & " and is due back on the " & loan_end_date, MsgBoxStyle.Information, Pc)
                Else
                    i = MsgBox("This asset cant be loaned as it already has been borrowed by " & borrower & " on the " & Loan_date_PL & " and is due back on the " & loan_end_date & "." & Carriage_R_D & "As a suggestion 'Reserve' this item for " & pers_name, MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            'regardless of the asset being reserved or not if the status of the asset is 'On Loan' and not being borrowed by anyone this is a possible problem
            OpenSV("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & asset_id & ";")
            ' Reached only when no loan row exists, so status 2 here means the status says on loan
            ' with no borrower; statuses 2, 4, 5 and 6 each ask for confirmation, and any other
            ' status continues silently.
            If MaxRowSV > -1 Then
                Dim Asset_Status As Integer = ViewSV("status", 0)
                If Asset_Status = 2 Then
                    i = MsgBox("The asset '" & asset_name & "' currently has a status of being 'On Loan' yet it has no record of who has it on loan, this could have happened by a user changing the status to 'On Loan' in the 'Add/Edit/View Assets' option." & Carriage_R_D & "Do you wish to continue borrowing this asset?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    If i = vbNo Then
                        Exit Sub
                    End If
                End If
                If Asset_Status = 4 Then
                    i = MsgBox("The asset '" & asset_name & "' currently has a status of being 'In Repair' by continuing with borrowing this asset will change the status to 'On Loan'." & Carriage_R_D & "Do you wish to continue borrowing this asset?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    If i = vbNo Then
                        Exit Sub
                    End If
                End If
                If Asset_Status = 5 Then
                    i = MsgBox("The asset '" & asset_name & "' currently has a status of being 'Lost' by continuing with borrowing this asset will change the status to 'On Loan'." & Carriage_R_D & "Do you wish to continue borrowing this asset?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    If i = vbNo Then
                        Exit Sub
                    End If
                End If
                If Asset_Status = 6 Then
                    i = MsgBox("The asset '" & asset_name & "' currently has a status of being 'Archived' by continuing with borrowing this asset will change the status to 'On Loan'." & Carriage_R_D & "Do you wish to continue borrowing this asset?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    If i = vbNo Then
                        Exit Sub
                    End If
                End If

            End If

            Dim colls As String = ""
            Dim collv As String = ""
            Dim colln As String = ""

            Dim res_pers_id As Integer

            'Multiple record on loan
            Find_Duplicate_Assets(colls, asset_id, collv, res_pers_id, colln)
            ' Relies on Find_Duplicate_Assets having filled colls with the WHERE condition that
            ' covers this asset's duplicates, so the reservation check spans every copy.
            OpenSV("SELECT * FROM [qry_library_on_hold_load] WHERE " & colls & ";")
            If MaxRowSV <> -1 Then
                Dim total_reservations As Integer = 0
                Dim yourcount As Integer = 0
                ' The loop variable reuses i, which until now held MsgBox results.
                For i = 0 To MaxRowSV
                    total_reservations = total_reservations + 1
                    ' yourcount ends as the 1-based queue position of the person's last matching
                    ' row, e.g. reservations by persons 7, 12 and 9 with person 12 selected give
                    ' 2.
                    If ViewSV("person_id", i) = person_id Then
                        yourcount = total_reservations
                    End If
                Next

                ' Three cases: not in the queue (0) shows the dialog in mode 2, first in the queue
                ' (1) lends directly, and further back shows it in mode 1.
                If yourcount = 0 Then
                    pass1 = 2
                    PassA = pers_name
                    PassB = asset_name
                    pass2 = asset_id
                    ' The dialog gets the person, asset name and id through the shared pass
                    ' variables; pass1 still equal to 2 after it closes is taken as cancel.
                    Library_on_hold_Others.ShowDialog()
                    If pass1 = 2 Then
                        Exit Sub
                    End If
                Else
                    If yourcount <> 1 Then
                        pass1 = 1
                        PassA = pers_name
                        PassB = asset_name
                        pass2 = asset_id
                        Library_on_hold_Others.ShowDialog()
                        If pass1 = 2 Then
                            Exit Sub
                        End If
                    End If
                End If
            End If

            'this code checks if the loan amount has gone over

234:        OpenSV("SELECT * FROM [qry_library_check_loan_amount] WHERE [person_id] =" & person_id & " AND [library_id]=" & library_id & ";")
            If MaxRowSV > -1 Then
                ' MaxRowSV + 1 is the number of current loans, e.g. with a limit of 5 and five
                ' loan rows, c is 5 and the user is asked before a sixth loan.
                Dim c As Integer = MaxRowSV + 1
                If c >= library_maximum_loan_assets Then
                    i = MsgBox(pers_name & " has already borrowed the maximum amount of assets (" & library_maximum_loan_assets & ") that can be borrowed. Do you wish for this person to continue to borrow " & asset_name & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                    If i = vbNo Then
                        Exit Sub
                    End If
                End If
            End If

            'We now have everything necessary to load ok
            'start loading asset on the loan table

            OpenSE("SELECT * FROM [tbl_library_loan] ;")
            ' The new loan row is built field by field and must go through UpdateRowSE before
            ' SaveSE writes it.
            AddRowSE()
            RowDataSE("Loan_date", Date_Short_Time(Loan_date_to_Borrow.Value))
            RowDataSE("loan_days", Val(loan_days.Text))
            RowDataSE("person_id", person_id)
            RowDataSE("asset_id", asset_id)
            UpdateRowSE()
            SaveSE()


            '*********** Output relevant data to the history page for a true organised history of events 
            'Needs to be done before changing asset to borrowed
            OpenSE("SELECT * FROM [Tbl_Library_history] ;")
            Dim history_id As Integer
            ' The history row is written only when get_unique_id returns -1; history_id is also
            ' used below to find that row for the cloud message.
            If get_unique_id(history_id, 58) = -1 Then
                AddRowSE()
                RowDataSE("person_id", person_id)
                RowDataSE("asset_id", asset_id)
                RowDataSE("history_id", history_id)
                RowDataSE("Loan_date", Date_Short_Time(Loan_date_to_Borrow.Value))
                UpdateRowSE()
                SaveSE()
            End If
            '****************************

            If Cloud_Active = -1 Then
                ' Stays 0 when the history row cannot be read back, and is then sent as 0 in the
                ' cloud message.
                Dim dummy_key As Integer = 0
                OpenSV("SELECT * FROM [Tbl_Library_history] where [history_id] = " & history_id & ";")
                If MaxRowSV > -1 Then
                    dummy_key = ViewSV("Dummy_Key", 0)
                End If
                ' This pass1 is a String local to the cloud block and hides the shared pass1 used
                ' with the dialogs above.
                Dim pass1 As String = Convert_Date_For_Cloud(Loan_date_to_Borrow.Value)
                ' Cloud message type 3 packs person, asset, loan days, loan date, history id and
                ' dummy key, separated by the ☺ character.
                Create_Cloud_Library("3☺" & person_id & "☺" & asset_id & "☺" & Val(loan_days.Text) & "☺" & pass1 & "☺" & history_id & "☺" & dummy_key)

            End If

            'Remove reservation if any left
            OpenSE("SELECT * FROM [tbl_library_on_hold] WHERE [asset_id] =" & asset_id & " AND [person_id]=" & person_id & ";")
            ' Removes only this person's reservation rows for this asset; other people's
            ' reservations stay in the queue.
            DeleteAllRowsSE()
            SaveSE()

            'At this stage the loan has been done which entails going back into the 
            'library asset listing and changing it to a status of on loan
            OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & asset_id & ";")
            Dim Return_amount As Integer = 0
            If MaxRowSE > -1 Then
                ' borrowed_amount counts lifetime loans and is incremented before the status is
                ' set to 2, the on-loan value used in the status checks above.
                Return_amount = ViewSE("borrowed_amount", 0) + 1
                EditSE("borrowed_amount", 0, Return_amount)
                EditSE("status", 0, 2)
                SaveSE()
            End If

            'Update reserve listing
            People_SelectedIndexChanged(sender, Dummy)
            ' Refreshes the person's reserve listing and the totals so they match the rows just
            ' written.
            Totals_Update(1)
            ' Only the display cell changes; the grid is not reloaded.
            Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells.Item(2).Value = "On Loan"

            'update assets for loaning and libraries
            For i = 0 To record.Rows.Count - 1
                ' Matches the asset in the full record grid and fills columns 5 and 8 to 11 with
                ' status, borrower, loan date, due date and loan days.
                If record.Rows(i).Cells.Item(0).Value = asset_id Then
                    record.Rows(i).Cells.Item(5).Value = "On Loan"
                    record.Rows(i).Cells.Item(8).Value = pers_name
                    record.Rows(i).Cells.Item(9).Value = Date_Short_Time(Loan_date_to_Borrow.Value)
                    Dim old_loan_date As String = Loan_date_to_Borrow.Value
                    Dim old_loan_date_PL As String = Date_Short_Time(old_loan_date)
                    Dim loan_length As Integer = Val(loan_days.Text)
                    ' DateAdd parses the formatted loan date string and adds the loan days; the
                    ' result is held as a string and formatted again below.
                    Dim loan_end_date As String = DateAdd("d", loan_length, old_loan_date_PL)
                    record.Rows(i).Cells.Item(10).Value = Date_Short_Time(loan_end_date)
                    record.Rows(i).Cells.Item(11).Value = Val(loan_days.Text)

                    'Update the asset section in Assets for loaning
                    If Val(D_id.Text) = asset_id Then
                        D_Borrower.Text = pers_name
                        D_Borrowed.Text = Date_Short_Time(Loan_date_to_Borrow.Value)
                        D_Due.Text = Date_Short_Time(DateAdd("d", loan_length, old_loan_date_PL))
                        D_Reserved.Text = ""
                    End If
                    ' Only the first matching row is updated.
                    Exit For
                End If
            Next
            i = MsgBox("Asset '" + asset_name + "' has now been loaned to " & pers_name, MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            ' Any exception ends the loan and is passed to err; rows already saved before the
            ' failure stay saved.
            err("Library Loan", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_return_Click(sender As Object, e As EventArgs) Handles btn_return.Click
        Dim i As Integer
        Try
            ' A borrowed asset must be selected, since its list item supplies the asset id and
            ' name.
            If Assets_borrowed.SelectedIndex = -1 Then
                i = MsgBox("Please choose an asset that has been borrowed in which you would like to return", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim asset_id As Integer
            asset_id = ListItemD(Assets_borrowed, -1)
            Dim Selected_Person_ID As Integer = ListItemD8(People, 1, -1)
            Dim Person_Borrower_ID As Integer
            Dim asset_name As String
            asset_name = ListDesc(Assets_borrowed, -1)

            'SQL starting work
            'remove any records of the person who has borrowed
            OpenSE("SELECT * FROM [tbl_library_loan] WHERE [asset_id] =" & asset_id & ";")
            ' The borrower is read from the first loan row before every loan row for the asset is
            ' deleted; with no loan row, Person_Borrower_ID keeps its default 0.
            If MaxRowSE > -1 Then
                Person_Borrower_ID = ViewSE("person_id", 0)
                DeleteAllRowsSE()
                SaveSE()
            End If

            Dim colls As String = ""
            Dim collv As String = ""
            Dim colln As String = ""

            Dim res_pers_id As Integer

            'Multiple record on loan
            Find_Duplicate_Assets(colls, asset_id, collv, res_pers_id, colln)
            ' Uses the same duplicate-aware condition as lending to see whether any reservation
            ' waits on this asset or its copies.
            OpenSV("SELECT * FROM [tbl_library_on_hold] WHERE " & colls & ";")
            Dim change_status As Integer
            If MaxRowSV = -1 Then
                'It is free to go back on the shelf
                change_status = 0
            Else
                'There is a reservation in MaxRowSV if row 1 then get person_ID which happens through a second query
                'if the query is greater than 1 then pop-up with related information
                'On exit there needs to be a variable to say if the person who was contacted wished to borrow
                change_status = -1
            End If


            Dim person_found As Integer = 0
            If change_status = -1 Then
                ' pass3 is preset to 0 so that closing the dialog without a choice counts as
                ' nobody taking the asset.
                pass3 = 0
                pass1 = asset_id
                PassA = asset_name
                Library_On_Hold_Next_Person.ShowDialog()
                ' 0 sends the asset back on the shelf; -1 marks that a reserving person was found
                ' and keeps the on-hold path.
                If pass3 = 0 Then change_status = 0
                If pass3 = -1 Then
                    change_status = -1
                    person_found = -1
                End If
            End If

            'Change the status of the asset
            OpenSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & asset_id & ";")
            Dim return_status As Integer = 0
            If MaxRowSE > -1 Then
                ' Status 1 is written for on shelf and 3 for on hold; return_status records which
                ' one so the grids below show the matching text.
                If change_status = 0 Then
                    EditSE("Status", 0, 1)
                    return_status = 1
                Else
                    EditSE("Status", 0, 3)
                    return_status = 3
                End If
                SaveSE()
            End If

            '*********** Output relevant data to the history page for a true organised history of events 
            OpenSE("SELECT * FROM [tbl_library_history] where [asset_id]= " & asset_id & " AND [Person_id] =" & Person_Borrower_ID & " order by history_id Desc;")
            ' Ordering by history_id descending makes row 0 the latest loan of this asset by this
            ' borrower, and only that row gets the return date.
            If MaxRowSE > -1 Then
                EditSE("Loan_return", 0, Date_Short_Time(Now))
                SaveSE()
            End If
            '****************************

            If Cloud_Active = -1 Then
                ' Cloud message type 5 carries asset id, the chosen status flag and the return
                ' time.
                Create_Cloud_Library("5☺" & asset_id & "☺" & change_status & "☺" & Convert_Date_For_Cloud(Now))
            End If

            'Update reserve listing
            People_SelectedIndexChanged(sender, Dummy)

            'update assets for loaning
            For i = 0 To Assets_for_loaning_n.Rows.Count - 1
                ' If the asset row was missing, return_status is still 0 and neither status text
                ' is written.
                If Assets_for_loaning_n.Rows(i).Cells.Item(0).Value = asset_id Then
                    If return_status = 1 Then Assets_for_loaning_n.Rows(i).Cells.Item(2).Value = "On Shelf"
                    If return_status = 3 Then Assets_for_loaning_n.Rows(i).Cells.Item(2).Value = "On Hold"
                    Exit For
                End If
            Next

            'update libraries
            For i = 0 To record.Rows.Count - 1
                If record.Rows(i).Cells.Item(0).Value = asset_id Then
                    If return_status = 1 Then record.Rows(i).Cells.Item(5).Value = "On Shelf"
                    If return_status = 3 Then record.Rows(i).Cells.Item(5).Value = "On Hold"
                    ' Clears borrower, loan date, due date and loan days, the columns that lending
                    ' fills.
                    record.Rows(i).Cells.Item(8).Value = ""
                    record.Rows(i).Cells.Item(9).Value = ""
                    record.Rows(i).Cells.Item(10).Value = ""
                    record.Rows(i).Cells.Item(11).Value = ""
                    Exit For
                End If
            Next

            'If this asset is the currently selected asset change the D_Fields
            If Val(D_id.Text) = asset_id Then
                ' D_id is cleared as well, so a later comparison with Val(D_id.Text) gives 0 until
                ' another asset is shown.
                D_Borrower.Text = ""
                D_Borrowed.Text = ""
                D_Due.Text = ""
                D_Reserved.Text = ""
                D_id.Text = ""
            End If

            Totals_Update(0)

            ' The wording depends on change_status and person_found as set after the next-person
            ' dialog.
            If change_status = 0 Then
                If person_found = 0 Then
                    i = MsgBox("Asset '" + asset_name + "' has now been returned to the 'On Shelf' status", MsgBoxStyle.Information, Pc)
                Else
                    i = MsgBox("Asset '" + asset_name + "' has now been returned to the 'On Shelf' status. Please note that you chose not to contact anybody that the asset was available.", MsgBoxStyle.Information, Pc)
                End If
            Else
                i = MsgBox("Success - Asset " & asset_name & " has been returned and the person who has it reserved has been notified", MsgBoxStyle.Information, Pc)
            End If

        Catch ex As Exception
            ' As with lending, a failure part way leaves earlier saved changes in place.
            err("Library Return Asset", ex, "", 0)
        End Try
    End Sub

    Private Sub loan_days_TextChanged(sender As Object, e As EventArgs) Handles loan_days.TextChanged

    End Sub

    Private Sub ToolStripMenuItem2_Asset_Reserves_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2_Asset_Reserves.Click
        'asset reserves option which goes into the on hold mode
        pass4 = 0
        Library_Manage_Reserves.ShowDialog()
        If pass4 = -1 Then
            CursorBusy()
            ' Reloads assets and the person's listing, then refreshes the totals in mode 2.
            Load_Assets()
            People_SelectedIndexChanged(sender, Dummy)
            Totals_Update(2)
        End If
    End Sub


    Private Sub ToolStripMenuItem3_Loaned_and_OverDue_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3_Loaned_and_OverDue.Click
        ' Same pattern with pass10: the loans dialog sets it to -1 when the grids must be
        ' reloaded.
        pass10 = 0
        Library_Manage_Loans.ShowDialog()

        If pass10 = -1 Then
            CursorBusy()
            Load_Assets()
            People_SelectedIndexChanged(sender, Dummy)
            Totals_Update(0)
        End If
    End Sub

    Private Sub ToolStripButton_Control_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Control.Click


    End Sub

    Private Sub ToolStripMenuItem4_Asset_History_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4_Asset_History.Click
        ' Opens the history dialog with no reload afterwards.
        Library_Manage_History.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' The barcode return dialog reports changes through pass4 like the reserves option.
        pass4 = 0

        Library_Manage_BarCode_Return.ShowDialog()

        If pass4 = -1 Then
            CursorBusy()
            Load_Assets()
            People_SelectedIndexChanged(sender, Dummy)
            Totals_Update(0)
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Multiple_Borrow_Return_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1_Multiple_Borrow_Return.Click
        ' The barcode loan dialog reports changes through pass4; the totals are then refreshed in
        ' mode 1, the same mode used after a single loan.
        pass4 = 0
        Library_Manage_BarCode_Loan.ShowDialog()

        If pass4 = -1 Then
            CursorBusy()

            Load_Assets()
            People_SelectedIndexChanged(sender, Dummy)
            Totals_Update(1)
        End If
    End Sub

    Private Sub ToolStripButton_format_Click(sender As Object, e As EventArgs) Handles ToolStripButton_format.Click
        ' Opens the format page in window mode 3; if it sets Format_Load_Now to -1, the flag is
        ' cleared first and the processing handler is rerun.
        Format_Window_Mode = 3
        Format_Page.ShowDialog()
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_Process_Click(sender, Dummy)
        End If
    End Sub


    Private Sub Preview_Report_Click(sender As Object, e As EventArgs) Handles Preview_Report.Click
        Dim RFile As String = ""
        ' The user's own report file takes priority; the shared preview path is tried only when
        ' the user copy does not exist.
        RFile = Preview_Path_User & Selected_report_To_run & ".Rjg"
        If System.IO.File.Exists(RFile) = False Then
            RFile = Preview_Path & Selected_report_To_run & ".Rjg"
        End If
        ' If neither file exists, nothing happens and no message is shown.
        If System.IO.File.Exists(RFile) = True Then
            Full_Preview.ShowDialog()
        End If
    End Sub

    Private Sub toolstrip_Review_Click(sender As Object, e As EventArgs) Handles toolstrip_Review.Click
        Try
            Dim desc As String
            ' Takes column 1 of the current row from the loan grid when list index 0 is selected,
            ' otherwise from the record grid.
            If Item_list.SelectedIndex = 0 Then
                desc = Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells.Item(1).Value
            Else
                desc = record.Rows(record.CurrentRow.Index).Cells.Item(1).Value
            End If
            Run_Library_Search(desc)


        Catch ex As Exception
        End Try
    End Sub

    Private Sub Assets_for_loaning_n_SizeChanged(sender As Object, e As EventArgs) Handles Assets_for_loaning_n.SizeChanged

    End Sub

    Private Sub Asset_panel_Paint(sender As Object, e As PaintEventArgs) Handles Asset_panel.Paint

    End Sub

    Private Sub Btn_search_Click(sender As Object, e As EventArgs) Handles Btn_search.Click
        ' Each click opens a new Library_Search owned by this form; pass1 is set to 1 here and 2
        ' in the other button, and is read by the search form.
        Dim myFormInstance = New Library_Search()
        pass1 = 1
        myFormInstance.ShowDialog(Me)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim myFormInstance = New Library_Search()
        pass1 = 2
        myFormInstance.ShowDialog(Me)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Sets both Tutor_Location entries before calling ToolBox_Help with this form's Tag and 7.
        Tutor_Location(0) = 10
        Tutor_Location(1) = 0
        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
