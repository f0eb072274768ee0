''' <summary>
''' Filters of the reserved assets report (1009), written as PreFlight_Library_Loan_Filters writes
''' them for the loan report: library_filter (the WHERE and ORDER BY of qry_library_reserve_report)
''' and library_catagory_filter, which Library_Reserves_Report reads, and pass2 the stage that
''' report keeps: 1 every reserve, 2 those not yet contacted and not on loan, 3 those not on loan.
''' Cancel sets pass1 = -1.
''' </summary>
Public Class PreFlight_Library_Reserves_Filters
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub PreFlight_Library_Reserves_Filters_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub PreFlight_Library_Reserves_Filters_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Assets.Items.Count > 0 Then Return
        OpenSV("SELECT * FROM [qry_library_resource_load] WHERE [library_id]=" & library_id & ";")
        For l As Integer = 0 To MaxRowSV
            ListBuild(Assets, ViewSV("resource", l), ViewSV("resource_id", l))
        Next
        OpenSV("SELECT * FROM [qry_library_catagory_load] WHERE [library_id]=" & library_id & ";")
        For l As Integer = 0 To MaxRowSV
            ListBuild(Category, ViewSV("catagory", l), ViewSV("catagory_id", l))
        Next
    End Sub

    ''' <summary>"(col=a OR col=b)" for the ticked items of a list, or "" when none is ticked.</summary>
    Private Shared Function Ticked(list As CheckedListBox, col As String) As String
        Dim parts As New List(Of String)
        For x As Integer = 0 To list.Items.Count - 1
            If list.GetItemChecked(x) Then parts.Add("[" & col & "]=" & ListItemD(list, x))
        Next
        Return If(parts.Count = 0, "", "(" & String.Join(" OR ", parts) & ")")
    End Function

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Dim parts As New List(Of String) From {"([library_id]=" & library_id & ")"}
        If Ticked(Assets, "resource_id") <> "" Then parts.Add(Ticked(Assets, "resource_id"))
        library_catagory_filter = Ticked(Category, "catagory_id")
        If Reserved_Date.Checked Then
            Dim start_date As String = Reserved_From.Value, end_date As String = Reserved_To.Value
            Fix_actual_Dates(start_date, end_date)
            parts.Add("([on_hold_date] >=#" & start_date & " 00:00:00# AND [on_hold_date] <= #" & end_date & " 23:59:59#)")
        End If
        library_filter = " WHERE " & String.Join(" AND ", parts)
        If O_ID.Checked Then library_filter &= " ORDER BY [asset_id]"
        If O_Title.Checked Then library_filter &= " ORDER BY [Title]"
        If O_Reserved.Checked Then library_filter &= " ORDER BY [on_hold_date]"
        If O_Person.Checked Then library_filter &= " ORDER BY [surname],[name]"
        pass2 = If(Not_Contacted.Checked, 2, If(Not_On_Loan.Checked, 3, 1))
        pass1 = 0
        Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Reserved_Date_CheckedChanged(sender As Object, e As EventArgs) Handles Reserved_Date.CheckedChanged
        Reserved_From.Enabled = Reserved_Date.Checked
        Reserved_To.Enabled = Reserved_Date.Checked
    End Sub
End Class
