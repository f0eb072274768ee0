' Runs the registry tab of the dashboard. It handles the label-style menu tabs (Menu1 to Menu12),
' the year or date-range filter, and eight count grids covering commitments, marriages and
' funerals. Any filter change calls load_Registry, which builds one WHERE clause per registry
' table and queries the commitment, marriage and funeral tables in turn. It writes a count into
' column 1 of each grid by matching column 2's id, then clears the row highlight. Double-clicking
' a grid row hands its id and a caption to Dashboard_Registry_Records through the shared
' pass1/pass2/pass3/PassA values. Focusing a grid clears the selection in the other seven.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Flag checked by the menu handlers: when it holds -1, a click resets it to 0 and calls
    ''' return_to_church_menu once; any other value, including the Integer default 0, skips that
    ''' call.
    ''' </summary>
    Dim return_to_Church_tab As Integer

    ''' <summary>
    ''' Labels used as a tab strip: each click handler resets every menu label and then marks only
    ''' the clicked one, so at most one looks active.
    ''' </summary>
    Friend WithEvents Menu1 As System.Windows.Forms.Label
    Friend WithEvents Menu6 As System.Windows.Forms.Label
    Friend WithEvents Menu4 As System.Windows.Forms.Label
    Friend WithEvents Menu5 As System.Windows.Forms.Label
    Friend WithEvents Menu3 As System.Windows.Forms.Label
    Friend WithEvents Menu12 As System.Windows.Forms.Label
    Friend WithEvents Menu10 As System.Windows.Forms.Label
    Friend WithEvents Menu11 As System.Windows.Forms.Label
    Friend WithEvents Menu9 As System.Windows.Forms.Label
    Friend WithEvents Menu7 As System.Windows.Forms.Label

    ''' <summary>
    ''' Every menu handler follows the same order: clear all twelve borders and colours, mark the
    ''' clicked label, call change_Function, then honour the return flag; adding a menu label means
    ''' adding it to every handler's reset list.
    ''' </summary>
    Private Sub Menu9_Click(sender As Object, e As EventArgs) Handles Menu9.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.FixedSingle
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None
        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        ' The active colour is looked up by name from Current_Active_Tab_colour on each click, so
        ' a change to that setting shows on the next tab click.
        Menu9.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke
        ' The number passed to change_Function does not follow the label number (Menu9 passes 11,
        ' Menu10 7, Menu11 8, Menu12 10), so check the mapping before renumbering labels.
        change_Function(11)
        ' The flag is set back to 0 before return_to_church_menu runs, so a single -1 produces one
        ' return no matter how many tabs are clicked afterwards.
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If

    End Sub

    ''' <summary>
    ''' Same reset-then-mark sequence as Menu9, but passes 7 to change_Function.
    ''' </summary>
    Private Sub Menu10_Click(sender As Object, e As EventArgs) Handles Menu10.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.FixedSingle
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.None
        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.WhiteSmoke
        change_Function(7)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Same reset-then-mark sequence, passing 8 to change_Function.
    ''' </summary>
    Private Sub Menu11_Click(sender As Object, e As EventArgs) Handles Menu11.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.FixedSingle
        Menu12.BorderStyle = BorderStyle.None
        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.FromName(Current_Active_Tab_colour)
        Menu12.BackColor = Color.WhiteSmoke
        change_Function(8)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Same reset-then-mark sequence, passing 10 to change_Function.
    ''' </summary>
    Private Sub Menu12_Click(sender As Object, e As EventArgs) Handles Menu12.Click
        Menu1.BorderStyle = BorderStyle.None
        Menu2.BorderStyle = BorderStyle.None
        Menu3.BorderStyle = BorderStyle.None
        Menu4.BorderStyle = BorderStyle.None
        Menu5.BorderStyle = BorderStyle.None
        Menu6.BorderStyle = BorderStyle.None
        Menu7.BorderStyle = BorderStyle.None
        Menu8.BorderStyle = BorderStyle.None
        Menu9.BorderStyle = BorderStyle.None
        Menu10.BorderStyle = BorderStyle.None
        Menu11.BorderStyle = BorderStyle.None
        Menu12.BorderStyle = BorderStyle.FixedSingle
        Menu1.BackColor = Color.WhiteSmoke
        Menu2.BackColor = Color.WhiteSmoke
        Menu3.BackColor = Color.WhiteSmoke
        Menu4.BackColor = Color.WhiteSmoke
        Menu5.BackColor = Color.WhiteSmoke
        Menu6.BackColor = Color.WhiteSmoke
        Menu7.BackColor = Color.WhiteSmoke
        Menu8.BackColor = Color.WhiteSmoke
        Menu9.BackColor = Color.WhiteSmoke
        Menu10.BackColor = Color.WhiteSmoke
        Menu11.BackColor = Color.WhiteSmoke
        Menu12.BackColor = Color.FromName(Current_Active_Tab_colour)
        change_Function(10)
        If return_to_Church_tab = -1 Then
            return_to_Church_tab = 0
            return_to_church_menu()
        End If
    End Sub

    ''' <summary>
    ''' Refills the count column of all eight registry grids for the current filter. The three query
    ''' strings stay empty (no WHERE) unless a filter applies. The commitment, marriage and funeral
    ''' tables are each opened in turn, and every grid row's column 1 is set to the number of
    ''' fetched rows whose id column equals that row's column 2.
    ''' </summary>
    Public Sub load_Registry()
        Dim query As String
        Dim query1 As String
        Dim query2 As String
        Dim t As Integer
        Dim start_date As String
        Dim end_date As String
        Dim Str As String
        Try
            CursorBusy()
            query = ""
            query1 = ""
            query2 = ""
            ' With F_Year checked, a whole calendar year taken from M_Year_record is used;
            ' otherwise the two date pickers bound the range inclusively.
            If F_Year.Checked = True Then
                ' Index 0 adds no WHERE clause, so each table is read without a date filter and
                ' the counts cover every row.
                If M_Year_record.SelectedIndex > 0 Then
                    ' The # delimiters form Access-style date literals read as month/day/year; for
                    ' a combo entry of 2019 this gives "WHERE ([Commitment_Date]>= #01/01/2019#
                    ' AND [Commitment_Date]<= #12/31/2019#)", and the same bounds are applied to
                    ' Marriage_Date and Funeral_Date.
                    query = query & " WHERE ([Commitment_Date]>= #01/01/" & ComboDesc(M_Year_record, -1) & "# AND [Commitment_Date]<=  #12/31/" & ComboDesc(M_Year_record, -1) & "#)"
                    query1 = query1 & " WHERE ([Marriage_Date]>= #01/01/" & ComboDesc(M_Year_record, -1) & "# AND [Marriage_Date]<=  #12/31/" & ComboDesc(M_Year_record, -1) & "#)"
                    query2 = query2 & " WHERE ([Funeral_Date]>= #01/01/" & ComboDesc(M_Year_record, -1) & "# AND [Funeral_Date]<=  #12/31/" & ComboDesc(M_Year_record, -1) & "#)"
                End If
            Else
                ' The picker values are turned into strings and passed through Fix_actual_Dates
                ' before being placed between # delimiters, so any reformatting must happen in
                ' that call, ahead of the string building.
                start_date = CStr(Registry_Date_From.Value)
                end_date = CStr(Registry_Date_to.Value)
                Fix_actual_Dates(start_date, end_date)
                query = query & " WHERE ([Commitment_Date]>= #" & start_date & "# AND [Commitment_Date]<=  #" & end_date & "#)"
                query1 = query1 & " WHERE ([Marriage_Date]>= #" & start_date & "# AND [Marriage_Date]<=  #" & end_date & "#)"
                query2 = query2 & " WHERE ([Funeral_Date]>= #" & start_date & "# AND [Funeral_Date]<=  #" & end_date & "#)"
            End If
            ' The count loops below read Dtset_S_V.Tables(0), so each block must run directly
            ' after the OpenSV call for its own table; moving a loop past the next OpenSV would
            ' count rows of the wrong table.
            OpenSV("SELECT * FROM [Tbl_Registry_Commitment_Table] " & query & ";")
            For t = 0 To Registry_Commitment_locations.Rows.Count - 1
                ' DataTable.Select takes a filter expression built from the grid's id cell; for
                ' example, if column 2 holds 5 and three fetched rows have Location_id 5, column 1
                ' is set to 3.
                Registry_Commitment_locations.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Location_id=" & Registry_Commitment_locations.Item(2, t).Value).Count
            Next
            For t = 0 To Registry_Commitment_officiating.Rows.Count - 1
                ' The officiating grid is counted on the Officating_id column, using the column
                ' name exactly as written here.
                Registry_Commitment_officiating.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Officating_id=" & Registry_Commitment_officiating.Item(2, t).Value).Count
            Next
            For t = 0 To Registry_Commitment_type.Rows.Count - 1
                ' Commitment type is counted only for commitments; marriage and funeral have no
                ' type grid.
                Registry_Commitment_type.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Commitment_Type=" & Registry_Commitment_type.Item(2, t).Value).Count
            Next
            ' From here on Dtset_S_V is read for the marriage query, so the commitment counts
            ' above must already be written.
            OpenSV("SELECT * FROM [Tbl_Registry_Marriage_Table] " & query1 & ";")
            For t = 0 To Registry_Marriage_Location.Rows.Count - 1
                Registry_Marriage_Location.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Location_id=" & Registry_Marriage_Location.Item(2, t).Value).Count
            Next
            For t = 0 To Registry_Marriage_Officiating.Rows.Count - 1
                Registry_Marriage_Officiating.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Officating_id=" & Registry_Marriage_Officiating.Item(2, t).Value).Count
            Next
            ' The funeral table feeds three grids: location, officiating person and funeral
            ' directors.
            OpenSV("SELECT * FROM [Tbl_Registry_Funeral_Table] " & query2 & ";")
            For t = 0 To Registry_Funeral_Location.Rows.Count - 1
                Registry_Funeral_Location.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Location_id=" & Registry_Funeral_Location.Item(2, t).Value).Count
            Next
            For t = 0 To Registry_Funeral_Officiating.Rows.Count - 1
                Registry_Funeral_Officiating.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Officating_id=" & Registry_Funeral_Officiating.Item(2, t).Value).Count
            Next
            For t = 0 To Registry_Funeral_Directors.Rows.Count - 1
                ' Funeral directors are counted on Funeral_Directors_Id, a grouping that exists
                ' only for funerals.
                Registry_Funeral_Directors.Item(1, t).Value = Dtset_S_V.Tables(0).Select("Funeral_Directors_Id=" & Registry_Funeral_Directors.Item(2, t).Value).Count
            Next
            ' After the counts are written, the current row of each grid is deselected so no grid
            ' shows a highlighted row after a reload.
            Setup_Registry_Highlight(Registry_Commitment_type)
            Setup_Registry_Highlight(Registry_Commitment_locations)
            Setup_Registry_Highlight(Registry_Commitment_officiating)
            Setup_Registry_Highlight(Registry_Marriage_Location)
            Setup_Registry_Highlight(Registry_Marriage_Officiating)
            Setup_Registry_Highlight(Registry_Funeral_Location)
            Setup_Registry_Highlight(Registry_Funeral_Officiating)
            Setup_Registry_Highlight(Registry_Funeral_Directors)

            CursorFree()
        Catch ex As Exception
            Str = ""
            err("Registry load", ex, Str, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selection on the grid's current row. The row-count check keeps an empty grid from
    ''' being touched; CurrentRow.Index is then used to pick the row to deselect.
    ''' </summary>
    Public Sub Setup_Registry_Highlight(ByVal ctrl As DataGridView)
        If ctrl.Rows.Count > 0 Then
            If ctrl.CurrentRow.Index > -1 Then
                ctrl.Rows(ctrl.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same deselect logic as Setup_Registry_Highlight, kept as a separate entry point for the
    ''' GotFocus handlers, which call it on every grid except the focused one.
    ''' </summary>
    Public Sub Registry_focus(ByVal ctrl As DataGridView)
        If ctrl.Rows.Count > 0 Then
            If ctrl.CurrentRow.Index > -1 Then
                ctrl.Rows(ctrl.CurrentRow.Index).Selected = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reloads only while form_active is -1; at any other value a year change is ignored, so
    ''' filling the combo in code does not start a query.
    ''' </summary>
    Private Sub M_Year_record_SelectedIndexChanged(sender As Object, e As EventArgs) Handles M_Year_record.SelectedIndexChanged
        If form_active = -1 Then
            load_Registry()
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the year combo, so a start-date change reloads only while form_active is -1.
    ''' </summary>
    Private Sub Registry_Date_From_ValueChanged(sender As Object, e As EventArgs) Handles Registry_Date_From.ValueChanged
        If form_active = -1 Then
            load_Registry()
        End If
    End Sub

    ''' <summary>
    ''' Same guard, for the end-date picker.
    ''' </summary>
    Private Sub Registry_Date_to_ValueChanged(sender As Object, e As EventArgs) Handles Registry_Date_to.ValueChanged
        If form_active = -1 Then
            load_Registry()
        End If
    End Sub

    Private Sub Group_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Group_Grid.CellContentClick

    End Sub

    Private Sub Registry_Commitment_locations_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Commitment_locations.CellContentClick

    End Sub

    ''' <summary>
    ''' Drill-down from a count grid: takes the current row's count, id and label and opens the
    ''' records dialog for them.
    ''' </summary>
    Private Sub Registry_Commitment_locations_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Commitment_locations.DoubleClick
        If Registry_Commitment_locations.Rows.Count > 0 Then
            If Registry_Commitment_locations.CurrentRow.Index > -1 Then
                ' Val turns an empty or non-numeric count cell into 0, so rows without counts show
                ' the message instead of opening the dialog.
                If Val(Registry_Commitment_locations.Rows(Registry_Commitment_locations.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' pass1 selects the registry kind (1 commitment, 2 marriage, 3 funeral, as set
                ' across these handlers), pass2 the grouping (1 location, 2 officiating, 3 type),
                ' pass3 the id from column 2, and PassA the caption built from column 0.
                pass1 = 1
                pass2 = 1
                pass3 = CInt(Registry_Commitment_locations.Rows(Registry_Commitment_locations.CurrentRow.Index).Cells(2).Value)
                PassA = "Commitment Locations (" & Registry_Commitment_locations.Rows(Registry_Commitment_locations.CurrentRow.Index).Cells(0).Value & ")"
                ' ShowDialog blocks until the records dialog closes; BeginInvoke then queues
                ' open_registry_record on this form's message loop, so it runs after this handler
                ' has returned.
                Dashboard_Registry_Records.ShowDialog()
                BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps one highlighted grid at a time by deselecting the current row in all seven other
    ''' registry grids.
    ''' </summary>
    Private Sub Registry_Commitment_locations_GotFocus(sender As Object, e As EventArgs) Handles Registry_Commitment_locations.GotFocus
        Registry_focus(Registry_Commitment_officiating)
        Registry_focus(Registry_Commitment_type)
        Registry_focus(Registry_Marriage_Location)
        Registry_focus(Registry_Marriage_Officiating)
        Registry_focus(Registry_Funeral_Location)
        Registry_focus(Registry_Funeral_Officiating)
        Registry_focus(Registry_Funeral_Directors)
    End Sub

    Private Sub Registry_Commitment_officiating_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Commitment_officiating.CellContentClick

    End Sub

    ''' <summary>
    ''' Commitment officiating drill-down: pass1 = 1, pass2 = 2, with the same zero-count check and
    ''' dialog sequence as the locations grid.
    ''' </summary>
    Private Sub Registry_Commitment_officiating_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Commitment_officiating.DoubleClick
        If Registry_Commitment_officiating.Rows.Count > 0 Then
            If Registry_Commitment_officiating.CurrentRow.Index > -1 Then
                If Val(Registry_Commitment_officiating.Rows(Registry_Commitment_officiating.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = 1
                pass2 = 2
                pass3 = CInt(Registry_Commitment_officiating.Rows(Registry_Commitment_officiating.CurrentRow.Index).Cells(2).Value)
                PassA = "Commitment Officiating Person (" & Registry_Commitment_officiating.Rows(Registry_Commitment_officiating.CurrentRow.Index).Cells(0).Value & ")"
                Dashboard_Registry_Records.ShowDialog()
                BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deselects every registry grid except the commitment officiating one.
    ''' </summary>
    Private Sub Registry_Commitment_officiating_GotFocus(sender As Object, e As EventArgs) Handles Registry_Commitment_officiating.GotFocus
        Registry_focus(Registry_Commitment_locations)
        Registry_focus(Registry_Commitment_type)
        Registry_focus(Registry_Marriage_Location)
        Registry_focus(Registry_Marriage_Officiating)
        Registry_focus(Registry_Funeral_Location)
        Registry_focus(Registry_Funeral_Officiating)
        Registry_focus(Registry_Funeral_Directors)
    End Sub

    ''' <summary>
    ''' Commitment type drill-down: pass1 = 1, pass2 = 3; pass3 carries the Commitment_Type value
    ''' from column 2.
    ''' </summary>
    Private Sub Registry_Commitment_type_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Commitment_type.DoubleClick
        If Registry_Commitment_type.Rows.Count > 0 Then
            If Registry_Commitment_type.CurrentRow.Index > -1 Then
                If Val(Registry_Commitment_type.Rows(Registry_Commitment_type.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = 1
                pass2 = 3
                pass3 = CInt(Registry_Commitment_type.Rows(Registry_Commitment_type.CurrentRow.Index).Cells(2).Value)
                PassA = "Commitment Type (" & Registry_Commitment_type.Rows(Registry_Commitment_type.CurrentRow.Index).Cells(0).Value & ")"
                Dashboard_Registry_Records.ShowDialog()
                BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deselects every registry grid except the commitment type one.
    ''' </summary>
    Private Sub Registry_Commitment_type_GotFocus(sender As Object, e As EventArgs) Handles Registry_Commitment_type.GotFocus
        Registry_focus(Registry_Commitment_locations)
        Registry_focus(Registry_Commitment_officiating)
        Registry_focus(Registry_Marriage_Location)
        Registry_focus(Registry_Marriage_Officiating)
        Registry_focus(Registry_Funeral_Location)
        Registry_focus(Registry_Funeral_Officiating)
        Registry_focus(Registry_Funeral_Directors)
    End Sub

    ''' <summary>
    ''' No action is taken when the grid colour changes.
    ''' </summary>
    Private Sub Registry_Commitment_type_GridColorChanged(sender As Object, e As EventArgs) Handles Registry_Commitment_type.GridColorChanged

    End Sub

    Private Sub Registry_Marriage_Location_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Marriage_Location.CellContentClick

    End Sub

    ''' <summary>
    ''' Marriage location drill-down: pass1 = 2, pass2 = 1, and the caption prefix is "Weddings
    ''' Locations".
    ''' </summary>
    Private Sub Registry_Marriage_Location_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Marriage_Location.DoubleClick
        If Registry_Marriage_Location.Rows.Count > 0 Then
            If Registry_Marriage_Location.CurrentRow.Index > -1 Then
                If Val(Registry_Marriage_Location.Rows(Registry_Marriage_Location.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = 2
                pass2 = 1
                pass3 = CInt(Registry_Marriage_Location.Rows(Registry_Marriage_Location.CurrentRow.Index).Cells(2).Value)
                PassA = "Weddings Locations (" & Registry_Marriage_Location.Rows(Registry_Marriage_Location.CurrentRow.Index).Cells(0).Value & ")"
                Dashboard_Registry_Records.ShowDialog()
                BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deselects every registry grid except the marriage location one.
    ''' </summary>
    Private Sub Registry_Marriage_Location_GotFocus(sender As Object, e As EventArgs) Handles Registry_Marriage_Location.GotFocus
        Registry_focus(Registry_Commitment_locations)
        Registry_focus(Registry_Commitment_officiating)
        Registry_focus(Registry_Commitment_type)
        Registry_focus(Registry_Marriage_Officiating)
        Registry_focus(Registry_Funeral_Location)
        Registry_focus(Registry_Funeral_Officiating)
        Registry_focus(Registry_Funeral_Directors)
    End Sub

    Private Sub Registry_Marriage_Officiating_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Marriage_Officiating.CellContentClick

    End Sub

    ''' <summary>
    ''' Marriage officiating drill-down: pass1 = 2, pass2 = 2.
    ''' </summary>
    Private Sub Registry_Marriage_Officiating_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Marriage_Officiating.DoubleClick
        If Registry_Marriage_Officiating.Rows.Count > 0 Then
            If Registry_Marriage_Officiating.CurrentRow.Index > -1 Then
                If Val(Registry_Marriage_Officiating.Rows(Registry_Marriage_Officiating.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = 2
                pass2 = 2
                pass3 = CInt(Registry_Marriage_Officiating.Rows(Registry_Marriage_Officiating.CurrentRow.Index).Cells(2).Value)
                PassA = "Weddings Officiating (" & Registry_Marriage_Officiating.Rows(Registry_Marriage_Officiating.CurrentRow.Index).Cells(0).Value & ")"
                Dashboard_Registry_Records.ShowDialog()
                BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deselects every registry grid except the marriage officiating one.
    ''' </summary>
    Private Sub Registry_Marriage_Officiating_GotFocus(sender As Object, e As EventArgs) Handles Registry_Marriage_Officiating.GotFocus
        Registry_focus(Registry_Commitment_locations)
        Registry_focus(Registry_Commitment_officiating)
        Registry_focus(Registry_Commitment_type)
        Registry_focus(Registry_Marriage_Location)
        Registry_focus(Registry_Funeral_Location)
        Registry_focus(Registry_Funeral_Officiating)
        Registry_focus(Registry_Funeral_Directors)
    End Sub

    Private Sub Registry_Funeral_Location_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Funeral_Location.CellContentClick

    End Sub

    ''' <summary>
    ''' Funeral location drill-down: pass1 = 3, pass2 = 1, using the same zero-count check and modal
    ''' dialog sequence.
    ''' </summary>
    Private Sub Registry_Funeral_Location_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Funeral_Location.DoubleClick
        If Registry_Funeral_Location.Rows.Count > 0 Then
            If Registry_Funeral_Location.CurrentRow.Index > -1 Then
                If Val(Registry_Funeral_Location.Rows(Registry_Funeral_Location.CurrentRow.Index).Cells(1).Value) = 0 Then
                    MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                pass1 = 3
                pass2 = 1
                pass3 = CInt(Registry_Funeral_Location.Rows(Registry_Funeral_Location.CurrentRow.Index).Cells(2).Value)
                PassA = "Funeral Location (" & Registry_Funeral_Location.Rows(Registry_Funeral_Location.CurrentRow.Index).Cells(0).Value & ")"
                Dashboard_Registry_Records.ShowDialog()
                BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deselects every registry grid except the funeral location one.
    ''' </summary>
    Private Sub Registry_Funeral_Location_GotFocus(sender As Object, e As EventArgs) Handles Registry_Funeral_Location.GotFocus
        Registry_focus(Registry_Commitment_locations)
        Registry_focus(Registry_Commitment_officiating)
        Registry_focus(Registry_Commitment_type)
        Registry_focus(Registry_Marriage_Location)
        Registry_focus(Registry_Marriage_Officiating)
        Registry_focus(Registry_Funeral_Officiating)
        Registry_focus(Registry_Funeral_Directors)
    End Sub

    ''' <summary>
    ''' Content clicks on this grid do nothing; opening records is left to the double-click
    ''' handlers.
    ''' </summary>
    Private Sub Registry_Funeral_Officiating_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Funeral_Officiating.CellContentClick

    End Sub
End Class
