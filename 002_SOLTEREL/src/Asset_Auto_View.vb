' Lists every asset that has a non-empty asset tag in a grid and opens the selected one in the
' asset viewer. The grid is filled once, on first show, through the single-view query helper. The
' View button, a double-click on the form and a double-click on a cell all go to the same handler.
' That handler passes the chosen asset id to Asset_View through Startup_Shutdown.pass1 and then
' shows Asset_View modally.
Imports System.ComponentModel
Imports System.Data.OleDb

Public Class Asset_Auto_View
    Private Sub Asset_Stocktake_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub
    Private Sub Asset_Auto_View_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        Btn_View.PerformClick()
    End Sub
    ''' <summary>
    ''' Disposing on close means the loaded guard and the grid rows do not carry over into the next
    ''' opening of the form.
    ''' </summary>
    Private Sub Asset_Stocktake_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
    Sub New()
        ' Scaling mode is set before the designer builds the controls and rescaling is applied
        ' after them, so the order around InitializeComponent matters.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Set on the first Shown so the grid is filled only once per instance.
    ''' </summary>
    Dim loaded As Integer
    Dim Current_Date_id As Integer
    Private Sub Asset_Stocktake_Load(sender As Object, e As EventArgs) Handles Me.Load
        Common_Scaling.Change_To_Arial_10_Font(Record)
    End Sub
    Private Sub Asset_Stocktake_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim aa As String, ab As Integer, ac As String
        Try
            If loaded = True Then Exit Sub
            loaded = True
            ' Loads all assets sorted by asset name, then reads the rows back by index from 0 up
            ' to Startup_Shutdown.MaxRowSV.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Asset] ORDER BY tbl_asset.asset ASC;")

            For i = 0 To Startup_Shutdown.MaxRowSV
                aa = DB_Family_View_Single.ViewSV("Asset_tag", i)
                ' Assets with an empty tag are skipped, so the grid can hold fewer rows than the
                ' query returned. Each kept row is added as id, name, tag, which puts the id in
                ' column 0 where the View button reads it.
                If Len(aa) <> 0 Then
                    ab = DB_Family_View_Single.ViewSV("asset_id", i)
                    ac = DB_Family_View_Single.ViewSV("asset", i)
                    Record.Rows.Add(ab, ac, aa)
                End If
50:         Next
            ' Selecting and focusing the first row lets View act on it at once. Any failure here
            ' is ignored so that the empty-grid check below still runs.
            Try
                If Record.Rows.Count > 0 Then
                    Record.Rows(0).Selected = True
                    Record.Focus()
                End If
            Catch ex As Exception
            End Try
            ' With no tagged assets, View is disabled and the user is told why before the handler
            ' exits.
            If Record.Rows.Count = 0 Then
                Btn_View.Enabled = False
                MsgBox("No assets found currently with any Asset Tags", MsgBoxStyle.Information, Startup_Shutdown.Pc) : Exit Sub
            Else
                Btn_View.Enabled = True
            End If
        Catch ex As Exception
            Dim aerr As String = ""
            ' Load failures are handed to Error_Control with an empty extra message.
            Error_Control.err("Asset Auto load", ex, aerr, 0)
        End Try
    End Sub
    Private Sub Btn_Load_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub Record_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellContentClick
        If Record.Rows.Count > 0 AndAlso Record.CurrentCell.ColumnIndex = 0 AndAlso Record.CurrentRow.Index > -1 Then
            If Record(0, Record.CurrentRow.Index).Value = False Then
                Record(0, Record.CurrentRow.Index).Value = True
            Else
                Record(0, Record.CurrentRow.Index).Value = False
            End If
        End If
    End Sub
    Private Sub Record_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Record.CellDoubleClick
        Btn_View.PerformClick()
    End Sub
    Private Sub Record_DoubleClick(sender As Object, e As EventArgs) Handles Record.DoubleClick
    End Sub
    Private Sub Record_KeyDown(sender As Object, e As KeyEventArgs) Handles Record.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter flips the true/false value in the fourth column of the current row.
            If Record.Rows(Record.CurrentRow.Index).Cells(3).Value = False Then
                Record.Rows(Record.CurrentRow.Index).Cells(3).Value = True
            Else
                Record.Rows(Record.CurrentRow.Index).Cells(3).Value = False
            End If
        End If
    End Sub
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub
    Private Sub Btn_View_Click(sender As Object, e As EventArgs) Handles Btn_View.Click
        Dim pass1 As Integer
        ' An empty grid stops here, before CurrentRow is read.
        If Record.Rows.Count = 0 Then MsgBox("Please select an asset to View", MsgBoxStyle.Information, Startup_Shutdown.Pc) : Exit Sub
        ' Val turns a blank or non-numeric id cell into 0. For example, an empty cell gives 0 and
        ' lands in the deleted-asset message below.
        pass1 = CInt(Val(Record.Rows(Record.CurrentRow.Index).Cells(0).Value))

        If pass1 = 0 Then MsgBox("This asset has already been deleted, unable to view this row", MsgBoxStyle.Information, Startup_Shutdown.Pc) : Exit Sub
        ' The id reaches Asset_View only through this shared field, so it must be set before
        ' ShowDialog.
        Startup_Shutdown.pass1 = pass1
        Asset_View.ShowDialog()
    End Sub
End Class
