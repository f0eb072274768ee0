' A student's sign in/out records (pass1 the student id, pass3 1 online or 2 offline, PassA the name):
' date, class, time in and out from Tbl_Sign_Online or Tbl_Sign_Offline. Edit Times changes the times
' of one record through Student_Records_Edit_Time.
Public Class Student_Records
    Dim student_id As Integer
    Dim table As String
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Student_Records_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        student_id = pass1
        If pass3 = 1 Then table = "Tbl_Sign_Online" Else table = "Tbl_Sign_Offline"
        Details_Label.Text = PassA & " Sign In / Out Records"
        Records.Columns(0).HeaderText = "Date"
        Records.Columns(1).HeaderText = "Class"
        Records.Columns(2).HeaderText = "Signed In"
        Records.Columns(3).HeaderText = "Signed Out"
        Records.Columns(4).Visible = False
        Load_Records()
    End Sub

    Sub Load_Records()
        Records.Rows.Clear()
        OpenSV2("Qry_Sign_Class_load")
        OpenSV("SELECT * FROM [" & table & "] Where [Student_ID]=" & student_id & " ORDER BY [Sign_Date_ID] DESC;")
        For i = 0 To MaxRowSV
            Dim class_rows = LRow2("Class_id=" & Val(ViewSV("Class_Id", i)))
            Dim class_name As String = ""
            If class_rows.Length > 0 Then class_name = class_rows(0)("Class_G").ToString
            Records.Rows.Add(Sign_Date_Text(ViewSV("Sign_Date_ID", i)), class_name, Time_Text(ViewSV("Sign_In", i)), Time_Text(ViewSV("Sign_Out", i)), ViewSV("Dummy_Key", i))
        Next
    End Sub

    Function Sign_Date_Text(date_id As Object) As String
        OpenSV3("SELECT * FROM [tbl_Sign_Date] Where [Sign_date_Id]=" & Val(date_id) & ";")
        If MaxRowSV3 = -1 Then Return CStr(date_id)
        Return CDate(ViewSV3("Sign_Date", 0)).ToShortDateString
    End Function

    Function Time_Text(t As Object) As String
        If IsDate(t) AndAlso CDate(t).Year > 1900 Then Return CDate(t).ToString("h:mm tt")
        Return ""
    End Function

    Private Sub btn_Edit_Click(sender As Object, e As EventArgs) Handles btn_Edit.Click
        If Records.CurrentRow Is Nothing Then Exit Sub
        Dim row = Records.CurrentRow
        PassA = row.Cells(2).Value : PassB = row.Cells(3).Value : PassC = "" : PassD = ""
        Student_Records_Edit_Time.ShowDialog()
        If pass1 <> -1 Then pass1 = student_id : Exit Sub
        pass1 = student_id
        OpenSE("SELECT * FROM [" & table & "] Where [Dummy_Key]=" & row.Cells(4).Value & ";")
        If MaxRowSE = -1 Then Exit Sub
        Dim day As Date = Today
        If IsDate(row.Cells(0).Value) Then day = CDate(row.Cells(0).Value)
        If Len(PassA) > 0 Then EditSE("Sign_In", 0, day.Add(CDate(PassA).TimeOfDay)) Else EditSE("Sign_In", 0, DBNull.Value)
        If Len(PassB) > 0 Then EditSE("Sign_Out", 0, day.Add(CDate(PassB).TimeOfDay)) Else EditSE("Sign_Out", 0, DBNull.Value)
        SaveSE()
        Load_Records()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
