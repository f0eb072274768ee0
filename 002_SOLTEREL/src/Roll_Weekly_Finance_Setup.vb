''' <summary>
''' Setup of a roll project's attendance codes: the names of the seven events (Service1 to Service7) and the
''' four absences (Absent1 to Absent4), kept in the project's Tbl_roll_setup row, with each name's display
''' position (Location1 to Location11) in its Tag, which Roll_display_Order sets. Opened from the main menu
''' with the area locked (lock_Area(5)); closing saves a change and frees the area.
''' </summary>
Public Class Roll_Weekly_Finance_Setup
    Inherits System.Windows.Forms.Form

    Friend WithEvents Project As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 260}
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
    Friend WithEvents btn_Close As New Button With {.Text = "&Close", .Width = 90}

    Private Columns() As String = {"service1", "service2", "service3", "service4", "service5", "service6", "service7", "absent1", "absent2", "absent3", "absent4"}
    Private Project_Id As Integer = -1
    Private loading As Integer
    Private Changed As Integer

    Private ReadOnly Property Boxes As TextBox()
        Get
            Return {Service1, Service2, Service3, Service4, Service5, Service6, Service7, Absent1, Absent2, Absent3, Absent4}
        End Get
    End Property

    Public Sub New()
        Text = "Roll Setup"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(420, 440)
        Controls.Add(New Label With {.Text = "Roll project", .Location = New Point(12, 15), .AutoSize = True})
        Project.Location = New Point(140, 12)
        Controls.Add(Project)
        For i As Integer = 0 To 10
            Controls.Add(New Label With {.Text = If(i < 7, "Event " & (i + 1), "Absence " & (i - 6)), .Location = New Point(12, 50 + i * 30), .AutoSize = True})
            Boxes(i).SetBounds(140, 47 + i * 30, 260, 22)
            Controls.Add(Boxes(i))
        Next
        btn_Order.Location = New Point(12, 400)
        btn_Close.Location = New Point(310, 400)
        Controls.AddRange({btn_Order, btn_Close})
    End Sub

    Private Sub Roll_Weekly_Finance_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loading = -1
        Project.Items.Clear()
        OpenSV("Qry_roll_load_project")
        For item As Integer = 0 To MaxRowSV
            ComboBuild(Project, ViewSV("roll_project", item), ViewSV("roll_project_id", item))
        Next
        loading = 0
        If Project.Items.Count > 0 Then Project.SelectedIndex = 0 Else Enabled_Boxes(False)
    End Sub

    Private Sub Enabled_Boxes(enable As Boolean)
        For Each b As TextBox In Boxes
            b.Enabled = enable
        Next
        btn_Order.Enabled = enable
    End Sub

    ''' <summary>Saves the project shown, then shows the chosen one.</summary>
    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        If loading = -1 OrElse Project.SelectedIndex < 0 Then Exit Sub
        Save_Setup()
        Project_Id = CInt(ComboItemD(Project, Project.SelectedIndex))
        loading = -1
        OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & Project_Id & ";")
        For i As Integer = 0 To 10
            Boxes(i).Text = If(MaxRowSV > -1, CStr(ViewSV(Columns(i), 0) & ""), "")
            Boxes(i).Tag = If(MaxRowSV > -1, CInt(Val(ViewSV("Location" & (i + 1), 0) & "")), 0)
        Next
        Enabled_Boxes(True)
        loading = 0
        Changed = 0
    End Sub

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

    ''' <summary>Writes the names and positions into the project's setup row, adding the row if it has none.</summary>
    Private Sub Save_Setup()
        If Changed <> -1 OrElse Project_Id < 0 Then Exit Sub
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
        Changed = 0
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
