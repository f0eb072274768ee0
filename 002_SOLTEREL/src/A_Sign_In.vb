' The sign in / sign out window of the Classroom Manager. Load asks Sign_In_Out_Load_Settings for the
' date record and classes and fills the grid through Sign_In_Out_Load_Now; Sign In / Out opens
' B_Sign_Control, which writes the times and pickup people into this grid and enables Save; Save
' writes the changed rows to Tbl_Sign_Online (mode 1) or Tbl_Sign_Offline for that date record.
' Grid columns: 0 name, 1 alerts, 2 time in, 3 time out, 4 portrait, 5 student id, 6 person id,
' 7 mode, 8 to 10 alerts, 11 surname, 12 given, 13 signed in now (3 marks the scan divider row),
' 14 class id, 15 class, 16 dropped off by, 17 picked up by, 18 to 20 signed out / pickup changed,
' 21 to 24 when.
Public Class A_Sign_In
    Dim Sign_Date_Id As Integer
    Dim Sign_Date As Date
    Dim Image_Display As Integer
    Dim Image_Size As Integer
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub A_Sign_In_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Load_Students() = False Then Me.Close()
    End Sub

    Function Load_Students() As Boolean
        If ToolStripButton_Save.Enabled AndAlso MsgBox("Save the changes first?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then Save_Records()
        pass1 = 0
        Sign_In_Out_Load_Settings.ShowDialog()
        If pass1 = -1 Then Return False
        Sign_Date_Id = pass2
        Image_Display = pass3
        Image_Size = pass4
        OpenSV("SELECT * FROM [Tbl_Sign_Date] WHERE [Sign_date_id]=" & Sign_Date_Id & ";")
        If MaxRowSV > -1 Then Sign_Date = CDate(ViewSV("Sign_Date", 0)).Date Else Sign_Date = Today
        Date_Label.Text = "Sign In / Out for " & Sign_Date.ToLongDateString
        Sign_In_Out_Load_Now.ShowDialog(Me)
        ToolStripButton_Save.Enabled = False
        Return True
    End Function

    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Load.Click
        Load_Students()
    End Sub

    Private Sub ToolStripButton_Sign_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Sign.Click
        pass3 = Image_Display
        pass4 = Image_Size
        pass5 = Sign_Date_Id
        B_Sign_Control.ShowDialog(Me)
    End Sub

    Private Sub ToolStripButton_Save_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Save.Click
        Save_Records()
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub A_Sign_In_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ToolStripButton_Save.Enabled AndAlso MsgBox("Save the sign in / out changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then Save_Records()
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    ' The flag cells hold True only once B_Sign_Control has changed the row.
    Function Flagged(v As Object) As Boolean
        Return TypeOf v Is Boolean AndAlso CBool(v)
    End Function

    Function Time_On_Day(t As Object) As Object
        If IsDate(t) Then Return Sign_Date.Add(CDate(t).TimeOfDay)
        Return DBNull.Value
    End Function

    Sub Save_Records()
        CursorBusy()
        For Each row As DataGridViewRow In Students.Rows
            If Not (Flagged(row.Cells(13).Value) Or Flagged(row.Cells(18).Value) Or Flagged(row.Cells(19).Value) Or Flagged(row.Cells(20).Value)) Then Continue For
            Dim table As String = "Tbl_Sign_Offline"
            If Val(row.Cells(7).Value) = 1 Then table = "Tbl_Sign_Online"
            Dim values As New Dictionary(Of String, Object) From {
                {"Sign_In", Time_On_Day(row.Cells(2).Value)}, {"Sign_Out", Time_On_Day(row.Cells(3).Value)},
                {"Pickup_In", row.Cells(16).Value & ""}, {"Pickup_Out", row.Cells(17).Value & ""}}
            OpenSE("SELECT * FROM [" & table & "] Where [Sign_Date_Id]=" & Sign_Date_Id & " AND [Student_id]=" & Val(row.Cells(5).Value) & " AND [Class_id]=" & Val(row.Cells(14).Value) & ";")
            If MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE("Sign_Date_Id", Sign_Date_Id)
                RowDataSE("Student_id", Val(row.Cells(5).Value))
                RowDataSE("Class_id", Val(row.Cells(14).Value))
                For Each v In values
                    RowDataSE(v.Key, v.Value)
                Next
                UpdateRowSE()
            Else
                For Each v In values
                    EditSE(v.Key, 0, v.Value)
                Next
            End If
            SaveSE()
            For Each c In {13, 18, 19, 20}
                row.Cells(c).Value = 0
            Next
        Next
        ToolStripButton_Save.Enabled = False
        CursorFree()
    End Sub
End Class
