' Makes a person of the church database a teacher (their tbl_Sign_Teacher row, through
' Save_Data_Teacher_person) and opens their teacher properties; pass2 -1 tells the caller a teacher
' was added.
Public Class Property_Teacher_Add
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

    Private Sub Property_Teacher_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_People(People)
    End Sub

    Private Sub btn_Create_Click(sender As Object, e As EventArgs) Handles btn_Create.Click
        If People.SelectedIndex = -1 Then
            MsgBox("Please select the person who is to become a teacher", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Dim person_id As Integer = ListItemD(People, -1)
        Dim teacher_id As Integer
        Save_Data_Teacher_person(person_id, teacher_id, New TextBox, New ComboBox, New CheckBox With {.Checked = True}, New TextBox, New ComboBox, New CheckBox With {.Checked = True}, New TextBox)
        OpenSV("SELECT * FROM [tbl_Sign_Teacher] Where [person_id]=" & person_id & ";")
        If MaxRowSV = -1 Then Exit Sub
        CRM_Teacher_Properties_Change = -1
        pass1 = person_id
        pass3 = ViewSV("Teacher_Id", 0)
        PassA = Find_Person_Name_Online(person_id)
        OpenSV("SELECT * FROM [Qry_Registry_Connect_People] Where [Person_ID]=" & person_id & ";")
        pass2 = ViewSV("Surname_ID", 0)
        Property_Teacher_Edit.ShowDialog()
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
