' The teachers of a student's class (pass1 the class id, PassA the class name, PassB and PassC the
' student's given name and surname); Properties opens the chosen teacher's Property_Teacher_Edit.
Public Class Manage_Teacher_In_Class
    Dim class_id As Integer
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Manage_Teacher_In_Class_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        class_id = pass1
        Details_Label.Text = "Teachers of " & PassB & " " & PassC & "'s class '" & PassA & "'"
        Teacher.Items.Clear()
        OpenSV("SELECT * FROM [Qry_Sign_Teacher_Load_With_Class] Where [Class_Id]=" & class_id & ";")
        For i = 0 To MaxRowSV
            ListBuild(Teacher, ViewSV("Name", i) & " " & ViewSV("Surname", i), ViewSV("Teacher_Id", i))
        Next
    End Sub

    Private Sub Btn_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Properties.Click, Teacher.DoubleClick
        If Teacher.SelectedIndex = -1 Then
            MsgBox("Please select a teacher first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        OpenSV("SELECT * FROM [tbl_Sign_Teacher] Where [Teacher_Id]=" & ListItemD(Teacher, -1) & ";")
        If MaxRowSV = -1 Then Exit Sub
        pass1 = ViewSV("person_id", 0)
        pass2 = ViewSV("surname_id", 0)
        pass3 = ViewSV("Teacher_Id", 0)
        PassA = ListDesc(Teacher, -1)
        Property_Teacher_Edit.ShowDialog()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
