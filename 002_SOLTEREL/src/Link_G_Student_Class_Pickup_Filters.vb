' Chooses which students the link forms list: pass1 1 all classes, 2 one class (its id in pass2),
' 3 not in a class, 4 all students; pass3 -1 for students with no pickup person; pass4 -1 when cancelled.
Public Class Link_G_Student_Class_Pickup_Filters
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Link_G_Student_Class_Pickup_Filters_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        load_Department_Class(Class_Active)
    End Sub

    Private Sub Option_2_CheckedChanged(sender As Object, e As EventArgs) Handles Option_2.CheckedChanged
        Class_Active.Enabled = Option_2.Checked
    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        If Option_2.Checked Then
            If Class_Active.SelectedIndex = -1 Then
                MsgBox("Please select which Class you would like to filter on first.", vbInformation, Pc)
                Exit Sub
            End If
            pass2 = ListItemD(Class_Active, Class_Active.SelectedIndex)
        Else
            pass2 = 0
        End If
        If Option_1.Checked Then pass1 = 1
        If Option_2.Checked Then pass1 = 2
        If Option_3.Checked Then pass1 = 3
        If Option_4.Checked Then pass1 = 4
        pass3 = CInt(No_Pickups.Checked)
        pass4 = 0
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass4 = -1
        Me.Close()
    End Sub
End Class
