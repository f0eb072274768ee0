''' <summary>
''' A setup form for roster contact options, with a checklist named Order that holds four contact
''' types. Load sizes the form and moves it relative to its starting position. It then fills and
''' checks the list, but only while loaded is still 0, because Shown sets loaded to -1. Closing with
''' Btn_Close stores the Enabled_Contact choice in Roster_Contact_Active as -1 or 0, and disposing
''' the form sets Roster_Team_Active to 0.
''' </summary>
Public Class Pre_Flight_Roster_Contact_Setup
    Private loaded As Integer

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs
        ' after it, so keep all three calls in this order.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Pre_Flight_Roster_Contact_Setup_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Roster_Team_Active = 0
    End Sub

    Private Sub Pre_Flight_Roster_Contact_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Pre_Flight_Roster_Contact_Setup_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus

    End Sub

    Private Sub Pre_Flight_Roster_Contact_Setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Public Sub Pre_Flight_Roster_Contact_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' When Roster_Contact_Dont_Setup is -1, Load skips both the resizing and the list
        ' building.
        If Roster_Contact_Dont_Setup = -1 Then
            Exit Sub
        End If

        Try
            Width = 570 + 34
            Height = 277 + 42
            ' The form is 604 by 319, so a Left of 500 becomes 500 - 302 + 50 = 248.
            Left = CInt(Left - Width / 2 + 50)
            Top = CInt(Top - Height / 2 + 20)
        Catch ex As Exception

        End Try

        ' This guard stops a later Load from adding the four entries again.
        If loaded = -1 Then
            Exit Sub
        End If

        ' Btn_Reset builds the same list, so change both places together.
        ListBuild(Order, "Personal Mobile", 0)
        ListBuild(Order, "Family Mobile", 1)
        ListBuild(Order, "Family Phone", 2)
        ListBuild(Order, "Business Phone", 3)
        Order.SelectedIndex = 0
        For i = 0 To Order.Items.Count - 1
            Order.SetItemChecked(i, True)
        Next

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        If Enabled_Contact.Checked Then
            ' The flag uses -1 for enabled, which is the value of True in Visual Basic.
            Roster_Contact_Active = -1
        Else
            Roster_Contact_Active = 0
        End If

        Height = 10
        Width = 10
        Close()

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        If Move_Up(Order) = True Then

        End If
    End Sub

    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        If Move_Down(Order) = True Then

        End If
    End Sub

    Private Sub Enabled_Contact_CheckedChanged(sender As Object, e As EventArgs) Handles Enabled_Contact.CheckedChanged
        ' Both option groups follow the checkbox, so unchecking it disables them.
        If Enabled_Contact.Checked Then
            manual_group.Enabled = True
            GroupBox1.Enabled = True
        Else
            manual_group.Enabled = False
            GroupBox1.Enabled = False
        End If
    End Sub

    Public Sub Pre_Flight_Roster_Contact_Setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub Btn_Reset_Click(sender As Object, e As EventArgs) Handles Btn_Reset.Click

        Enabled_Contact.Checked = False
        Hidden_Contact.Checked = False
        Position_Beside.Checked = True
        no_Contact.Checked = False
        ' Clearing the list first stops the rebuild from duplicating the entries.
        Order.Items.Clear()
        ListBuild(Order, "Personal Mobile", 0)
        ListBuild(Order, "Family Mobile", 1)
        ListBuild(Order, "Family Phone", 2)
        ListBuild(Order, "Business Phone", 3)
        For i = 0 To Order.Items.Count - 1
            Order.SetItemChecked(i, True)
        Next

    End Sub
End Class
