' Finds a student by their bar code (the student id followed by "S", as D_Sign_Bar_Student reads it)
' and opens their properties, online or visiting.
Public Class Barcode_Quick_Find
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_Find_Click(sender As Object, e As EventArgs) Handles btn_Find.Click
        Dim code As String = UCase(Trim(Bar_Entry.Text))
        Dim s As Integer = InStr(code, "S")
        If s < 2 OrElse Not IsNumeric(Mid(code, 1, s - 1)) Then
            MsgBox("Not a Pastoral Care student bar code", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim student_id As Integer = CInt(Val(Mid(code, 1, s - 1)))
        Bar_Entry.Text = ""
        OpenSV("SELECT * FROM [Tbl_Sign_Student_Online] Where [Student_id]=" & student_id & ";")
        If MaxRowSV > -1 Then
            Dim person_id As Integer = ViewSV("person_id", 0)
            If Obtain_Student_Online_Name(person_id) = 0 Then Exit Sub
            pass1 = person_id
            pass3 = 0
            Property_Student_OnLine.ShowDialog()
            Exit Sub
        End If
        If Obtain_Student_Offline_Name(student_id) = 0 Then Exit Sub
        pass1 = student_id
        pass2 = 0
        pass3 = 0
        Property_Student_OffLine.ShowDialog()
    End Sub

    Private Sub Bar_Entry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Bar_Entry.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then btn_Find.PerformClick()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
