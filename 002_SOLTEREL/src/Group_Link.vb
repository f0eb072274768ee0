''' <summary>
''' Lists which groups in the owning Group_To_Group's Selected_Group list contain one chosen person.
''' Load takes that person from whichever of three owner lists has a selection and stores the
''' ListItemD2 value in person_id; when more than one has a selection, the later check wins. Shown
''' then scans each group's member collection for that value. The form must be shown with a
''' Group_To_Group owner, otherwise the casts fail and err is reported.
''' </summary>
Public Class Group_Link
    ''' <summary>
    ''' This stays 0 when none of the three owner lists has a selection, and Shown then matches
    ''' members against 0.
    ''' </summary>
    Dim person_id As Integer
    Private Sub Group_Link_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Group_Link_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim label As String = ""
            If CType(Owner, Group_To_Group).both_groups.SelectedIndex > -1 Then
                label = ListDesc(CType(Owner, Group_To_Group).both_groups, -1)
                person_id = ListItemD2(CType(Owner, Group_To_Group).both_groups, 2, CType(Owner, Group_To_Group).both_groups.SelectedIndex)
            End If
            If CType(Owner, Group_To_Group).All_members_Selected.SelectedIndex > -1 Then
                label = ListDesc(CType(Owner, Group_To_Group).All_members_Selected, -1)
                person_id = ListItemD2(CType(Owner, Group_To_Group).All_members_Selected, 2, CType(Owner, Group_To_Group).All_members_Selected.SelectedIndex)
            End If
            ' This list is checked last, so a selection here overrides both earlier lists for the
            ' label and for person_id.
            If CType(Owner, Group_To_Group).All_members_Relationship.SelectedIndex > -1 Then
                label = ListDesc(CType(Owner, Group_To_Group).All_members_Relationship, -1)
                person_id = ListItemD2(CType(Owner, Group_To_Group).All_members_Relationship, 2, CType(Owner, Group_To_Group).All_members_Relationship.SelectedIndex)
            End If
            Label1.Text = "Of the groups selected " & label & " is a part of the following groups"
        Catch ex As Exception
            err("Group link load", ex, "", 0)
        End Try
    End Sub

    Private Sub Group_Link_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            Dim people As Object
            For i = 0 To CType(Owner, Group_To_Group).Selected_Group.Items.Count - 1
                ' ListItemD13 with argument 3 returns an object whose Items are compared against
                ' person_id. It is used late-bound, so Items and count are resolved at run time.
                people = ListItemD13(CType(Owner, Group_To_Group).Selected_Group, 3, i)
                For s = 0 To people.Items.count - 1
                    If ListItemD2(people, 2, s) = person_id Then
                        ' A group is added once per matching member, so a person listed twice in a
                        ' group shows that group twice.
                        Groups_a_part_off.Items.Add(ListDesc(CType(Owner, Group_To_Group).Selected_Group, i))
                    End If
                Next
            Next
            CursorFree()
        Catch ex As Exception
            err("Group link", ex, "", 0)
        End Try
    End Sub
    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Groups_a_part_off_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Groups_a_part_off.SelectedIndexChanged

    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
End Class
