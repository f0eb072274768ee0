''' <summary>
''' The visitation requests assigned to one team member: pass1 their person id, PassA their name
''' (PassB, PassC surname and given name). A request can be completed (Pastoral_Visitation_complete,
''' as the request form does it) or deleted (with its cloud line). On closing pass1 is -1 when
''' anything changed and pass2 -1 when requests were deleted.
''' </summary>
Public Class Pastoral_Visitation_View_Visits
    Dim member_id As Integer
    Dim member_name As String
    Dim changed As Boolean
    Dim deleted As Boolean

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pastoral_Visitation_View_Visits_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        pass1 = If(changed, -1, 0)
        pass2 = If(deleted, -1, 0)
        Me.Dispose()
    End Sub

    Private Sub Pastoral_Visitation_View_Visits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        member_id = pass1
        member_name = PassA
        Member_Label.Text = "Visits assigned to " & Replace(member_name, "&", "&&")
        Change_To_Arial_10_Font(Requests)
        Load_Requests()
    End Sub

    Private Sub Load_Requests()
        Requests.Rows.Clear()
        OpenSV("SELECT * FROM [tbl_Visitation_Request] WHERE [person_id]=" & member_id & " ORDER BY [Request_Date];")
        For i As Integer = 0 To MaxRowSV
            Requests.Rows.Add(ViewSV("Dummy_Key", i), ViewSV("surname_id", i), ViewSV("Cloud_ID", i), ViewSV("surname", i) & " " & ViewSV("name", i),
                              Date_Short_Time(ViewSV("Request_Date", i)), ViewSV("Requested_by", i), ViewSV("Pre_notes", i))
        Next
        btn_Complete.Enabled = Requests.Rows.Count > 0
        btn_Delete.Enabled = Requests.Rows.Count > 0
    End Sub

    Private Sub btn_Complete_Click(sender As Object, e As EventArgs) Handles btn_Complete.Click, Requests.DoubleClick
        If Requests.CurrentRow Is Nothing Then Exit Sub
        pass1 = Requests.CurrentRow.Cells(0).Value
        pass2 = Requests.CurrentRow.Cells(1).Value
        pass3 = member_id
        PassA = Requests.CurrentRow.Cells(3).Value & ""
        Pastoral_Visitation_complete.ShowDialog()
        If pass2 = 22 Then changed = True : Load_Requests()
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        If Requests.CurrentRow Is Nothing Then Exit Sub
        Dim family As String = Requests.CurrentRow.Cells(3).Value & ""
        If MsgBox("Please confirm that you wish to delete the visitation request for " & family, vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        OpenSE("SELECT * FROM [tbl_Visitation_Request] WHERE [Dummy_Key]=" & CInt(Requests.CurrentRow.Cells(0).Value) & ";")
        DeleteAllRowsSE()
        SaveSE()
        If Cloud_Active = -1 Then Create_Cloud_Visitation_Delete_Date(Val(Requests.CurrentRow.Cells(2).Value & ""), family)
        changed = True
        deleted = True
        Load_Requests()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Close()
    End Sub
End Class
