' Shows a group's membership history in a grid and lets the user edit or clear the in and out
' dates of each history record. A combo box lists the whole group first and then each member from
' the group legend query, and choosing an entry reloads the grid with either the group's records
' or one person's records across groups. Each grid row keeps its History_id as item data on its
' first cell, and the date-editing and deletion code use it to reach the matching
' tbl_group_history record. Date edits are saved while the cell validates, and rows left with both
' dates empty are deleted when Button2 is pressed, before the form closes.
Imports System.ComponentModel
Public Class Group_History
    ''' <summary>
    ''' Set to -1 by textbox_KeyPress when an accepted key is typed, so only cells edited from the
    ''' keyboard are saved during validation; it is reset to 0 after the save.
    ''' </summary>
    Dim change As Integer
    Dim Final_date As String
    ''' <summary>
    ''' row and colum hold the cell just saved, for CellValidated to rewrite; the load methods
    ''' declare their own local row, which hides this field, so reloading the grid does not change
    ''' it.
    ''' </summary>
    Dim row As Integer
    Dim colum As Integer
    ''' <summary>
    ''' -1 means CellValidating has saved a date that CellValidated still has to put back into the
    ''' grid cell.
    ''' </summary>
    Dim Update_record As Integer
    Dim history_person_id As Integer

    Private Sub Group_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Group_History_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        'Check that the screen will fit. If not then re-scale the screen by the current ratio.
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' load_records must fill the combo before SelectedIndex is set to 0; that assignment raises
    ''' SelectedIndexChanged, which loads the group's records into the grid.
    ''' </summary>
    Private Sub Group_History_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'STRUCTURED ERROR HANDLER
        Try
            Call load_records()
            Record_Find.SelectedIndex = 0
            Call Help_Setup.LoadHelp(Me)
        Catch ex As Exception
            Dim emsg As String = ""
            Call err("Loading Group History", ex, emsg, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The loop runs MaxRowSV + 1 times, so a value of -1 adds no rows; the grid is cleared first
    ''' so that switching combo entries never mixes records.
    ''' </summary>
    Private Sub load_person_records()
        Dim i As Integer
        Dim row As Integer
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Item(0).HeaderCell.Value = "Group"
        Call Common_Scaling.Change_To_Arial_10_Font(DataGridView1)
        Call OpenSV("SELECT * FROM [Qry_group_history_records] WHERE [person_id]=" & Trim(Str(history_person_id)) & ";")
        For i = 0 To MaxRowSV
            row = DataGridView1.Rows.Add()
            ' The History_id passed as item data on column 0 is what Button2_Click and
            ' CellValidating read back through GridItemD; the date cells get -1.
            Call Common_DataGrid.GridBuild(DataGridView1, row, 0, ViewSV("group1", i), ViewSV("History_id", i))
            Call Common_DataGrid.GridBuild(DataGridView1, row, 1, Date_Short_Time(ViewSV("date_in", i)), -1)
            Call Common_DataGrid.GridBuild(DataGridView1, row, 2, Date_Short_Time(ViewSV("date_out", i)), -1)

        Next
    End Sub

    ''' <summary>
    ''' Same layout as load_person_records, but filtered on pass1 as group_id, with the person's
    ''' surname and name in the first column.
    ''' </summary>
    Private Sub load_Group_records()
        Dim i As Integer
        Dim row As Integer
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Item(0).HeaderCell.Value = "Name"
        Call Common_Scaling.Change_To_Arial_10_Font(DataGridView1)
        Call OpenSV("SELECT * FROM [Qry_group_history_group_records] WHERE [group_id]=" & Trim(Str(pass1)) & ";")
        For i = 0 To MaxRowSV
            row = DataGridView1.Rows.Add()
            Call Common_DataGrid.GridBuild(DataGridView1, row, 0, ViewSV("surname", i) & " " & ViewSV("Name", i), ViewSV("History_id", i))
            Call Common_DataGrid.GridBuild(DataGridView1, row, 1, Date_Short_Time(ViewSV("date_in", i)), -1)
            Call Common_DataGrid.GridBuild(DataGridView1, row, 2, Date_Short_Time(ViewSV("date_out", i)), -1)

        Next

    End Sub

    ''' <summary>
    ''' Only a row with both date cells empty is deleted; a row with one date left keeps its record.
    ''' Each deletion opens, deletes and saves one record by its History_id before the next row is
    ''' checked.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        'update record to update the base table
        'STRUCTURED ERROR HANDLER
        Try
            Dim i As Integer
            Dim j As Integer
            For j = 0 To DataGridView1.RowCount - 1
                'Check for missing dates - Delete record
                If Len(GridDesc(DataGridView1, j, 1)) = 0 And Len(GridDesc(DataGridView1, j, 2)) = 0 Then
                    'Open Table
                    i = GridItemD(DataGridView1, j, 0)
                    Call OpenSE("SELECT * FROM [tbl_group_history] WHERE [history_id] = " & Trim(Str(i)) & ";")
                    Call DeleteRowSE(0)
                    Call SaveSE()
                End If
            Next
            Me.Close()
        Catch ex As Exception
            Dim emsg As String = ""
            Call err("Group History checking records to delete", ex, emsg, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after CellValidating has saved a date; it rewrites the saved cell with Final_date and
    ''' then clears the flag, so a later validation without a save leaves the grid alone.
    ''' </summary>
    Private Sub DataGridView1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValidated
        If Update_record = -1 Then
            Call GridBuild(DataGridView1, row, colum, Final_date, -1)
            Update_record = 0
        End If
    End Sub

    ''' <summary>
    ''' A rejected date sets e.Cancel so the editor stays open; an accepted one is written at once
    ''' to date_in for column 1 or date_out for column 2 of the record found from the row's
    ''' History_id.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        'Date edit
        If change <> 0 Then
            'STRUCTURED ERROR HANDLER
            Try
                If DataGridView1.CurrentCell.IsInEditMode Then
                    Dim ans_date As String = DataGridView1.EditingControl.Text
                    If date_Test(ans_date, 0) = 0 Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    colum = DataGridView1.CurrentCell.ColumnIndex
                    row = DataGridView1.CurrentCell.RowIndex
                    Dim w As Integer = GridItemD(DataGridView1, row, 0)
                    Call OpenSE_NW("SELECT * FROM [tbl_group_history] WHERE [history_id] = " & Trim(Str(w)) & ";") 'open table
                    If colum = 1 Then
                        Call EditSE_NW("date_in", 0, ans_date)
                    End If
                    If colum = 2 Then
                        Call EditSE_NW("date_out", 0, ans_date)
                    End If

                    'update dataview
                    Call SaveSE_NW()
                    'update record
                    Final_date = ans_date
                    Update_record = -1

                    change = 0
                    Call Close_NW()
                End If
            Catch ex As Exception
                Dim emsg As String = ""
                Call err("Validating Group History Records", ex, emsg, 0)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The handler is removed before it may be added again, so showing the editor more than once
    ''' never attaches the key filter twice; only the two date columns get the filter.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Dim i As Windows.Forms.TextBox = e.Control
        RemoveHandler i.KeyPress, AddressOf textbox_KeyPress
        If (DataGridView1.CurrentCell.ColumnIndex = 1 Or DataGridView1.CurrentCell.ColumnIndex = 2) And Not e.Control Is Nothing Then
            AddHandler i.KeyPress, AddressOf textbox_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' Date_Only decides which keys are allowed in a date cell, and the change flag is set only
    ''' from keys it accepts.
    ''' </summary>
    Private Sub textbox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles textbox.KeyPress
        Call Date_Only(0, e)
        'if e.handled=false then the last key pressed was an acceptable character
        If e.Handled = False Then
            change = -1
        End If
    End Sub
    Private Sub textbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles textbox.Validating
        If date_Test(textbox.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call load_person_records()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call load_Group_records()
    End Sub
    ''' <summary>
    ''' Entry 0 is PassA with item data 0, so index 0 means the whole group. Each member from the
    ''' legend query follows, carrying their Person_ID; for example index 2 is the second member
    ''' returned.
    ''' </summary>
    Private Sub load_records()
        Dim i As Integer
        Call ComboBuild(Record_Find, PassA, 0)
        Call OpenSV("SELECT * FROM [Qry_legend_group] WHERE [Group_ID]=" & Trim(Str(pass1)) & ";")
        For i = 0 To MaxRowSV
            Call ComboBuild(Record_Find, ViewSV("Surname", i) & " " & ViewSV("Name", i), ViewSV("Person_ID", i))
        Next
    End Sub
    ''' <summary>
    ''' Blocking every key press means an entry can be chosen only from the list, never typed.
    ''' </summary>
    Private Sub Record_Find_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Record_Find.KeyPress
        e.Handled = True
    End Sub

    Private Sub Record_Find_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Record_Find.SelectedIndexChanged
        If Record_Find.SelectedIndex > -1 Then
            If Record_Find.SelectedIndex = 0 Then
                Call load_Group_records()
            Else
                ' Any index above 0 is a member, and that member's Person_ID is stored for
                ' load_person_records to filter on.
                history_person_id = ComboItemD(Record_Find, -1)
                Call load_person_records()
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub textbox_TextChanged(sender As Object, e As EventArgs) Handles textbox.TextChanged

    End Sub
End Class
