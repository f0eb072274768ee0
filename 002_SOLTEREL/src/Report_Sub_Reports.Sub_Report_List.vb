' Drives the sub-report list on this form, where an entry's checked state in Available_Subs
' decides whether the layout editing controls can be used. Checking, unchecking or selecting an
' entry turns the same twelve controls on or off together, so both handlers must be kept in step
' when a control is added. Selecting an entry also records its index and reloads the object setup
' before the enable state is applied. The remaining handlers either set the shared Custom_Change
' flag or recompute object positions for Current_Sub_Active.
Partial Public Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

    Public Structure Dimensions
        Public Height As Integer
        Public width As Integer
        Public Top As Integer
        Public Left As Integer

    End Structure

    Private Sub Available_Subs_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles Available_Subs.ItemCheck
        ' Any check or uncheck marks the layout as changed, even before loading completes, unlike
        ' the two option handlers below, which test loaded first.
        Startup_Shutdown.Custom_Change = True

        ' ItemCheck fires before the item's state changes, so e.NewValue gives the state being
        ' moved to, where GetItemChecked would still return the old one.
        If e.NewValue = CheckState.Checked Then
            Work_Area.Enabled = True

            V_Scroll.Enabled = True

            H_Scroll.Enabled = True

            btn_object.Enabled = True

            btn_label.Enabled = True

            btn_Vline.Enabled = True

            btn_Hline.Enabled = True

            Btn_Border.Enabled = True

            btn_properties.Enabled = True

            btn_remove.Enabled = True

            If_Data_Exists.Enabled = True

            Ignore_Family.Enabled = True
        Else
            Work_Area.Enabled = False

            V_Scroll.Enabled = False

            H_Scroll.Enabled = False

            btn_object.Enabled = False

            btn_label.Enabled = False

            btn_Vline.Enabled = False

            btn_Hline.Enabled = False

            Btn_Border.Enabled = False

            btn_properties.Enabled = False

            btn_remove.Enabled = False

            If_Data_Exists.Enabled = False

            Ignore_Family.Enabled = False
        End If
    End Sub

    Private Sub Available_Subs_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Available_Subs.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, and then no control's state is touched.
        If Available_Subs.SelectedIndex > -1 Then
            last_custom_sub_active = Available_Subs.SelectedIndex
            load_in_Header_object_setup()

            ' The memory index is updated only once loaded is set, so selections made before that
            ' do not overwrite it.
            If loaded = True Then
                Custom_Section_Sub_Memory = Available_Subs.SelectedIndex
            End If

            If Available_Subs.GetItemChecked(Available_Subs.SelectedIndex) Then

                Work_Area.Enabled = True

                V_Scroll.Enabled = True

                H_Scroll.Enabled = True

                btn_object.Enabled = True

                btn_label.Enabled = True

                btn_Vline.Enabled = True

                btn_Hline.Enabled = True

                Btn_Border.Enabled = True

                btn_properties.Enabled = True

                btn_remove.Enabled = True

                If_Data_Exists.Enabled = True

                Ignore_Family.Enabled = True
            Else
                Work_Area.Enabled = False

                V_Scroll.Enabled = False

                H_Scroll.Enabled = False

                btn_object.Enabled = False

                btn_label.Enabled = False

                btn_Vline.Enabled = False

                btn_Hline.Enabled = False

                Btn_Border.Enabled = False

                btn_properties.Enabled = False

                btn_remove.Enabled = False

                If_Data_Exists.Enabled = False

                Ignore_Family.Enabled = False
            End If
        End If
    End Sub

    Private Sub Refresh_button_Click(sender As System.Object, e As System.EventArgs) Handles Refresh_button.Click
        ' Positions are recomputed only when slot 0 of Sub_Objects for Current_Sub_Active has
        ' status True.
        If Sub_Objects(Current_Sub_Active, 0).status = True Then
            Work_out_Special_Objects_positions(2)
        End If
    End Sub

    Private Sub If_Data_Exists_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles If_Data_Exists.CheckedChanged
        ' VB converts Booleans to integers as True = -1 and False = 0, so this tests loaded and
        ' sets Custom_Change to True; toggles before loading completes are not counted as edits.
        If loaded <> 0 Then
            Custom_Change = -1
        End If
    End Sub

    Private Sub Ignore_Family_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Ignore_Family.CheckedChanged
        If loaded <> 0 Then
            Custom_Change = -1
        End If
    End Sub


End Class
