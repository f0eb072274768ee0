Imports SOLTEREL
Imports FilePath = System.IO.Path

''' <summary>
''' Group_Edit, the window the main menu's and Group_Display's group edit buttons open: it shows the
''' members of the group chosen (Group_choice_ID, Group_List_id) and saves the edited list through
''' Group_Edit_Module's save routines, on a copy of the master family database.
''' </summary>
Public Class Group_Edit_Tests

    Private Function Database() As OleDb.OleDbConnection
        Dim file As String = FilePath.Combine(FilePath.GetTempPath(), "group-edit-" & Guid.NewGuid().ToString("N") & ".Pas")
        IO.File.Copy(FilePath.Combine(Areas_Run.Tests_Folder, "master", "SOLTEREL_Family.Pas"), file)
        adoconnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file)
        adoconnection.Open()
        For Each insert As String In {"INSERT INTO tbl_surname (Surname_ID, Surname) VALUES (10, 'Smith')",
                         "INSERT INTO tbl_surname (Surname_ID, Surname) VALUES (11, 'Jones')",
                         "INSERT INTO tbl_people (Person_ID, Surname_ID, Name) VALUES (1, 10, 'John')",
                         "INSERT INTO tbl_people (Person_ID, Surname_ID, Name) VALUES (2, 10, 'Mary')",
                         "INSERT INTO tbl_people (Person_ID, Surname_ID, Name) VALUES (3, 11, 'Bob')",
                         "INSERT INTO tbl_status (Person_ID, Status_ID) VALUES (1, 3)",
                         "INSERT INTO tbl_status (Person_ID, Status_ID) VALUES (2, 4)",
                         "INSERT INTO tbl_flexi (Person_ID, flexi_id, Flexi_Field, Flexi_tagged) VALUES (2, 7, 'old', 0)"}
            Call New OleDb.OleDbCommand(insert, adoconnection).ExecuteNonQuery()
        Next
        Return adoconnection
    End Function

    Private Function Rows(sql As String) As String
        Dim table As New DataTable
        Call New OleDb.OleDbDataAdapter(sql, adoconnection).Fill(table)
        Return String.Join(";", table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    Private Function Open_Group(kind As Integer, id As Integer) As Group_Edit
        Group_choice_ID = kind : Group_List_id = id : Group_List_Description = "Group" : pass1 = 0
        Dim f As New Group_Edit
        f.Show()
        Application.DoEvents()
        f.People.SelectedIndex = f.People.FindStringExact("Jones Bob")
        Return f
    End Function

    <Fact>
    Public Sub Saving_a_group_adds_and_removes_its_members_and_leaves_the_other_groups()
        Using Database()
            Dim f As Group_Edit = Open_Group(0, 3)
            Assert.Equal("Smith John", f.Members.Items(0).ToString)
            f.btn_add.PerformClick()
            f.Members.SelectedIndex = 0
            f.btn_remove.PerformClick()
            f.btn_save.PerformClick()
            Assert.Equal(-1, pass1)
            Assert.Equal("2,4;3,3", Rows("SELECT Person_ID, Status_ID FROM tbl_status ORDER BY Person_ID"))
        End Using
    End Sub

    <Fact>
    Public Sub A_flexi_field_keeps_each_members_value_and_tag()
        Using Database()
            Dim f As Group_Edit = Open_Group(8, 7)
            f.Item_Value.Text = "new member"
            f.btn_add.PerformClick()
            f.Members.SelectedIndex = 0
            f.Members.SetItemChecked(0, True)
            f.Item_Value.Text = "changed"
            f.btn_set.PerformClick()
            f.btn_save.PerformClick()
            Assert.Equal("2,7,changed,-1;3,7,new member,", Rows("SELECT Person_ID, flexi_id, Flexi_Field, Flexi_tagged FROM tbl_flexi ORDER BY Person_ID"))
        End Using
    End Sub

End Class
