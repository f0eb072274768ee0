''' <summary>
''' A dialog for extra search filters (gender, letter range, adult or child, school year, family
''' position, marital status, and map location or distance from a map point) that passes its choices
''' to the rest of the program through shared flags, not return values. Load runs its setup once: it
''' marks the form open in Format_more_on, clears the filter-active flags, and fills the marital and
''' landmark lists. While the form is open, each option's CheckedChanged handler enables only that
''' option's own inputs. Btn_close checks the mapping fields with test_mapping_filters, writes one
''' flag per option and then closes; the Disposed handler clears Format_more_on again.
''' </summary>
Public Class Format_Filters_More
    ''' <summary>
    ''' Set the first time Load runs and checked at its start, so the list filling and flag reset
    ''' are not repeated for the same form instance.
    ''' </summary>
    Dim loaded As Integer

    ''' <summary>
    ''' Clears the open marker set in Load, so other code reading Format_more_on sees the form as
    ''' gone once it is disposed.
    ''' </summary>
    Private Sub Format_Filters_More_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed

        Format_more_on = 0

    End Sub

    Private Sub Format_Filters_More_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every KeyDown on the form goes to LoadHelpKey together with the form's Tag, which is the
        ' same Tag that btn_Help passes to LoadHelpButton.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' The two scaling calls wrap InitializeComponent: one runs before the designer controls
        ' exist and the other after, so neither call should be moved across it.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub


    Private Sub Format_Filters_More_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim landmark_text As String
        Dim map_text As String
        Dim ref_text As String
        Dim error_text As String

        Try

            If loaded = True Then

                Exit Sub

            End If

            ' Set before any other setup; it stays set until the Disposed handler clears it.
            Format_more_on = True

            loaded = True

            LoadHelp(Me)

            ' Each shown flag starts False, so the form reports no active filters until Btn_close
            ' sets them from the controls.
            Format_Filter_More_Active = False
            format_Gender_active = False
            Format_Alphabetical_active = False
            Format_Age_Child_active = False
            Format_School_year_active = False
            Format_position_load = False

            ' The order of these items matters. Index 0, "Single Adult", is the only choice that
            ' enables Single_age and Single_date in the two marital handlers.
            Marital_option.Items.Add("Single Adult")
            Marital_option.Items.Add("Single Parent")
            Marital_option.Items.Add("Couple, No Child")
            Marital_option.Items.Add("Couple, With Child")
            Marital_option.Items.Add("Window(er), No Child")
            Marital_option.Items.Add("Window(er), with Child")
            Marital_option.Items.Add("Adults with Deceased Child")
            Marital_option.SelectedIndex = 0


            ' GroupBox5 is only ever enabled here; when the flag is False it keeps whatever state
            ' the designer gave it.
            If Format_Enable_Family_Position = True Then

                GroupBox5.Enabled = True

            End If

            ' The loop runs from 0 to MaxrowsGSV inclusive. Each row's Landmark, map and Ref
            ' values are stored in one combo item, and Landmark_SelectedIndexChanged later reads
            ' the map and Ref parts back to fill the distance fields.
            OpenGSV("Tbl_Map_Landmark")

            For I As Integer = 0 To MaxrowsGSV
                landmark_text = CStr(ViewGSV("Landmark", I))
                map_text = CStr(ViewGSV("map", I))
                ref_text = CStr(ViewGSV("Ref", I))


                comboBuild10(Landmark, landmark_text, map_text, ref_text)

            Next I

            find_map_co1.Text = "A1"

            ' The second coordinate joins the two scale values as text. For example, were
            ' Map_top_scale "K" and Map_side_scale 9, the box would show "K9", so the default area
            ' runs from A1 to the grid's far corner.
            Find_map_co2.Text = Map_top_scale & CStr(Map_side_scale)

        Catch ex As Exception

            error_text = ""
            ' Any failure in setup goes to the shared err routine with an empty text and 0. The
            ' form still opens, but it may be only partly filled.
            err("Filters More loading form", ex, error_text, 0)

        End Try
    End Sub

    ' complex search testing 

    Public Function test_mapping_filters() As Integer

        ' Returns -1 after showing a message and moving focus to the first field that fails, and
        ' returns 0 when mapping is off or every check passes. With Find_on_map checked, the
        ' specific-map fields are checked; otherwise the distance fields are checked.
        If enable_mapping.Checked = True Then

            If Find_on_map.Checked = True Then

                ' Val returns 0 for blank or non-numeric text, so "", "0" and "abc" are all
                ' rejected, while "12a" passes as 12.
                If Val(Trim(find_map.Text)) = 0 Then
                    MsgBox("Please enter a map number before continuing", MsgBoxStyle.Information, Pc)
                    find_map.Focus()
                    Return -1

                End If
                ' Only the length is checked here, so "B12" passes and "B" fails. The characters
                ' allowed in the box are limited by map_filter as they are typed.
                If Len(Trim(find_map_co1.Text)) < 2 Then

                    MsgBox("Please enter the co ordinate that is made up both a letter and a number, for example B12", MsgBoxStyle.Information, Pc)
                    find_map_co1.Focus()
                    Return -1

                End If
                If Len(Trim(Find_map_co2.Text)) < 2 Then

                    MsgBox("Please enter the co ordinate that is made up both a letter and a number, for example B12", MsgBoxStyle.Information, Pc)
                    Find_map_co2.Focus()
                    Return -1
                End If


            Else

                If Val(Trim(Find_distance_Map.Text)) = 0 Then
                    MsgBox("Please enter a map number so the program has a reference point to begin the search from", MsgBoxStyle.Information, Pc)
                    Find_distance_Map.Focus()
                    Return -1

                End If
                If Len(Trim(Find_distance_Ref.Text)) < 2 Then

                    MsgBox("Please enter a map reference so the program has a reference point to begin the search from", MsgBoxStyle.Information, Pc)
                    Find_distance_Ref.Focus()
                    Return -1

                End If
                ' Only the 'To' distance must be non-zero. find_distance_km_from is not checked,
                ' so a 'From' distance of zero is allowed.
                If Val(Find_distance_km_to.Text) = 0 Then

                    MsgBox("Please enter a 'To' distance greater than zero", MsgBoxStyle.Information, Pc)
                    Find_distance_km_to.Focus()
                    Return -1
                End If

                ' now check to see if the map number has been entered in the Global setup menu. If not display mesage 

                For map_row As Integer = 1 To 9
                    ' Scans the 9 by 11 map_pos grid (indices 0–8 and 0–10) for the typed map
                    ' number, compared as a number through Val.
                    For map_column As Integer = 1 To 11
                        If map_pos(map_row - 1, map_column - 1) = Val(Find_distance_Map.Text) Then

                            ' Exit Function returns the default Integer 0, the same value as
                            ' success, so a match ends the check early with a pass.
                            Exit Function


                        End If
                    Next
                Next
                ' Reached only when no cell in the grid matched the map number.
                MsgBox("The map number entered has not been found on the map position table in the global setup area of " & Pc & ", unable to do a distance search on this map number until it has been entered into the map setup area.", MsgBoxStyle.Information, Pc)
                Find_distance_Map.Focus()
                Return -1

            End If
        End If

        Return 0

    End Function

    Private Sub Btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_close.Click


        Dim Temp_Middle_initial As String
        Dim temp_surname As String
        Dim school_to_text As String
        Dim school_from_text As String

        Try

            ' Validation comes before any flag is written, so on -1 the form stays open and the
            ' earlier flag values are kept.
            If test_mapping_filters() = -1 Then Exit Sub


            ' Starts False, and every option that is on sets it True, so it ends True if at least
            ' one filter is in use.
            Format_Filter_More_Active = False

            If enable_mapping.Checked = True Then

                Format_mapping = True


                Format_Filter_More_Active = True

            Else

                Format_mapping = False

            End If


            If Gender_option.Checked = True Then

                Format_Filter_More_Active = True
                format_Gender_active = True

            Else

                format_Gender_active = False


            End If

            ' Any value that is not exactly one character becomes the full-range default. For
            ' example, an empty lower box becomes "A" and an empty upper box becomes "Z".
            If Len(Alpha_lower.Text) > 1 Or Len(Alpha_lower.Text) < 1 Then

                Alpha_lower.Text = "A"

            End If

            If Len(Alpha_upper.Text) > 1 Or Len(Alpha_upper.Text) < 1 Then

                Alpha_upper.Text = "Z"

            End If


            ' Swaps the letters so that lower is never above upper. For example, lower "M" and
            ' upper "C" become C to M. The two Temp variables only hold the values during the
            ' swap.
            If Alpha_lower.Text > Alpha_upper.Text Then

                Temp_Middle_initial = Alpha_lower.Text
                temp_surname = Alpha_upper.Text
                Alpha_lower.Text = temp_surname
                Alpha_upper.Text = Temp_Middle_initial

            End If

            ' The letter filter counts as active only when the range is narrower than A to Z. The
            ' pair A and Z leaves it off.
            If Alpha_lower.Text > "A" Or Alpha_upper.Text < "Z" Then

                Format_Filter_More_Active = True
                Format_Alphabetical_active = True

            Else

                Format_Alphabetical_active = False

            End If


            If Adult_child_option.Checked = True Then

                Format_Filter_More_Active = True
                Format_Age_Child_active = True

            Else

                Format_Age_Child_active = False

            End If

            If school_year_option.Checked = True Then


                ' Swaps the two values through their text form so that from is never above to. For
                ' example, from 5 and to 2 become 2 and 5.
                If school_from.Value > school_to.Value Then

                    school_from_text = CStr(school_from.Value)
                    school_to_text = CStr(school_to.Value)
                    school_to.Value = CDec(school_from_text)
                    school_from.Value = CDec(school_to_text)

                End If

                Format_Filter_More_Active = True
                Format_School_year_active = True

            Else

                Format_School_year_active = False

            End If


            If Family_position_load.Checked = True Then

                Format_Filter_More_Active = True

                Format_position_load = True

            Else

                Format_position_load = False

            End If

            ' Format_Marital_Status is written here, but it is not among the flags that Load
            ' resets.
            If Marital_status.Checked = True Then

                Format_Filter_More_Active = True

                Format_Marital_Status = True

            Else

                Format_Marital_Status = False

            End If


            ' The form closes only after every flag has been written.
            Me.Close()


        Catch ex As Exception

            Dim param1 As String = ""
            err("Filters More Close", ex, param1, 0)

        End Try

    End Sub

    ''' <summary>
    ''' The three gender choices can be edited only while the gender filter is ticked.
    ''' </summary>
    Private Sub Gender_option_CheckedChanged(sender As Object, e As System.EventArgs) Handles Gender_option.CheckedChanged


        If Gender_option.Checked = True Then

            Gender_UnKnown.Enabled = True
            Gender_Male.Enabled = True
            Gender_Female.Enabled = True

        Else

            Gender_UnKnown.Enabled = False
            Gender_Male.Enabled = False
            Gender_Female.Enabled = False

        End If

    End Sub

    Private Sub Format_Filters_More_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

    End Sub

    Private Sub Alpha_upper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Alpha_upper.KeyDown

    End Sub

    Private Sub Alpha_upper_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Alpha_upper.KeyPress

        ' Character codes below 65 or above 123 are thrown away, and this includes control keys
        ' such as Backspace (code 8). Any other character is made upper case and replaces the
        ' whole text, so the box holds at most one character.
        If Asc(e.KeyChar) < 65 Then

            e.Handled = True

        ElseIf Asc(e.KeyChar) > 123 Then

            e.Handled = True

        Else

            e.KeyChar = Char.ToUpper(e.KeyChar)
            Alpha_upper.Text = e.KeyChar
            e.Handled = True

        End If

    End Sub


    Private Sub Alpha_lower_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Alpha_lower.KeyDown

    End Sub

    Private Sub Alpha_lower_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Alpha_lower.KeyPress

        ' Uses the same filtering as Alpha_upper_KeyPress: the typed character is made upper case
        ' and replaces the text.
        If Asc(e.KeyChar) < 65 Then

            e.Handled = True

        ElseIf Asc(e.KeyChar) > 123 Then

            e.Handled = True

        Else

            e.KeyChar = Char.ToUpper(e.KeyChar)
            Alpha_lower.Text = e.KeyChar
            e.Handled = True

        End If

    End Sub

    Private Sub Adult_child_option_CheckedChanged(sender As Object, e As System.EventArgs) Handles Adult_child_option.CheckedChanged

        ' The age threshold and date inputs go with the adult/child filter and are enabled or
        ' disabled together with it.
        If Adult_child_option.Checked = True Then

            Adult_Find.Enabled = True
            child_Find.Enabled = True
            Label3.Enabled = True
            Adult_Age_Begins_at.Enabled = True
            Label4.Enabled = True
            Todays_Date.Enabled = True

        Else

            Adult_Find.Enabled = False
            child_Find.Enabled = False
            Label3.Enabled = False
            Adult_Age_Begins_at.Enabled = False
            Label4.Enabled = False
            Todays_Date.Enabled = False

        End If

    End Sub

    Private Sub school_year_option_CheckedChanged(sender As Object, e As System.EventArgs) Handles school_year_option.CheckedChanged

        ' The range inputs are enabled only while the school year filter is ticked; Btn_close
        ' reads them only in that case.
        If school_year_option.Checked = True Then

            school_from.Enabled = True
            school_to.Enabled = True
            Label1.Enabled = True

        Else

            school_from.Enabled = False
            school_to.Enabled = False
            Label1.Enabled = False

        End If

    End Sub
    Private Sub school_from_ValueChanged(sender As Object, e As System.EventArgs) Handles school_from.ValueChanged
        ' Value 0 is skipped and moved to -1, so stepping down from 1 lands on -1. Setting Value
        ' raises this event again, but -1 is not 0, so it stops there.
        If school_from.Value = 0 Then
            school_from.Value = -1
        End If
    End Sub
    Private Sub school_to_ValueChanged(sender As Object, e As System.EventArgs) Handles school_to.ValueChanged
        ' Same skip of 0 as school_from; the swap in Btn_close can also raise this.
        If school_to.Value = 0 Then
            school_to.Value = -1
        End If
    End Sub
    Private Sub Family_position_load_CheckedChanged(sender As Object, e As System.EventArgs) Handles Family_position_load.CheckedChanged

        ' All seven load-position controls follow the tick box; the order they are set in makes no
        ' difference.
        If Family_position_load.Checked = True Then

            Load_adults.Enabled = True
            Load_children.Enabled = True


            Load_Only_Adults.Enabled = True
            Load_only_children.Enabled = True
            Both_Adults.Enabled = True
            Load_Adult_child_Passes_Through.Enabled = True
            Load_Child_Adult_Passes_Through.Enabled = True

        Else
            Load_Only_Adults.Enabled = False
            Load_only_children.Enabled = False
            Load_adults.Enabled = False
            Load_children.Enabled = False
            Both_Adults.Enabled = False
            Load_Adult_child_Passes_Through.Enabled = False
            Load_Child_Adult_Passes_Through.Enabled = False

        End If

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Marital_status_CheckedChanged(sender As Object, e As System.EventArgs) Handles Marital_status.CheckedChanged

        If Marital_status.Checked = True Then

            Marital_option.Enabled = True
            ' When ticked, the age and date inputs are enabled only if "Single Adult" is already
            ' selected. Otherwise they stay disabled from the last untick.
            If Marital_option.SelectedIndex = 0 Then
                Label5.Enabled = True
                Single_age.Enabled = True
                Label6.Enabled = True
                Single_date.Enabled = True

            End If
        Else

            Marital_option.Enabled = False
            Label5.Enabled = False
            Single_age.Enabled = False
            Label6.Enabled = False
            Single_date.Enabled = False

        End If

    End Sub


    Private Sub Marital_option_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Marital_option.SelectedIndexChanged

        ' Does nothing while the marital filter is unticked, so the age and date fields stay
        ' disabled then.
        If Marital_status.Checked = True Then
            If Marital_option.SelectedIndex = 0 Then
                Label5.Enabled = True
                Single_age.Enabled = True
                Label6.Enabled = True
                Single_date.Enabled = True
            Else
                Label5.Enabled = False
                Single_age.Enabled = False
                Label6.Enabled = False
                Single_date.Enabled = False
            End If
        End If

    End Sub


    Private Sub GroupBox5_Enter(sender As Object, e As System.EventArgs) Handles GroupBox5.Enter

    End Sub
    Private Sub enable_mapping_CheckedChanged(sender As Object, e As System.EventArgs) Handles enable_mapping.CheckedChanged
        ' Mapping_pan holds all the map inputs, so unticking disables the whole panel, and
        ' test_mapping_filters then skips its checks.
        If enable_mapping.Checked = True Then
            Mapping_pan.Enabled = True
        Else
            Mapping_pan.Enabled = False
        End If
    End Sub
    Private Sub Find_on_map_CheckedChanged(sender As Object, e As System.EventArgs) Handles Find_on_map.CheckedChanged

        ' Only one of the two panels is enabled at a time. This handler and
        ' Find_on_distance_CheckedChanged set the same pair, so the two panels stay opposite
        ' whichever button is changed.
        If Find_on_map.Checked = True Then

            specific_panel.Enabled = True
            distance_panel.Enabled = False
        Else
            specific_panel.Enabled = False
            distance_panel.Enabled = True

        End If

    End Sub

    Private Sub Find_on_distance_CheckedChanged(sender As Object, e As System.EventArgs) Handles Find_on_distance.CheckedChanged
        If Find_on_distance.Checked = True Then

            specific_panel.Enabled = False
            distance_panel.Enabled = True

        Else

            specific_panel.Enabled = True
            distance_panel.Enabled = False

        End If
    End Sub

    Private Sub find_map_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles find_map.KeyPress
        ' Numbers_Only with 0 handles the map number and both distance boxes; the coordinate and
        ' reference boxes use map_filter instead.
        Numbers_Only(e, 0)
    End Sub

    Private Sub find_map_TextChanged(sender As System.Object, e As System.EventArgs) Handles find_map.TextChanged
    End Sub

    Private Sub Find_distance_Map_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Find_distance_Map.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub Find_distance_Map_TextChanged(sender As System.Object, e As System.EventArgs) Handles Find_distance_Map.TextChanged
    End Sub

    Private Sub find_distance_km_from_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles find_distance_km_from.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub find_distance_km_from_TextChanged(sender As System.Object, e As System.EventArgs) Handles find_distance_km_from.TextChanged
    End Sub


    Private Sub Find_distance_km_to_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Find_distance_km_to.KeyPress
        Numbers_Only(e, 0)
    End Sub

    Private Sub Find_distance_km_to_TextChanged(sender As System.Object, e As System.EventArgs) Handles Find_distance_km_to.TextChanged
    End Sub

    Private Sub Find_distance_Ref_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Find_distance_Ref.KeyPress
        ' map_filter is given the target box as well as the key event.
        map_filter(e, Find_distance_Ref)

    End Sub

    Private Sub Find_distance_Ref_TextChanged(sender As System.Object, e As System.EventArgs) Handles Find_distance_Ref.TextChanged
    End Sub

    Private Sub find_map_co1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles find_map_co1.KeyPress
        map_filter(e, find_map_co1)
    End Sub

    Private Sub find_map_co1_TextChanged(sender As System.Object, e As System.EventArgs) Handles find_map_co1.TextChanged
    End Sub

    Private Sub Find_map_co2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Find_map_co2.KeyPress
        map_filter(e, Find_map_co2)
    End Sub

    Private Sub Find_map_co2_TextChanged(sender As System.Object, e As System.EventArgs) Handles Find_map_co2.TextChanged
    End Sub

    Private Sub Landmark_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Landmark.SelectedIndexChanged

        ' Any error while reading the item is ignored, and the distance fields then keep their
        ' earlier text.
        On Error Resume Next


        If Landmark.SelectedIndex > -1 Then


            ' Parts 1 and 2 of the item are the map and Ref values that Load stored with
            ' comboBuild10, so picking a landmark fills in the distance search's starting point.
            Find_distance_Map.Text = ComboItemD10(Landmark, 1)
            Find_distance_Ref.Text = ComboItemD10(Landmark, 2)


        End If


    End Sub

    Private Sub Opt_standard_CheckedChanged(sender As Object, e As System.EventArgs) Handles Opt_standard.CheckedChanged

        ' complex_filtering is written as soon as the option changes, not in Btn_close, so it is
        ' updated even if the form later fails validation.
        complex_filtering = 0

    End Sub

    Private Sub opt_complex_CheckedChanged(sender As Object, e As System.EventArgs) Handles opt_complex.CheckedChanged

        complex_filtering = True

    End Sub
    Private Sub Alpha_upper_TextChanged(sender As System.Object, e As System.EventArgs) Handles Alpha_upper.TextChanged
    End Sub
    Private Sub btn_clear_Click(sender As Object, e As System.EventArgs) Handles btn_clear.Click


        ' Unticking each option runs its CheckedChanged handler, which disables that option's
        ' inputs. The shared flags stay unchanged until Btn_close runs.
        Gender_option.Checked = False
        Adult_child_option.Checked = False
        Family_position_load.Checked = False
        school_year_option.Checked = False
        Marital_status.Checked = False
        enable_mapping.Checked = False
        Opt_standard.Checked = True
        Alpha_lower.Text = "A"
        Alpha_upper.Text = "Z"

    End Sub

    Private Sub Alpha_lower_TextChanged(sender As System.Object, e As System.EventArgs) Handles Alpha_lower.TextChanged

    End Sub
End Class
