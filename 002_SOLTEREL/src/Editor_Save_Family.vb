Imports System.IO

''' <summary>
''' The saves that Save_Record runs after the family's own record: the people's details (through the
''' Save_personal_information_* routines of Editor_Save_Personal_Info, each writing only what its change flags
''' mark), the family's groups, dates, events, contacts, visits, target and address, and the file memo.
''' </summary>
Partial Public Class Editor

    ''' <summary>Rewrites the family record and its people of an existing family (Surname_Id), as Save_New_Family
    ''' writes a new one, keeping the family's ids.</summary>
    Private Sub Save_Exisiting_family()
        Cloud_File_Save_Mode = 2
        Cloud_Family_ID = Surname_Id
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Surname] WHERE [Surname_id]=" & Surname_Id & ";")
        If MaxRowSE < 0 Then
            DB_Family_Edit_Single.AddRowSE()
            DB_Family_Edit_Single.RowDataSE("Surname_id", Surname_Id)
            DB_Family_Edit_Single.UpdateRowSE()
        End If
        DB_Family_Edit_Single.EditSE("Surname", 0, Trim(Surname.Text))
        DB_Family_Edit_Single.EditSE("Primary_Name", 0, CommonClass.ListDesc(Adult_list, 0))
        DB_Family_Edit_Single.EditSE("Condition", 0, Family_Condition.SelectedIndex)
        If Len(Trim(File_created.Text)) > 0 Then DB_Family_Edit_Single.EditSE("Created", 0, Trim(File_created.Text))
        DB_Family_Edit_Single.EditSE("Last_Edit", 0, Now.Date)
        DB_Family_Edit_Single.SaveSE()

        ' The people are written again in list order, adults then children, with the conditions and
        ' marital states Save_New_Family gives them.
        Dim Detail_Data_Block(Detail_Data_Dim_amount) As String
        Dim Adult_Ageing(Detail_Data_Dim_amount) As Integer
        Dim Person_ID_Active_Status(5, Adult_list.Items.Count + Child_list.Items.Count - 1) As Integer
        Dim Preferred_Name_db(Adult_list.Items.Count + Child_list.Items.Count - 1) As String
        Dim Preferred_Name_Hidden(Adult_list.Items.Count + Child_list.Items.Count - 1) As Integer
        Work_Out_Individual_Condition(Adult_list, Child_list, Detail_Data_Block, Person_ID_Active_Status, Preferred_Name_db, Preferred_Name_Hidden, Adult_Ageing)
        Dim Primary_Spouse_Condition As Integer = 0
        Dim Secondary_Spouse_Condition As Integer = 0
        Work_Out_Marital_status(Adult_list, Child_list, Primary_Spouse_Condition, Secondary_Spouse_Condition, Person_ID_Active_Status, Family_Status_Primary, Family_Status_Secondary)

        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_people] WHERE [Surname_id]=" & Surname_Id & ";")
        DB_Family_Edit_Single.DeleteAllRowsSE()
        DB_Family_Edit_Single3.OpenSE3("SELECT * FROM [tbl_people_Mirror] WHERE [Surname_id]=" & Surname_Id & ";")
        DB_Family_Edit_Single3.DeleteAllRowsSE3()
        Dim Person_Index As Integer = -1
        Dim Ageing_Adj As Integer = If(Adult_list.Items.Count = 1, 1, 0)
        Dim lists() As ListBox = {Adult_list, Child_list}
        For l As Integer = 0 To 1
            For J As Integer = 0 To lists(l).Items.Count - 1
                If Len(lists(l).Items(J).ToString) = 0 Then Continue For
                Person_Index += 1
                Dim Person_ID As Integer = Id_Used(Person_Index)
                DB_Family_Edit_Single.AddRowSE()
                DB_Family_Edit_Single.RowDataSE("Surname_id", Surname_Id)
                DB_Family_Edit_Single.RowDataSE("person_id", Person_ID)
                DB_Family_Edit_Single.RowDataSE("Name", CommonClass.ListDesc(lists(l), J))
                DB_Family_Edit_Single.RowDataSE("Position1", Person_Index + If(l = 1, Ageing_Adj, 0) + 1)
                DB_Family_Edit_Single.RowDataSE("Active", Person_ID_Active_Status(0, Person_Index))
                DB_Family_Edit_Single.RowDataSE("Privacy", Person_ID_Active_Status(1, Person_Index))
                DB_Family_Edit_Single.RowDataSE("Prospect", Person_ID_Active_Status(2, Person_Index))
                DB_Family_Edit_Single.RowDataSE("Archive", Person_ID_Active_Status(3, Person_Index))
                DB_Family_Edit_Single.RowDataSE("Contact", Person_ID_Active_Status(4, Person_Index))
                DB_Family_Edit_Single.RowDataSE("Decease", Person_ID_Active_Status(5, Person_Index))
                If l = 0 Then
                    DB_Family_Edit_Single.RowDataSE("Marital_Fixed", If(J = 0, Family_Status_Primary, Family_Status_Secondary))
                    DB_Family_Edit_Single.RowDataSE("Marital", If(J = 0, Primary_Spouse_Condition, Secondary_Spouse_Condition))
                Else
                    DB_Family_Edit_Single.RowDataSE("Marital_Fixed", 0)
                    DB_Family_Edit_Single.RowDataSE("Marital", If(Person_ID_Active_Status(5, Person_Index) = 1, 16, 1))
                End If
                If Len(Preferred_Name_db(Person_Index)) > 0 Then DB_Family_Edit_Single.RowDataSE("preferred_name", Preferred_Name_db(Person_Index))
                DB_Family_Edit_Single.RowDataSE("Preferred_Name_hidden", Preferred_Name_Hidden(Person_Index))
                DB_Family_Edit_Single.UpdateRowSE()
                DB_Family_Edit_Single3.AddRowSE3()
                DB_Family_Edit_Single3.RowDataSE3("Surname_id", Surname_Id)
                DB_Family_Edit_Single3.RowDataSE3("person_id", Person_ID)
                DB_Family_Edit_Single3.UpdateRowSE3()
            Next
        Next
        DB_Family_Edit_Single.SaveSE()
        DB_Family_Edit_Single3.SaveSE3()
        Inform_Cloud_Aware_Has_changed()
    End Sub

    Private Sub Save_personal_information()
        Save_personal_information_Details(Detail_Data, Detail_Hidden, Detail_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_occupation(Detail_Data, Detail_Hidden, Occupation_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Pin(Detail_Data, Detail_Hidden, Pin_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Status(B_Status, status_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Group(B_Group, In_group_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Active(B_Active, Active_Ministry_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Potential(B_Potential, Potential_ministry_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Medical(B_Medical, medical_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Relationship(B_Relationship, relationship_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Sms(B_Sms, Sms_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_Email(B_email, Email_Change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_in_date(B_In_Date, Individual_date_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
        Save_personal_information_flexi(B_Flexi, flexi_change, Adult_list, Child_list, Id_Used, Id_position, Change_position_order)
    End Sub

    ''' <summary>The family's own lists, each when its change flag is set.</summary>
    Private Sub Save_Family_Information()
        If family_group_change = -1 Then Save_Family_Group(Family_group_list, Surname_Id)
        If family_date_change = -1 Then Save_Family_Date(Family_date_list, Surname_Id)
        If family_event_change = -1 Then Save_Family_Event(family_event, Surname_Id)
        If Other_contacts_change = -1 Then Save_Family_Other_contacts(Other_Contacts, Surname_Id)
        If Visitation_change = -1 Then Save_Family_Visitation(visitation_list, Surname_Id)
        If Visitation_Target_change = -1 Then Save_Family_Visitation_target(CInt(Val(Visit_Target.Text)), Surname_Id)
        If Address_change = -1 Then Save_Family_address()
    End Sub

    ''' <summary>The family's address, phones, emails and their hidden flags (Tbl_Address) and its residential
    ''' (Type 1) and postal (Type 2) suburbs (tbl_suburb), as Load_Common_Family_Address reads them.</summary>
    Private Sub Save_Family_address()
        OpenSE("SELECT * FROM [tbl_address] WHERE [surname_id]=" & Surname_Id & ";")
        DeleteAllRowsSE()
        AddRowSE()
        RowDataSE("surname_id", Surname_Id)
        RowDataSE("phone_hidden", CInt(Phone_hidden.Checked))
        RowDataSE("res_hidden", CInt(Residential_Hidden.Checked))
        RowDataSE("post_hidden", CInt(Postal_Hidden.Checked))
        RowDataSE("family_fax_hidden", CInt(Family_fax_hidden.Checked))
        RowDataSE("family_email_hidden", CInt(Family_email_hidden.Checked))
        RowDataSE("family_mobile_hidden", CInt(Family_mobile_hidden.Checked))
        RowDataSE("transfer_exists", Transfer_Exists)
        RowDataSE("phone", Trim(Family_Phone.Text))
        RowDataSE("family_fax", Trim(Family_fax.Text))
        RowDataSE("family_email", Trim(Family_email.Text))
        RowDataSE("family_email_description", Trim(Family_email_description.Text))
        RowDataSE("family_mobile", Trim(Family_Mobile.Text))
        RowDataSE("res_street", Trim(Residential_street.Text))
        RowDataSE("res_street2", Trim(Residential_street2.Text))
        RowDataSE("res_map", Trim(Residential_map.Text))
        RowDataSE("res_ref", Trim(Residential_ref.Text))
        RowDataSE("res_state", Trim(Residential_state.Text))
        RowDataSE("res_country", Trim(Residential_country.Text))
        RowDataSE("post_street", Trim(Postal_street.Text))
        RowDataSE("post_street2", Trim(Postal_street2.Text))
        RowDataSE("post_state", Trim(Postal_state.Text))
        RowDataSE("post_country", Trim(Postal_country.Text))
        RowDataSE("audio_note", Audio_Note & "")
        UpdateRowSE()
        SaveSE()

        OpenSE("SELECT * FROM [tbl_suburb] WHERE [Surname_ID]=" & Surname_Id & ";")
        DeleteAllRowsSE()
        Dim suburbs() As ComboBox = {Residential_suburb, Postal_suburb}
        Dim postcodes() As TextBox = {Residential_postcode, Postal_postcode}
        For t As Integer = 0 To 1
            If suburbs(t).SelectedIndex < 0 Then Continue For
            AddRowSE()
            RowDataSE("Surname_ID", Surname_Id)
            RowDataSE("Type", t + 1)
            RowDataSE("suburb_id", ComboItemD10(suburbs(t), 1, suburbs(t).SelectedIndex))
            RowDataSE("postcode_var", Trim(postcodes(t).Text))
            UpdateRowSE()
        Next
        SaveSE()
        Inform_Cloud_Aware_Has_changed()
    End Sub

    ''' <summary>The file memo and whether it opens with the file (memo_opening 1), when it changed.</summary>
    Private Sub Save_file_memo()
        If File_memo_change <> -1 Then Exit Sub
        OpenSE("SELECT * FROM [tbl_file_memo] WHERE [surname_id]=" & Surname_Id & ";")
        DeleteAllRowsSE()
        AddRowSE()
        RowDataSE("surname_id", Surname_Id)
        RowDataSE("memo_record", File_Memo.Text)
        RowDataSE("memo_opening", If(Memo_Opening.Checked, 1, 0))
        UpdateRowSE()
        SaveSE()
    End Sub
End Class
