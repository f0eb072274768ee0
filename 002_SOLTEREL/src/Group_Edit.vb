Imports System.IO

''' <summary>
''' Edits who is in the group Group_List_id of the kind Group_choice_ID (the 13 kinds of
''' load_group_people) and saves the list through the save routines of Group_Edit_Module. Sets
''' pass1 to -1 after a save so the caller reloads its list.
''' </summary>
Public Class Group_Edit

    ' Per kind, as numbered in load_Group_list: the table holding the members, its group id
    ' column, and for the kinds that carry a value per member its value and tag columns.
    Private ReadOnly tables() As String = {"tbl_status", "tbl_group", "tbl_ministry", "tbl_ministry", "tbl_medical", "tbl_relationship", "tbl_occupation", "tbl_individual_date", "tbl_flexi", "tbl_list_groups", "tbl_list_groups", "tbl_family_group", "tbl_family_date"}
    Private ReadOnly keys() As String = {"Status_ID", "Group_ID", "Ministry_ID", "Ministry_ID", "Medical_ID", "Relationship_ID", "Occupation_id", "In_Date_id", "Flexi_id", "List_id", "List_id", "family_group_ID", "Family_Date_id"}
    Private ReadOnly values() As String = {"", "", "", "", "Medical_Notes", "", "", "In_Date", "Flexi_Field", "", "", "", "Family_date"}
    Private ReadOnly tags() As String = {"", "", "", "", "", "", "", "In_Date_Tagged", "Flexi_tagged", "", "", "", "Family_Date_tagged"}

    Private kind As Integer
    Private names As New Dictionary(Of Integer, String)
    Private removed(1000) As Integer
    Private removed_count As Integer

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Group_Edit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Function Families() As Boolean
        Return kind = 11 Or kind = 12
    End Function

    Private Sub Group_Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            kind = Group_choice_ID
            Group_Name.Text = Group_List_Description
            Item_Value.Visible = values(kind) <> ""
            btn_set.Visible = Item_Value.Visible
            ' People (or families) to choose from: the living ones; names of all for the members.
            If Families() Then
                OpenSV("SELECT [Surname_ID], [Surname] FROM [tbl_surname]")
                For r As Integer = 0 To MaxRowSV
                    names(ViewSV("Surname_ID", r)) = ViewSV("Surname", r) & " Family"
                    People.Items.Add(New ItemData(names(ViewSV("Surname_ID", r)), ViewSV("Surname_ID", r)))
                Next
            Else
                Dim surnames As New Dictionary(Of Integer, String)
                OpenSV("SELECT [Surname_ID], [Surname] FROM [tbl_surname]")
                For r As Integer = 0 To MaxRowSV
                    surnames(ViewSV("Surname_ID", r)) = ViewSV("Surname", r)
                Next
                OpenSV("tbl_people")
                For r As Integer = 0 To MaxRowSV
                    Dim sn As String = ""
                    surnames.TryGetValue(Val(ViewSV("Surname_ID", r)), sn)
                    names(ViewSV("Person_ID", r)) = sn & " " & ViewSV("Name", r)
                    If Val(ViewSV("Decease", r)) = 0 Then People.Items.Add(New ItemData(names(ViewSV("Person_ID", r)), ViewSV("Person_ID", r)))
                Next
            End If
            ' The members, deceased ones too, as the save deletes every row not in the list.
            Dim sql As String = "SELECT * FROM [" & tables(kind) & "] WHERE [" & keys(kind) & "]=?"
            If kind = 2 Or kind = 3 Then sql &= " AND [Ministry_Type]=?"
            Dim rows As New DataTable
            Dim cmd As New OleDb.OleDbCommand(sql, adoconnection)
            cmd.Parameters.AddWithValue("?", Group_List_id)
            If kind = 2 Or kind = 3 Then cmd.Parameters.AddWithValue("?", kind - 1)
            If Wifi_Active = True Then Open_Family_Database()
            Using da As New OleDb.OleDbDataAdapter(cmd)
                da.Fill(rows)
            End Using
            If Wifi_Active = True Then Close_Family_Database()
            For Each row As DataRow In rows.Rows
                Dim id As Integer = Val(row(If(Families(), "Surname_ID", "Person_ID")).ToString)
                Dim nm As String = ""
                If Not names.TryGetValue(id, nm) Then nm = CStr(id)
                If values(kind) <> "" Then
                    Members.Items.Add(New ItemData2(nm, id, 0, row(values(kind)).ToString), tags(kind) <> "" AndAlso Val(row(tags(kind)).ToString) = -1)
                ElseIf kind = 5 Then
                    Members.Items.Add(New ItemData6(nm, id, 0, Val(row("Relationship_Key_id").ToString)))
                Else
                    Members.Items.Add(New ItemData5(nm, id, 0))
                End If
            Next
        Catch ex As Exception
            err("Group Edit load", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Value1 of a member item, whichever item type the kind uses.
    ''' </summary>
    Private Function Member_Id(i As Integer) As Integer
        Dim it As Object = Members.Items(i)
        Return it.Value1
    End Function

    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click
        For Each p As ItemData In People.SelectedItems
            Dim present As Boolean = False
            For i As Integer = 0 To Members.Items.Count - 1
                If Member_Id(i) = p.Value1 Then present = True
            Next
            If present Then Continue For
            ' Value2 = -1 marks a new member for the save routines.
            If values(kind) <> "" Then
                Members.Items.Add(New ItemData2(p.ToString, p.Value1, -1, Trim(Item_Value.Text)), False)
            ElseIf kind = 5 Then
                Members.Items.Add(New ItemData6(p.ToString, p.Value1, -1, 0))
            Else
                Members.Items.Add(New ItemData5(p.ToString, p.Value1, -1))
            End If
        Next
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        Dim i As Integer = Members.SelectedIndex
        If i = -1 Then Exit Sub
        ' A group keeps the history of the people taken out of it.
        If kind = 1 AndAlso CType(Members.Items(i), ItemData5).Value2 <> -1 AndAlso removed_count < 1000 Then
            removed(removed_count) = Member_Id(i)
            removed_count += 1
        End If
        Members.Items.RemoveAt(i)
    End Sub

    Private Sub Members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Members.SelectedIndexChanged
        If values(kind) <> "" AndAlso Members.SelectedIndex > -1 Then Item_Value.Text = CType(Members.SelectedItem, ItemData2).Value3
    End Sub

    Private Sub btn_set_Click(sender As Object, e As EventArgs) Handles btn_set.Click
        checkedListReplaceItemData(Members, Trim(Item_Value.Text))
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Close()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim Cloud_Writer As StreamWriter = Nothing
        Dim Cloud_File As String = ""
        Try
            CursorBusy()
            If Cloud_Active = -1 Then
                Cloud_File = Cloud_In_Groups_Details.Cloud_File_Group_Change_Update()
                Cloud_Writer = New StreamWriter(Cloud_File, True)
            End If
            ' The save routines delete every row of the table they open that is not in the list,
            ' so they are handed only this group's rows.
            Dim table As String = "SELECT * FROM [" & tables(kind) & "] WHERE [" & keys(kind) & "]=" & Trim(Str(Group_List_id))
            Dim g As Integer = Group_List_id
            Dim item As String = If(Families(), "Surname_ID", "Person_ID")
            Select Case kind
                Case 1 : ListSaveGroup(Members, table & ";", keys(kind), g, item, removed, 0, Cloud_Writer)
                Case 2, 3 : ListSave2(Members, table & " AND [Ministry_Type]=" & (kind - 1) & ";", keys(kind), g, item, kind - 1, 0, Cloud_Writer)
                Case 4 : ListSaveMedical(Members, table & ";", keys(kind), g, item, -1, Cloud_Writer)
                Case 5 : ListSaveRelationship(Members, table & ";", g, 6, Cloud_Writer)
                Case 7 : ListSaveIndividual(Members, table & ";", keys(kind), g, item, 0, Cloud_Writer)
                Case 8 : ListSaveflexi(Members, table & ";", keys(kind), g, item, 24, Cloud_Writer)
                Case 12 : ListSaveFamilyDate(Members, table & ";", keys(kind), g, item, 0, Cloud_Writer)
                Case Else : ListSave(Members, table & ";", keys(kind), g, item, 0, Cloud_Writer)
            End Select
            If Cloud_Writer IsNot Nothing Then
                Cloud_Writer.Close()
                If New FileInfo(Cloud_File).Length = 0 Then File.Delete(Cloud_File)
            End If
            pass1 = -1
            CursorFree()
            Close()
        Catch ex As Exception
            CursorFree()
            err("Group Edit save", ex, "", 0)
        End Try
    End Sub

End Class
