' The Classroom Manager's load dialog: the classes of Pre_Flight_Class2_Common, then for
' Main_Menu_Load_Now pass3 portraits shown (-1) and pass4 their size (1 to 3), pass5 to pass8 and
' pass12 the alert and portrait filters (-1 on), pass9 the load option (1 chosen classes, 3 without a
' pickup person, 4 not in a class, 5 all students), pass10 -1 to sort by department, PassB no date
' filter and PassC the heading; pass1 -1 when cancelled.
Public Class Main_Menu_Load_Filters
    Inherits Pre_Flight_Class2_Common

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Btn_Load_Choices_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        ' The class dialog has checked the classes and hidden itself; a dialog still showing was refused.
        If Me.Visible Then Exit Sub
        pass3 = CInt(Show_Portraits.Checked)
        pass4 = Portrait_Size.SelectedIndex + 1
        pass5 = CInt(Filter_Custody.Checked)
        pass6 = CInt(Filter_Protection.Checked)
        pass7 = CInt(Filter_Violence.Checked)
        pass8 = CInt(Filter_Portrait.Checked)
        pass12 = CInt(Filter_Medical.Checked)
        pass9 = 1
        If Load_No_Pickups.Checked Then pass9 = 3
        If Load_No_Class.Checked Then pass9 = 4
        If Load_All.Checked Then pass9 = 5
        pass10 = CInt(Sort_Department.Checked)
        PassB = ""
        If All_Class.Checked Then PassC = "All Classes" Else PassC = Sign_Class_Name
    End Sub
End Class
