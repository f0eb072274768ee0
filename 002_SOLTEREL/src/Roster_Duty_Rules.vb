''' <summary>
''' The rules between the duties of a roster: people on the chosen duty also do the ticked duties
''' of Do_List (tbl_roster_duty_do) and never the ticked duties of Dont_List
''' (tbl_roster_duty_dont_do). A rule binds both duties, so it is kept as a row each way. The
''' cloud gets roster update lines 26 (do) and 27 (don't do): other duty, chosen duty, 1 set / 0 cleared.
''' </summary>
Public Class Roster_Duty_Rules
    Dim loading As Boolean

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roster_Duty_Rules_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Roster_Duty_Rules_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OpenSV("Qry_roster_load_project")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("roster_project", i), ViewSV("roster_project_id", i))
        Next
        If Project.Items.Count > 0 Then Project.SelectedIndex = 0
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Duty.Items.Clear()
        OpenSV("SELECT * FROM [qry_roster_duty_load] WHERE [roster_project_id]=" & ComboItemD(Project, -1) & ";")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Duty, Duty_Fix(ViewSV("duty", i)), ViewSV("duty_id", i))
        Next
        If Duty.Items.Count > 0 Then Duty.SelectedIndex = 0 Else Show_Rules()
    End Sub

    Private Sub Duty_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Duty.SelectedIndexChanged
        Show_Rules()
    End Sub

    Private Sub Show_Rules()
        loading = True
        Do_List.Items.Clear()
        Dont_List.Items.Clear()
        If Duty.SelectedIndex > -1 Then
            Dim this_duty As Integer = ComboItemD(Duty, -1)
            OpenSV2("SELECT * FROM [tbl_roster_duty_do] WHERE [duty_id]=" & this_duty & ";")
            OpenSV3("SELECT * FROM [tbl_roster_duty_dont_do] WHERE [duty_id]=" & this_duty & ";")
            For i As Integer = 0 To Duty.Items.Count - 1
                Dim other As Integer = ComboItemD(Duty, i)
                If other = this_duty Then Continue For
                ListBuild(Do_List, Duty.Items(i).ToString, other)
                Do_List.SetItemChecked(Do_List.Items.Count - 1, LRow2("duty_do=" & other).length > 0)
                ListBuild(Dont_List, Duty.Items(i).ToString, other)
                Dont_List.SetItemChecked(Dont_List.Items.Count - 1, LRow3("duty_dont_do=" & other).length > 0)
            Next
        End If
        loading = False
    End Sub

    ''' <summary>Sets (or clears) the rule between the two duties in table, one row each way.</summary>
    Private Sub Set_Rule(table As String, column As String, this_duty As Integer, other As Integer, on_off As Boolean)
        For Each pair As Integer() In {New Integer() {this_duty, other}, New Integer() {other, this_duty}}
            OpenSE("SELECT * FROM [" & table & "] WHERE [duty_id]=" & pair(0) & " AND [" & column & "]= " & pair(1) & ";")
            If on_off And MaxRowSE = -1 Then
                AddRowSE()
                RowDataSE(column, pair(1))
                RowDataSE("duty_id", pair(0))
                UpdateRowSE()
            ElseIf Not on_off Then
                DeleteAllRowsSE()
            End If
            SaveSE()
        Next
        If Cloud_Active = -1 Then Create_Cloud_Roster_Record_Update(If(table = "tbl_roster_duty_do", "26", "27") & "☺" & other & "☺" & this_duty & "☺" & If(on_off, 1, 0))
    End Sub

    Private Sub Do_List_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Do_List.ItemCheck
        If Not loading Then Set_Rule("tbl_roster_duty_do", "duty_do", ComboItemD(Duty, -1), ListItemD(Do_List, e.Index), e.NewValue = CheckState.Checked)
    End Sub

    Private Sub Dont_List_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Dont_List.ItemCheck
        If Not loading Then Set_Rule("tbl_roster_duty_dont_do", "duty_dont_do", ComboItemD(Duty, -1), ListItemD(Dont_List, e.Index), e.NewValue = CheckState.Checked)
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Close()
    End Sub
End Class
