''' <summary>
''' The selected people, a family a row, with what is ticked in the Manual Report Settings window (Pre_Flight_Manual_Report,
''' read through Manaul_Report's checks): each person's ticked details, statuses, relationships and SMS lists, the family's
''' ticked details and dates, then the ticked subjects' sub reports, which take their manual branches while the report runs
''' (Manual_Report_Active).
''' </summary>
Public Class Manual_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(1, 1, New Integer() {0, 1, 2, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23}, Ticked_Sub_Reports())
    End Sub

    ''' <summary>The sub reports of the ticked subjects; each is left out of a row with nothing of it to show.</summary>
    Private Shared Function Ticked_Sub_Reports() As Func(Of GrapeCity.ActiveReports.SectionReport)()
        ' The settings of the window last loaded, while it is open; once it is disposed (its email window closed), those of a new one.
        If Access_Form_Manual_Setup Is Nothing OrElse Access_Form_Manual_Setup.IsDisposed Then Access_Form_Manual_Setup = Pre_Flight_Manual_Report
        Dim subs As New List(Of Func(Of GrapeCity.ActiveReports.SectionReport))
        If Manual_Individual_Occupation_check() Then subs.Add(Function() If(Find_Occupation_exist(), New Occupation_sub, Nothing))
        If Manual_in_group_check() Then subs.Add(Function() If(Find_in_group_exist(), New In_Group_sub, Nothing))
        If Manual_ministry_check() Then subs.Add(Function() If(Find_ministry_exist(), New Ministry_sub, Nothing))
        If Manual_medical_check() Then subs.Add(Function() If(Find_medical_exist(), New Medical_sub, Nothing))
        If Manual_email_list_check() Then subs.Add(Function() If(Find_email_exist(), New Email_list_sub, Nothing))
        If Manual_in_date_check() Then subs.Add(Function() If(Manual_Find_Individual_Date_exist(), New Individual_Date_sub, Nothing))
        If Manual_flexi_check() Then subs.Add(Function() If(Manual_Find_flexi_exist(), New Flexi_sub, Nothing))
        If Manual_other_Contact_check() Then subs.Add(Function() If(Find_Other_Contact_exist(), New Family_Contacts_Sub, Nothing))
        If Manual_visitation_check() Then subs.Add(Function() If(Find_Family_Visit_exist(), New Family_Visitation_Sub, Nothing))
        ' The NoteBook and portrait choices, as the window's OK (Btn_ok_Click) sets them.
        If notebook_general_notes = -1 OrElse notebook_visitation_notes = -1 OrElse notebook_personal_notes = -1 Then
            subs.Add(Function() If(Find_Manual_Family_NoteBook_exist() OrElse Find_Manual_Personal_NoteBook_exist(), New Family_NoteBook_Sub, Nothing))
        End If
        If Family_Portraits_Included = -1 Then subs.Add(Function() New Family_Photo_Sub)
        Return subs.ToArray()
    End Function

    Private Sub Manual_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Manual_Report_Active = -1
    End Sub

    Private Sub Manual_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        Manual_Report_Active = 0
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim parts As New List(Of String)
        Dim retrieves As New List(Of Person_Retrieve) From {AddressOf Retrieve_Ticked_Details}
        If Manual_status_check() Then retrieves.Add(AddressOf Retrieve_Status)
        If Manual_relationship_check() Then retrieves.Add(AddressOf Retrieve_Relationship)
        If Manual_sms_list_check() Then retrieves.Add(AddressOf Retrieve_Sms_list)
        For Each retrieve In retrieves
            Dim lines = Person_Lines(retrieve)
            If Len(lines) > 0 Then parts.Add(lines)
        Next
        parts.AddRange(Family_Details())
        Details.Text = String.Join(vbCrLf, parts)
    End Sub

    ''' <summary>A person's ticked details: id, gender and condition, then those Retrieve_Personal_Details_in_one_object_For_CarePlus lists.</summary>
    Private Sub Retrieve_Ticked_Details(p_id As Integer, ByRef dat As String)
        Dim values As New List(Of String)
        If Manual_Person_ID_check() Then values.Add("ID " & p_id)
        Dim details As DataRow() = Family_Table_Data("C", "person_id=" & p_id)
        If Manual_Gender_check() AndAlso details.Length > 0 Then values.Add(Choose(Val(Mrow(details(0), "Gender")) + 1, "", "Male", "Female"))
        Dim people As DataRow() = Family_Table_Data("B", "person_id=" & p_id)
        If Manual_Individual_condition_check() AndAlso people.Length > 0 Then
            values.Add(String.Join(" ", {"Active", "Privacy", "Prospect", "Archive", "Contact", "Decease"}.Where(Function(c) Val(Mrow(people(0), c)) = 1)))
        End If
        Dim areas(16) As Integer
        areas(5) = Manual_birthdate_check() : areas(6) = Manual_Title_check() : areas(7) = Manual_Middle_Name_check()
        areas(8) = Manual_Personal_email_check() : areas(9) = Manual_mobile_check() : areas(10) = Manual_business_phone_check()
        areas(11) = Manual_business_email_check() : areas(12) = Manual_business_fax_check() : areas(14) = Manual_school_year_check()
        areas(15) = Manual_other_surname_check() : areas(16) = Manual_preferred_Name_check()
        Dim box As New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Retrieve_Personal_Details_in_one_object_For_CarePlus(p_id, 0, box, areas)
        values.AddRange(Split(box.Text, Carriage_R).Select(Function(v) Trim(v)))
        dat = String.Join(", ", values.Where(Function(v) Len(v) > 0))
    End Sub

    ''' <summary>The family's ticked details: contacts, condition, file dates, addresses, group, ticked dates, events and memo.</summary>
    Private Function Family_Details() As List(Of String)
        Dim lines As New List(Of String)
        Dim phone, email, mobile, fax As String
        Retrieve_family_contact(pos, phone, email, mobile, fax)
        Dim contacts As New List(Of String)
        If Manual_fm_phone_check() Then contacts.Add(phone)
        If Manual_fm_mobile_check() Then contacts.Add(mobile)
        If Manual_fm_fax_check() Then contacts.Add(fax)
        If Manual_fm_email_check() Then contacts.Add(email)
        lines.Add(String.Join(", ", contacts.Where(Function(c) Len(c) > 0)))
        Dim family As DataRow() = Family_Table_Data("A", "surname_id=" & Report_surname_id)
        If family.Length > 0 Then
            If Manual_fm_condition_check() Then lines.Add(Choose(Val(Mrow(family(0), "Condition")) + 1, "Active", "Privacy Request", "Prospect", "Archive"))
            If Manual_created_edit_check() Then lines.Add("Created " & Date_Short_Time(Mrow(family(0), "Created")) & ", Last Edit " & Date_Short_Time(Mrow(family(0), "Last_Edit")))
        End If
        lines.AddRange(Address_Lines(pos, Manual_Report_Residential_Address, Manual_Report_Post_Address))
        Dim dat As String = ""
        If Manual_family_group_check() Then Retrieve_Family_Group(dat) : lines.Add(dat)
        If Manual_FM_date_check() Then
            Dim F_key(-1) As Integer
            Find_Manual_Family_Date(F_key)
            For Each key In F_key
                Dim row As DataRow = Family_Table_Data("U", "Dummy_Key=" & key)(0)
                lines.Add(Date_Short_Time(Mrow(row, "Family_date")) & " " & Mrow(row, "Date_Description"))
            Next
        End If
        If Manual_family_event_check() Then
            For Each row As DataRow In Family_Table_Data("T", "surname_id=" & Report_surname_id)
                lines.Add(Date_Short_Time(Mrow(row, "event_date")) & " " & Mrow(row, "event"))
            Next
        End If
        If family_file_memo_include = -1 Then Retrieve_Family_Memo(dat) : lines.Add(dat)
        lines.RemoveAll(Function(l) Len(Trim(l)) = 0)
        Return lines
    End Function
End Class
