''' <summary>
''' The worker window of Tagging: applies the open tab of its owner to every tagged person (or
''' family) and shows the progress. Tagged families that another user has locked are listed in
''' locked_Listbox and skipped.
''' </summary>
Public Class Tagging_Process

    Private t As Tagging

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Tagging_Process_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            t = CType(Owner, Tagging)
            CursorBusy()
            Application.DoEvents()
            locked_Listbox.Items.Clear()
            If Network = -1 Then OpenSV2("Tbl_locked_family_files")
            ProgressBar.Maximum = t.people.Items.Count
            For i As Integer = 0 To t.people.Items.Count - 1
                ProgressBar.Value = i
                If t.people.GetItemChecked(i) Then
                    ' Value1 is the family (surname_id), Value2 the person (the family again when
                    ' families are loaded).
                    Dim sid As Integer = ListItemD2(t.people, 1, i)
                    Dim pid As Integer = ListItemD2(t.people, 2, i)
                    If Network = -1 AndAlso LRow2("surname_id=" & CStr(sid)).length > 0 Then
                        ListBuild(locked_Listbox, ListDesc(t.people, i), sid)
                    Else
                        Tag_One(t.TabControl.SelectedIndex, sid, pid, ListDesc(t.people, i))
                    End If
                End If
                Application.DoEvents()
            Next
            If Wifi_Active = True Then Close_Family_Database()
            address_book_refresh = -1
            CursorFree()
            Me.Close() ' Close, not Dispose: Mono's ShowDialog throws on a dialog disposed in its own Shown
        Catch ex As Exception
            CursorFree()
            err("Tagging Process", ex, "", 0)
            Me.Close() ' Close, not Dispose: Mono's ShowDialog throws on a dialog disposed in its own Shown
        End Try
    End Sub

    ''' <summary>
    ''' Applies the tab to one person (pid) or family (sid). The group ids are the values of the
    ''' tab's lists, as Tagging_Shown loads them.
    ''' </summary>
    Private Sub Tag_One(tab As Integer, sid As Integer, pid As Integer, nm As String)
        Select Case tab
            Case 0 : Tag_Row("tbl_status", t.Add_Status.Checked, {"Person_ID", pid, "Status_ID", ListItemD(t.Status)})
            Case 1
                Dim gid As Integer = ListItemD(t.in_group)
                If Tag_Row("tbl_group", t.Add_group.Checked, {"Person_ID", pid, "Group_ID", gid}, {"surname_id", sid}) Then
                    If t.Add_group.Checked Then Add_History_To_Group(gid, pid) Else Remove_History_To_Group(gid, pid)
                End If
            Case 2 : Tag_Row("tbl_ministry", t.add_A_Ministry.Checked, {"Person_ID", pid, "Ministry_ID", ListItemD(t.Act_Ministry), "Ministry_Type", 1})
            Case 3 : Tag_Row("tbl_ministry", t.add_P_Ministry.Checked, {"Person_ID", pid, "Ministry_ID", ListItemD(t.Pot_Ministry), "Ministry_Type", 2})
            Case 4 : Tag_Row("tbl_individual_date", t.add_in_date.Checked, {"Person_ID", pid, "in_date_id", ListItemD(t.In_Date)}, {"In_Date", Date_Or_Null(t.in_input_date.Text), "In_Date_Tagged", If(t.in_Date_Tagged.Checked, -1, 0)})
            Case 5 : Tag_Row("tbl_flexi", t.add_flexi.Checked, {"Person_ID", pid, "flexi_id", ListItemD(t.Flexi)}, {"Flexi_Field", t.Flexi_Items.Text, "Flexi_tagged", If(t.flexi_tag.Checked, -1, 0)})
            Case 6 : Tag_Row("tbl_family_group", t.Add_Fam_group.Checked, {"Surname_ID", sid, "family_group_ID", ListItemD(t.Fm_Group)})
            Case 7 : Tag_Row("tbl_family_date", t.add_fam_date.Checked, {"Surname_ID", sid, "family_date_ID", ListItemD(t.Fm_Date)}, {"Family_date", Date_Or_Null(t.Fam_input_date.Text), "Family_Date_tagged", If(t.fam_Date_Tagged.Checked, -1, 0)})
            Case 8
                Dim row As DataGridViewRow = t.Team_member.CurrentRow
                If t.opt_Visit_request.Checked Then
                    Tag_Row("tbl_visitation_request", True, {"surname_id", sid, "Request_Date", t.Requested_Date.Value.Date, "team_id", ComboItemD(t.Visit_Team, -1), "Person_id", row.Cells(2).Value, "name", nm, "Pre_notes", t.Pre_Visit_Note.Text, "Requested_by", t.Requested_by.Text, "email", 0})
                Else
                    Tag_Row("tbl_visitation", True, {"Surname_ID", sid, "Date1", t.Requested_Date.Value.Date, "visitor", row.Cells(4).Value & " " & row.Cells(3).Value, "Pre_comments", t.Pre_Visit_Note.Text, "Comments", t.Post_Visit_Note.Text, "Requested_by", t.Requested_by.Text})
                End If
            Case 9
                ' Type 1 is the residential suburb and 2 the postal one, one row of each a family.
                Dim typ As Integer = If(t.S_Postal.Checked, 2, 1)
                If t.add_suburb.Checked Then
                    Tag_Row("tbl_suburb", True, {"Surname_ID", sid, "Type", typ}, {"Suburb_ID", ListItemD(t.Suburb), "suburb", ListDesc(t.Suburb), "postcode_var", Sql_Value("SELECT [postcode] FROM [tbl_suburb_setup] WHERE [suburb_id]=?", ListItemD(t.Suburb))})
                Else
                    Tag_Row("tbl_suburb", False, {"Surname_ID", sid, "Type", typ, "Suburb_ID", ListItemD(t.Suburb)})
                End If
            Case 10 : Tag_Row("tbl_medical", t.add_medical.Checked, {"Person_ID", pid, "Medical_ID", ListItemD(t.Medical)}, {"Medical_Notes", t.medical_notes.Text})
            Case 11 : Tag_Relationship(pid, ListItemD(t.Relationship))
            Case 12 : Tag_Individual(pid)
            Case 13
                If t.Enable_Family_Condition.Checked Then Tag_Row("tbl_surname", True, {"Surname_ID", sid}, {"Condition", t.family_Condition.SelectedIndex}, True)
                If t.enable_Memo.Checked Then
                    ' The memo is added below any memo the family already has.
                    Dim old As Object = Sql_Value("SELECT [memo_record] FROM [tbl_file_memo] WHERE [surname_id]=?", sid)
                    Dim memo As String = If(Len(MNS(old)) > 0, old & vbCrLf & t.File_Memo.Text, t.File_Memo.Text)
                    Tag_Row("tbl_file_memo", True, {"surname_id", sid}, {"memo_record", memo, "memo_opening", If(t.memo_opening.Checked, -1, 0)})
                End If
                If t.Enable_visit_target.Checked Then Tag_Row("tbl_visitation_target", True, {"Surname_ID", sid}, {"target", Val(t.Visitation_Target.Text)})
            Case 14 : Tag_Row("tbl_list_groups", t.Add_Sms.Checked, {"Person_ID", pid, "List_id", ListItemD(t.Sms_list)}, {"surname_id", sid})
            Case 15 : Tag_Row("tbl_list_groups", t.add_email.Checked, {"Person_ID", pid, "List_id", ListItemD(t.Email_list)}, {"surname_id", sid})
            Case 17
                Format_Column("tbl_surname", "Surname_ID", sid, t.Surname_Format.SelectedIndex, "Surname")
                Format_Column("tbl_people", "Surname_ID", sid, t.Given_Format.SelectedIndex, "Name")
                Format_Column("tbl_address", "surname_id", sid, t.Residential_format.SelectedIndex, "res_street", "res_street2")
                Format_Column("tbl_address", "surname_id", sid, t.Postal_address.SelectedIndex, "post_street", "post_street2")
        End Select
    End Sub

    ''' <summary>
    ''' The individual details tab: each ticked option overwrites that detail of the person.
    ''' </summary>
    Private Sub Tag_Individual(pid As Integer)
        If t.enable_In_condition.Checked Then
            ' One of the six condition flags is 1, as the family editor stores them.
            Dim c As Integer = ListItemD(t.Individual_Condition)
            Dim f() As Object = {"Active", 0, "Privacy", 0, "Prospect", 0, "Archive", 0, "Contact", 0, "Decease", 0}
            f(c * 2 + 1) = 1
            Tag_Row("tbl_people", True, {"Person_ID", pid}, f, True)
            ' Archive and Deceased take the person off the rosters, as Tagging warned.
            If c = 3 Or c = 5 Then Reset_indiviudal_rosters(pid)
        End If
        If t.Enable_gender.Checked Then Tag_Row("tbl_personal_details", True, {"Person_ID", pid}, {"Gender", ListItemD(t.Gender)}, True)
        If t.Enable_title.Checked Then Tag_Row("tbl_personal_details", True, {"Person_ID", pid}, {"Title", Trim(t.Title_list.Text), "Title_hidden", If(t.Title_hidden.Checked, -1, 0)}, True)
        If t.Enable_Occupation.Checked Then
            Sql_Run("DELETE FROM [tbl_occupation] WHERE [Person_ID]=?", pid)
            Tag_Row("tbl_occupation", True, {"Person_ID", pid, "Occupation_id", ListItemD(t.Occupation)})
        End If
    End Sub

    ''' <summary>
    ''' Adds the relationship with the people of Relationship_To, or removes it and its people.
    ''' </summary>
    Private Sub Tag_Relationship(pid As Integer, rel As Integer)
        Dim rk As Object = Sql_Value("SELECT [Relationship_Key_id] FROM [tbl_relationship] WHERE [Person_ID]=? AND [Relationship_ID]=?", pid, rel)
        If t.add_relationship.Checked Then
            If IsNothing(rk) OrElse IsDBNull(rk) Then
                Dim nk As Integer
                If DB_Unique_ID.get_unique_id(nk, 62) <> True Then Exit Sub
                rk = nk
                Tag_Row("tbl_relationship", True, {"Person_ID", pid, "Relationship_ID", rel, "Relationship_Key_id", nk})
            End If
            For x As Integer = 0 To t.Relationship_To.Items.Count - 1
                Tag_Row("tbl_relationship_people", True, {"Relationship_Key_ID", rk, "Person_Connected_ID", ListItemD(t.Relationship_To, x)})
            Next
        ElseIf Not (IsNothing(rk) OrElse IsDBNull(rk)) Then
            Sql_Run("DELETE FROM [tbl_relationship_people] WHERE [Relationship_Key_ID]=?", rk)
            Tag_Row("tbl_relationship", False, {"Person_ID", pid, "Relationship_ID", rel})
        End If
    End Sub

    ''' <summary>
    ''' Adding: the row matching the column/value pairs of match gets the pairs of setv, and is
    ''' written first when there is none (unless only_update). Removing: the matching rows are
    ''' deleted. Returns True when a row was added or deleted.
    ''' </summary>
    Private Function Tag_Row(table As String, add As Boolean, match() As Object, Optional setv() As Object = Nothing, Optional only_update As Boolean = False) As Boolean
        Dim where As String = ""
        Dim mv As New List(Of Object)
        For m As Integer = 0 To match.Length - 1 Step 2
            where &= If(m = 0, "", " AND ") & "[" & match(m) & "]=?"
            mv.Add(match(m + 1))
        Next
        If Not add Then Return Sql_Run("DELETE FROM [" & table & "] WHERE " & where, mv.ToArray) > 0
        If setv Is Nothing Then setv = {}
        If CInt(Sql_Value("SELECT COUNT(*) FROM [" & table & "] WHERE " & where, mv.ToArray)) > 0 Then
            If setv.Length = 0 Then Return False
            Dim sets As String = ""
            Dim sv As New List(Of Object)
            For s As Integer = 0 To setv.Length - 1 Step 2
                sets &= If(s = 0, "", ", ") & "[" & setv(s) & "]=?"
                sv.Add(setv(s + 1))
            Next
            sv.AddRange(mv)
            Sql_Run("UPDATE [" & table & "] SET " & sets & " WHERE " & where, sv.ToArray)
            Return False
        End If
        If only_update Then Return False
        Dim cols As String = ""
        Dim qs As String = ""
        Dim av As New List(Of Object)
        Dim all As New List(Of Object)(match)
        all.AddRange(setv)
        For a As Integer = 0 To all.Count - 1 Step 2
            cols &= If(a = 0, "", ", ") & "[" & all(a) & "]"
            qs &= If(a = 0, "?", ", ?")
            av.Add(all(a + 1))
        Next
        Sql_Run("INSERT INTO [" & table & "] (" & cols & ") VALUES (" & qs & ")", av.ToArray)
        Return True
    End Function

    ''' <summary>
    ''' Rewrites the text columns of the family's rows: 1 first letter upper case, 2 upper case,
    ''' 3 lower case; 0 leaves them.
    ''' </summary>
    Private Sub Format_Column(table As String, key As String, sid As Integer, mode As Integer, ParamArray cols() As String)
        If mode < 1 Then Exit Sub
        Dim conv As VbStrConv = If(mode = 1, VbStrConv.ProperCase, If(mode = 2, VbStrConv.Uppercase, VbStrConv.Lowercase))
        For Each c As String In cols
            Dim rows As New DataTable
            Dim da As New OleDb.OleDbDataAdapter(Sql_Command("SELECT [Dummy_Key], [" & c & "] FROM [" & table & "] WHERE [" & key & "]=?", {sid}))
            da.Fill(rows)
            For Each r As DataRow In rows.Rows
                If Not IsDBNull(r(1)) Then Sql_Run("UPDATE [" & table & "] SET [" & c & "]=? WHERE [Dummy_Key]=?", StrConv(CStr(r(1)), conv), r(0))
            Next
        Next
    End Sub

    Private Function Date_Or_Null(s As String) As Object
        If IsDate(s) Then Return CDate(s) Else Return DBNull.Value
    End Function

    Private Function Sql_Command(sql As String, v() As Object) As OleDb.OleDbCommand
        ' In Wifi mode the project's own readers close the database after each use.
        If Wifi_Active = True Then Open_Family_Database()
        Dim c As New OleDb.OleDbCommand(sql, adoconnection)
        For Each p As Object In v
            c.Parameters.AddWithValue("?", If(p, DBNull.Value))
        Next
        Return c
    End Function

    Private Function Sql_Run(sql As String, ParamArray v() As Object) As Integer
        Using c As OleDb.OleDbCommand = Sql_Command(sql, v)
            Return c.ExecuteNonQuery()
        End Using
    End Function

    Private Function Sql_Value(sql As String, ParamArray v() As Object) As Object
        Using c As OleDb.OleDbCommand = Sql_Command(sql, v)
            Return c.ExecuteScalar()
        End Using
    End Function

End Class
