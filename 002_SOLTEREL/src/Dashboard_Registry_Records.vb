''' <summary>
''' Lists the registry records of one kind (commitments, marriages or funerals) and lets the user
''' pick one to open. The shared value pass1 chooses the kind, pass2 chooses the filter column and
''' pass3 holds the id to filter on. Load fills the one matching grid from a query and sets pass4 to
''' 100. Shown frees the cursor and disables the open button if that grid is empty. Opening a
''' record, by button or double-click, reads its id from the grid, refuses it if a network lock row
''' exists, and otherwise rewrites pass4, pass2 and pass3 with the choice before closing.
''' </summary>
Public Class Dashboard_Registry_Records
    ''' <summary>
    ''' Starts at 0 and is set to -1 on the first Shown event, so the empty-grid check in Shown runs
    ''' only once.
    ''' </summary>
    Private loaded As Integer

    Public Sub New()
        ' The two scale calls bracket InitializeComponent, so one runs before the designer
        ' controls exist and the other after they are created.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Dashboard_Registry_Records_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Each close disposes the form, so a closed instance cannot be shown again.
        Me.Dispose()
    End Sub


    Private Sub Dashboard_Registry_Records_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim y As Integer
        Dim z As Integer
        Dim ID As Integer
        Dim i As Integer
        Dim MyError As String
        Try
            ' 100 means no record was chosen; only a successful pick in btn_Registry_Click sets it
            ' back to 0, so closing with btn_button leaves it at 100.
            pass4 = 100
            Call Change_To_Arial_10_Font(Commitment_find)
            ' Only the visible data columns are tinted; in the commitment grid column 4 holds the
            ' record id read back when opening.
            Commitment_find.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            Commitment_find.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            Commitment_find.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Commitment_find.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            Call Change_To_Arial_10_Font(Marriage_Find)
            Marriage_Find.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            Marriage_Find.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            Marriage_Find.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Marriage_Find.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            Marriage_Find.Columns(4).DefaultCellStyle.BackColor = Color.LightCyan
            Call Change_To_Arial_10_Font(Funeral_Find)
            Funeral_Find.Columns(0).DefaultCellStyle.BackColor = Color.LightCyan
            Funeral_Find.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
            Funeral_Find.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
            Funeral_Find.Columns(3).DefaultCellStyle.BackColor = Color.LightCyan
            ' Setup_Registry_Grid is applied to the marriage and funeral grids only, not to the
            ' commitment grid.
            Call Setup_Registry_Grid(Marriage_Find, 1)
            Call Setup_Registry_Grid(Funeral_Find, 1)
            ' The busy cursor set here is released in the Shown handler, so it stays on through
            ' the whole load, including when an exception is caught below.
            Call CursorBusy()
            ' pass1 1 fills the commitment grid, 2 the marriage grid and 3 the funeral grid; any
            ' other value fills no grid.
            Select Case pass1
                Case 1
                    Commitment_find.Visible = True
                    ' The commitment type list is loaded into the Commitment_Type combo so it can
                    ' serve as an id-to-name lookup for the grid rows below.
                    Call OpenSV("Qry_Registry_Comittment_list")
                    ' Loops run from 0 to MaxRowSV, so MaxRowSV is the last row index and a value
                    ' of -1 runs no iterations.
                    For z = 0 To MaxRowSV
                        Call ComboBuild(Commitment_Type, ViewSV("Commitment", z), ViewSV("Commitment_id", z))
                    Next
                    ' pass2 picks the filter column and pass3 is joined straight into the SQL
                    ' text. If pass2 matches no case, no new query runs and the loop below reads
                    ' whatever the previous OpenSV call left.
                    Select Case pass2
                        Case 1
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Commitment_Order_Date1] WHERE [Location_id] = " & pass3 & ";")
                        Case 2
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Commitment_Order_Date1] WHERE [Officating_id] = " & pass3 & ";")
                        Case 3
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Commitment_Order_Date1] WHERE [Commitment_Type] = " & pass3 & ";")
                    End Select
                    For y = 0 To MaxRowSV
                        ' Rows.Add returns the index of the new row, and z is reused to address
                        ' it.
                        z = Commitment_find.Rows.Add()
                        Commitment_find.Rows(z).Cells(0).Value = Date_Short_Time(ViewSV("Commitment_Date", y))
                        ' The type id is matched by a linear scan of the combo: with ID 3, the
                        ' item whose ComboItemD value is 3 supplies the text. If nothing matches,
                        ' cell 1 stays empty.
                        ID = ViewSV("Commitment_Type", y)
                        For i = 0 To Commitment_Type.Items.Count - 1
                            If ComboItemD(Commitment_Type, i) = ID Then
                                Commitment_find.Rows(z).Cells(1).Value = Commitment_Type.Items(i).ToString
                                Exit For
                            End If
                        Next
                        Commitment_find.Rows(z).Cells(2).Value = ViewSV("Surname", y)
                        Commitment_find.Rows(z).Cells(3).Value = ViewSV("Given", y)
                        ' The record id in cell 4 is what btn_Registry_Click reads back to open
                        ' the record.
                        Commitment_find.Rows(z).Cells(4).Value = ViewSV("Commitment_Record_id", y)
                    Next
                Case 2
                    Marriage_Find.Visible = True
                    ' Marriages have only the location and officiant filters, and there is no
                    ' lookup combo for them.
                    Select Case pass2
                        Case 1
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Date1] WHERE [Location_id] = " & pass3 & ";")
                        Case 2
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Marriage_Order_Date1] WHERE [Officating_id] = " & pass3 & ";")
                    End Select
                    For y = 0 To MaxRowSV
                        z = Marriage_Find.Rows.Add()
                        Marriage_Find.Rows(z).Cells(0).Value = Date_Short_Time(ViewSV("Marriage_Date", y))
                        Marriage_Find.Rows(z).Cells(1).Value = ViewSV("Groom_Surname", y)
                        Marriage_Find.Rows(z).Cells(2).Value = ViewSV("Groom_Given", y)
                        Marriage_Find.Rows(z).Cells(3).Value = ViewSV("Bride_Surname", y)
                        Marriage_Find.Rows(z).Cells(4).Value = ViewSV("Bride_Given", y)
                        ' In the marriage grid the record id sits in cell 5, one column later than
                        ' in the other two grids.
                        Marriage_Find.Rows(z).Cells(5).Value = ViewSV("Marriage_Record_id", y)
                    Next
                Case 3
                    Funeral_Find.Visible = True
                    ' The director list fills the Directors combo, which acts as the id-to-name
                    ' lookup for each funeral row.
                    Call OpenSV("Qry_Registry_Director_list")
                    For z = 0 To MaxRowSV
                        Call ComboBuild(Directors, ViewSV("Director", z), ViewSV("Director_id", z))
                    Next
                    Select Case pass2
                        Case 1
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Funeral_Order_Date1] WHERE [Location_id] = " & pass3 & ";")
                        Case 2
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Funeral_Order_Date1] WHERE [Officating_id] = " & pass3 & ";")
                        Case 3
                            Call OpenSV("SELECT * FROM [Qry_Registry_Find_Funeral_Order_Date1] WHERE [Funeral_Directors_Id] = " & pass3 & ";")
                    End Select
                    For y = 0 To MaxRowSV
                        z = Funeral_Find.Rows.Add()
                        Funeral_Find.Rows(z).Cells(0).Value = Date_Short_Time(ViewSV("Funeral_Date", y))
                        Funeral_Find.Rows(z).Cells(1).Value = ViewSV("Surname", y)
                        Funeral_Find.Rows(z).Cells(2).Value = ViewSV("Given", y)
                        ' The director id is resolved the same way as the commitment type: a scan
                        ' for the matching ComboItemD value, which leaves cell 3 empty when no
                        ' item matches.
                        ID = ViewSV("Funeral_Directors_Id", y)
                        For i = 0 To Directors.Items.Count - 1
                            If ComboItemD(Directors, i) = ID Then
                                Funeral_Find.Rows(z).Cells(3).Value = Directors.Items(i).ToString
                                Exit For
                            End If
                        Next
                        Funeral_Find.Rows(z).Cells(4).Value = ViewSV("Funeral_Record_id", y)
                    Next
            End Select
            ' The caption comes from the shared PassA value, whatever grid was filled.
            Record_type.Text = PassA
        Catch ex As Exception
            ' An empty extra message is passed with the context text, so err receives only the
            ' exception for this load.
            MyError = ""
            Call err("Dash Registry Records load", ex, MyError, 0)
        End Try
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    Private Sub Dashboard_Registry_Records_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Frees the cursor that Load set busy.
        Call CursorFree()
        If loaded <> -1 Then
            loaded = -1
            Select Case pass1
                Case 1
                    ' With no rows there is nothing to open, so the open button is disabled; the
                    ' double-click handlers also check the row count.
                    If Commitment_find.Rows.Count = 0 Then
                        btn_Registry.Enabled = False
                    End If
                Case 2
                    If Marriage_Find.Rows.Count = 0 Then
                        btn_Registry.Enabled = False
                    End If
                Case 3
                    If Funeral_Find.Rows.Count = 0 Then
                        btn_Registry.Enabled = False
                    End If
            End Select
        End If
    End Sub

    Private Sub btn_Registry_Click(sender As Object, e As EventArgs) Handles btn_Registry.Click
        Dim Indx As Integer
        ' pass2 is reused here. Its filter meaning from Load is replaced by a grid index: 0 for
        ' commitment, 1 for marriage, 2 for funeral, taken from whichever grid is visible.
        If Commitment_find.Visible = True Then pass2 = 0
        If Marriage_Find.Visible = True Then pass2 = 1
        If Funeral_Find.Visible = True Then pass2 = 2
        Select Case pass2
            Case 0
                ' A negative current row index shows a prompt and leaves every shared value
                ' unchanged.
                If Commitment_find.CurrentRow.Index < 0 Then
                    Call MsgBox("Please select which Registry record that you wish to open first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                Indx = Commitment_find.Rows(Commitment_find.CurrentRow.Index).Cells(4).Value
                ' When Network is -1, any row in the commitment lock table for this id (MaxRowSE
                ' above -1) blocks opening. In that case the form stays open and pass4 remains
                ' 100.
                If Network = -1 Then
                    Call OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & Indx & ";")
                    If MaxRowSE > -1 Then
                        Call MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                ' A successful pick sets pass4 to 0, pass2 to the record kind and pass3 to the
                ' record id. The form then closes with these values as its result.
                pass4 = 0
                pass2 = 0
                pass3 = Indx
                Me.Close()
            Case 1
                If Marriage_Find.CurrentRow.Index < 0 Then
                    Call MsgBox("Please select which Registry record that you wish to open first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' The marriage grid keeps its id in cell 5, and the lock check uses the marriage
                ' lock table.
                Indx = Marriage_Find.Rows(Marriage_Find.CurrentRow.Index).Cells(5).Value
                If Network = -1 Then
                    Call OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & Indx & ";")
                    If MaxRowSE > -1 Then
                        Call MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                pass4 = 0
                ' pass2 is set to 1 so the chosen record is identified as a marriage.
                pass2 = 1
                pass3 = Indx
                Me.Close()
            Case 2
                If Funeral_Find.CurrentRow.Index < 0 Then
                    Call MsgBox("Please select which Registry record that you wish to open first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' The funeral id is read from cell 4 and checked against the funeral lock table
                ' before the pick is accepted.
                Indx = Funeral_Find.Rows(Funeral_Find.CurrentRow.Index).Cells(4).Value
                If Network = -1 Then
                    Call OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & Indx & ";")
                    If MaxRowSE > -1 Then
                        Call MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                pass4 = 0
                ' pass2 is set to 2 so the chosen record is identified as a funeral.
                pass2 = 2
                pass3 = Indx
                Me.Close()
        End Select
    End Sub

    Private Sub Commitment_find_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Commitment_find.CellContentClick

    End Sub

    Private Sub Commitment_find_DoubleClick(sender As Object, e As EventArgs) Handles Commitment_find.DoubleClick
        ' A double-click routes through btn_Registry.PerformClick, so it runs the same selection
        ' and lock checks as the button. It does this only when rows exist and a current row is
        ' set.
        If Commitment_find.Rows.Count > 0 Then
            If Commitment_find.CurrentRow.Index > -1 Then btn_Registry.PerformClick()
        End If
    End Sub

    Private Sub Marriage_Find_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Marriage_Find.CellContentClick

    End Sub

    Private Sub Marriage_Find_DoubleClick(sender As Object, e As EventArgs) Handles Marriage_Find.DoubleClick
        ' This is the marriage-grid counterpart of the commitment double-click and opens the
        ' record through the same button path.
        If Marriage_Find.Rows.Count > 0 Then
            If Marriage_Find.CurrentRow.Index > -1 Then btn_Registry.PerformClick()
        End If
    End Sub

    Private Sub Funeral_Find_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Funeral_Find.CellContentClick

    End Sub

    Private Sub Funeral_Find_DoubleClick(sender As Object, e As EventArgs) Handles Funeral_Find.DoubleClick
        ' This is the funeral-grid counterpart and opens the record through the same button path.
        If Funeral_Find.Rows.Count > 0 Then
            If Funeral_Find.CurrentRow.Index > -1 Then btn_Registry.PerformClick()
        End If
    End Sub

End Class
