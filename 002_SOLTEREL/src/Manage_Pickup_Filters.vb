' Chooses which pickup people are listed: pass2 0 to 7 (the filters of fix_Filter_Label), pass28 0 when
' loaded and -1 when cancelled; a cancel hands back the filter that was set before.
Public Class Manage_Pickup_Filters
    Dim Filter_Before As Integer
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Function Filters() As RadioButton()
        Return {Filter_0, Filter_1, Filter_2, Filter_3, Filter_4, Filter_5, Filter_6, Filter_7}
    End Function

    Private Sub Manage_Pickup_Filters_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Filter_Before = Array.FindIndex(Filters(), Function(r) r.Checked)
    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        pass2 = Array.FindIndex(Filters(), Function(r) r.Checked)
        pass28 = 0
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Filters()(Filter_Before).Checked = True
        pass2 = Filter_Before
        pass28 = -1
        Me.Close()
    End Sub
End Class
