''' <summary>
''' A person's details for the reports, read from the report tables that Setup_Report_Data_Tables loads
''' (B: Tbl_people, C: Tbl_personal_details), as the exchange reports (EC1/EC2_Personal_Details) list them: a
''' detail shows when its kind is not suppressed (Suppress_data_check) and the person has not hidden it, or the
''' report shows hidden details. Given positions 1 and 2 are the adults, 3 on the children.
''' </summary>
Module Report_Personal_Details

    Private Function Person_Rows(ByVal table As String, ByVal person_id As Integer) As DataRow()
        If DtsetMV0 Is Nothing OrElse Not DtsetMV0.Tables.Contains(table) Then Return New DataRow() {}
        Return DtsetMV0.Tables(table).Select("person_id=" & person_id)
    End Function

    Private Function Field(ByVal row As DataRow, ByVal column As String) As String
        If row Is Nothing OrElse Not row.Table.Columns.Contains(column) Then Return ""
        Return CStr(Vrow(row(column)) & "")
    End Function

    Private Function Shown(ByVal row As DataRow, ByVal hiddenColumn As String, ByVal suppressKind As Integer, ByVal showHidden As Integer) As Boolean
        If suppressKind > 0 AndAlso Suppress_data_check(suppressKind) = -1 Then Return False
        If showHidden = -1 OrElse Not row.Table.Columns.Contains(hiddenColumn) Then Return True
        Return Val(row(hiddenColumn) & "") = 0
    End Function

    ''' <summary>The lines of a person's details: title and preferred name (when the report lists all
    ''' data), birth date, middle name, email, mobile, business phone, email and fax, and school year.</summary>
    Private Function Detail_Lines(ByVal p_id As Integer, ByVal p_position As Integer) As List(Of String)
        Dim lines As New List(Of String)
        Dim people() As DataRow = Person_Rows("B", p_id)
        If All_Data_Report = -1 AndAlso people.Length > 0 AndAlso Shown(people(0), "preferred_name_hidden", 21, Hidden_Prefer_Given) AndAlso Len(Field(people(0), "preferred_name")) > 0 Then
            lines.Add(Field(people(0), "preferred_name"))
            lines.Add(Field(people(0), "name"))
        End If
        Dim details() As DataRow = Person_Rows("C", p_id)
        If details.Length = 0 Then Return lines
        Dim r As DataRow = details(0)
        If All_Data_Report = -1 AndAlso Shown(r, "title_hidden", 0, Hidden_Title) Then lines.Add(Field(r, "Title"))
        If Shown(r, "birthdate_hidden", 1, Hidden_Birth) AndAlso Len(Field(r, "Birthdate")) > 0 Then
            Dim birth_date As String = Date_Short_Time(Field(r, "Birthdate"))
            If InStr(1, birth_date, "1800") > 0 Then birth_date = Left(birth_date, Len(birth_date) - 4) & "XXXX"
            If (Suppress_data_check(2) = -1 And p_position < 3) Or (Suppress_data_check(19) = -1 And p_position > 2) Then
                If Len(birth_date) > 5 Then birth_date = Left(birth_date, Len(birth_date) - 5)
            End If
            lines.Add(birth_date)
        End If
        If Shown(r, "middle_hidden", 3, Hidden_middle) Then lines.Add(Field(r, "middle_name"))
        If Shown(r, "email_hidden", 5, Hidden_personal_email) Then lines.Add(Field(r, "Personal_email"))
        If Shown(r, "mobile_hidden", 4, Hidden_personal_phone) Then lines.Add(Field(r, "Mobile_phone"))
        If Shown(r, "Bussiness_phone_hidden", 6, Hidden_bussiness_phone) Then lines.Add(Field(r, "business_phone"))
        If Shown(r, "bussiness_email_hidden", 7, Hidden_Bussiness_email) Then lines.Add(Field(r, "business_email"))
        If Shown(r, "bussiness_fax_hidden", 8, Hidden_bussiness_fax) Then lines.Add(Field(r, "business_fax"))
        If Suppress_data_check(10) = 0 AndAlso Val(Field(r, "School_Year")) <> 0 Then lines.Add("Year: " & Field(r, "School_Year"))
        lines.RemoveAll(Function(l) Len(Trim(l)) = 0)
        Return lines
    End Function

    ''' <summary>Puts a person's details into one text box, one to a line.</summary>
    Public Sub Retrieve_Personal_Details_in_one_object(ByVal p_id As Integer, ByVal p_position As Integer, ByRef Details As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        Details.Text = String.Join(Carriage_R, Detail_Lines(p_id, p_position).Select(Function(l) Add_Space_String & l))
    End Sub

    ''' <summary>
    ''' The Child Safe reports' version: only the details ticked in the report's personal details list,
    ''' active_areas(5 to 16) as PreFlight_ChildSafe_Content numbers them (the family ones, 1 to 4, are
    ''' on the family part), each shown unless the person hid it and the report hides hidden details.
    ''' </summary>
    Public Sub Retrieve_Personal_Details_in_one_object_For_CarePlus(ByVal p_id As Integer, ByVal p_position As Integer, ByRef Details As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal active_areas() As Integer)
        Dim lines As New List(Of String)
        Dim people() As DataRow = Person_Rows("B", p_id)
        Dim details_rows() As DataRow = Person_Rows("C", p_id)
        If details_rows.Length > 0 Then
            Dim r As DataRow = details_rows(0)
            Dim wanted() As String = {"Birthdate", "Title", "middle_name", "Personal_email", "Mobile_phone", "business_phone", "business_email", "business_fax", "Occupation", "School_Year", "other_surname"}
            Dim hidden() As String = {"birthdate_hidden", "title_hidden", "middle_hidden", "email_hidden", "mobile_hidden", "Bussiness_phone_hidden", "bussiness_email_hidden", "bussiness_fax_hidden", "", "", "surname_hidden"}
            Dim show_hidden() As Integer = {Hidden_Birth, Hidden_Title, Hidden_middle, Hidden_personal_email, Hidden_personal_phone, Hidden_bussiness_phone, Hidden_Bussiness_email, Hidden_bussiness_fax, Hidden_occupation, 0, Hidden_Other_surname}
            For k As Integer = 0 To wanted.Length - 1
                If active_areas(k + 5) <> 0 AndAlso Shown(r, hidden(k), 0, show_hidden(k)) Then
                    Dim value As String = Field(r, wanted(k))
                    If k = 0 AndAlso Len(value) > 0 Then value = Date_Short_Time(value)
                    If k = 9 Then value = If(Val(value) = 0, "", "Year: " & value)
                    lines.Add(value)
                End If
            Next
        End If
        If active_areas(16) <> 0 AndAlso people.Length > 0 AndAlso Shown(people(0), "preferred_name_hidden", 0, Hidden_Prefer_Given) Then lines.Add(Field(people(0), "preferred_name"))
        lines.RemoveAll(Function(l) Len(Trim(l)) = 0)
        Details.Text = String.Join(Carriage_R, lines.Select(Function(l) Add_Space_String & l))
    End Sub

    ''' <summary>The same for the custom reports.</summary>
    Public Sub Custom_Personal_Details_in_one_object(ByVal p_id As Integer, ByVal p_position As Integer, ByRef Details As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        Retrieve_Personal_Details_in_one_object(p_id, p_position, Details)
    End Sub

    ''' <summary>A person's portrait file, title, given name, email and mobile, with the family name and
    ''' residential street, suburb and postcode, and (where asked) the business phone and email, shown as Detail_Lines shows it.</summary>
    Public Sub Retrieve_Personal_Details(ByVal p_id As Integer, ByVal p_position As Integer, ByRef Person_image As String, ByRef P_Title As String, ByRef P_firstname As String,
                                         ByRef Email_personal As String, ByRef Person_Mobile As String, ByRef Family_Name As String,
                                         ByRef E_Street As String, ByRef E_Suburb As String, ByRef E_Postcode As String, Optional ByRef Business_Phone As String = "", Optional ByRef Business_Email As String = "")
        Person_image = "" : P_Title = "" : P_firstname = "" : Email_personal = "" : Person_Mobile = "" : Family_Name = "" : E_Street = "" : E_Suburb = "" : E_Postcode = "" : Business_Phone = "" : Business_Email = ""
        If Len(Portrait_Path) > 0 AndAlso IO.File.Exists(Portrait_Path & p_id & ".jpg") Then Person_image = Portrait_Path & p_id & ".jpg"
        Dim people() As DataRow = Person_Rows("B", p_id)
        If people.Length > 0 Then P_firstname = Field(people(0), "name")
        Dim details() As DataRow = Person_Rows("C", p_id)
        If details.Length > 0 Then
            Dim r As DataRow = details(0)
            If Shown(r, "title_hidden", 0, Hidden_Title) Then P_Title = Field(r, "Title")
            If Shown(r, "email_hidden", 5, Hidden_personal_email) Then Email_personal = Field(r, "Personal_email")
            If Shown(r, "mobile_hidden", 4, Hidden_personal_phone) Then Person_Mobile = Field(r, "Mobile_phone")
            Family_Name = Field(r, "Surname")
            If Shown(r, "Bussiness_phone_hidden", 6, Hidden_bussiness_phone) Then Business_Phone = Field(r, "business_phone")
            If Shown(r, "bussiness_email_hidden", 7, Hidden_Bussiness_email) Then Business_Email = Field(r, "business_email")
        End If
        Dim s2, st, co, mp, rf As String
        Report_Address.Retrieve_Address(0, E_Street, s2, E_Suburb, E_Postcode, st, co, mp, rf)
    End Sub
End Module
