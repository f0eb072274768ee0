''' <summary>
''' Lets the user choose which assets get labels printed. When the form is first shown, it clears
''' both the shared grid and this grid, then loads assets from Qry_Asset_load, filtered by PassA
''' when that is non-empty, listing each one ticked. The loaded flag limits this load to once per
''' showing, and closing the form resets it. Clicking the first column, pressing Enter or using the
''' tag/untag buttons changes ticks. Process needs at least one tick, then points
''' Datagridview_Global at this grid and closes.
''' </summary>
Public Class Asset_PreFlight_Label_Choice

    Dim loaded As Integer
    Dim Current_Date_id As Integer
    Private Sub Asset_Stocktake_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
    End Sub

    Private Sub Asset_Stocktake_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Resetting the flag lets the next showing reload the grid instead of exiting early in the
        ' Shown handler.
        loaded = 0
    End Sub

    Private Sub Asset_PreFlight_Label_Choice_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call Help_Setup.LoadHelp(Me)
    End Sub

    Private Sub Asset_Stocktake_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Common_Scaling.Change_To_Arial_10_Font(Record)
        Current_Date_id = pass2
        Call Help_Setup.LoadHelp(Me)
    End Sub

    Private Sub Asset_Stocktake_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Pass17 = 0
        Asset_Pre_Tag_Active = 0
        'This shows where within the code that the error occured
        Dim RecordA As Integer, RecordA2 As String, RecordA9 As String, Ra10 As String, Message As String
        Try
            ' True stored in an Integer becomes -1, and comparing with True converts back, so a
            ' second Shown event exits here.
            If loaded = True Then Exit Sub
            loaded = True
' Removes row 0 and jumps back to the label, restarting the For with a fresh count; with 3 rows it
' removes three times, then the bound is -1 and the body stops running.
RemoveDatabinding:
5:          For record_load = 0 To Datagridview_Global.Rows.Count - 1
                Datagridview_Global.Rows.Remove(Datagridview_Global.Rows(record_load))
                GoTo RemoveDatabinding
            Next
RemoveDatabinding3:
10:         For record_load = 0 To Record.Rows.Count - 1
                Record.Rows.Remove(Record.Rows(record_load))
                GoTo RemoveDatabinding3
            Next
            ' PassA is pasted into the SQL as a ready-made WHERE condition; an empty PassA loads
            ' every asset.
            If Len(PassA) = 0 Then
                OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
            Else
                OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
            End If
            ' The bound is inclusive, so MaxRowSV is used as the index of the last result row.
            For record_load = 0 To MaxRowSV
                RecordA = ViewSV("asset_id", record_load)
                RecordA2 = Asset_Total_Sort(ViewSV("Quanity", record_load), ViewSV("asset", record_load))
                RecordA9 = ViewSV("Asset_tag", record_load)
                Ra10 = ViewSV("serial", record_load)

                ' Rows whose sorted description is empty are left out, so every loaded row has
                ' text in column 2; columns are tick, asset_id, description, tag, serial.
                If Len(RecordA2) > 0 Then
                    Record.Rows.Add({True, RecordA, RecordA2, RecordA9, Ra10})
                End If
            Next
            Record.CancelEdit() 'the first tick went into edit as its row was added, before its value was set: ended unwritten, or leaving the grid unticks it
            ' A failure while selecting the first row is ignored so the button state below is
            ' still set.
            Try
                If Record.Rows.Count > 0 Then
                    Record.Rows(0).Selected = True
                    Record.Focus()
                End If
            Catch ex As Exception

            End Try
            ' With nothing listed, every action button and the grid are disabled, leaving only
            ' Cancel and Help usable.
            If Record.Rows.Count = 0 Then
                Btn_View.Enabled = False
                btn_Process.Enabled = False
                btn_untag.Enabled = False
                btn_tag.Enabled = False
                Record.Enabled = False
                MsgBox("No assets Located for printing labels", vbInformation, Pc)
            Else
                btn_Process.Enabled = True
                Btn_View.Enabled = True
                btn_untag.Enabled = True
                btn_tag.Enabled = True
                Record.Enabled = True
            End If
        Catch ex As Exception
            Message = ""
            Call err("load Preflight label choice report filters", ex, Message, 0)
        End Try
    End Sub

    Private Sub Record_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellContentClick
        If Record.Rows.Count > 0 Then
            ' Only the tick column toggles, flipping the current row between True and False.
            If Record.CurrentCell.ColumnIndex = 0 Then
                If Record.CurrentRow.Index > -1 Then
                    If Record.Item(0, Record.CurrentRow.Index).Value = False Then
                        Record.Item(0, Record.CurrentRow.Index).Value = True
                    Else
                        Record.Item(0, Record.CurrentRow.Index).Value = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Cancel leaves pass1 at -1; View sets it to an asset id and Process leaves it unchanged.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Record_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellContentDoubleClick
    End Sub

    Private Sub Record_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Record.CellMouseDoubleClick
        ' The tick column is excluded so double-clicking a tick does not open the view.
        If e.ColumnIndex > 0 Then Btn_View.PerformClick()
    End Sub

    Private Sub Record_DoubleClick(sender As Object, e As EventArgs) Handles Record.DoubleClick
    End Sub

    Private Sub Record_KeyDown(sender As Object, e As KeyEventArgs) Handles Record.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Record.Rows(Record.CurrentRow.Index).Cells(0).Value = False Then
                Record.Rows(Record.CurrentRow.Index).Cells(0).Value = True
            Else
                Record.Rows(Record.CurrentRow.Index).Cells(0).Value = False
            End If
        End If
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call Help_Setup.LoadHelpButton(Tag)
    End Sub

    Private Sub Btn_View_Click(sender As Object, e As EventArgs) Handles Btn_View.Click
        Dim tester4 As Integer
        If Record.Rows.Count = 0 Then
            MsgBox("Please select an asset to View", vbInformation, Pc)
            Exit Sub
        End If
        ' Column 1 holds asset_id; Val turns a blank or non-numeric value into 0, which is
        ' reported as deleted.
        tester4 = Val(Record.Rows(Record.CurrentRow.Index).Cells(1).Value)
        If tester4 = 0 Then MsgBox("This asset has already been deleted, unable to view this row", vbInformation, Pc) : Exit Sub
        pass1 = tester4
        Asset_View.ShowDialog()
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        For x = 0 To Record.RowCount - 1
            ' Rows with an empty description are not changed; rows added by the loader always have
            ' one.
            If Len(Record.Item(2, x).Value) > 0 Then
                Record.Item(0, x).Value = True
            End If
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For x = 0 To Record.RowCount - 1
            If Len(Record.Item(2, x).Value) > 0 Then
                Record.Item(0, x).Value = False
            End If
        Next
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Dim tagger As Integer
        tagger = 0
        For x = 0 To Record.RowCount - 1
            ' Stops at the first ticked row; tagger becomes -1, so any nonzero value means a tick
            ' exists.
            If Record.Item(0, x).Value = True Then tagger = True : Exit For
        Next
        If tagger = 0 Then
            MsgBox("No Assets have been tagged yet for sending to the report", vbInformation, Pc)
            Exit Sub
        End If
        ' Assigns the grid object itself, not a copy, so code reading Datagridview_Global sees
        ' this grid's rows and ticks.
        Datagridview_Global = Record
        Me.Close()
    End Sub
End Class
