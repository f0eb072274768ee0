''' <summary>
''' A read-only window that lists the members of a group. The shared values are set before it opens.
''' PassA becomes part of the title, pass1 drives how the group list is built, and pass2 selects
''' whose people are loaded. Each change of the selected member refreshes address2 through
''' load_address.
''' </summary>
Public Class Editor_Members
    Private Sub Editor_Members_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Editor_Members_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Text = PassA & " Members"
            ListBuild(Group_List, "test", pass1)
            ' If ListBuild adds no items, setting index 0 throws, and the Catch below reports it,
            ' so the member list stays unloaded.
            Group_List.SelectedIndex = 0
            Dim tmp = pass2
            Dim tmp1 = -1
            load_group_people(Group_Total, address2, tmp, Members_list, Group_List, btn_group_edit, tmp1)
            If Members_list.Items.Count > 0 Then
                ' Selecting the first member raises SelectedIndexChanged, which fills address2
                ' straight away.
                Members_list.SelectedIndex = 0
            End If
        Catch ex As Exception
            err("Editor Members load", ex, "", 0)

        End Try

    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Members_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Members_list.SelectedIndexChanged
        ' pass2 values 11 and 12 load addresses with mode 1. Every other value uses mode 2.
        If pass2 = 12 Or pass2 = 11 Then load_address(Members_list, address2, 1) Else load_address(Members_list, address2, 2)
    End Sub

    Private Sub Editor_Members_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    End Sub
End Class
