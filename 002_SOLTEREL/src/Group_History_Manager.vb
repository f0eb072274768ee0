''' <summary>
''' The Group History area of the main menu (Program_area_change 20): lists the groups, and opens
''' Group_History for the chosen one (pass1 its group id, PassA its name), where the dates people
''' entered and left it are seen and edited. Closing returns to the main menu.
''' </summary>
Public Class Group_History_Manager
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Group_History_Manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Setup_Window_Size(Me)
            Call Setup_Caption(Me)
            Call LoadHelp(Me)
            Change_To_Arial_10_Font(Group_List)
            OpenSV("SELECT * FROM qry_group_list ORDER BY group1;")
            For i = 0 To MaxRowSV
                ListBuild(Group_List, ViewSV("group1", i), ViewSV("group_id", i))
            Next
        Catch ex As Exception
            err("Group History Manager Load", ex, "", 0)
        End Try
    End Sub

    Private Sub Btn_History_Click(sender As Object, e As EventArgs) Handles Btn_History.Click
        If Group_List.SelectedIndex = -1 Then
            MsgBox("To view the group history please select a group first", vbInformation, Pc)
            Exit Sub
        End If
        pass1 = ListItemD(Group_List, -1)
        PassA = ListDesc(Group_List, -1)
        Group_History.ShowDialog()
        Call Top_Window(Me)
    End Sub

    Private Sub Group_List_DoubleClick(sender As Object, e As EventArgs) Handles Group_List.DoubleClick
        Btn_History.PerformClick()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Group_History_Manager_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Private Sub Group_History_Manager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Return_To_Main_Menu(Me)
    End Sub
End Class
