' Chooses which teachers Manage_Teacher lists: pass5 0 no filter, 1 teachers in a class (all the
' classes of Manage_Teacher's department, or the class chosen here as Sign_Class_Filter), 2 teachers
' not in a class; pass6 to pass8 -1 for missing portrait, mobile and email; pass28 -1 when cancelled.
Public Class Manage_Teacher_Filter
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Teacher_Filter_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        load_Department_Class(Class_Active, All_Class)
    End Sub

    Private Sub Filter_1_CheckedChanged(sender As Object, e As EventArgs) Handles Filter_1.CheckedChanged
        All_Class.Enabled = Filter_1.Checked
        Class_Active.Enabled = Filter_1.Checked And Not All_Class.Checked
    End Sub

    Private Sub All_Class_CheckedChanged(sender As Object, e As EventArgs) Handles All_Class.CheckedChanged
        Class_Active.Enabled = Filter_1.Checked And Not All_Class.Checked
    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Sign_Class_Filter = ""
        If Filter_1.Checked And Not All_Class.Checked Then
            If Class_Active.SelectedIndex = -1 Then
                MsgBox("Please select which Class you would like to filter on first.", vbInformation, Pc)
                Exit Sub
            End If
            Sign_Class_Filter = "Class_id =" & ListItemD(Class_Active, Class_Active.SelectedIndex)
        End If
        If Filter_1.Checked Then pass5 = 1 Else If Filter_2.Checked Then pass5 = 2 Else pass5 = 0
        pass6 = CInt(Missing_Portrait.Checked)
        pass7 = CInt(Missing_Mobile.Checked)
        pass8 = CInt(Missing_Email.Checked)
        pass28 = 0
        Me.Close() ' ends the dialog (on Mono Hide leaves ShowDialog waiting)
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass28 = -1
        Me.Close() ' ends the dialog (on Mono Hide leaves ShowDialog waiting)
    End Sub
End Class
