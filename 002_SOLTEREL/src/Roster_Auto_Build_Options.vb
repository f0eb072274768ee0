''' <summary>
''' Dialog of auto-build roster options whose close button condenses them into the shared value
''' pass1. pass1 becomes 0 only when every listed checkbox is ticked and view_back is on "Not at
''' all"; otherwise it becomes -1. Setup runs only on the first Load, and the Shown handler sets the
''' flag that makes later loads just centre the form. view_back's selection decides whether
''' people_priority can be used.
''' </summary>
Public Class Roster_Auto_Build_Options
    Dim loaded As Integer
    Private Sub Roster_Auto_Build_Options_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()
        Scale_Mode_Auto_Set(Me) 'SETUP SCALING MODE
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me) 'RESCALE RESPONSIVELY
    End Sub
    Public Sub Roster_Auto_Build_Options_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If loaded = True Then
            Me.StartPosition = FormStartPosition.CenterScreen
            Exit Sub
        Else
            ' On the first load the form is placed at ten times its own width from the left.
            Me.Left = Me.Width * 10
        End If

        Call LoadHelp(Me)


        ' Index 0 is "Not at all", so indexes 1–20 match the numbers added after it.
        view_back.Items.Add("Not at all")
        For rd As Integer = 1 To 20
            view_back.Items.Add(rd)
        Next

        ' Selecting index 0 here raises SelectedIndexChanged, which starts people_priority off
        ' disabled.
        view_back.SelectedIndex = 0

    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        ' n starts at 0, so each failed check below only needs to set -1. For example, all boxes
        ' ticked with "Not at all" gives 0, but choosing 3 in view_back gives -1.
        Dim n As Integer

        If rule_do.Checked = False Then
            n = -1
        End If
        If rule_dont.Checked = False Then
            n = -1
        End If
        If duty_frequency.Checked = False Then
            n = -1
        End If
        If auto_analsysis.Checked = False Then
            n = -1
        End If
        If ass_pos.Checked = False Then
            n = -1
        End If
        If ass_not.Checked = False Then
            n = -1
        End If
        If enable_prority.Checked = False Then
            n = -1
        End If
        If enable_max_in.Checked = False Then
            n = -1
        End If
        If enable_team_prority.Checked = False Then
            n = -1
        End If
        If enable_team_max_in.Checked = False Then
            n = -1
        End If
        If Find1.Checked = False Then
            n = -1
        End If
        If view_back.SelectedIndex > 0 Then
            n = -1
        End If
        If people_priority.Checked = False Then
            n = -1
        End If

        pass1 = n

        Me.Close()

    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles duty_frequency.CheckedChanged

    End Sub

    Public Sub Roster_Auto_Build_Options_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = True
    End Sub

    Private Sub view_back_SelectedIndexChanged(sender As Object, e As EventArgs) Handles view_back.SelectedIndexChanged
        ' "Not at all" disables people_priority, while any number from 1 to 20 enables it.
        If view_back.SelectedIndex = 0 Then
            people_priority.Enabled = False
            Exit Sub
        End If

        people_priority.Enabled = True
    End Sub
End Class
