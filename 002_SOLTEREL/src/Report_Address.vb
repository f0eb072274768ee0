''' <summary>
''' A family's address and contact details for the reports, read from the report tables that
''' Setup_Report_Data_Tables loads (D: Tbl_Address, E: Qry_suburb_load with Type 1 residential and 2 postal)
''' for the family being printed (Report_surname_id). A detail shows when its kind is not suppressed
''' (Suppress_data_check) and the family has not hidden it, or the report shows hidden details.
''' </summary>
Module Report_Address

    Private Function Family_Rows(ByVal table As String, ByVal filter As String) As DataRow()
        If DtsetMV0 Is Nothing OrElse Not DtsetMV0.Tables.Contains(table) Then Return New DataRow() {}
        Dim t As DataTable = DtsetMV0.Tables(table)
        If filter.Contains("Type") AndAlso Not t.Columns.Contains("Type") Then filter = filter.Substring(0, filter.IndexOf(" AND Type"))
        Return t.Select(filter)
    End Function

    Private Function Shown(ByVal row As DataRow, ByVal hiddenColumn As String, ByVal suppressKind As Integer, ByVal showHidden As Integer) As Boolean
        If Suppress_data_check(suppressKind) = -1 Then Return False
        If showHidden = -1 OrElse Not row.Table.Columns.Contains(hiddenColumn) Then Return True
        Return Val(row(hiddenColumn) & "") = 0
    End Function

    Private Function Field(ByVal row As DataRow, ByVal column As String) As String
        If row Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return ""
        Return CStr(Vrow(row(column)) & "")
    End Function

    ''' <summary>Phone, email, mobile and fax of the family printed at pos.</summary>
    Public Sub Retrieve_family_contact(ByVal pos As Integer, ByRef Family_Phone As String, ByRef Family_email As String, ByRef Family_mobile As String, ByRef Family_Fax As String)
        Family_Phone = "" : Family_email = "" : Family_mobile = "" : Family_Fax = ""
        If pos > Master_Table.Rows.Count - 1 Then Exit Sub
        Dim rows() As DataRow = Family_Rows("D", "Surname_id=" & Val(Report_surname_id))
        If rows.Length = 0 Then Exit Sub
        Dim r As DataRow = rows(0)
        If Shown(r, "phone_hidden", 13, hidden_family_phone) Then Family_Phone = Field(r, "phone")
        If Shown(r, "Family_email_hidden", 14, Hidden_Family_Email) Then Family_email = Field(r, "Family_email")
        If Shown(r, "family_mobile_hidden", 15, Hidden_family_mobile) Then Family_mobile = Field(r, "family_Mobile")
        If Shown(r, "family_fax_hidden", 16, Hidden_Family_Fax) Then Family_Fax = Field(r, "family_fax")
    End Sub

    ''' <summary>Residential and postal address of the family printed at pos, part by part.</summary>
    Public Sub Retrieve_All_Address_Details(ByVal pos As Integer, ByRef Res_address1 As String, ByRef Res_address2 As String, ByRef Res_suburb As String, ByRef Res_postcode As String,
                                            ByRef Res_State As String, ByRef Res_Country As String, ByRef Res_Map As String, ByRef Res_Ref As String,
                                            ByRef post_address1 As String, ByRef post_address2 As String, ByRef post_suburb As String, ByRef post_postcode As String,
                                            ByRef post_State As String, ByRef post_Country As String)
        Res_address1 = "" : Res_address2 = "" : Res_suburb = "" : Res_postcode = "" : Res_State = "" : Res_Country = "" : Res_Map = "" : Res_Ref = ""
        post_address1 = "" : post_address2 = "" : post_suburb = "" : post_postcode = "" : post_State = "" : post_Country = ""
        If pos > Master_Table.Rows.Count - 1 Then Exit Sub
        Dim rows() As DataRow = Family_Rows("D", "Surname_id=" & Val(Report_surname_id))
        If rows.Length = 0 Then Exit Sub
        Dim r As DataRow = rows(0)
        If Shown(r, "Res_hidden", 11, Hidden_Res_address) Then
            Res_address1 = Field(r, "res_street")
            Res_address2 = Field(r, "res_street2")
            Res_State = Field(r, "res_state")
            Res_Country = Field(r, "res_country")
            Dim s() As DataRow = Family_Rows("E", "Surname_id=" & Val(Report_surname_id) & " AND Type = 1")
            If s.Length > 0 Then Res_suburb = Field(s(0), "suburb") : Res_postcode = Field(s(0), "postcode_var")
            If Suppress_data_check(18) = 0 Then
                Res_Map = Field(r, "res_map")
                Res_Ref = Field(r, "res_ref")
            End If
        End If
        If Shown(r, "post_hidden", 12, Hidden_postal_address) Then
            post_address1 = Field(r, "post_street")
            post_address2 = Field(r, "post_street2")
            post_State = Field(r, "post_state")
            post_Country = Field(r, "post_country")
            Dim s() As DataRow = Family_Rows("E", "Surname_id=" & Val(Report_surname_id) & " AND Type = 2")
            If s.Length > 0 Then post_suburb = Field(s(0), "suburb") : post_postcode = Field(s(0), "postcode_var")
        End If
    End Sub

    ''' <summary>The residential and the postal address of the family printed at pos, a line each where asked for (-1).</summary>
    Public Function Address_Lines(ByVal pos As Integer, ByVal residential As Integer, ByVal postal As Integer) As List(Of String)
        Dim r1, r2, rs, rp, rst, rc, rm, rr, p1, p2, ps, pp, pst, pc As String
        Retrieve_All_Address_Details(pos, r1, r2, rs, rp, rst, rc, rm, rr, p1, p2, ps, pp, pst, pc)
        Dim lines As New List(Of String)
        If residential = -1 Then lines.Add(Join({r1, r2, Trim(rs & " " & rst & " " & rp), rc}.Where(Function(l) Len(Trim(l)) > 0).ToArray(), ", "))
        If postal = -1 Then lines.Add(Join({p1, p2, Trim(ps & " " & pst & " " & pp), pc}.Where(Function(l) Len(Trim(l)) > 0).ToArray(), ", "))
        Return lines
    End Function

    ''' <summary>The family's address as lines in one text box: the residential one, or the postal one when
    ''' there is none to show.</summary>
    Public Sub Retrieve_Address_in_one_object(ByVal pos As Integer, ByRef Address As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        Dim r1, r2, rs, rp, rst, rc, rm, rr, p1, p2, ps, pp, pst, pc As String
        Retrieve_All_Address_Details(pos, r1, r2, rs, rp, rst, rc, rm, rr, p1, p2, ps, pp, pst, pc)
        Dim lines As New List(Of String)
        If Len(Trim(r1 & r2 & rs)) > 0 Then
            lines.AddRange({r1, r2, Trim(rs & " " & rst & " " & rp), rc})
        Else
            lines.AddRange({p1, p2, Trim(ps & " " & pst & " " & pp), pc})
        End If
        Address.Text = String.Join(vbCrLf, lines.Where(Function(l) Len(Trim(l)) > 0))
    End Sub

    ''' <summary>The residential address and phone of a family read from the database (for the visit lists).</summary>
    Public Sub Retrieve_Address_by_id(ByVal Surname_id As Integer, ByRef Res_address1 As String, ByRef Res_address2 As String, ByRef Res_suburb As String, ByRef Res_postcode As String,
                                      ByRef Res_State As String, ByRef Res_Country As String, ByRef Res_Map As String, ByRef Res_Ref As String, ByRef family_phone As String)
        OpenSV6("SELECT * FROM [Tbl_Address] WHERE [surname_id]=" & Val(Surname_id) & ";")
        If MaxRowSV6 > -1 Then
            Res_address1 = ViewSV6("res_street", 0) & ""
            Res_address2 = ViewSV6("res_street2", 0) & ""
            Res_State = ViewSV6("res_state", 0) & ""
            Res_Country = ViewSV6("res_country", 0) & ""
            Res_Map = ViewSV6("res_map", 0) & ""
            Res_Ref = ViewSV6("res_ref", 0) & ""
            family_phone = ViewSV6("phone", 0) & ""
        End If
        OpenSV6("SELECT * FROM [Qry_suburb_load] WHERE [Surname_ID]=" & Val(Surname_id) & ";")
        If MaxRowSV6 > -1 Then
            Res_suburb = ViewSV6("suburb", 0) & ""
            Res_postcode = ViewSV6("postcode_var", 0) & ""
        End If
    End Sub

    ''' <summary>The address of the family printed at pos, as one line of its parts.</summary>
    Public Sub Retrieve_Address(ByVal pos As Integer, ByRef Street As String, ByRef Street2 As String, ByRef Suburb As String, ByRef Postcode As String,
                                ByRef State As String, ByRef Country As String, ByRef Map As String, ByRef Ref As String)
        Dim p1, p2, ps, pp, pst, pc As String
        Retrieve_All_Address_Details(pos, Street, Street2, Suburb, Postcode, State, Country, Map, Ref, p1, p2, ps, pp, pst, pc)
    End Sub

    ''' <summary>The family's address in one text box, for the custom reports.</summary>
    Public Sub Custom_Address_in_one_object(ByVal pos As Integer, ByRef Address As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        Retrieve_Address_in_one_object(pos, Address)
    End Sub

    ''' <summary>The family's phone, mobile, email and fax, one to a line, for the custom reports.</summary>
    Public Sub Custom_Family_Contact_in_one_object(ByVal pos As Integer, ByRef Contact As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        Dim phone, email, mobile, fax As String
        Retrieve_family_contact(pos, phone, email, mobile, fax)
        Contact.Text = String.Join(vbCrLf, {phone, mobile, email, fax}.Where(Function(l) Len(Trim(l)) > 0))
    End Sub
End Module
