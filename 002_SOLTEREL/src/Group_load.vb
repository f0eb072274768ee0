' Fills the owning Group_To_Group form's Selected_Group list from the criteria checked on
' Group_Selection, then closes itself. When the form is shown, it walks ten checked lists in a
' fixed order. For each checked entry it queries the matching legend view through OpenSV, reads
' the rows back with ViewSV into list_Catch, and passes that list to ListBuild13 with a prefixed
' description, the entry's code and a type number. list_Catch is scratch state reused by every
' entry, and the form must have a Group_To_Group owner.
Imports System.Data.Odbc

Public Class Group_Load
    Private Sub Group_Load_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Group_To_Group disposes the form once ShowDialog returns (Mono's ShowDialog throws on a dialog
        ' disposed while it closes in its own Shown), so each run gets a new instance.
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls and Scale_Mode_Rescale_Set
    ''' runs after, once they exist; keep InitializeComponent between the two.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Group_Load_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' All loading happens in Shown, which fires after the window is first displayed, so the form
    ''' is already visible while the queries run. The DoEvents calls in the row loops let it keep
    ''' repainting.
    ''' </summary>
    Private Sub Group_Load_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            ' Clearing first means the owner's list holds only the blocks built by this run. If
            ' Owner is not a Group_To_Group, CType throws; if Owner is Nothing, the member access
            ' throws. Either way the Catch handles it.
            CType(Me.Owner, Group_To_Group).Selected_Group.Items.Clear()
            Dim y_sec As Single
            Dim p As Integer
            Dim t_code As Integer
            Dim t_type As Integer
            Dim t_desc As String

            ' y_sec marks half a timer unit after loading starts, and the wait loop near the end
            ' reads it.
            y_sec = timer()
            y_sec = y_sec + 0.5

            ' Each checked entry becomes its own block. IndexOf returns the first equal item, so p
            ' is the position whose data and description are read.
            For Each itemChecked In Group_Selection.Status.CheckedItems
                ' list_Catch is cleared for every entry so one entry's people never carry into the
                ' next block.
                list_Catch.Items.Clear()
                p = Group_Selection.Status.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.Status, p)
                ' The type number, 1 to 10, is unique per criterion list and tells ListBuild13
                ' which kind of block it is given.
                t_type = 1
                t_desc = "(Status) " & ListDesc(Group_Selection.Status, p)
                ' Str gives a non-negative number a leading space and Trim drops it, so 12 becomes
                ' "12" in the WHERE clause. Decease = 0 keeps only rows whose Decease field is
                ' zero.
                OpenSV("SELECT * FROM [Qry_legend_status] WHERE [Status_ID]=" & _
                Trim(Str(t_code)) & " And Decease = 0;")
                ' Runs MaxRowSV + 1 times; a MaxRowSV below zero adds no one, and an empty block
                ' is still passed on.
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    ' Each person appears as surname, a space, then name, and carries surname_ID
                    ' and Person_ID as its data.
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ' The parentheses around t_code and t_type pass copies, so even a ByRef parameter
                ' in ListBuild13 cannot change these variables.
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' Same steps as above for individual groups, with type 2.
            For Each itemChecked In Group_Selection.in_group.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.in_group.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.in_group, p)
                t_type = 2
                t_desc = "(Individual Group) " & ListDesc(Group_Selection.in_group, p)
                OpenSV("SELECT * FROM [Qry_legend_group] WHERE [Group_ID]=" & _
                Trim(Str(t_code)) & " AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' Active and potential ministries read the same view; Ministry_type 1 here and 2 below
            ' separate them, giving types 3 and 4.
            For Each itemChecked In Group_Selection.Ministry_active.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.Ministry_active.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.Ministry_active, p)
                t_type = 3
                t_desc = "(Active Ministry) " & ListDesc(Group_Selection.Ministry_active, p)
                OpenSV("SELECT * FROM [Qry_legend_ministry] WHERE [Ministry_ID]=" & Trim(Str(t_code)) & " AND [Ministry_type]=1 AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' Type 4 uses Ministry_type 2 against the same ministry view.
            For Each itemChecked In Group_Selection.ministry_potential.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.ministry_potential.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.ministry_potential, p)
                t_type = 4
                t_desc = "(Potential Ministry) " & ListDesc(Group_Selection.ministry_potential, p)
                OpenSV("SELECT * FROM [Qry_legend_ministry] WHERE [Ministry_ID]=" & Trim(Str(t_code)) & " AND [Ministry_type]=2 AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' Medical entries filter on Medical_ID, with type 5.
            For Each itemChecked In Group_Selection.medical.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.medical.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.medical, p)
                t_type = 5
                t_desc = "(Medical) " & ListDesc(Group_Selection.medical, p)
                OpenSV("SELECT * FROM [Qry_legend_medical] WHERE [Medical_ID]=" & Trim(Str(t_code)) & " AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' Relationship entries filter on Relationship_ID, with type 6.
            For Each itemChecked In Group_Selection.Relationship.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.Relationship.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.Relationship, p)
                t_type = 6
                t_desc = "(Relationship) " & ListDesc(Group_Selection.Relationship, p)
                OpenSV("SELECT * FROM [Qry_legend_relationship] WHERE [Relationship_ID]=" & _
                Trim(Str(t_code)) & " AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' Individual dates filter on in_date_id, with type 7.
            For Each itemChecked In Group_Selection.in_date.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.in_date.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.in_date, p)
                t_type = 7
                t_desc = "(Individual Date) " & ListDesc(Group_Selection.in_date, p)
                OpenSV("SELECT * FROM [Qry_legend_individual_dates] WHERE [in_date_id]=" & _
                Trim(Str(t_code)) & " And Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' Flexi fields filter on flexi_id, with type 8.
            For Each itemChecked In Group_Selection.Flexi.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.Flexi.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.Flexi, p)
                t_type = 8
                t_desc = "(Flexi Field) " & ListDesc(Group_Selection.Flexi, p)
                OpenSV("SELECT * FROM [Qry_legend_flexi] WHERE [flexi_id]=" & _
                Trim(Str(t_code)) & " AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            ' SMS and email lists both filter on list_id but read different views, with types 9
            ' and 10.
            For Each itemChecked In Group_Selection.Sms_list.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.Sms_list.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.Sms_list, p)
                t_type = 9
                t_desc = "(SMS List) " & ListDesc(Group_Selection.Sms_list, p)
                OpenSV("SELECT * FROM [Qry_legend_sms_list] WHERE [list_id]=" & Trim(Str(t_code)) & " AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next

            For Each itemChecked In Group_Selection.Email_List.CheckedItems
                list_Catch.Items.Clear()
                p = Group_Selection.Email_List.Items.IndexOf(itemChecked)
                t_code = ListItemD(Group_Selection.Email_List, p)
                t_type = 10
                t_desc = "(Email List) " & ListDesc(Group_Selection.Email_List, p)
                OpenSV("SELECT * FROM [Qry_legend_email_list] WHERE [list_id]=" & Trim(Str(t_code)) & " AND Decease = 0;")
                For PL = 0 To MaxRowSV
                    Application.DoEvents()
                    list_Catch.Items.Add(New ItemData5(ViewSV("Surname", PL) & " " & ViewSV("Name", PL), ViewSV("surname_ID", PL), ViewSV("Person_ID", PL)))
                Next
                ListBuild13(CType(Me.Owner, Group_To_Group).Selected_Group, t_desc, (t_code), (t_type), list_Catch)
            Next


            ' The owner's list is enabled only when at least one block was added, including empty
            ' ones; with no checked entries at all it is disabled.
            If CType(Me.Owner, Group_To_Group).Selected_Group.Items.Count > 0 Then
                CType(Me.Owner, Group_To_Group).Selected_Group.Enabled = True
            Else
                CType(Me.Owner, Group_To_Group).Selected_Group.Enabled = False
            End If

            ' Waits until timer passes y_sec, so a fast load still leaves the window up briefly.
            ' For example, loading starts at 100.0, y_sec is 100.5, and the loop exits once timer
            ' reads above 100.5. If loading already took longer, the loop is skipped. The second
            ' test ends the wait if timer falls more than 2 below y_sec, such as after a reset to
            ' 0.
            Do While y_sec >= timer() And timer() >= y_sec - 2
                Application.DoEvents()
            Loop
            ' Closing from Shown ends ShowDialog in the owner, which then reads the filled
            ' Selected_Group.
            Me.Close()
        Catch ex As Exception
            ' An exception anywhere stops all later criteria, and the window still closes. Blocks
            ' already added stay in the owner's list.
            Call err("Group relationship loading groups", ex, "", 0)
            Me.Close()
        End Try
    End Sub

End Class
