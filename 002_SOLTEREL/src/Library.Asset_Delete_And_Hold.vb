' Manages the library form's asset grid (record) and loan grid (Assets_for_loaning_n). Selecting a
' row enables or disables the action buttons and fills the detail labels. The delete and reserve
' buttons run a chain of database checks before changing any rows. Deleting refuses an asset that
' copies depend on, asks for confirmation about any current loan or reservations, then removes
' loan rows, reservation rows and the asset row, in that order, and blanks the matching rows on
' screen. Reserving builds a condition covering the asset and its duplicates, blocks a repeat
' reservation by the same person, asks about loans and unusual statuses, inserts the reservation
' and refreshes the counts. Values for dialogs go through pass1 and PassA, which are set just
' before ShowDialog.
Partial Public Class Library
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edit, delete and history depend on a positive id in column 0, so a blank or zero id (a
    ''' deleted row) or no current row disables them. In that case the detail labels keep whatever
    ''' text they last held.
    ''' </summary>
    Private Sub record_SelectionChanged(sender As Object, e As EventArgs) Handles record.SelectionChanged
        If record.CurrentRow IsNot Nothing AndAlso Val(record.Rows(record.CurrentRow.Index).Cells(0).Value) > 0 Then
            btn_Asset_Edit.Enabled = True
            btn_Asset_Delete.Enabled = True
            btn_Asset_History.Enabled = True
            ' Val turns blank or non-numeric text into 0, so the copies button is enabled only
            ' when column 14 holds a positive number.
            If Val(record.Rows(record.CurrentRow.Index).Cells(14).Value) > 0 Then
                btn_Copies.Enabled = True
            Else
                btn_Copies.Enabled = False
            End If
            ' The labels show the id, borrower, borrowed date, due date and reserved count from
            ' columns 0, 8, 9, 10 and 12 of the current row.
            D_id.Text = record.Rows(record.CurrentRow.Index).Cells(0).Value
            D_Borrower.Text = record.Rows(record.CurrentRow.Index).Cells(8).Value
            D_Borrowed.Text = record.Rows(record.CurrentRow.Index).Cells(9).Value
            D_Due.Text = record.Rows(record.CurrentRow.Index).Cells(10).Value
            D_Reserved.Text = record.Rows(record.CurrentRow.Index).Cells(12).Value
        Else
            btn_Asset_Edit.Enabled = False
            btn_Asset_Delete.Enabled = False
            btn_Asset_History.Enabled = False
            btn_Copies.Enabled = False
        End If

        ' When there is no current row, CurrentRow.Index throws, and the catch leaves the review
        ' button disabled.
        Try
            If record.CurrentRow.Index > -1 Then
                ' Review is offered only when column 1 has more than nine characters. For example,
                ' ten characters enables it and nine does not.
                If Len(record.Rows(record.CurrentRow.Index).Cells(1).Value) > 9 Then
                    toolstrip_Review.Enabled = True
                Else
                    toolstrip_Review.Enabled = False
                End If
            End If
        Catch ex As Exception
            toolstrip_Review.Enabled = False

        End Try

    End Sub

    ''' <summary>
    ''' Each check can end the method early. Copies that use this asset block the delete outright. A
    ''' current loan and existing reservations each need a Yes, and a final Yes confirms before
    ''' anything is removed.
    ''' </summary>
    Private Sub btn_Asset_Delete_Click(sender As Object, e As EventArgs) Handles btn_Asset_Delete.Click
        Dim pointer, msg, i As Integer
        Dim data1, data2, data3 As String
        Dim days_on_loan, reserved_count As Integer
        Try
            ' Reading the id needs a current row. Any failure here, or in the later steps, goes to
            ' the catch at the end.
            pointer = record.Rows(record.CurrentRow.Index).Cells(0).Value
            If record.Rows.Count = 0 Then
                msg = MsgBox("Please select an asset to delete", vbInformation, Pc)
                Exit Sub
            End If

            ' A zero id is treated as an asset that has already been deleted, so nothing is
            ' queried for it.
            If pointer = 0 Then
                msg = MsgBox("This asset has already been deleted", vbInformation, Pc)
                Exit Sub
            End If
            i = record.CurrentRow.Index 'So can be referred to again



            'Check that no copies use this asset as their primary asset
            DB_Family_View_Single.openSV("SELECT * FROM [tbl_library_duplicate] WHERE [asset_id]=" & pointer & ";")

            ' MaxRowSV is the index of the last row returned by openSV, so -1 means no rows. Any
            ' duplicate row pointing at this asset stops the delete.
            If MaxRowSV > -1 Then
                msg = MsgBox("Unable to delete this asset as other copies of assets are using this asset as a primary asset. To find the copies attached to this asset press the 'Copies' button", vbInformation, Pc)
                Exit Sub
            End If


            'First Check if this Asset is currently on Loan
            DB_Family_View_Single.openSV("SELECT * FROM [qry_library_loan_check] WHERE [asset_id] =" & pointer & ";")
            If MaxRowSV > -1 Then
                ' Only the first row of the loan check is read. The borrower's first name and
                ' surname are joined into data2 for the message.
                data1 = DB_Family_View_Single.ViewSV("surname", 0)
                data2 = DB_Family_View_Single.ViewSV("name", 0) & " " & data1


                data3 = DB_Family_View_Single.ViewSV("Loan_date", 0) 'Date Loaned
                days_on_loan = DB_Family_View_Single.ViewSV("loan_days", 0)
                'So due back date can show
                Dim dxx As Date
                ' The due date is the loan date plus loan_days whole days. For example, day 1 with
                ' 14 loan days gives day 15. The formatted string is converted back into the Date
                ' dxx.
                dxx = DateAdd("d", days_on_loan, data3).ToString(Forced_Date_Format)  'This tool not worry about hours, minutes etc
                msg = MsgBox("This asset is currently on loan to " & data2 & " loaned on the " & data3 & " and is due back on the " & dxx & ". By deleting this asset the program will remove " & data2 & " from having this item on loan. Do you wish to continue in deleting this asset?", vbQuestion + vbYesNo, Pc)
                If msg = vbNo Then Exit Sub
            End If

            'Next Check if this Asset is currently on_hold

            DB_Family_View_Single.openSV("SELECT * FROM  [Tbl_Library_on_hold] Where [asset_id]=" & pointer & ";")
            If MaxRowSV > -1 Then
                ' The count is the last index plus one. For example, a MaxRowSV of 2 means three
                ' people have it reserved.
                reserved_count = MaxRowSV + 1
                msg = MsgBox("This asset is currently reserved for " & reserved_count & " people, by continuing to delete this asset the program will also delete all the 'Reserved' records of all the people who have it 'Reserved'." & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc)
                If msg = vbNo Then Exit Sub
            End If
            'Confirm Delete
            msg = MsgBox("By deleting an asset you will also remove the history record of people who have borrowed this asset, it is recommended to change the status of this asset to archived if you wish to keep the history of who has borrowed this asset." & Carriage_R_D & "Do you wish to delete this asset?", vbQuestion + vbYesNo, Pc)
            If msg = vbNo Then Exit Sub
            'Remove file from Loan
            DB_Family_Edit_Single.openSE("SELECT * FROM [tbl_library_loan] WHERE [asset_id] =" & pointer & ";")
            DB_Family_Edit_Single.deleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
            'Remove the Reserved records of this asset
            Dim cmd As New OleDb.OleDbCommand("DELETE FROM [Tbl_Library_on_hold] WHERE [asset_id]=?;", adoconnection)
            cmd.Parameters.AddWithValue("?", pointer)
            If Wifi_Active = True Then Open_Family_Database()
            cmd.ExecuteNonQuery()
            If Wifi_Active = True Then Close_Family_Database()

            'Delete the asset itself

            DB_Family_Edit_Single.openSE("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & pointer & ";")
            DB_Family_Edit_Single.deleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()

            'Cloud
            If Cloud_Active = -1 Then Create_Cloud_Library_Delete(pointer)

            'Update Live Screen
            'Clear the row of the main display
            For msg = 0 To 17
                ' The selected row is kept but its first 18 cells are blanked. Row indexes in the
                ' grid stay unchanged, and a later selection of this row finds no positive id and
                ' disables the buttons.
                record.Rows(i).Cells(msg).Value = ""
            Next

            'Rewrite the main screen
            For row_index As Integer = 0 To Assets_for_loaning_n.Rows.Count - 1
                ' Only the first loan-grid row with this id has cells 0 to 2 blanked, and the loop
                ' stops there.
                If Val(Assets_for_loaning_n.Rows(row_index).Cells(0).Value) = pointer Then
                    For msg = 0 To 2    'NB three values only
                        Assets_for_loaning_n.Rows(row_index).Cells(msg).Value = ""
                    Next
                    Exit For
                End If
            Next
            ' The detail labels and buttons are cleared here, because the selection handler does
            ' not clear the labels when the row becomes blank.
            D_Borrower.Text = ""
            D_Borrowed.Text = ""
            D_Due.Text = ""
            D_Reserved.Text = ""
            D_id.Text = ""
            btn_Asset_Edit.Enabled = False
            btn_Asset_Delete.Enabled = False
            btn_Asset_History.Enabled = False
            btn_Copies.Enabled = False
            Totals_Update(False)    'Update the loaning form
            btn_Asset_Add.Focus()
        Catch ex As Exception
            Dim c As String = ""
            ' The exception is passed to err with a context label. Any rows deleted before the
            ' failure remain deleted.
            err("Library Delete Asset", ex, c, 0)
        End Try

    End Sub

    Private Sub D_Borrowed_TextChanged(sender As Object, e As EventArgs) Handles D_Borrowed.TextChanged

    End Sub

    Private Sub Assets_for_loaning_n_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Assets_for_loaning_n.CellContentClick

    End Sub

    Private Sub btn_Copies_Click(sender As Object, e As EventArgs) Handles btn_Copies.Click
        If record.CurrentRow.Index > -1 Then
            ' pass1 carries the asset id to the copies dialog. A zero id means the row was
            ' deleted, so the dialog is not opened.
            pass1 = record.Rows(record.CurrentRow.Index).Cells(0).Value 'Send the specific id to find any copies of associated with this id
            If pass1 = 0 Then
                MsgBox("Unable to view the copy information as this item has been deleted", vbInformation, Pc)
                Exit Sub
            End If
            Library_View_Copies.ShowDialog()
        End If
    End Sub

    Private Sub Assets_for_loaning_n_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Assets_for_loaning_n.CellDoubleClick
        If Assets_for_loaning_n.CurrentRow.Index > -1 Then
            ' pass1 gets the asset id from column 0 and PassA the text in column 3, the same
            ' column the reserve routine reads as the asset name, before the history dialog opens.
            pass1 = Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(0).Value
            PassA = Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(3).Value
            Library_Asset_History.ShowDialog()
        End If

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub


    Private Sub btn_on_hold_Click(sender As Object, e As EventArgs) Handles btn_on_hold.Click
        Dim i As Integer
        Dim s2 As String
        Dim assetid, person_id, counta As Integer
        Dim assetname As String
        Dim spare, spare1, pass1a, spare2, spare3 As String
        Dim loan_days As Integer
        Dim msg As Integer
        Dim pass1b As String
        Dim loanuntil As String
        Dim dataA As String
        Dim loan_id, status_id As Integer
        Dim Status_Name As String
        Dim zCounta1, zCount1, zCount3 As Integer
        Try
            ' A selected person and at least one loan-grid row are required before any lookup is
            ' made.
            If People.SelectedIndex = -1 Then
                msg = MsgBox("Please Select a person to reserve an asset", vbInformation, Pc)
                Exit Sub
            End If

            If Assets_for_loaning_n.Rows.Count = 0 Then
                msg = MsgBox("Currently no assets have been loaded in yet", vbInformation, Pc)
                Exit Sub
            End If

            ' s2 is the display name used in every message below. person_id and the asset id
            ' identify the reservation to be stored.
            s2 = ListItemD8(People, 3, People.SelectedIndex) + " " + ListItemD8(People, 2, People.SelectedIndex)
            assetid = CInt(Val(Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(0).Value))
            person_id = ListItemD8(People, 1, -1)
            assetname = Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(3).Value
            ' Val turns a blanked cell into 0, so a deleted row stops here rather than reaching
            ' the queries.
            If assetid = 0 Then
                msg = MsgBox("This asset line has been deleted, you need to choose an asset that has not been deleted", vbInformation, Pc)
                Exit Sub
            End If
            'build the on_hold order for this person
            'build any possible loan message
            spare = ""
            loan_id = 0
            spare1 = ""
            spare2 = ""
            spare3 = ""

            ' The values filled in here are used below. spare1 is a WHERE condition on the
            ' reservation and loan tables, spare2 is a condition on the asset table, and zCount1 -
            ' 1 is reported as the number of other duplicates.
            Find_Duplicate_Assets(spare1, assetid, spare2, zCount1, spare3)
            ' The parentheses group the whole condition before AND [person_id], so a condition
            ' with several ORs still applies only to this person.
            spare1 = "(" & spare1 & ")"
            DB_Family_View_Single.openSV("SELECT * FROM [tbl_library_on_hold] WHERE " & spare1 & " AND [person_id]=" & person_id & ";") 'NB searching for link that exists no matter what the on_hold status is 
            If MaxRowSV > -1 Then                               'NB already reserved do not attempt to recreate the 'on_hold' link or wrestle with the return date..
                ' Only the first matching reservation's date is shown, and the method ends without
                ' adding a row.
                dataA = Date_Short_Time(DB_Family_View_Single.ViewSV("on_hold_date", 0))
                msg = MsgBox("The asset '" & assetname & "' has already been 'Reserved' by " & s2 & " on the " & dataA & ". The library manager is not going to reserve this asset a second time for this person.", vbInformation, Pc)
                Exit Sub
            End If

            DB_Family_View_Single.openSV("SELECT * FROM [qry_library_loan_check] WHERE " & spare1 & " AND [person_id]=" & person_id & ";")
            If MaxRowSV > -1 Then     'Using the qry should give us at most one row, it could be none in the odd case where the asset is listed in a on load but this asset not currently borrowed and the status is set to On Loan
                dataA = Date_Short_Time(DB_Family_View_Single.ViewSV("Loan_date", 0))
                loan_days = DB_Family_View_Single.ViewSV("loan_days", 0)
                loanuntil = DateAdd("d", loan_days, dataA).ToString(Forced_Date_Format)  'This tool not worry about hours, minutes etc

                ' A Yes lets the person reserve an asset they currently have on loan.
                msg = MsgBox(s2 & " currently has '" & assetname & "' on loan, it was borrowed on the " & dataA & " and is due back on the " & loanuntil & ". Are you sure that you also wish to put this asset 'Reserved' for this person?", vbQuestion + vbYesNo, Pc)
                If msg = vbNo Then Exit Sub
            End If

            'Interpret the asset status
            DB_Family_View_Single.openSV("SELECT * FROM [qry_library_loan_check] WHERE [asset_id] =" & assetid & ";")
            ' No loan row for this exact asset sets loan_id to -1, so the status check below runs.
            ' Otherwise, spare receives a loan message that later replaces the standard success
            ' text.
            If MaxRowSV = -1 Then
                loan_id = -1    'Easy to code for

            Else
                pass1a = DB_Family_View_Single.ViewSV("surname", 0)        'Borrower Surname 
                pass1b = DB_Family_View_Single.ViewSV("Name", 0) & " " & pass1a   'Borrowers Full Name

                dataA = Date_Short_Time(DB_Family_View_Single.ViewSV("Loan_date", 0))
                loan_days = DB_Family_View_Single.ViewSV("loan_days", 0)
                loanuntil = DateAdd("d", loan_days, dataA).ToString(Forced_Date_Format)  'This tool not worry about hours, minutes etc


                ' When zCount1 is 1 the duplicate note is left out. For example, zCount1 = 3
                ' mentions 2 other duplicates.
                If zCount1 = 1 Then
                    spare = "The asset '" & assetname & "' has now been 'Reserved' for " & s2 & "." & Carriage_R_D & "Currently this asset is on loan to " & pass1b & " and is due back on the " & loanuntil & "."
                Else
                    spare = "The asset '" & assetname & "' has now been 'Reserved' for " & s2 & "." & Carriage_R_D & "Currently this asset is on loan to " & pass1b & " and is due back on the " & loanuntil & ". Please note there are also " & zCount1 - 1 & " other duplicates of this asset, this person will be placed in order to be notified when any of the assets are returned."
                End If
            End If

            If loan_id = -1 Then
                'Situation is ready for a status check
                DB_Family_View_Single.openSV("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & assetid & ";")
                If MaxRowSV > -1 Then
                    status_id = DB_Family_View_Single.ViewSV("status", 0)
                    ' Status 1 asks for a confirmation here, and the Select below then takes no
                    ' further action for it.
                    If status_id = 1 Then       'Currently on Shelf No problem
                        msg = MsgBox("The asset '" & assetname & "' currently has a status of being 'On Shelf'." & Carriage_R_D & "Are you sure that you wish to 'Reserved' this asset?", vbQuestion + vbYesNo, Pc)
                        If msg = vbNo Then Exit Sub
                    End If
                    ' Status 2 with no loan row gets its own warning. Any other value is named
                    ' from the inner list, and a value outside 1 to 6 leaves Status_Name empty in
                    ' the message.
                    Select Case status_id
                        Case 1
                        Case 2   'Mainly what we are trying to trap here
                            msg = MsgBox("The asset '" & assetname & "' is currently not on loan to anybody but yet its status is set to 'On Loan', this would occur if a user manual changed the status of the asset to 'On Loan' rather than actually borrowing it to a person." & Carriage_R & "Do you wish to continue to 'Reserve' this asset for " + s2 + "?", vbQuestion + vbYesNo, Pc)
                            If msg <> vbNo Then
                            Else
                                Exit Sub
                            End If
                        Case Else   'So a status of 3 or more
                            Status_Name = ""
                            Select Case status_id
                                Case 1 : Status_Name = "On Shelf"
                                Case 2 : Status_Name = "On Loan"
                                Case 3 : Status_Name = "On Hold"
                                Case 4 : Status_Name = "In Repair"
                                Case 5 : Status_Name = "Lost"
                                Case 6 : Status_Name = "Archived"
                            End Select
                            msg = MsgBox("The asset " & assetname & " is currently not on loan to anybody and is not 'On Shelf'. Currently it has a status of " & Status_Name & "." & Carriage_R & "Do you wish to continue to 'Reserve this asset for " & s2 & "?", vbQuestion + vbYesNo, Pc)
                            If msg = vbNo Then Exit Sub
                    End Select
                End If

            End If

            'Also need to check if there are duplicate Assets
            If Len(spare2) > 0 Then
                'Is there an available duplicate asset that needs to be previously reserved ?
                DB_Family_View_Single.openSV("SELECT * FROM [Tbl_Library_asset] WHERE (" & spare2 & ") AND [Status]=1;")
                ' If any duplicate is on the shelf, the duplicate dialog receives spare2 in PassA
                ' with pass1 reset to 0. When the dialog sets pass1 to -1, the reservation is
                ' cancelled.
                If MaxRowSV > -1 Then
                    PassA = spare2
                    pass1 = 0
                    Library_Duplicate_Asset_Available.ShowDialog()
                    If pass1 = -1 Then
                        'Escape route
                        Exit Sub
                    End If


                End If  'Available Duplicate asset check 

            End If

            'So can reserve asset.
            DB_Family_Edit_Single.openSE("SELECT * FROM [tbl_library_on_hold] WHERE " & spare1 & ";")  'NB looking for the possibility of each asset linked to a person being unique 
            ' counta is the number of reservations already held on any asset in the group before
            ' the new row is added. It drives the 'other people' sentence later.
            counta = MaxRowSE + 1
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("asset_id", assetid)
            DB_Family_Edit_Single.RowDataSE("person_id", person_id)
            ' The reservation is stamped with the current time, and the later reservation queries
            ' read this column as on_hold_date.
            DB_Family_Edit_Single.RowDataSE("on_hold_date", Now())
            DB_Family_Edit_Single.UpdateRowSE()
            DB_Family_Edit_Single.SaveSE()
            'Cloud
            If Cloud_Active = -1 Then
                pass1a = Convert_Date_For_Cloud(Now)
                ' The cloud record joins fields with Chr(1): a literal 4, then the person id, the
                ' asset id, and the current time converted for the cloud.
                Create_Cloud_Library("4" & Chr(1) & person_id & Chr(1) & assetid & Chr(1) & pass1a)
            End If
            ' The total shown is the number of rows the total query returns for library_id, or 0
            ' when it returns none.
            DB_Family_View_Single.openSV("SELECT * FROM [qry_library_on_hold_total] Where [Library_id] =" & library_id & ";")
            If MaxRowSV > -1 Then
                on_hold_total.Text = MaxRowSV + 1
            Else
                on_hold_total.Text = "0"
            End If
            spare1 = ""
            spare2 = ""
            spare3 = ""
            ' The condition is rebuilt into spare1 by the loading variant, and is now used as a
            ' DataTable.Select filter rather than in SQL.
            Find_Duplicate_Assets_Load(spare1, assetid, spare2, zCount1, spare3)
            DB_Family_View_Single.openSV("SELECT * FROM [Tbl_Library_on_hold] ;")    'Need to find the number of people with this asset already set to Reserved, so opening and using the following data table to find the answer without too many loops

            ' Dtset_S_V holds the whole reservation table opened just above. zCounta1 counts rows
            ' for this exact asset id, and the next loop counts rows matching spare1 into zCount3.
            For Each row In Dtset_S_V.Tables(0).Select("asset_id=" & CStr(assetid))
                zCounta1 += 1     'Total of this asset id in the table on_hold
            Next

            For Each row In Dtset_S_V.Tables(0).Select(spare1)
                zCount3 += 1
            Next
            'Update the Live List Show People are on_hold
            For i = 0 To record.Rows.Count - 1
                ' Only the first record row with this id is updated. Column 12 gets zCounta1 and
                ' column 13 gets zCount3.
                If Val(record.Rows(i).Cells(0).Value) = assetid Then
                    record.Rows(i).Cells(12).Value = zCounta1
                    record.Rows(i).Cells(13).Value = zCount3      'Number of Available duplicates 
                    Exit For 'Stop loop
                End If
            Next

            'Update The Live Arrays
            People_SelectedIndexChanged(sender, Dummy)
            spare2 = ""
            ' counta counts reservations made before this one. For example, 1 gives the singular
            ' sentence, 2 gives the plural, and 0 adds no sentence.
            If counta > 0 Then
                If counta = 1 Then
                    spare2 = "There are " & counta & " other person who also have this asset 'Reserved'."
                Else
                    spare2 = "There are " & counta & " other people who also have this asset 'Reserved'."
                End If
            End If

            'Advise the user that this asset has now been put on_hold
            If Len(spare) = 0 Then
                'NB Name & Surname already in string
                If zCount1 = 1 Then 'RESERVED SECTION
                    ' With no loan message and no duplicates, only the name, the person and any
                    ' 'other people' sentence are shown.
                    msg = MsgBox("The asset '" & assetname & "' has now been 'Reserved' for " & s2 & "." & Carriage_R_D & spare2, vbInformation, "Reserved Success")
                Else
                    msg = MsgBox("The asset '" & assetname & "' has now been 'Reserved' for " & s2 & "." & Carriage_R_D & spare2 & Carriage_R_D & "Please note there are also " & zCount1 - 1 & " other duplicates of this asset available." & Carriage_R_D & s2 & " will be placed in order to be notified when any of the assets are returned.", vbInformation, "Reserved Success")
                End If
            Else
                ' When a loan message was built, it replaces the standard text, because it already
                ' holds the asset, the person and any duplicate note.
                msg = MsgBox(spare & Carriage_R_D & spare2, vbInformation, "Reserved Success")

            End If


        Catch ex As Exception
            Dim c As String = ""
            ' The exception is passed to err with a context label. A reservation saved before the
            ' failure is kept.
            err("Library Reserve Asset", ex, c, 0)
        End Try



    End Sub

    Private Sub Assets_for_loaning_n_GotFocus(sender As Object, e As EventArgs) Handles Assets_for_loaning_n.GotFocus
        ' Focusing the loan grid clears the selections in the borrowed and reserved lists and
        ' disables the return, renew and reserve-details actions tied to them.
        Assets_borrowed.SelectedIndex = -1
        btn_return.Enabled = False
        btn_renew.Enabled = False   'NB renew also includes the Asset on loan
        btn_reserve_details.Enabled = False
        assets_on_hold.SelectedIndex = -1   'Nothing selected

    End Sub

    Private Sub Assets_for_loaning_n_SelectionChanged(sender As Object, e As EventArgs) Handles Assets_for_loaning_n.SelectionChanged
        ' Val shows a blank column 4 as 0 in loan_days.
        If Assets_for_loaning_n.CurrentRow IsNot Nothing Then loan_days.Text = Val(Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(4).Value)

        Try
            ' This applies the same ten-character rule for the review button as the record grid,
            ' using column 1 of the loan grid. Having no current row lands in the catch.
            If Assets_for_loaning_n.CurrentRow.Index > -1 Then
                If Len(Assets_for_loaning_n.Rows(Assets_for_loaning_n.CurrentRow.Index).Cells(1).Value) > 9 Then
                    toolstrip_Review.Enabled = True
                Else
                    toolstrip_Review.Enabled = False
                End If
            End If
        Catch ex As Exception
            toolstrip_Review.Enabled = False

        End Try

    End Sub
End Class
