''' <summary>
''' Marks the roll by bar code for roll project pass1. The attendance a scan gives is chosen here
''' as Roll_Mouse_Setup chooses the mouse's (kept in the bar_mouse_* and bar_individual columns of
''' Tbl_roll_setup); a person card (id then "P" or "$") then marks that person (or their family)
''' on the owning Roll through its own mouse_attendance. The Roll reloads its mouse settings after.
''' </summary>
Public Class Roll_Barcode
    ReadOnly Bar_Columns() As String = {"bar_mouse_service1", "bar_mouse_service2", "bar_mouse_service3", "bar_mouse_service4", "bar_mouse_service5", "bar_mouse_service6",
                                        "bar_mouse_service7", "bar_mouse_absent1", "bar_mouse_absent2", "bar_mouse_absent3", "bar_mouse_absent4"}
    Dim project_id As Integer
    Dim roll As Roll
    Dim loading As Boolean

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roll_Barcode_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Roll_Barcode_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        bar_entry.Focus()
    End Sub

    Private Sub Roll_Barcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        project_id = pass1
        roll = CType(Owner, Roll)
        loading = True
        OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & project_id & ";")
        For i As Integer = 0 To roll.attendance.Items.Count - 1
            Dim type As Integer = ListItemD(roll.attendance, i)
            ListBuild(attendance, roll.attendance.Items(i).ToString, type)
            roll.button_attendance(type - 1) = If(MaxRowSV > -1 AndAlso Val(ViewSV(Bar_Columns(type - 1), 0) & "") = -1, -1, 0)
            attendance.SetItemChecked(i, roll.button_attendance(type - 1) = -1)
        Next
        If MaxRowSV > -1 AndAlso Val(ViewSV("bar_individual", 0) & "") <> 0 Then Family.Checked = True Else Individual.Checked = True
        loading = False
    End Sub

    ''' <summary>An absence excludes every other type, as in Roll_Mouse_Setup; the choice is kept at once.</summary>
    Private Sub attendance_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles attendance.ItemCheck
        If loading Then Exit Sub
        loading = True
        Dim absent As Boolean = ListItemD(attendance, e.Index) > 7
        If e.NewValue = CheckState.Checked Then
            For i As Integer = 0 To attendance.Items.Count - 1
                If i <> e.Index AndAlso (absent OrElse ListItemD(attendance, i) > 7) Then attendance.SetItemChecked(i, False)
            Next
        End If
        loading = False
        BeginInvoke(New MethodInvoker(AddressOf Save_Settings))
    End Sub

    Private Sub Individual_CheckedChanged(sender As Object, e As EventArgs) Handles Individual.CheckedChanged
        If Not loading Then Save_Settings()
    End Sub

    Private Sub Save_Settings()
        OpenSE("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & project_id & ";")
        For i As Integer = 0 To attendance.Items.Count - 1
            Dim type As Integer = ListItemD(attendance, i)
            roll.button_attendance(type - 1) = If(attendance.GetItemChecked(i), -1, 0)
            If MaxRowSE > -1 Then EditSE(Bar_Columns(type - 1), 0, roll.button_attendance(type - 1))
        Next
        If MaxRowSE > -1 Then EditSE("bar_individual", 0, If(Family.Checked, -1, 0)) : SaveSE()
        roll.button_type = If(Family.Checked, -1, 0)
        bar_entry.Focus()
    End Sub

    Private Sub bar_entry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles bar_entry.KeyPress
        If Asc(e.KeyChar) <> Keys.Enter Then
            If Char.IsDigit(e.KeyChar) Or "P$".Contains(Char.ToUpper(e.KeyChar)) Then Bar_Code.Text &= Char.ToUpper(e.KeyChar)
            Exit Sub
        End If
        e.Handled = True
        Dim code As String = Bar_Code.Text
        Bar_Code.Text = ""
        bar_entry.Text = ""
        Dim mark As Integer = code.IndexOfAny({"P"c, "$"c})
        Dim person As Integer = If(mark > 0 AndAlso Val(code.Substring(0, mark)) <= Integer.MaxValue, CInt(Val(code.Substring(0, mark))), 0)
        roll.button_type = If(Family.Checked, -1, 0)
        For i As Integer = 0 To roll.with_none.Items.Count - 1
            If Master_Table.Rows(ListItemD(roll.with_none, i))(3) = person Then
                roll.with_none.SelectedIndex = i
                roll.attendance.SelectedIndex = -1
                roll.mouse_attendance()
                last_person.BackColor = DefaultBackColor
                last_person.ForeColor = DefaultForeColor
                last_person.Text = Master_Table.Rows(ListItemD(roll.with_none, i))(0) & " " & Master_Table.Rows(ListItemD(roll.with_none, i))(1)
                Exit Sub
            End If
        Next
        last_person.BackColor = Color.Red
        last_person.ForeColor = Color.White
        last_person.Text = If(person = 0, "Not a Pastoral Care Barcode", "Not on this roll, or already marked")
        play_Barcode_error_sound()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
