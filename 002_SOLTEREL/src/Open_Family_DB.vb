''' <summary>
''' The editor's data, read in one go into numbered tables that Family_Row filters: Open_Family_Setups reads the
''' pick lists and Open_Family_File one family (a surname id) with its people. Family_Row reads the set opened
''' last. Table numbers are the ones Editor_Form, Editor.Family_File_Load and Editor.Personal_And_Portrait_Load pass.
''' </summary>
Module Open_Family_DB

    Private ReadOnly Setup_Sql() As String = {
        "SELECT * FROM [Qry_status_list];",
        "SELECT * FROM [Qry_group_list];",
        "SELECT * FROM [Qry_ministry_list];",
        "SELECT * FROM [Qry_medical_list];",
        "SELECT * FROM [Qry_relationship_list];",
        "SELECT * FROM [Qry_individual_date_list];",
        "SELECT * FROM [Qry_flexi_list];",
        "SELECT * FROM [tbl_list_name] WHERE [list_type]=2 ORDER BY [list_name];",
        "SELECT * FROM [tbl_list_name] WHERE [list_type]=1 ORDER BY [list_name];",
        "SELECT * FROM [Qry_family_group_list] ORDER BY group1;",
        "SELECT * FROM [Qry_family_date_list] ORDER BY date_description;",
        "SELECT * FROM [tbl_title];",
        "SELECT * FROM [tbl_state];",
        "SELECT * FROM [tbl_country];",
        "SELECT * FROM [Qry_occupation_list];",
        "SELECT * FROM [tbl_suburb_setup] ORDER BY [suburb];"}

    ''' <summary>The family's tables; {0} is the surname id, {1} the people of the family.</summary>
    Private ReadOnly Family_Sql() As String = {
        "SELECT * FROM [tbl_surname] WHERE [Surname_ID]={0};",
        "SELECT * FROM [tbl_people] WHERE [Surname_ID]={0} ORDER BY [Position1];",
        "SELECT * FROM [tbl_personal_details] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [tbl_occupation] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [tbl_pin] WHERE [Person_id] IN ({1});",
        "SELECT * FROM [qry_status_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [qry_group_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [qry_ministry_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [qry_medical_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [qry_relationship_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [qry_relationship_people_view];",
        "SELECT * FROM [qry_individual_date_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [qry_flexi_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [qry_lists_editor_load] WHERE [Person_ID] IN ({1});",
        "SELECT * FROM [tbl_address] WHERE [surname_id]={0};",
        "SELECT * FROM [tbl_suburb] WHERE [Surname_ID]={0};",
        "SELECT * FROM [tbl_other_contact] WHERE [Surname_ID]={0};",
        "SELECT * FROM [qry_family_group_load] WHERE [Surname_ID]={0};",
        "SELECT * FROM [tbl_events] WHERE [Surname_ID]={0} ORDER BY [e_position];",
        "SELECT * FROM [qry_family_date_load] WHERE [Surname_ID]={0};",
        "SELECT * FROM [tbl_visitation] WHERE [Surname_ID]={0} ORDER BY [Date1];",
        "SELECT * FROM [tbl_library_loan] WHERE [person_id] IN ({1});",
        "SELECT * FROM [tbl_file_memo] WHERE [surname_id]={0};",
        "SELECT * FROM [tbl_last_portrait] WHERE [Surname_id]={0};",
        "SELECT * FROM [tbl_visitation_target] WHERE [Surname_ID]={0};",
        "SELECT * FROM [qry_registry_family_link] WHERE [Surname_id]={0};"}

    Public Sub Open_Family_Setups()
        Load_Set(Setup_Sql)
    End Sub

    Public Sub Open_Family_File(ByVal Surname_Id As Integer)
        Dim people As New List(Of String)
        Dim sqls(Family_Sql.Length - 1) As String
        Load_Set({String.Format(Family_Sql(1), Surname_Id)})
        For Each r As DataRow In Family_Load_Dataset.Tables(0).Rows
            people.Add(CStr(Val(r("Person_ID") & "")))
        Next
        If people.Count = 0 Then people.Add("-1")
        For i As Integer = 0 To Family_Sql.Length - 1
            sqls(i) = String.Format(Family_Sql(i), Surname_Id, String.Join(",", people))
        Next
        Load_Set(sqls)
    End Sub

    ''' <summary>The rows of table number Table_Number of the set opened last that meet Filter (all for "").</summary>
    Public Function Family_Row(ByVal Table_Number As Integer, ByVal Filter As String) As DataRow()
        Dim t As DataTable = Family_Load_Dataset.Tables("Table_" & Table_Number)
        If t Is Nothing Then Return New DataRow() {}
        Return t.Select(Filter)
    End Function

    ''' <summary>Fills a pick list with the descriptions and ids of setup table Table_Number.</summary>
    Public Sub load_in_editor_setups(ByVal Table_Number As Integer, ByVal List As ListBox, ByVal Description As String, ByVal Id As String)
        List.Items.Clear()
        For Each r As DataRow In Family_Row(Table_Number, "")
            ListBuild(List, r(Description) & "", Val(r(Id) & ""))
        Next
    End Sub

    Public Sub load_in_editor_setups_combo(ByVal Table_Number As Integer, ByVal Combo As ComboBox, ByVal Description As String, ByVal Id As String)
        For Each r As DataRow In Family_Row(Table_Number, "")
            ComboBuild(Combo, r(Description) & "", Val(r(Id) & ""))
        Next
    End Sub

    ''' <summary>Reads each SQL into table Table_0, Table_1, ... of a new Family_Load_Dataset; an empty one, or one that fails, gives
    ''' an empty table.</summary>
    Private Sub Load_Set(ByVal sqls() As String)
        If Wifi_Active = True Then
            If network_available() = False Then Exit Sub
            Open_Family_Database()
        End If
        Dim ds As New DataSet
        For i As Integer = 0 To sqls.Length - 1
            Dim t As New DataTable("Table_" & i)
            If Len(sqls(i)) > 0 Then
                Try
                    Using adapter As New OleDb.OleDbDataAdapter(sqls(i), adoconnection)
                        adapter.Fill(t)
                    End Using
                Catch ex As Exception
                    Call Save_SQL_Error(sqls(i), "Open_Family_DB")
                End Try
            End If
            ds.Tables.Add(t)
        Next
        Family_Load_Dataset = ds
        If Wifi_Active = True Then Close_Family_Database()
    End Sub
End Module
