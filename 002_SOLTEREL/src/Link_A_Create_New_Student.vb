' Creates a student: a person of the church database gets a Tbl_Sign_Student_Online row (id from
' get_unique_id 88, as Link_B does) and their properties open; a visiting student is made in
' Property_Student_OffLine. CRM_Student_Class_Change -1 tells the callers to reload their lists.
Public Class Link_A_Create_New_Student
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    ' The church database's people, surname first, each with their person id.
    Sub Load_People(People As ListBox)
        People.Items.Clear()
        OpenSV("SELECT * FROM [Qry_Registry_Connect_People] ORDER BY [Surname], [Name];")
        For i = 0 To MaxRowSV
            ListBuild(People, ViewSV("Surname", i) & " " & ViewSV("Name", i), ViewSV("Person_ID", i))
        Next
    End Sub

    Private Sub Link_A_Create_New_Student_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_People(People)
    End Sub

    Private Sub Opt_Online_CheckedChanged(sender As Object, e As EventArgs) Handles Opt_Online.CheckedChanged
        People.Enabled = Opt_Online.Checked
    End Sub

    Private Sub btn_Create_Click(sender As Object, e As EventArgs) Handles btn_Create.Click
        If Opt_Visitor.Checked Then
            New_Visiting_Student = -1
            New_Offline_Student_Id = -1
            pass3 = 0
            Property_Student_OffLine.ShowDialog()
            If New_Offline_Student_Id > -1 Then CRM_Student_Class_Change = -1
            Me.Close()
            Exit Sub
        End If
        If People.SelectedIndex = -1 Then
            MsgBox("Please select the person who is to become a student", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim person_id As Integer = ListItemD(People, -1)
        Dim student_id As Integer
        OpenSE("SELECT * FROM [tbl_Sign_Student_Online] Where [person_id]=" & person_id & ";")
        If MaxRowSE > -1 Then
            MsgBox(ListDesc(People, -1) & " is already a student", MsgBoxStyle.Information, Pc)
        ElseIf get_unique_id(student_id, 88) = -1 Then
            AddRowSE()
            RowDataSE("person_id", person_id)
            RowDataSE("Student_id", student_id)
            UpdateRowSE()
            SaveSE()
            CRM_Student_Class_Change = -1
        End If
        If Obtain_Student_Online_Name(person_id) = 0 Then Exit Sub
        pass1 = person_id
        pass3 = 0
        Property_Student_OnLine.ShowDialog()
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
