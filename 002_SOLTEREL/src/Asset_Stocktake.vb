''' <summary>
''' Lets the user tick off the assets seen during one stocktake and saves those ticks as rows of
''' Tbl_Asset_Stock for the stocktake date id passed in pass2. Shown loads assets from
''' Qry_Asset_load into the Record grid, optionally filtered by the clause in PassA, and pre-ticks
''' each asset already recorded for that date. pass3 chooses whether the third column shows serial
''' numbers or asset tags, and pass4 = -1 lists every asset rather than only unrecorded ones. Grid
''' column 3 holds the tick and column 4 flags rows the user changed; Btn_Save acts only on flagged
''' rows, adding or deleting stock rows and, when Cloud_Active, forwarding the same changes to
''' Cloud_Asset.
''' </summary>
Public Class Asset_Stocktake
    Private Sub Asset_Stocktake_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub
    Private Sub Asset_Stocktake_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Scaling mode is set before the designer builds the controls and rescaling is applied
        ' after, so both calls must stay on either side of InitializeComponent.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Asset_Stocktake_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub Asset_Stocktake_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Asset Stocktake for " & PassB

        Common_Scaling.Change_To_Arial_10_Font(Record)
        ' The date id is kept in a field because Shown and Btn_Save both filter Tbl_Asset_Stock by
        ' it.
        Current_Date_id = pass2
        ' pass3 = -1 selects serial numbers and any other value selects asset tags; Shown fills
        ' column 2 using the same test, so the two must stay in step.
        If pass3 = -1 Then
            'serial
            Record.Columns.Item(2).HeaderText = "Serial #"
        Else
            Record.Columns.Item(2).HeaderText = "Asset Tag"
        End If
        Help_Setup.LoadHelp(Me)
    End Sub
    ''' <summary>
    ''' loaded is an Integer compared with True, so it holds -1 once the grid has been filled.
    ''' </summary>
    Dim loaded As Integer
    Dim Current_Date_id As Integer
    Private Sub Asset_Stocktake_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim Xx As Integer
        Dim Xz As String
        Dim Y1 As Integer
        Dim Zz As String
        Dim Zy As String
        Try
            ' Without this guard the grid could be filled a second time, duplicating every asset
            ' row.
            If loaded = True Then Exit Sub
            loaded = True
            If Len(PassA) = 0 Then
                Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
            Else
                ' PassA is placed verbatim after Where, so it must be a complete condition using
                ' the query's column names.
                Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
            End If
            ' This second recordset holds the assets already counted for this date, and LRow2
            ' filters it inside the loop.
            Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Asset_Stock] where [stock_date_id]=" & Current_Date_id & ";")
            ' The loop runs up to MaxRowSV inclusive, so MaxRowSV is used as the last row index of
            ' the first recordset.
            For click As Integer = 0 To MaxRowSV
                Xx = DB_Family_View_Single.ViewSV("asset_id", click)
                Xz = Asset_Total_Sort(DB_Family_View_Single.ViewSV("Quanity", click), DB_Family_View_Single.ViewSV("asset", click))
                Zy = DB_Family_View_Single.ViewSV("Asset_tag", click)
                ' Y1 is an Integer, so True stores -1 and False stores 0, and that value becomes
                ' the starting tick in column 3. For example, asset 7 with a row for this date
                ' gets Y1 = -1.
                If LRow2("asset_id=" & Xx).length > 0 Then
                    'Mark as Checked
                    Y1 = True
                Else
                    'Data not Checked
                    Y1 = False
                End If
                If pass3 = -1 Then
                    'serial
                    Zz = DB_Family_View_Single.ViewSV("serial", click)
                Else
                    Zz = DB_Family_View_Single.ViewSV("Asset_tag", click)
                End If
                ' With pass4 = -1 every asset is listed; otherwise only rows with Y1 = 0 are
                ' added, so asset 7 from the example would be hidden.
                If pass4 = -1 Then
                    Record.Rows.Add(Xx, Xz, Zz, Y1)
                Else
                    If Y1 = 0 Then
                        Record.Rows.Add(Xx, Xz, Zz, Y1)
                    End If
                End If
            Next
            ' Errors while selecting or focusing are swallowed here so that the button states
            ' below are still set.
            Try
                If Record.Rows.Count > 0 Then
                    Record.Rows.Item(0).Selected = True
                    Record.Focus()
                Else
                    Btn_Save.Enabled = False
                    Btn_View.Enabled = False
                    btn_tag.Enabled = False
                    btn_untag.Enabled = False
                End If
            Catch ex As Exception

            End Try
            If Record.Rows.Count = 0 Then
                Btn_View.Enabled = False
                Btn_Save.Enabled = False
                MsgBox("No assets Located for doing a stocktake on", MsgBoxStyle.Information, Pc)
            Else
                Btn_View.Enabled = True
                Btn_Save.Enabled = True
            End If
        Catch ex As Exception
            Dim AD As String = ""
            Call err("Asset Stocktake Load", ex, AD, 0)
        End Try
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Dim Y1 As Integer
        Dim Y2 As Integer
        Dim line As String
        Try
            Cloud_Data = ""
            ' Opens the editable stock rows for this date; the loop below compares each flagged
            ' grid row against them.
            Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Asset_Stock] WHERE [stock_Date_id]=" & Current_Date_id & ";")
            For click As Integer = 0 To Record.Rows.Count - 1
                ' Only the click, Enter, tag and untag handlers set column 4, so rows the user
                ' never touched are skipped even if they were ticked on load.
                If Record.Item(4, click).Value = True Then
                    Y1 = Val(Record.Rows(click).Cells(0).Value)
                    Y2 = Val(Record.Rows(click).Cells(3).Value)
                    'scan
                    If Dtset_S_E.Tables("QRY_1").Select("asset_ID=" & Y1).length > 0 Then
                        If Y2 = 0 Then
                            If Cloud_Active = True Then
                                If Len(Cloud_Data) = 0 Then
                                    ' Each cloud line joins code 10, the asset id,
                                    ' Cloud_Global_Date and the count with ☺, and lines are
                                    ' separated by Carriage_R; a removed asset is sent with count
                                    ' 0.
                                    Cloud_Data = Cloud_Data & "10☺" & Y1 & "☺" & Cloud_Global_Date & "☺" & 0
                                Else
                                    Cloud_Data = Cloud_Data & Carriage_R & "10☺" & Y1 & "☺" & Cloud_Global_Date & "☺" & 0
                                End If
                            End If
                            ' Skips rows already deleted and removes only the first live row
                            ' matching this asset.
                            For Click_2 = 0 To MaxRowSE
                                If DB_Family_Edit_Single.RowStateSE(Click_2) <> DataRowState.Deleted Then
                                    If DB_Family_Edit_Single.ViewSE("asset_ID", Click_2) = Y1 Then
                                        DB_Family_Edit_Single.DeleteRowSE(Click_2)
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    Else
                        'not there or deleted
                        'add
                        If Y2 <> 0 Then
                            ' For example, ticked asset 12 with no stored row gets a new row with
                            ' stock_Date_id, Asset_id 12 and stock_record Y2, plus a cloud line
                            ' ending in Y2.
                            Call DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("stock_Date_id", Current_Date_id)
                            DB_Family_Edit_Single.RowDataSE("Asset_id", Y1)
                            'stock count marked by location
                            DB_Family_Edit_Single.RowDataSE("stock_record", Y2)
                            DB_Family_Edit_Single.UpdateRowSE()
                            If Cloud_Active = True Then
                                If Len(Cloud_Data) = 0 Then
                                    Cloud_Data = Cloud_Data & "10☺" & Y1 & "☺" & Cloud_Global_Date & "☺" & Y2
                                Else
                                    Cloud_Data = Cloud_Data & Carriage_R & "10☺" & Y1 & "☺" & Cloud_Global_Date & "☺" & Y2
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            Try
                ' A failed save is rethrown to the outer handler, so no cloud data is sent and the
                ' form stays open.
                Call DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Throw
            End Try
            ' Cloud data goes out only after the local save succeeds and only when at least one
            ' change was queued.
            If Cloud_Active = True Then
                If Len(Cloud_Data) > 0 Then
                    Call Cloud_Asset.Create_Cloud_Asset(Cloud_Data)
                End If
            End If
            MsgBox("Stocktake records have been saved", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Pc)
            Me.Close()
        Catch ex As Exception
            Dim AD As String = ""
            Call err("Asset Stocktake Save", ex, AD, 0)
        End Try
    End Sub

    Private Sub Record_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellContentClick
        If Me.Record.Rows.Count > 0 Then
            ' A click on the tick column flags the row in column 4 so that Btn_Save will consider
            ' it.
            If Record.CurrentCell.ColumnIndex = 3 Then
                If Record.CurrentRow.Index > -1 Then
                    Record.Item(4, Record.CurrentRow.Index).Value = True
                End If
            End If
        End If
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
    Private Sub Record_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Record.CellMouseDoubleClick
        ' Only columns 0 to 2 open the view, so double clicks on the tick column or the row header
        ' (index -1) do nothing.
        If e.ColumnIndex < 3 Then
            If e.ColumnIndex >= 0 Then
                Btn_View.PerformClick()
            End If
        End If
    End Sub
    Private Sub Record_KeyDown(sender As Object, e As KeyEventArgs) Handles Record.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter toggles the tick and flags the row; on the last row, focus moves to temp_A,
            ' whose GotFocus handler hands it straight back to the grid.
            If Record.Rows(Record.CurrentRow.Index).Cells(3).Value = False Then
                Record.Rows(Record.CurrentRow.Index).Cells(3).Value = True
            Else
                Record.Rows(Record.CurrentRow.Index).Cells(3).Value = False
            End If
            Record.Item(4, Record.CurrentRow.Index).Value = True
            If Record.CurrentRow.Index = Record.Rows.Count - 1 Then
                Me.temp_A.Focus()
            End If
        End If
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Btn_View_Click(sender As Object, e As EventArgs) Handles Btn_View.Click
        If Me.Record.Rows.Count = 0 Then
            MsgBox("Please select an asset to View", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Column 0 holds asset_id, and a value of 0 is treated as an asset that has been deleted.
        Dim YY As Integer = Val(Record.Rows(Record.CurrentRow.Index).Cells(0).Value)

        If YY = 0 Then
            MsgBox("This asset has already been deleted, unable to view this row", MsgBoxStyle.Information, Pc)
        Else
            ' Asset_View receives the asset id through pass1.
            pass1 = YY
            Asset_View.ShowDialog()
        End If
    End Sub

    Private Sub temp_A_GotFocus(sender As Object, e As EventArgs) Handles temp_A.GotFocus
        Me.Record.Focus()
    End Sub

    Private Sub temp_A_TextChanged(sender As Object, e As EventArgs) Handles temp_A.TextChanged

    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        ' Ticks every row and flags each one, so Btn_Save adds a stock row for every asset not yet
        ' stored.
        For click As Integer = 0 To Record.RowCount - 1
            Record.Item(3, click).Value = True
            Record.Item(4, click).Value = True
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        ' Unticks every row and flags each one, so Btn_Save deletes every stored stock row for the
        ' listed assets.
        For click As Integer = 0 To Record.RowCount - 1
            Record.Item(3, click).Value = False
            Record.Item(4, click).Value = True
        Next
    End Sub
End Class
