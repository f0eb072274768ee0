''' <summary>
''' Binds attendance types to the roll's quick keys for roll project pass1: the keys the kiosk reads
''' (F2-F12 as key 0-10, 0-9 as key 11-20) against the types of the owning Roll's attendance list
''' (item data 1-7 services, 8-11 absences). A tick is stored as 1 in that type's column of the
''' key's row of Tbl_roll_pre_programmed_buttons, which Roll reads back into f_setup.
''' </summary>
Public Class Roll_F_Key_Setup
    ReadOnly Columns_Of_Type() As String = {"", "service_1", "service_2", "service_3", "service_4", "service_5", "service_6", "service_7", "absent_1", "absent_2", "absent_3", "absent_4"}
    Dim project_id As Integer

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roll_F_Key_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Function Key_Name(key As Integer) As String
        Return If(key <= 10, "F" & (key + 2), CStr(key - 11))
    End Function

    Private Sub Roll_F_Key_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        project_id = pass1
        Dim roll As Roll = CType(Owner, Roll)
        Keys_Grid.Columns.Add("key", "Key")
        For i As Integer = 0 To roll.attendance.Items.Count - 1
            Dim c As New DataGridViewCheckBoxColumn With {.HeaderText = ListDesc(roll.attendance, i), .Tag = ListItemD(roll.attendance, i)}
            Keys_Grid.Columns.Add(c)
        Next
        OpenSV("SELECT * FROM [Tbl_roll_pre_programmed_buttons] WHERE [roll_project_id]=" & project_id & ";")
        For key As Integer = 0 To 20
            Dim r As Integer = Keys_Grid.Rows.Add(Key_Name(key))
            Dim rows As Object = Dtset_S_V.Tables(0).Select("f_key_no=" & key)
            For c As Integer = 1 To Keys_Grid.Columns.Count - 1
                Keys_Grid(c, r).Value = rows.length > 0 AndAlso Val(Vrow(rows(0)(Columns_Of_Type(Keys_Grid.Columns(c).Tag))) & "") = 1
            Next
        Next
    End Sub

    Private Sub btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        Keys_Grid.EndEdit()
        OpenSE("SELECT * FROM [Tbl_roll_pre_programmed_buttons] WHERE [roll_project_id]=" & project_id & ";")
        DeleteAllRowsSE()
        For key As Integer = 0 To 20
            AddRowSE()
            RowDataSE("roll_project_id", project_id)
            RowDataSE("f_key_no", key)
            For c As Integer = 1 To Keys_Grid.Columns.Count - 1
                RowDataSE(Columns_Of_Type(Keys_Grid.Columns(c).Tag), If(CBool(Keys_Grid(c, key).Value), 1, 0))
            Next
            UpdateRowSE()
        Next
        SaveSE()
        Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Close()
    End Sub
End Class
