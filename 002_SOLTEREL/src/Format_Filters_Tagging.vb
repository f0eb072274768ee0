''' <summary>
''' Lets the user pick people to tag for filtering listings, by choosing a family category or family
''' group in Group_Filter and checking entries in the Available_Members checklist. Load fills the
''' combo with six fixed categories and, when Secure_Test(60) returns 0, with family groups. It then
''' selects the first entry, which runs load_people to fill the checklist. When tag_fam is on, a
''' check spreads to every row that shares the selected row's family key. Closing reports through
''' Format_Filter_Tagging_Active whether anything is checked, and Format_tagging_on stays -1 from
''' Load until the form is disposed.
''' </summary>
Public Class Format_Filters_Tagging
    ''' <summary>
    ''' Flags here use -1 for set and 0 for clear; loaded is set on each activation and makes Load
    ''' skip its setup once it is -1.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' While -1, Group_Filter_SelectedIndexChanged ignores changes, so filling the combo does not
    ''' query people for each added item.
    ''' </summary>
    Dim loading As Integer
    ''' <summary>
    ''' Guards Available_Members_ItemCheck against re-entry, since its own SetItemChecked calls
    ''' raise ItemCheck again.
    ''' </summary>
    Dim in_process As Integer

    Private Sub Format_Filters_Tagging_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        loaded = -1
    End Sub

    Private Sub Format_Filters_Tagging_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Format_tagging_on = 0
    End Sub

    Public Sub New()

        ' The scaling mode is set before the designer builds the controls and the rescale is
        ' applied after them, so this order must be kept.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub


    Private Sub Format_Filters_Tagging_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub Format_Filters_Tagging_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strSQL As String
        Try
            Common_Scaling.Change_To_Arial_10_Font(Available_Members)

            If loaded = -1 Then
                Exit Sub
            End If

            Format_tagging_on = -1
            loading = -1
            ' The six fixed entries carry data values 0 to 5, which load_people maps to query
            ' conditions; family groups must come after them because load_people tells them apart
            ' by index 6 and up.
            ComboBuild(Group_Filter, "Active Families", 0) ' 0
            ComboBuild(Group_Filter, "All Families", 1) ' 1
            ComboBuild(Group_Filter, "Privacy Request by Family", 2) ' 2
            ComboBuild(Group_Filter, "Active & Privacy Requested", 3) ' 3
            ComboBuild(Group_Filter, "Prospect Families", 4) ' 4
            ComboBuild(Group_Filter, "Archive Families", 5) ' 5

            ' Silences the security message while Secure_Test(60) runs; when it does not return 0
            ' the group entries are simply left out.
            suppress_security_message = -1
            If Secure_Test(60) = 0 Then
                strSQL = "Qry_family_group_list"
                OpenSV(strSQL)
                For i = 0 To MaxRowSV
                    ComboBuild(Group_Filter, ViewSV("Group1", i), ViewSV("family_group_id", i))
                Next
            End If
            suppress_security_message = 0
            ' loading is cleared before index 0 is selected, so the resulting SelectedIndexChanged
            ' runs load_people for Active Families.
            loading = 0
            Group_Filter.SelectedIndex = 0
        Catch ex As Exception
            strSQL = ""
            ' The flags are reset here too, so later combo changes still reach load_people after a
            ' failed load.
            suppress_security_message = 0
            loading = 0
            err("Filters Tagging Load", ex, strSQL, 0)
        End Try

    End Sub
    Private Sub load_people()
        Dim strSQL As String
        Dim id As Long
        Dim bytformtype, i As Integer
        Dim tagged As Object
        Dim person_name As String
        Dim ID1 As Integer
        Dim ID2 As Integer
        Dim [Type] As Integer
        Try
            strSQL = ""
            Available_Members.Items.Clear()
            ' Indexes below 6 are the fixed categories and tagged holds their data value; for
            ' example, 3 gives rows with condition 0 or 1, while 1 uses the unfiltered
            ' all-families query.
            If Group_Filter.SelectedIndex < 6 Then
                tagged = ComboItemD(Group_Filter, -1)
                If tagged = 0 Then
                    strSQL = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 0;"
                ElseIf tagged = 1 Then
                    strSQL = "SELECT * FROM [Qry_Group_Edit_Load_All];"
                ElseIf tagged = 2 Then
                    strSQL = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 1;"
                ElseIf tagged = 3 Then
                    strSQL = "SELECT * FROM [Qry_Group_Edit_Load] WHERE ([condition] = 1 or [condition] = 0);"
                ElseIf tagged = 4 Then
                    strSQL = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 2;"
                ElseIf tagged = 5 Then
                    strSQL = "SELECT * FROM [Qry_Group_Edit_Load] WHERE [condition] = 3;"
                End If
            Else
                ' Group entries hold family_group_id as data, and the query filters on that
                ' number.
                id = ComboItemD(Group_Filter, -1)
                If bytformtype = 11 Or bytformtype = 12 Then
                    strSQL = "SELECT * FROM [Qry_Legend_family] WHERE [family_group_ID]=" & Trim(Str(id)) & ";"
                Else
                    strSQL = "SELECT * FROM [Qry_group_edit_load_family_group] WHERE [family_group_ID]=" & Trim(Str(id)) & ";"
                End If
            End If
            OpenSV(strSQL)
            If MaxRowSV > -1 Then
                For i = 0 To MaxRowSV
                    ' Each row shows the surname, then the name, so Surname Smith and Name Ann
                    ' display as "Smith Ann"; Person_ID, Surname_ID and -7 are stored alongside.
                    person_name = ViewSV("Surname", i) & " " & ViewSV("Name", i)
                    ID1 = ViewSV("Person_ID", i)
                    ID2 = ViewSV("Surname_ID", i)
                    [Type] = -7
                    ListBuild2(Available_Members, person_name, CObj(ID1), CObj(ID2), CObj([Type]))
                Next
            End If
        Catch ex As Exception
            person_name = ""
            err("Tagging Filters Load", ex, person_name, 0)
        End Try
    End Sub

    Private Sub Group_Filter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Group_Filter.SelectedIndexChanged
        If loading = -1 Then Exit Sub
        load_people()
    End Sub

    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles Btn_close.Click
        ' Any checked row marks the tagging filter active; with none checked it is cleared.
        If Available_Members.CheckedItems.Count > 0 Then
            Format_Filter_Tagging_Active = -1
        Else
            Format_Filter_Tagging_Active = 0
        End If
        ' Closing the dialog leaves the form undisposed, so the checked people stay available for later filtering of
        ' listings.
        Me.Close()
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        ' Each SetItemChecked raises Available_Members_ItemCheck, which with tag_fam on and a row
        ' selected also sets that row's family to the same value.
        For i As Integer = 0 To Available_Members.Items.Count - 1
            Available_Members.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For i As Integer = 0 To Available_Members.Items.Count - 1
            Available_Members.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub Available_Members_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Available_Members.ItemCheck
        Dim i As Integer
        Dim Surname_ID As Integer
        If in_process = -1 Then Exit Sub
        ' Without a selected row nothing is spread, and the clicked item alone takes e.NewValue.
        If Available_Members.SelectedIndex <= -1 Then Exit Sub
        If tag_fam.Checked Then
            ' Set before the loops so the nested ItemCheck events from SetItemChecked return at
            ' once instead of recursing.
            in_process = -1
            ' The family key comes from the selected row, not e.Index; for example, if three rows
            ' share key 7 and one is selected, checking it checks all three.
            Surname_ID = ListItemD2(Available_Members, 2, Available_Members.SelectedIndex)
            If e.NewValue = CheckState.Checked Then
                For i = 0 To Available_Members.Items.Count - 1
                    If ListItemD2(Available_Members, 2, i) = Surname_ID Then
                        Available_Members.SetItemChecked(i, True)
                    End If
                Next
            Else
                For i = 0 To Available_Members.Items.Count - 1
                    If ListItemD2(Available_Members, 2, i) = Surname_ID Then
                        Available_Members.SetItemChecked(i, False)
                    End If
                Next
            End If
        End If
        in_process = 0
    End Sub

    Private Sub Available_Members_MouseCaptureChanged(sender As Object, e As EventArgs) Handles Available_Members.MouseCaptureChanged
    End Sub

    Private Sub Available_Members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Members.SelectedIndexChanged
    End Sub

    Private Sub Available_Members_SelectedValueChanged(sender As Object, e As EventArgs) Handles Available_Members.SelectedValueChanged
    End Sub
End Class
