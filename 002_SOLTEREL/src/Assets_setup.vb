''' <summary>
''' The Asset Setup of the main menu (case 53, after lock_Area(12)): the category, location and status
''' lists that the asset forms load (Qry_Asset_Category_List, ..._Location_List, ..._Status_List).
''' An entry typed and added gets the next id of its list; Delete removes the chosen one. Each change
''' is saved at once; closing releases the area lock.
''' </summary>
Public Class Assets_setup
    ' Per list: its table, the name column and the id column.
    ReadOnly Tables() As String = {"tbl_asset_category_setup", "tbl_asset_location_setup", "tbl_asset_status_setup"}
    ReadOnly Names() As String = {"Category", "Location", "Status"}
    ReadOnly Ids() As String = {"Category_id", "Location_id", "Status_id"}

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Assets_setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadHelp(Me)
        Change_To_Arial_10_Font(Item_List)
        List_Type.Items.AddRange({"Categories", "Locations", "Statuses"})
        List_Type.SelectedIndex = 0
    End Sub

    Private Sub Load_Items()
        Dim k As Integer = List_Type.SelectedIndex
        Item_List.Items.Clear()
        OpenSV("SELECT * FROM [" & Tables(k) & "] ORDER BY [" & Names(k) & "];")
        For i = 0 To MaxRowSV
            ListBuild(Item_List, ViewSV(Names(k), i), ViewSV(Ids(k), i))
        Next
    End Sub

    Private Sub List_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List_Type.SelectedIndexChanged
        If List_Type.SelectedIndex > -1 Then Load_Items()
    End Sub

    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click
        Dim k As Integer = List_Type.SelectedIndex
        If Len(Trim(Item_In.Text)) = 0 Then Exit Sub
        Try
            Dim new_id As Integer = 0
            For i = 0 To Item_List.Items.Count - 1
                If ListItemD(Item_List, i) > new_id Then new_id = ListItemD(Item_List, i)
            Next
            OpenSE(Tables(k))
            AddRowSE()
            RowDataSE(Names(k), Trim(Item_In.Text))
            RowDataSE(Ids(k), new_id + 1)
            UpdateRowSE()
            SaveSE()
            Item_In.Text = ""
            Load_Items()
        Catch ex As Exception
            err("Asset Setup Add", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Dim k As Integer = List_Type.SelectedIndex
        If Item_List.SelectedIndex = -1 Then
            MsgBox("Please select which item that you wish to remove first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        If MsgBox("Please confirm that you wish to remove " & Item_List.SelectedItem.ToString, vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        Try
            Dim id As Integer = ListItemD(Item_List, -1)
            OpenSE(Tables(k))
            For x = 0 To MaxRowSE
                If Val(ViewSE(Ids(k), x)) = id Then DeleteRowSE(x)
            Next
            SaveSE()
            Load_Items()
        Catch ex As Exception
            err("Asset Setup Delete", ex, "", 0)
        End Try
    End Sub

    Private Sub Item_In_KeyDown(sender As Object, e As KeyEventArgs) Handles Item_In.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : Btn_Add.PerformClick()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Assets_setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Network = -1 Then unlock_area(12)
        Dispose()
    End Sub
End Class
