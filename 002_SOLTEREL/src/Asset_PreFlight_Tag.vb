''' <summary>
''' Lets the user tick which assets go to a report. On first show it clears the grid held in
''' Datagridview_Global and this form's grid Record. It then reads Qry_Asset_load, optionally
''' narrowed by the SQL condition in PassA, and skips rows failing the PassB to PassE text filters,
''' the report 1415 value check or the photo check. Each remaining row is added ticked. Process
''' requires at least one tick, sets Asset_Pre_Tag_Active and hands Record over through
''' Datagridview_Global. Cancel instead sets pass1 to -1.
''' </summary>
Public Class Asset_PreFlight_Tag
    Dim loaded As Integer
    Dim Current_Date_id As Integer
    Private Sub Asset_Stocktake_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
    End Sub

    Private Sub Asset_Stocktake_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Resetting the guard lets the next Shown of this form reload the list instead of exiting
        ' early.
        loaded = 0
    End Sub

    Private Sub Asset_PreFlight_Tag_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, CType(Tag, String))
    End Sub

    Private Sub Asset_Stocktake_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(Record)
        ' Column 3 shows the serial when pass3 is set and the asset tag otherwise, matching the
        ' value Shown puts in that column.
        If pass3 = True Then
            Record.Columns(3).HeaderText = "Serial #"
        Else
            Record.Columns(3).HeaderText = "Asset Tag"
        End If
        LoadHelp(Me)
    End Sub

    Private Sub Asset_Stocktake_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim I As Integer
        Dim Tmp_Record As String
        Dim asset_id As Integer
        Dim asset As String
        Dim Asset_Tag As String
        Dim serial As String

        Try
            ' loaded is an Integer, so assigning True stores -1 and the test compares against -1;
            ' any other value, such as 0 after closing, lets the load run.
            If loaded = True Then Exit Sub
            loaded = True

TOP:
5:          For I = 0 To Datagridview_Global.Rows.Count - 1
                Datagridview_Global.Rows.Remove(Datagridview_Global.Rows(I))
                GoTo TOP
            Next I
TOP2:
10:         For I = 0 To Record.Rows.Count - 1
                Record.Rows.Remove(Record.Rows(I))
                GoTo TOP2
            Next I


            loaded = -1
            If Len(PassA) = 0 Then
                OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;") 'Sort Order
            Else
                OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;") 'Sort Order

            End If

            ' Each PassB to PassE filter is a substring test against the upper-cased field, so a
            ' row is kept only if the filter text appears in that upper-case form.
            For I = 0 To MaxRowSV
                'Check filter.
                If Len(PassB) > 0 Then If InStr(UCase(ViewSV("Asset", I)), PassB) = 0 Then GoTo NINA
                If Len(PassC) > 0 Then If InStr(UCase(ViewSV("Used_by", I)), PassC) = 0 Then GoTo NINA
                If Len(PassD) > 0 Then If InStr(UCase(ViewSV("Serial", I)), PassD) = 0 Then GoTo NINA
                If Len(PassE) > 0 Then If InStr(UCase(ViewSV("Asset_Tag", I)), PassE) = 0 Then GoTo NINA
                ' For report 1415 in serial mode, assets whose asset_value converts to 0 are left
                ' out.
                If Selected_report_To_run = 1415 Then
                    If pass3 = True Then
                        If CSng(ViewSV("asset_value", I)) = 0 Then GoTo NINA
                    End If
                End If

                ' With pass17 set, only assets whose photo file exists are kept; id 42 looks for
                ' Portrait_Path & "Asset_42.jpg".
                If pass17 = True Then
                    asset_id = ViewSV("asset_id", I)
                    If Not System.IO.File.Exists(Portrait_Path & "Asset_" & asset_id & ".jpg") Then GoTo NINA
                End If

                asset_id = ViewSV("asset_id", I)
                asset = Asset_Total_Sort(ViewSV("Quanity", I), ViewSV("asset", I))
                Asset_Tag = ViewSV("Asset_tag", I)
                serial = ViewSV("serial", I)

                ' Rows whose combined quantity and name text from Asset_Total_Sort is empty are
                ' never added.
                If Len(asset) <= 0 Then GoTo skip
                If pass3 = True Then
                    Record.Rows.Add(True, asset_id, asset, serial)
                Else
                    Record.Rows.Add(True, asset_id, asset, Asset_Tag)
                End If
skip:
NINA:
100:        Next I
            Record.CancelEdit() 'the first tick went into edit as its row was added, before its value was set: ended unwritten, or leaving the grid unticks it
            Try
                If Record.Rows.Count > 0 Then
                    Record.Rows(0).Selected = True
                    Record.Focus()
                End If
            Catch ex As Exception
            End Try

            ' An empty result disables the grid and every action button except Cancel and Help, so
            ' Process and View cannot run on no rows.
            If Record.Rows.Count = 0 Then
                Btn_View.Enabled = False

                btn_Process.Enabled = False
                btn_untag.Enabled = False
                btn_tag.Enabled = False
                Record.Enabled = False

                MsgBox("No assets Located for sending to the report", vbInformation, Pc)
            Else
                btn_Process.Enabled = True
                Btn_View.Enabled = True

                btn_untag.Enabled = True
                btn_tag.Enabled = True
                Record.Enabled = True
            End If

        Catch ex As Exception
            Tmp_Record = ""
            err("Asset Preflight tagging assets", ex, Tmp_Record, 0)
        End Try

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        pass1 = -1
        Close()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(CType(Tag, String))
    End Sub

    Private Sub Btn_View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_View.Click
        If Record.Rows.Count = 0 Then
            MsgBox("Please select an asset to View", vbInformation, Pc)
            Exit Sub
        End If

        ' Column 1 holds asset_id; Val gives 0 for a blank or non-numeric cell, which is refused
        ' below.
        Dim asset_id As Integer = Val(Record.Rows(Record.CurrentRow.Index).Cells(1).Value)
        If asset_id = 0 Then
            MsgBox("This asset has already been deleted, unable to view this row", vbInformation, Pc)
            Exit Sub
        End If
        ' The chosen id is passed to Asset_View through pass1 before it opens as a dialog.
        pass1 = asset_id
        Asset_View.ShowDialog()
    End Sub

    Private Sub temp_A_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temp_A.GotFocus
        ' Focus given to temp_A goes straight back to the grid; Enter on the last row sends focus
        ' here.
        Record.Focus()
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        For x As Integer = 0 To Record.RowCount - 1
            Record.Item(0, x).Value = True
        Next x
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For x As Integer = 0 To Record.RowCount - 1
            Record.Item(0, x).Value = False
        Next x
    End Sub

    Private Sub Record_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellContentClick
        If Record.Rows.Count > 0 Then
            ' Only a click in the tick column flips that row's tick.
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

    Private Sub Record_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Record.CellMouseDoubleClick
        ' Column 0 and the row header (index -1) are excluded, so double-clicking a tick does not
        ' open the view.
        If e.ColumnIndex > 0 Then
            Btn_View.PerformClick()
        End If
    End Sub

    Private Sub Record_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Record.KeyDown

        If e.KeyCode = Keys.Enter Then


            ' Enter flips the current row's tick in the same way a click does.
            If Record.Rows(Record.CurrentRow.Index).Cells(0).Value = False Then
                    Record.Rows(Record.CurrentRow.Index).Cells(0).Value = True
                Else
                    Record.Rows(Record.CurrentRow.Index).Cells(0).Value = False
                End If

            'Check if last entry

            If Record.CurrentRow.Index = Record.Rows.Count - 1 Then temp_A.Focus()
        End If

    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click

        ' tagged is inferred as Integer, so True stores -1 and only 0 means nothing was ticked;
        ' the scan stops at the first ticked row.
        Dim tagged = 0
        For x As Integer = 0 To Record.RowCount - 1
            If Record.Item(0, x).Value = True Then
                tagged = True
                Exit For
            End If
        Next x
        If tagged = 0 Then
            MsgBox("No Assets have been tagged yet for sending to the report", vbInformation, Pc)
            Exit Sub
        End If
        Asset_Pre_Tag_Active = True
        ' DataGridView is a reference type, so the global now refers to this grid object, ticks
        ' included, rather than to a copy.
        Datagridview_Global = Record
        Close()
    End Sub
End Class
