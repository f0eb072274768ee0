''' <summary>
''' Setup of the roll, finance and weekly statistics projects. Area picks the projects listed (tbl_roll_project,
''' tbl_finance_project, tbl_weekly_project, as Roll, Finance, Weekly and the Dashboard list them); New, Rename and
''' Delete change the list and save it at once (Save_Data_Normal_listbox_Single_file, new projects under ids of
''' get_unique_id 15, 16 and 17). A roll project's attendance codes: the names of the seven events (Service1 to
''' Service7) and the four absences (Absent1 to Absent4), kept in the project's Tbl_roll_setup row, with each name's
''' display position (Location1 to Location11) in its Tag, which Roll_display_Order sets. A weekly project's groups
''' (tbl_weekly_group, new ids of 18): giving (group_type 1) and attendance (2), the two grids of Weekly. Opened from
''' the main menu with the area locked (lock_Area(5)); closing saves a change and frees the area.
''' </summary>
Public Class Roll_Weekly_Finance_Setup
    Inherits System.Windows.Forms.Form

    Friend WithEvents Area As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents Project As New ListBox
    Friend WithEvents Project_Name As New TextBox
    Friend WithEvents btn_New As New Button With {.Text = "&New"}
    Friend WithEvents btn_Rename As New Button With {.Text = "Re&name"}
    Friend WithEvents btn_Delete As New Button With {.Text = "&Delete"}
    Private ReadOnly Roll_Panel As New Panel With {.Bounds = New Rectangle(270, 0, 400, 430)}
    Private ReadOnly Weekly_Panel As New Panel With {.Bounds = New Rectangle(270, 0, 400, 430)}
    Friend WithEvents Service1 As New TextBox
    Friend WithEvents Service2 As New TextBox
    Friend WithEvents Service3 As New TextBox
    Friend WithEvents Service4 As New TextBox
    Friend WithEvents Service5 As New TextBox
    Friend WithEvents Service6 As New TextBox
    Friend WithEvents Service7 As New TextBox
    Friend WithEvents Absent1 As New TextBox
    Friend WithEvents Absent2 As New TextBox
    Friend WithEvents Absent3 As New TextBox
    Friend WithEvents Absent4 As New TextBox
    Friend WithEvents btn_Order As New Button With {.Text = "Display &Order", .Width = 120}
    Friend WithEvents Groups As New ListBox
    Friend WithEvents Group_Name As New TextBox
    Friend WithEvents Group_Type As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents btn_Group_Add As New Button With {.Text = "&Add"}
    Friend WithEvents btn_Group_Rename As New Button With {.Text = "Rena&me"}
    Friend WithEvents btn_Group_Delete As New Button With {.Text = "Remo&ve"}
    Friend WithEvents btn_Close As New Button With {.Text = "&Close", .Width = 90}

    Private Columns() As String = {"service1", "service2", "service3", "service4", "service5", "service6", "service7", "absent1", "absent2", "absent3", "absent4"}
    ''' <summary>Per area (Area's index): the list query, its name and id columns, the table and its get_unique_id number.</summary>
    Private ReadOnly Areas As String()() = {New String() {"Qry_roll_load_project", "Roll_project", "Roll_project_id", "tbl_roll_project", "15"},
                                            New String() {"Qry_finance_load_project", "finance_project", "finance_project_id", "tbl_finance_project", "16"},
                                            New String() {"Qry_weekly_load_project", "Weekly_project", "Weekly_project_id", "tbl_weekly_project", "17"}}
    Private Project_Id As Integer = -1
    Private loading As Integer
    Private Changed As Integer

    Private ReadOnly Property Boxes As TextBox()
        Get
            Return {Service1, Service2, Service3, Service4, Service5, Service6, Service7, Absent1, Absent2, Absent3, Absent4}
        End Get
    End Property

    Public Sub New()
        Text = "Roll - Finance - Weekly Statistics Setup"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(680, 470)
        Controls.Add(New Label With {.Text = "Area", .Location = New Point(12, 15), .AutoSize = True})
        Area.SetBounds(70, 12, 190, 22)
        Controls.Add(New Label With {.Text = "Projects", .Location = New Point(12, 50), .AutoSize = True})
        Project.SetBounds(12, 70, 248, 270)
        Controls.Add(New Label With {.Text = "Project name", .Location = New Point(12, 347), .AutoSize = True})
        Project_Name.SetBounds(12, 365, 248, 22)
        btn_New.SetBounds(12, 395, 78, 25)
        btn_Rename.SetBounds(97, 395, 78, 25)
        btn_Delete.SetBounds(182, 395, 78, 25)
        For i As Integer = 0 To 10
            Roll_Panel.Controls.Add(New Label With {.Text = If(i < 7, "Event " & (i + 1), "Absence " & (i - 6)), .Location = New Point(12, 73 + i * 28), .AutoSize = True})
            Boxes(i).SetBounds(140, 70 + i * 28, 250, 22)
            Roll_Panel.Controls.Add(Boxes(i))
        Next
        btn_Order.Location = New Point(140, 395)
        Roll_Panel.Controls.Add(btn_Order)
        Weekly_Panel.Controls.Add(New Label With {.Text = "Groups (giving and attendance)", .Location = New Point(12, 50), .AutoSize = True})
        Groups.SetBounds(12, 70, 378, 270)
        Weekly_Panel.Controls.Add(New Label With {.Text = "Group name and kind", .Location = New Point(12, 347), .AutoSize = True})
        Group_Name.SetBounds(12, 365, 248, 22)
        Group_Type.SetBounds(268, 365, 122, 22)
        btn_Group_Add.SetBounds(12, 395, 78, 25)
        btn_Group_Rename.SetBounds(97, 395, 78, 25)
        btn_Group_Delete.SetBounds(182, 395, 78, 25)
        Weekly_Panel.Controls.AddRange({Groups, Group_Name, Group_Type, btn_Group_Add, btn_Group_Rename, btn_Group_Delete})
        btn_Close.Location = New Point(578, 437)
        Controls.AddRange({Area, Project, Project_Name, btn_New, btn_Rename, btn_Delete, Roll_Panel, Weekly_Panel, btn_Close})
    End Sub

    Private Sub Roll_Weekly_Finance_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Group_Type.Items.AddRange({"Giving", "Attendance"})
        Group_Type.SelectedIndex = 0
        Area.Items.AddRange({"Roll", "Finance", "Weekly Statistics"})
        Area.SelectedIndex = 0
    End Sub

    ''' <summary>Saves the roll project shown, then lists the chosen area's projects with the panel of its settings.</summary>
    Private Sub Area_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Area.SelectedIndexChanged
        Save_Setup()
        Project_Id = -1
        Roll_Panel.Visible = Area.SelectedIndex = 0
        Weekly_Panel.Visible = Area.SelectedIndex = 2
        Load_Projects(0)
    End Sub

    ''' <summary>Lists the area's projects and shows the one at pos (the last when pos is past the end).</summary>
    Private Sub Load_Projects(pos As Integer)
        Dim columns() As String = Areas(Area.SelectedIndex)
        loading = -1
        Project.Items.Clear()
        OpenSV(columns(0))
        For item As Integer = 0 To MaxRowSV
            ListBuild(Project, ViewSV(columns(1), item), ViewSV(columns(2), item))
        Next
        Project.SelectedIndex = Math.Min(pos, Project.Items.Count - 1)
        loading = 0
        Show_Project()
    End Sub

    Private Sub Enabled_Boxes(enable As Boolean)
        For Each b As TextBox In Boxes
            b.Enabled = enable
        Next
        btn_Order.Enabled = enable
    End Sub

    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        If loading = 0 Then Show_Project()
    End Sub

    ''' <summary>Saves the roll project shown, then shows the chosen project's name and its event names or groups.</summary>
    Private Sub Show_Project()
        Save_Setup()
        Dim chosen As Boolean = Project.SelectedIndex > -1
        Project_Id = If(chosen, CInt(ListItemD(Project, Project.SelectedIndex)), -1)
        Project_Name.Text = If(chosen, Project.SelectedItem.ToString, "")
        btn_Rename.Enabled = chosen
        btn_Delete.Enabled = chosen
        Weekly_Panel.Enabled = chosen
        If Area.SelectedIndex = 2 Then Load_Groups()
        If Area.SelectedIndex <> 0 Then Exit Sub
        loading = -1
        OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & Project_Id & ";")
        For i As Integer = 0 To 10
            Boxes(i).Text = If(MaxRowSV > -1, CStr(ViewSV(Columns(i), 0) & ""), "")
            Boxes(i).Tag = If(MaxRowSV > -1, CInt(Val(ViewSV("Location" & (i + 1), 0) & "")), 0)
        Next
        Enabled_Boxes(chosen)
        loading = 0
        Changed = 0
    End Sub

    Private Sub btn_New_Click(sender As Object, e As EventArgs) Handles btn_New.Click
        If Len(Trim(Project_Name.Text)) = 0 OrElse Saving_Refused() Then Exit Sub
        Project.Items.Add(New ItemData(Trim(Project_Name.Text), 0))
        Save_Projects(Project.Items.Count - 1)
    End Sub

    Private Sub btn_Rename_Click(sender As Object, e As EventArgs) Handles btn_Rename.Click
        Dim pos As Integer = Project.SelectedIndex
        If pos < 0 OrElse Len(Trim(Project_Name.Text)) = 0 OrElse Saving_Refused() Then Exit Sub
        Save_Setup()
        loading = -1
        Project.Items(pos) = New ItemData(Trim(Project_Name.Text), ListItemD(Project, pos))
        Save_Projects(pos)
    End Sub

    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Dim pos As Integer = Project.SelectedIndex
        If pos < 0 OrElse Saving_Refused() Then Exit Sub
        Changed = 0
        loading = -1
        Project.Items.RemoveAt(pos)
        Save_Projects(Math.Max(pos - 1, 0))
    End Sub

    ''' <summary>
    ''' Writes the list into the area's table (a row whose project left the list is deleted, a new project gets a new
    ''' id, each its place in Position1; the finance setup's lines go to the cloud), then lists it again at pos.
    ''' </summary>
    Private Sub Save_Projects(pos As Integer)
        Dim columns() As String = Areas(Area.SelectedIndex)
        Save_Data_Normal_listbox_Single_file(Project, columns(3), columns(2), columns(1), "Position1", CInt(columns(4)), If(Cloud_Active = -1 AndAlso Area.SelectedIndex = 1, 1, -1))
        Inform_Cloud_Aware_Has_changed()
        Load_Projects(pos)
    End Sub

    ''' <summary>The weekly project's groups, giving before attendance as Weekly shows them: kind and name, the id and kind kept.</summary>
    Private Sub Load_Groups()
        Groups.Items.Clear()
        OpenSV("qry_weekly_load")
        For kind As Integer = 1 To 2
            For r As Integer = 0 To MaxRowSV
                If Val(ViewSV("weekly_project_id", r) & "") = Project_Id AndAlso Val(ViewSV("group_type", r) & "") = kind Then
                    Groups.Items.Add(New ItemData2(Group_Type.Items(kind - 1) & ": " & ViewSV("group1", r), ViewSV("group_id", r), kind, ViewSV("group1", r) & ""))
                End If
            Next
        Next
        Group_Name.Text = ""
    End Sub

    Private Sub Groups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Groups.SelectedIndexChanged
        If Groups.SelectedIndex < 0 Then Exit Sub
        Group_Name.Text = CType(Groups.SelectedItem, ItemData2).Value3
        Group_Type.SelectedIndex = CType(Groups.SelectedItem, ItemData2).Value2 - 1
    End Sub

    Private Sub btn_Group_Add_Click(sender As Object, e As EventArgs) Handles btn_Group_Add.Click
        Save_Group(0, False)
    End Sub

    Private Sub btn_Group_Rename_Click(sender As Object, e As EventArgs) Handles btn_Group_Rename.Click
        If Groups.SelectedIndex > -1 Then Save_Group(CType(Groups.SelectedItem, ItemData2).Value1, False)
    End Sub

    Private Sub btn_Group_Delete_Click(sender As Object, e As EventArgs) Handles btn_Group_Delete.Click
        If Groups.SelectedIndex > -1 Then Save_Group(CType(Groups.SelectedItem, ItemData2).Value1, True)
    End Sub

    ''' <summary>
    ''' Gives the group of id (a new group of the project shown when id is 0) the name and kind entered, or deletes it;
    ''' then lists the groups again.
    ''' </summary>
    Private Sub Save_Group(id As Integer, delete As Boolean)
        If Project_Id < 0 OrElse (Not delete AndAlso Len(Trim(Group_Name.Text)) = 0) OrElse Saving_Refused() Then Exit Sub
        If id = 0 AndAlso get_unique_id(id, 18) <> True Then Exit Sub
        OpenSE("tbl_weekly_group")
        Dim row As Integer = -1
        For r As Integer = 0 To MaxRowSE
            If Val(ViewSE("group_id", r) & "") = id Then row = r
        Next
        If delete Then
            If row > -1 Then DeleteRowSE(row)
        ElseIf row > -1 Then
            EditSE("group1", row, Trim(Group_Name.Text))
            EditSE("group_type", row, Group_Type.SelectedIndex + 1)
        Else
            AddRowSE()
            RowDataSE("group_id", id)
            RowDataSE("weekly_project_id", Project_Id)
            RowDataSE("group1", Trim(Group_Name.Text))
            RowDataSE("group_type", Group_Type.SelectedIndex + 1)
            UpdateRowSE()
        End If
        SaveSE()
        Inform_Cloud_Aware_Has_changed()
        Load_Groups()
    End Sub

    ''' <summary>Once the evaluation is used up (evaluation True) nothing is saved, as in the other setup windows.</summary>
    Private Function Saving_Refused() As Boolean
        If evaluation <> True Then Return False
        MsgBox("Unable to Save new information while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
        Return True
    End Function

    Private Sub Box_TextChanged(sender As Object, e As EventArgs) Handles Service1.TextChanged, Service2.TextChanged, Service3.TextChanged, Service4.TextChanged,
            Service5.TextChanged, Service6.TextChanged, Service7.TextChanged, Absent1.TextChanged, Absent2.TextChanged, Absent3.TextChanged, Absent4.TextChanged
        If loading = 0 Then Changed = -1
    End Sub

    ''' <summary>Roll_display_Order renumbers the Tags and sets pass1 to -1 when it changed the order.</summary>
    Private Sub btn_Order_Click(sender As Object, e As EventArgs) Handles btn_Order.Click
        pass1 = 0
        Dim order As New Roll_display_Order
        order.ShowDialog(Me)
        If pass1 = -1 Then Changed = -1
    End Sub

    ''' <summary>Writes the names and positions into the roll project's setup row, adding the row if it has none.</summary>
    Private Sub Save_Setup()
        If Changed <> -1 OrElse Project_Id < 0 Then Exit Sub
        Changed = 0
        If Saving_Refused() Then Exit Sub
        For Each box As TextBox In Boxes ' a name with no display position takes the next, where Roll_display_Order lists it
            If Len(Trim(box.Text)) > 0 AndAlso Val(box.Tag & "") = 0 Then box.Tag = Boxes.Max(Function(b) CInt(Val(b.Tag & ""))) + 1
        Next
        OpenSE("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & Project_Id & ";")
        If MaxRowSE < 0 Then
            AddRowSE()
            RowDataSE("roll_project_id", Project_Id)
            For i As Integer = 0 To 10
                RowDataSE(Columns(i), Trim(Boxes(i).Text))
                RowDataSE("Location" & (i + 1), Val(Boxes(i).Tag & ""))
            Next
            UpdateRowSE()
        Else
            For i As Integer = 0 To 10
                EditSE(Columns(i), 0, Trim(Boxes(i).Text))
                EditSE("Location" & (i + 1), 0, Val(Boxes(i).Tag & ""))
            Next
        End If
        SaveSE()
        Inform_Cloud_Aware_Has_changed()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Close()
    End Sub

    Private Sub Roll_Weekly_Finance_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            Save_Setup()
        Catch ex As Exception
            err("Roll Setup Save", ex)
        End Try
        If Network = -1 Then unlock_area(5)
        Me.Dispose()
    End Sub
End Class
