''' <summary>
''' Dialog owned by a Group_To_Group form that asks which members to report on: both groups, the
''' selected group or the relationship group. On load it copies the owner's labels and enabled
''' states into its own options. It returns the choice through the shared pass1 value: 1, 2 or 3 on
''' OK, and 0 on Cancel.
''' </summary>
Public Class Group_Report
    Private Sub Group_Report_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Group_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Owner must be a Group_To_Group before Load runs; otherwise DirectCast throws.
        G_selected.Text = DirectCast(Owner, Group_To_Group).All_label.Text
        G_relationship.Text = DirectCast(Owner, Group_To_Group).relationship_label.Text
        ' Len returns 0 for both an empty label and Nothing, so either case shows the placeholder.
        If Len(G_relationship.Text) = 0 Then
            G_relationship.Text = "(Relationship group yet to be chosen)"
        End If
        If Not DirectCast(Owner, Group_To_Group).both_groups.Enabled Then
            G_both.Enabled = False
        End If
        If Not DirectCast(Owner, Group_To_Group).All_members_Selected.Enabled Then
            G_selected.Enabled = False
        End If
        If Not DirectCast(Owner, Group_To_Group).All_members_Relationship.Enabled Then
            G_relationship.Enabled = False
        End If
        ' Checks the first enabled option in the order both, selected, relationship; if all three
        ' are disabled, none is checked.
        If G_both.Enabled Then
            'default:
            G_both.Checked = True
        Else
            If G_selected.Enabled Then
                G_selected.Checked = True
            Else
                If G_relationship.Enabled Then
                    G_relationship.Checked = True
                End If
            End If
        End If
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Btn_OK_Click(sender As Object, e As EventArgs) Handles Btn_OK.Click
        ' If nothing is checked, pass1 keeps whatever value it held before.
        If G_both.Checked Then pass1 = 1
        If G_selected.Checked Then pass1 = 2
        If G_relationship.Checked Then pass1 = 3
        Me.Close()
    End Sub
End Class
