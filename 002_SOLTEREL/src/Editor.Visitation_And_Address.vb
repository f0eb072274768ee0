' Tracks edits to the editor form's visitation grid and its residential, postal and contact
' fields, reporting changes through Alter_Change with a number for each section: 16 for visitation
' rows and notes, 17 for address and contact fields, and other numbers for the remaining grids.
' Each visitation row keeps its pre-visit and post-visit notes in cells 5 and 6, with Yes flags in
' cells 3 and 4. The two note boxes mirror the current row: they are loaded when the selection
' changes and written back when they are validated. The shared flags
' dont_update_visitation_change, loading_visitation, Updating_Records_Dont_Change_Anything and
' Loading_Setups mute these handlers while code, rather than the user, is changing controls. Enter
' and Escape move focus forward and backward around a fixed loop of the address and contact
' fields.
Imports System.ComponentModel

Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current row's notes into the two note boxes. It skips this while a row is being
    ''' moved (loading_visitation), while notes are already being loaded, or when no row is
    ''' selected.
    ''' </summary>
    Private Sub visitation_list_SelectionChanged(sender As Object, e As EventArgs) Handles visitation_list.SelectionChanged
        If dont_update_visitation_change = True Then
            Exit Sub
        End If
        If loading_visitation = True Then
            Exit Sub
        End If
        If visitation_list.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        ' Raising this flag stops the two note TextChanged handlers from treating the load as a
        ' user edit. Without it, they would rewrite the Yes flags and call Alter_Change on a plain
        ' selection. For example, selecting a row copies its cell 6 into Post_Visit_Note and its
        ' cell 5 into Pre_Visit_Note, and nothing is marked changed.
        dont_update_visitation_change = True
        Post_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value
        Pre_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value
        dont_update_visitation_change = False
    End Sub

    ''' <summary>
    ''' Updates the row's pre-visit flag as the user types; the note text itself is only stored in
    ''' cell 5 by the Validating handler. On Error Resume Next lets a missing current cell pass
    ''' without raising an error.
    ''' </summary>
    Private Sub Pre_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Pre_Visit_Note.TextChanged
        On Error Resume Next

        If dont_update_visitation_change = True Then
            Exit Sub
        End If

        If Updating_Records_Dont_Change_Anything = True Then
            Exit Sub
        End If

        If visitation_list.Rows.Count > 0 Then
            ' The text is trimmed before it is measured, so a note of only spaces counts as empty.
            ' For example, "  " sets cell 3 to "" while "ok" sets it to "Yes".
            If Len(Trim(Pre_Visit_Note.Text)) > 0 Then
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(3).Value = "Yes"
            Else
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(3).Value = ""
            End If
            Alter_Change(16)
        End If
    End Sub
    ''' <summary>
    ''' Stores the trimmed pre-visit note into cell 5 of the current row when focus leaves the box.
    ''' If CurrentCell is Nothing, the null-conditional comparison yields Nothing, which If treats
    ''' as False, so nothing is written.
    ''' </summary>
    Private Sub Pre_Visit_Note_Validating(sender As Object, e As CancelEventArgs) Handles Pre_Visit_Note.Validating
        If visitation_list.Rows.Count > 0 Then
            If visitation_list.CurrentCell?.RowIndex > -1 Then
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value = Trim(Pre_Visit_Note.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the pre-visit handler for the post-visit note, with its Yes flag in cell 4 and its
    ''' text stored later in cell 6.
    ''' </summary>
    Private Sub Post_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Post_Visit_Note.TextChanged
        On Error Resume Next
        If dont_update_visitation_change = True Then
            Exit Sub
        End If

        If Updating_Records_Dont_Change_Anything = True Then
            Exit Sub
        End If

        If visitation_list.Rows.Count > 0 Then
            If Len(Trim(Post_Visit_Note.Text)) > 0 Then
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(4).Value = "Yes"
            Else
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(4).Value = ""
            End If
            Alter_Change(16)
        End If
    End Sub
    ''' <summary>
    ''' Writes the trimmed post-visit note into cell 6 of the current row, using the same
    ''' null-conditional guard on CurrentCell as the pre-visit note.
    ''' </summary>
    Private Sub Post_Visit_Note_Validating(sender As Object, e As CancelEventArgs) Handles Post_Visit_Note.Validating
        If visitation_list.Rows.Count > 0 Then
            If visitation_list.CurrentCell?.RowIndex > -1 Then
                visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value = Trim(Post_Visit_Note.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports any direct cell edit in the visitation grid as a change, except while notes are
    ''' being loaded or records are being updated by code.
    ''' </summary>
    Private Sub visitation_list_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles visitation_list.CellValueChanged
        If dont_update_visitation_change = True Then
            Exit Sub
        End If

        If Updating_Records_Dont_Change_Anything = True Then
            Exit Sub
        End If

        Alter_Change(16)
    End Sub
    Private Sub Family_date_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Family_date_list.CellContentClick

    End Sub

    ''' <summary>
    ''' These handlers report changes to the other grids unconditionally, each with its own section
    ''' number. Unlike the visitation grid, they have no guard flag, so values set by code also
    ''' count as changes.
    ''' </summary>
    Private Sub Family_date_list_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Family_date_list.CellValueChanged
        Alter_Change(13)
    End Sub

    Private Sub family_event_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles family_event.CellValueChanged
        Alter_Change(14)
    End Sub
    Private Sub Other_Contacts_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Other_Contacts.CellValueChanged
        Alter_Change(15)
    End Sub


    Private Sub Flexi_List_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Flexi_List.CellValueChanged
        Alter_Change(8)
    End Sub

    Private Sub In_date_list_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles In_date_list.CellValueChanged
        Alter_Change(7)
    End Sub


    ''' <summary>
    ''' loading_visitation stays raised for the whole move, so SelectionChanged does not reload the
    ''' note boxes while rows are being shifted. A change is recorded only when GridMoveRowUp
    ''' returns True.
    ''' </summary>
    Private Sub btn_visitation_up_Click(sender As Object, e As EventArgs) Handles btn_visitation_up.Click
        loading_visitation = True
        If Common_DataGrid.GridMoveRowUp(visitation_list) = True Then
            Alter_Change(16)
        End If
        loading_visitation = False
    End Sub

    ''' <summary>
    ''' Does the same as the up button, using GridMoveRowDown. A change is recorded only when that
    ''' call returns True.
    ''' </summary>
    Private Sub btn_visitation_down_Click(sender As Object, e As EventArgs) Handles btn_visitation_down.Click
        loading_visitation = True
        If Common_DataGrid.GridMoveRowDown(visitation_list) = True Then
            Alter_Change(16)
        End If
        loading_visitation = False
    End Sub

    ''' <summary>
    ''' Despite the TextBox1 names, these two handlers are bound to Visit_Target: key presses pass
    ''' through Numbers_Only(e, False), and any text change is reported with section 27.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Visit_Target.KeyPress
        Numbers_Only(e, False)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles Visit_Target.TextChanged
        Alter_Change(27)
    End Sub


    ''' <summary>
    ''' Deletes the current visitation row only if that row is also selected and the user confirms.
    ''' Afterwards it reloads the note boxes from whichever row becomes current, or leaves them
    ''' blank if none does.
    ''' </summary>
    Private Sub btn_visitation_delete_Click(sender As Object, e As EventArgs) Handles btn_visitation_delete.Click
        If visitation_list.Rows(visitation_list.CurrentRow.Index).Selected = False Then
            MsgBox(("Please select a row for deleting first"), MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        If MsgBox(("Do you wish to remove the current selected record?"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            Alter_Change(16)
            visitation_list.Rows.RemoveAt(visitation_list.CurrentRow.Index)
            ' The note boxes are cleared and refilled under the mute flag, so the reload does not
            ' rewrite Yes flags on the row that becomes current.
            dont_update_visitation_change = True
            Post_Visit_Note.Text = ""
            Pre_Visit_Note.Text = ""
            If visitation_list.CurrentCell IsNot Nothing Then
                Post_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value
                Pre_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value
            End If
            dont_update_visitation_change = False
        End If
        ' This runs whether or not anything was deleted. It only matters once the grid is empty.
        Turn_visitation_off()
    End Sub

    ''' <summary>
    ''' Disables the visitation controls when the grid has no rows. It never re-enables them;
    ''' CellEnter and GotFocus do that.
    ''' </summary>
    Sub Turn_visitation_off()
        If visitation_list.Rows.Count = 0 Then
            Visit_Decending.Enabled = False
            Visit_Ascending.Enabled = False
            visitation_label.Enabled = False
            btn_visitation_up.Enabled = False
            btn_visitation_down.Enabled = False
            btn_visit_view.Enabled = False
            btn_visitation_delete.Enabled = False
            Pre_Visit_Note.Enabled = False
            Post_Visit_Note.Enabled = False
            Label72.Enabled = False
            Label53.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Enables or disables the whole set of visitation controls according to whether the grid has
    ''' any rows.
    ''' </summary>
    Private Sub visitation_list_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles visitation_list.CellEnter
        If visitation_list.Rows.Count > 0 Then
            btn_visitation_up.Enabled = True
            btn_visitation_down.Enabled = True
            btn_visit_view.Enabled = True
            btn_visitation_delete.Enabled = True
            visitation_label.Enabled = True
            Pre_Visit_Note.Enabled = True
            Post_Visit_Note.Enabled = True
            Label72.Enabled = True
            Label53.Enabled = True
            Visit_Decending.Enabled = True
            Visit_Ascending.Enabled = True
        Else
            Visit_Decending.Enabled = False
            Visit_Ascending.Enabled = False
            btn_visitation_up.Enabled = False
            btn_visitation_down.Enabled = False
            btn_visit_view.Enabled = False
            btn_visitation_delete.Enabled = False
            visitation_label.Enabled = False
            Pre_Visit_Note.Enabled = False
            Post_Visit_Note.Enabled = False
            Label72.Enabled = False
            Label53.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses one editing TextBox for every cell, so the date key filter is always
    ''' detached first and then re-attached only for column 0. This keeps handlers from stacking on
    ''' that box and keeps date filtering out of the other columns.
    ''' </summary>
    Private Sub visitation_list_EditingControlShowing(ByVal sender As Object,
                                              ByVal e As DataGridViewEditingControlShowingEventArgs) Handles _
        visitation_list.EditingControlShowing

        Dim tb As TextBox = DirectCast(e.Control, TextBox)
        RemoveHandler tb.KeyPress, AddressOf Visitation_date_Filter_KeyPress
        If visitation_list.CurrentCell.ColumnIndex = 0 And Not e.Control Is Nothing Then
            AddHandler tb.KeyPress, AddressOf Visitation_date_Filter_KeyPress
        End If
    End Sub
    ''' <summary>
    ''' Shared by the Visitation_date_Filter box and the grid's column-0 editor. The guard lets
    ''' through the filter box itself, or the grid editor only when the current column is 0. Every
    ''' key that passes goes through Date_Only(0, e) and is then reported as a visitation change,
    ''' including keys typed in the filter box.
    ''' </summary>
    Private Sub Visitation_date_Filter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Visitation_date_Filter.KeyPress
        If sender IsNot Visitation_date_Filter AndAlso visitation_list.CurrentCell.ColumnIndex > 0 Then
            Exit Sub
        End If
        Date_Only(0, e)
        Alter_Change(16)
    End Sub
    ''' <summary>
    ''' Keeps focus in the filter box while date_Test rejects its text.
    ''' </summary>
    Private Sub Visitation_date_Filter_Validating(sender As Object, e As CancelEventArgs) Handles Visitation_date_Filter.Validating
        If date_Test(Visitation_date_Filter.Text, 0) = False Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Runs after CellValidating has accepted a date. It writes the stored Final_date into column 0
    ''' of the row that was just validated.
    ''' </summary>
    Private Sub visitation_list_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
        Handles visitation_list.CellValidated
        ' Grid_date_pending is cleared right after use, so only the cell that just passed validation
        ' is overwritten.
        If Grid_date_pending Then
            visitation_list.Rows(e.RowIndex).Cells(0).Value = Final_date
            Grid_date_pending = False
        End If
    End Sub

    ''' <summary>
    ''' Checks only column-0 cells that are in edit mode, reading the text from the editing control
    ''' before it is committed. A rejected date cancels validation, which keeps the cell in edit,
    ''' and sets Test_Validating. An accepted date is stored in Final_date with Grid_date_pending
    ''' raised, so that CellValidated, which fires next, writes it into the cell.
    ''' </summary>
    Private Sub visitation_list_CellValidating(ByVal sender As Object,
                                            ByVal e As DataGridViewCellValidatingEventArgs) Handles _
        visitation_list.CellValidating

        If visitation_list.CurrentCell.IsInEditMode AndAlso e.ColumnIndex = 0 Then
            Dim s As String = visitation_list.EditingControl.Text

            If date_Test(s, 0) = 0 Then
                e.Cancel = True
                Test_Validating = True
            Else
                Update_record = True
                Final_date = s
                Grid_date_pending = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the enable and disable logic of CellEnter when the grid gains focus. In the branch
    ''' where rows exist, btn_visit_view is not among the controls it enables.
    ''' </summary>
    Private Sub visitation_list_GotFocus(sender As Object, e As EventArgs) Handles visitation_list.GotFocus
        If visitation_list.Rows.Count > 0 Then
            btn_visitation_up.Enabled = True
            btn_visitation_down.Enabled = True
            btn_visitation_delete.Enabled = True
            visitation_label.Enabled = True
            Pre_Visit_Note.Enabled = True
            Post_Visit_Note.Enabled = True
            Label72.Enabled = True
            Label53.Enabled = True
            Visit_Decending.Enabled = True
            Visit_Ascending.Enabled = True
        Else
            btn_visitation_up.Enabled = False
            btn_visitation_down.Enabled = False
            btn_visit_view.Enabled = False
            btn_visitation_delete.Enabled = False
            visitation_label.Enabled = False
            Pre_Visit_Note.Enabled = False
            Post_Visit_Note.Enabled = False
            Label72.Enabled = False
            Label53.Enabled = False
            Visit_Decending.Enabled = False
            Visit_Ascending.Enabled = False
        End If
    End Sub

    Private Sub Residential_Hidden_CheckedChanged(sender As Object, e As EventArgs) Handles Residential_Hidden.CheckedChanged
        Alter_Change(17)
    End Sub
    ''' <summary>
    ''' Enter moves forward and Escape moves backward through the fixed field loop. SuppressKeyPress
    ''' stops the key from reaching the control, so Enter does not ding or insert anything. From
    ''' Residential_street, Escape wraps back to Family_fax, the last field of the loop.
    ''' </summary>
    Private Sub Residential_street_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_street.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_street2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Family_fax.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reports the change and then passes the box to Cap_Toggle.
    ''' </summary>
    Private Sub Residential_street_TextChanged(sender As Object, e As EventArgs) Handles Residential_street.TextChanged
        Alter_Change(17)
        Cap_Toggle(Residential_street)
    End Sub
    Private Sub Residential_street2_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_street2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_suburb.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_street.Focus()
        End If
    End Sub

    Private Sub Residential_street2_TextChanged(sender As Object, e As EventArgs) Handles Residential_street2.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Residential_postcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_postcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_map.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_suburb.Focus()
        End If
    End Sub

    Private Sub Residential_postcode_TextChanged(sender As Object, e As EventArgs) Handles Residential_postcode.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Residential_map_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_map.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_ref.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_postcode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Restricts the map field's key presses through Numbers_Only(e, False).
    ''' </summary>
    Private Sub Residential_map_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Residential_map.KeyPress
        Numbers_Only(e, False)
    End Sub

    Private Sub Residential_map_TextChanged(sender As Object, e As EventArgs) Handles Residential_map.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Residential_ref_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_ref.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_state.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_map.Focus()
        End If
    End Sub

    ''' <summary>
    ''' While the field is blank after trimming, digit keys (ASCII 48 to 57) are rejected, so the
    ''' first character cannot be a digit. Once it holds any non-blank text, further keys go through
    ''' Numbers_Only(e, False). For example, typing "7" into an empty box is blocked, while "A" is
    ''' accepted and later keys are filtered.
    ''' </summary>
    Private Sub Residential_ref_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Residential_ref.KeyPress
        If Len(Trim(Residential_ref.Text)) = 0 Then
            If Asc(e.KeyChar) > 47 And Asc(e.KeyChar) < 58 Then
                e.Handled = True
            End If
        End If
        If Len(Trim(Residential_ref.Text)) > 0 Then
            Numbers_Only(e, False)
        End If
    End Sub

    Private Sub Residential_ref_TextChanged(sender As Object, e As EventArgs) Handles Residential_ref.TextChanged
        Cap_Toggle(Residential_ref)
        Alter_Change(17)
    End Sub

    ''' <summary>
    ''' The last residential field hands Enter over to the first postal field, joining the two
    ''' address blocks into one loop.
    ''' </summary>
    Private Sub Residential_country_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_country.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Postal_street.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_state.Focus()
        End If
    End Sub
    Private Sub Residential_country_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Residential_country.SelectedIndexChanged
        Alter_Change(17)
    End Sub

    Private Sub Postal_street_KeyDown(sender As Object, e As KeyEventArgs) Handles Postal_street.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Postal_street2.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_country.Focus()
        End If
    End Sub

    Private Sub Phone_hidden_CheckedChanged(sender As Object, e As EventArgs) Handles Phone_hidden.CheckedChanged
        Alter_Change(17)
    End Sub
    ''' <summary>
    ''' Sets Go_home and Go_home_value before moving Grid_Master_Menu to its first cell, then
    ''' refreshes the description field and disables this button. Any exception is passed to err
    ''' with this handler's label.
    ''' </summary>
    Private Sub btn_home_Click(sender As Object, e As EventArgs) Handles btn_home.Click
        Try
            Go_home = True
            Go_home_value = 0

            Grid_Master_Menu.CurrentCell = Grid_Master_Menu(0, 0)
            fill_description_field()
            btn_home.Enabled = False
        Catch ex As Exception
            err("Editor home button", ex, "", 0)
        End Try
    End Sub
    Private Sub Postal_street_TextChanged(sender As Object, e As EventArgs) Handles Postal_street.TextChanged
        Alter_Change(17)
        Cap_Toggle(Postal_street)
    End Sub
    Private Sub Postal_street2_KeyDown(sender As Object, e As KeyEventArgs) Handles Postal_street2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Postal_suburb.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Postal_street.Focus()
        End If
    End Sub

    Private Sub Postal_street2_TextChanged(sender As Object, e As EventArgs) Handles Postal_street2.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Postal_Hidden_CheckedChanged(sender As Object, e As EventArgs) Handles Postal_Hidden.CheckedChanged
        Alter_Change(17)
    End Sub

    Private Sub Postal_suburb_KeyDown(sender As Object, e As KeyEventArgs) Handles Postal_suburb.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Postal_postcode.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Postal_street2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Ignored while setups are loading. Item 0 acts as a blank entry: choosing it clears the
    ''' selection and the postcode. Any other item fills the postcode from column 2 of that item
    ''' through ComboItemD10. Setting SelectedIndex to -1 raises this event again, but that pass
    ''' fails the &gt; -1 test and only calls Alter_Change once more.
    ''' </summary>
    Private Sub Postal_suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Postal_suburb.SelectedIndexChanged
        If Loading_Setups = True Then
            Exit Sub
        End If
        Alter_Change(17)
        If Postal_suburb.SelectedIndex > -1 Then
            If Postal_suburb.SelectedIndex = 0 Then
                Postal_suburb.SelectedIndex = -1
                Postal_postcode.Text = ""
                Exit Sub
            End If
            Postal_postcode.Text = ComboItemD10(Postal_suburb, 2, Postal_suburb.SelectedIndex)
        End If
    End Sub

    Private Sub Postal_postcode_KeyDown(sender As Object, e As KeyEventArgs) Handles Postal_postcode.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Postal_state.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Postal_suburb.Focus()
        End If
    End Sub

    Private Sub Postal_postcode_TextChanged(sender As Object, e As EventArgs) Handles Postal_postcode.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Postal_state_KeyDown(sender As Object, e As KeyEventArgs) Handles Postal_state.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Postal_country.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Postal_postcode.Focus()
        End If
    End Sub

    Private Sub Postal_state_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Postal_state.SelectedIndexChanged
        Alter_Change(17)
    End Sub
    ''' <summary>
    ''' Enter on the last postal field moves to the contact fields, starting with Family_Mobile.
    ''' </summary>
    Private Sub Postal_country_KeyDown(sender As Object, e As KeyEventArgs) Handles Postal_country.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Family_Mobile.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Postal_state.Focus()
        End If
    End Sub
    Private Sub Postal_country_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Postal_country.SelectedIndexChanged
        Alter_Change(17)
    End Sub
    ''' <summary>
    ''' Enter on Family_fax wraps back to Residential_street, which closes the focus loop.
    ''' </summary>
    Private Sub Family_fax_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_fax.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_street.Focus()
        End If

        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Family_email_description.Focus()
        End If
    End Sub
    Private Sub Family_fax_TextChanged(sender As Object, e As EventArgs) Handles Family_fax.TextChanged
        Alter_Change(17)
    End Sub
    Private Sub Family_email_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_email.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Family_email_description.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Family_Mobile.Focus()
        End If
    End Sub
    Private Sub Family_email_TextChanged(sender As Object, e As EventArgs) Handles Family_email.TextChanged
        Alter_Change(17)
    End Sub
    Private Sub Family_email_description_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_email_description.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Family_fax.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Family_email.Focus()
        End If
    End Sub

    Private Sub Family_email_description_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Family_email_description.KeyPress

    End Sub

    Private Sub Family_email_description_TextChanged(sender As Object, e As EventArgs) Handles Family_email_description.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Family_Mobile_KeyDown(sender As Object, e As KeyEventArgs) Handles Family_Mobile.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Family_email.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Postal_country.Focus()
        End If
    End Sub

    Private Sub Family_Mobile_TextChanged(sender As Object, e As EventArgs) Handles Family_Mobile.TextChanged
        Alter_Change(17)
    End Sub
    Private Sub Family_fax_hidden_CheckedChanged(sender As Object, e As EventArgs) Handles Family_fax_hidden.CheckedChanged
        Alter_Change(17)
    End Sub

    Private Sub Family_email_hidden_CheckedChanged(sender As Object, e As EventArgs) Handles Family_email_hidden.CheckedChanged
        Alter_Change(17)
    End Sub

    Private Sub Family_mobile_hidden_CheckedChanged(sender As Object, e As EventArgs) Handles Family_mobile_hidden.CheckedChanged
        Alter_Change(17)
    End Sub
    Private Sub Residential_suburb_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_suburb.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_postcode.Focus()

        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_street2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the postal suburb handler. Item 0 clears the selection and the
    ''' postcode; any other item copies column 2 of that item into Residential_postcode.
    ''' </summary>
    Private Sub Residential_suburb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Residential_suburb.SelectedIndexChanged
        If Loading_Setups = True Then
            Exit Sub
        End If
        Alter_Change(17)
        If Residential_suburb.SelectedIndex > -1 Then
            If Residential_suburb.SelectedIndex = 0 Then
                Residential_suburb.SelectedIndex = -1
                Residential_postcode.Text = ""

                Exit Sub
            End If
            Residential_postcode.Text = ComboItemD10(Residential_suburb, 2, Residential_suburb.SelectedIndex)
        End If
    End Sub
    Private Sub Residential_state_KeyDown(sender As Object, e As KeyEventArgs) Handles Residential_state.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Residential_country.Focus()
        End If
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Residential_ref.Focus()
        End If
    End Sub

    Private Sub Residential_state_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Residential_state.SelectedIndexChanged
        Alter_Change(17)
    End Sub

    Private Sub Residential_state_TextChanged(sender As Object, e As EventArgs) Handles Residential_state.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Residential_country_TabStopChanged(sender As Object, e As EventArgs) Handles Residential_country.TabStopChanged

    End Sub

    Private Sub Residential_country_TextChanged(sender As Object, e As EventArgs) Handles Residential_country.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Postal_state_TextChanged(sender As Object, e As EventArgs) Handles Postal_state.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Postal_country_TextChanged(sender As Object, e As EventArgs) Handles Postal_country.TextChanged
        Alter_Change(17)
    End Sub

    Private Sub Family_Phone_TextChanged(sender As Object, e As EventArgs) Handles Family_Phone.TextChanged
        Alter_Change(17)
    End Sub

    ''' <summary>
    ''' pass1 and pass2 are shared with the Editor_Suburb_Add dialog: after it closes, pass1 = 1
    ''' ends the handler, and otherwise pass2 holds the ID to select. Both suburb lists are reloaded
    ''' by load_in_suburb, so the postal list's current ID (column 1) is saved first and restored
    ''' afterwards. If pass2 or the saved ID is not found in the reloaded list, that list's
    ''' selection is left as the reload set it.
    ''' </summary>
    Private Sub Residential_suburb_add_Click(sender As Object, e As EventArgs) Handles Residential_suburb_add.Click
        Dim Postal_suburb_Orig_ID As Integer
        Dim y, i As Integer

        Try

            pass1 = 0
            pass2 = 0
            Editor_Suburb_Add.ShowDialog()
            If pass1 = 1 Then
                Exit Sub
            End If
            Postal_suburb_Orig_ID = -1
            If Postal_suburb.SelectedIndex > -1 Then
                Postal_suburb_Orig_ID = ComboItemD10(Postal_suburb, 1, Postal_suburb.SelectedIndex)
            End If
            load_in_suburb()
            ' Finds the new suburb by comparing column 1 of each item with pass2. For example, if
            ' pass2 is 42 and the item at index 5 has ID 42, index 5 becomes selected.
            For y = 0 To Residential_suburb.Items.Count - 1
                If ComboItemD10(Residential_suburb, 1, y) = pass2 Then
                    Residential_suburb.SelectedIndex = y
                    Exit For
                End If
            Next
            If Postal_suburb_Orig_ID > -1 Then
                For i = 0 To Postal_suburb.Items.Count - 1
                    If ComboItemD10(Postal_suburb, 1, i) = Postal_suburb_Orig_ID Then
                        Postal_suburb.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            err("Editor add new suburb", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the residential add handler. The new suburb is selected in the postal list, and
    ''' the residential list's previous selection is restored by its column-1 ID.
    ''' </summary>
    Private Sub Postal_suburb_add_Click(sender As Object, e As EventArgs) Handles Postal_suburb_add.Click
        Dim Residential_suburb_Orig_ID As Integer
        Dim y, i As Integer
        Try
            pass1 = 0
            pass2 = 0
            Editor_Suburb_Add.ShowDialog()
            If pass1 = 1 Then
                Exit Sub
            End If
            Residential_suburb_Orig_ID = -1
            If Residential_suburb.SelectedIndex > -1 Then
                Residential_suburb_Orig_ID = ComboItemD10(Residential_suburb, 1, Residential_suburb.SelectedIndex)
            End If
            load_in_suburb()
            For y = 0 To Postal_suburb.Items.Count - 1
                If ComboItemD10(Postal_suburb, 1, y) = pass2 Then
                    Postal_suburb.SelectedIndex = y
                    Exit For
                End If
            Next
            If Residential_suburb_Orig_ID > -1 Then
                For i = 0 To Residential_suburb.Items.Count - 1
                    If ComboItemD10(Residential_suburb, 1, i) = Residential_suburb_Orig_ID Then
                        Residential_suburb.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            err("Editor Add new postal suburb", ex, "", 0)
        End Try
    End Sub

    Private Sub Load_File_events_Click(sender As Object, e As EventArgs) Handles Load_File_events.Click

    End Sub

End Class
