Imports System.Drawing.Printing

Module Family_Data_Reports

#Region "FIND DATA TO PRINT"

    ''' <summary>
    ''' Return True inside a function declared As Integer comes back as -1 and False as 0, so
    ''' callers must test for nonzero or -1, not 1. This applies to every Find_ function here.
    ''' </summary>
    Public Function Find_status_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)

            'same as above but the begining of the query to findid every section. The person passed on the report is the second one also passed in the report
            For Each row As DataRow In Family_Table_Data("H", "person_id=" & Report_person_id(index))

                ' check the section for suppression.
                If Suppress_status_check(Mrow(row, "status_id")) = 0 Then

                    Return True
                End If
            Next
        Next
        Return False
    End Function
    'for individual
    Public Function Find_Individual_exist() As Integer
        Dim row As Object
        Dim grow As Object
        Dim wrow As Object

        For index As Integer = 0 To UBound(Report_person_id)

            'code above (if sub_section_objects)is checks for every item. if the print for any item is on the code proceeds to search the dset underdataset file for the relevant item data.
            'the person id of the table is taken against the current person id loop and andy number captured in the first index initiated in the primary loop for individuals

            Dim person As Integer = Report_person_id(index)
            ' Each section is tested only when its Sub_Section_Objects flag is on. Otherwise the
            ' jump goes straight to the next section. The first printable item for any person ends
            ' the whole search.
            If Not Sub_Section_Objects(3).status = True Then GoTo check_group
            'opens the person table
            row = DtsetMV0.Tables("B").Select("person_id=" & person)

            'found all name data is hidden then do not print the record.
            If row.Length > 0 AndAlso
                (Suppress_data_check(21) = 0) AndAlso
                ((Vrow(row(0).Item("preferred_name_hidden")) = False Or (Hidden_Prefer_Given = -1))) AndAlso
                Len(Vrow(row(0).Item("preferred_name"))) > 0 Then Return True

check_group:
            If Not Sub_Section_Objects(9).status = True Then GoTo check_contact
            'opens the occupation table

            grow = DtsetMV0.Tables("G").Select("person_id=" & person)

            'found all name data is hidden then do not print the record.
            If grow.Length > 0 AndAlso
                (Suppress_data_check(9) = 0) AndAlso
                ((Vrow(grow(0).Item("Bussiness_hidden")) = False Or (Hidden_occupation = -1))) AndAlso
                Len(Vrow(grow(0).Item("occupation"))) > 0 Then Return True

check_contact:
            If Not Sub_Section_Objects(2).status = True Then GoTo check_c
            'opens the person table

            wrow = DtsetMV0.Tables("B").Select("person_id=" & person)

            'found all all contact data is suppress then do not print the record.
            If wrow.Length > 0 Then
                ' Any one of these flags equal to 1 makes the record printable. No suppression
                ' check is applied to them.
                If Vrow(wrow(0).Item("Active")) = 1 Then Return True
                If Vrow(wrow(0).Item("Privacy")) = 1 Then Return True
                If Vrow(wrow(0).Item("Prospect")) = 1 Then Return True
                If Vrow(wrow(0).Item("Archive")) = 1 Then Return True
                If Vrow(wrow(0).Item("Contact")) = 1 Then Return True
                If Vrow(wrow(0).Item("Decease")) = 1 Then Return True

            End If

' The label is reached whether or not the contact section is enabled, so table C is always read.
' Each item inside is then gated by its own flag.
check_c:
            row = DtsetMV0.Tables("C").Select("person_id=" & person)

            If row.Length > 0 Then
                'dataset that returns all rows whose person_id is equal to the person key variable

                '---------------------- search in others

                ' check gender.
                If Sub_Section_Objects(4).status = True Then
                    ' Only gender codes 1 and 2 count as data. A blank value gives Val 0 and is
                    ' ignored.
                    Select Case CInt(Val(Vrow(row(0).Item("Gender"))))
                        Case 1
                            Return True
                        Case 2
                            Return True

                    End Select
                End If

                If Sub_Section_Objects(12).status = True Then
                    If (Vrow(row(0).Item("title_hidden")) = False Or Hidden_Title = -1) AndAlso Len(Vrow(row(0).Item("title"))) > 0 Then Return True
                End If

                ' check bertha.
                If Sub_Section_Objects(10).status = True AndAlso Suppress_data_check(1) = 0 Then
                    If (Vrow(row(0).Item("birthdate_hidden")) = False Or Hidden_Birth = -1) AndAlso Len(Vrow(row(0).Item("Birthdate"))) > 0 Then Return True
                End If


                If Sub_Section_Objects(7).status = True AndAlso Suppress_data_check(17) = 0 Then
                    If (Vrow(row(0).Item("surname_hidden")) = False Or Hidden_Other_surname = -1) AndAlso Len(Vrow(row(0).Item("other_surname"))) > 0 Then Return True
                End If


                If Sub_Section_Objects(8).status = True AndAlso Suppress_data_check(3) = 0 Then
                    If (Vrow(row(0).Item("middle_hidden")) = False Or Hidden_middle = -1) AndAlso Len(Vrow(row(0).Item("middle_name"))) > 0 Then Return True
                End If


                If Sub_Section_Objects(6).status = True AndAlso Suppress_data_check(5) = 0 Then
                    If (Vrow(row(0).Item("email_hidden")) = False Or Hidden_personal_email = -1) AndAlso Len(Vrow(row(0).Item("Personal_email"))) > 0 Then Return True
                End If

                If Sub_Section_Objects(5).status = True AndAlso Suppress_data_check(4) = 0 Then
                    If (Vrow(row(0).Item("mobile_hidden")) = False Or Hidden_personal_phone = -1) AndAlso Len(Vrow(row(0).Item("Mobile_phone"))) > 0 Then Return True
                End If

                If Sub_Section_Objects(14).status = True AndAlso Suppress_data_check(8) = 0 Then
                    If (Vrow(row(0).Item("Bussiness_phone_hidden")) = False Or Hidden_bussiness_phone = -1) AndAlso Len(Vrow(row(0).Item("business_phone"))) > 0 Then Return True
                End If

                If Sub_Section_Objects(15).status = True AndAlso Suppress_data_check(7) = 0 Then
                    If (Vrow(row(0).Item("bussiness_email_hidden")) = False Or Hidden_Bussiness_email = -1) AndAlso Len(Vrow(row(0).Item("business_email"))) > 0 Then Return True
                End If

                If Sub_Section_Objects(16).status = True AndAlso Suppress_data_check(6) = 0 Then
                    If (Vrow(row(0).Item("bussiness_fax_hidden")) = False Or Hidden_bussiness_fax = -1) AndAlso Len(Vrow(row(0).Item("business_fax"))) > 0 Then Return True
                End If



                If Sub_Section_Objects(11).status = True AndAlso Suppress_data_check(10) = 0 Then
                    ' School_Year must be non-empty and non-zero. "0", and text that Val reads as
                    ' 0, are treated as no data.
                    If Len(Vrow(row(0).Item("School_Year"))) > 0 AndAlso Val(Vrow(row(0).Item("School_Year"))) <> 0 Then Return True
                End If

            End If

        Next
        Return False

    End Function

    Public Function Find_family_group_exist() As Integer
        For Each row As DataRow In Family_Table_Data("R", "surname_id=" & Report_surname_id)
            ' Any one unsuppressed family group is enough to print the section.
            If Suppress_family_group_check(Mrow(row, "family_group_id")) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function
    Public Function Find_family_memo_exist() As Integer
        For Each row As DataRow In Family_Table_Data("X", "surname_id=" & Report_surname_id)
            'Do not apply suppress for prospect here as we could have deceased data they need as Prospect as Next of Kin (NOK).
            Return True
        Next
        Return False
    End Function

    Public Function Find_family_NoteBook_exist() As Integer
        ' File names are Nbpath followed by a prefix and the surname id. For example, surname id
        ' 42 gives Nbpath & "G42.fll" for general notes and Nbpath & "V42.fll" for visitation
        ' notes. Nbpath must already end with its separator.
        If notebook_general_notes = True AndAlso IO.File.Exists(Nbpath & "G" & Report_surname_id & ".fll") Then Return True
        If notebook_visitation_notes = True AndAlso IO.File.Exists(Nbpath & "V" & Report_surname_id & ".fll") Then Return True
        If notebook_personal_notes = True Then
            For index As Integer = 0 To UBound(Report_person_id)
                ' Personal note files carry no prefix. For example, person 17 is Nbpath &
                ' "17.fll".
                If IO.File.Exists(Nbpath & Report_person_id(index) & ".fll") Then Return True
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Together with Find_Manual_Personal_NoteBook_exist, this covers the same checks as
    ''' Find_family_NoteBook_exist, split into family and personal parts.
    ''' </summary>
    Public Function Find_Manual_Family_NoteBook_exist() As Integer
        If notebook_general_notes = True AndAlso IO.File.Exists(Nbpath & "G" & Report_surname_id & ".fll") Then Return True
        If notebook_visitation_notes = True AndAlso IO.File.Exists(Nbpath & "V" & Report_surname_id & ".fll") Then Return True
        Return False
    End Function
    Public Function Find_Manual_Personal_NoteBook_exist() As Integer
        If notebook_personal_notes = True Then
            For index As Integer = 0 To UBound(Report_person_id)
                If IO.File.Exists(Nbpath & Report_person_id(index) & ".fll") Then Return True
            Next
        End If
        Return False
    End Function
    Public Function Find_Other_Contact_exist() As Integer
        'loops the whole array
        For Each row As DataRow In Family_Table_Data("S", "surname_id=" & Report_surname_id)
            'Do not apply suppress for prospect here as we could have deceased data they need as Prospect as Next of Kin (NOK).
            'opens the contacts section record which has surname_id specified.
            Return True
        Next
        Return False
    End Function

    Public Function Find_Events_exist() As Integer
        'loops the whole array
        For Each row As DataRow In Family_Table_Data("T", "surname_id=" & Report_surname_id)
            'Do not apply suppress for prospect here as we could have deceased data they need as Prospect as Next of Kin (NOK).
            Return True
        Next
        Return False
    End Function
    Public Function Find_Family_Date_exist() As Integer
        'loops the whole array
        For Each row As DataRow In Family_Table_Data("U", "surname_id=" & Report_surname_id)
            'Do not apply suppress for prospect here as we could have deceased data they need as Prospect as Next of Kin (NOK).
            ' check the section for suppression.
            If Suppress_family_date_check(Mrow(row, "family_date_id")) = 0 Then
                ' Family dates are the only surname-level section here that applies a suppression
                ' check.
                Return True
            End If
        Next
        Return False
    End Function
    Public Function Find_Family_Visit_exist() As Integer
        'loops the whole array
        For Each row As DataRow In Family_Table_Data("V", "surname_id=" & Report_surname_id)
            'Do not apply suppress for prospect here as we could have deceased data they need as Prospect as Next of Kin (NOK).
            'opens the visits section record which has surname_id specified.
            Return True
        Next
        Return False
    End Function

    Public Function Find_sms_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)

            'same as above but the begining of the query to findid every section. The person passed on the report is the second one also passed in the report
            For Each row As DataRow In Family_Table_Data("P", "person_id=" & Report_person_id(index) & " AND [list_type] = 2")

                ' check the section for suppression.
                If Suppress_sms_list_check(Mrow(row, "list_id")) = 0 Then

                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_email_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)

            'same as above but the begining of the query to findid every section. The person passed on the report is the second one also passed in the report
            For Each row As DataRow In Family_Table_Data("Q", "person_id=" & Report_person_id(index) & " AND [list_type] = 1")

                ' check the section for suppression.
                If Suppress_email_list_check(Mrow(row, "list_id")) = 0 Then

                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_in_group_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)
            ' opens the group section with person_id equal to the current loop person_id
            For Each row As DataRow In Family_Table_Data("I", "person_id=" & Report_person_id(index))
                'check if the group id selected is not suppressed in thge group_reports section.
                If Suppress_in_group_check(Mrow(row, "group_id")) = 0 Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_in_group_History_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)
            ' opens the group history section with person_id equal to the current loop person_id
            For Each row As DataRow In Family_Table_Data("W", "person_id=" & Report_person_id(index))
                'check if the group id selected is not suppressed in thge group_reports section.
                If Suppress_in_group_check(Mrow(row, "group_id")) = 0 Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_ministry_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)
            ' opens the ministry section with person_id equal to the current loop person_id
            For Each row As DataRow In Family_Table_Data("J", "person_id=" & Report_person_id(index))
                'check if the ministry id selected is not suppressed.

                If Suppress_ministry_check(Mrow(row, "ministry_id")) = 0 Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_Individual_Date_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)
            ' opens the dates section with person_id equal to the current loop person_id
            For Each row As DataRow In Family_Table_Data("N", "person_id=" & Report_person_id(index))
                'check if the date id selected is not suppressed.

                If Suppress_in_date_check(Mrow(row, "in_date_id")) = 0 Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_Flexi_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)

            ' opens the flexi section with person_id equal to the current loop person_id
            For Each row As DataRow In Family_Table_Data("O", "person_id=" & Report_person_id(index))
                'check if the flexi id selected is not suppressed in thge flexi_reports section.

                If Suppress_flexi_check(Mrow(row, "flexi_id")) = 0 Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' The id parameter is reused for in_date_id inside the loop. The Select filter is evaluated
    ''' once, before the first pass, so it still uses the person id passed in.
    ''' </summary>
    Public Function Find_Individual_Date_specific_person_exists(ByVal id As Integer) As Integer

        For Each row As DataRow In Family_Table_Data("N", "person_id=" & id)
            'captures the in_date_id
            id = Mrow(row, "in_date_id")
            'check if section is suppressed
            If Suppress_in_date_check(id) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' As in the function above, id is overwritten with group_id only after the filter has been
    ''' built from the person id.
    ''' </summary>
    Public Function Find_Individual_specific_person_exists_History(ByVal id As Integer) As Integer

        For Each row As DataRow In Family_Table_Data("W", "person_id=" & id)
            'captures the group_id
            id = Mrow(row, "group_id")
            'check if section is suppressed
            If Suppress_in_group_check(id) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' As above, id becomes flexi_id only after the person filter has been evaluated.
    ''' </summary>
    Public Function Find_Individual_Flexi_person_exists(ByVal id As Integer) As Integer

        For Each row As DataRow In Family_Table_Data("O", "person_id=" & id)
            'captures the flexi_id
            id = Mrow(row, "flexi_id")
            'check if section is suppressed
            If Suppress_flexi_check(id) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Function Find_medical_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)
            ' opens the medical section with person_id equal to the current loop person_id
            For Each row As DataRow In Family_Table_Data("K", "person_id=" & Report_person_id(index))
                'check if the medical id selected is not suppressed.

                If Suppress_medical_check(Mrow(row, "medical_id")) = 0 Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_Relationship_exist() As Integer
        'loops the whole array
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)

            ' opens the relationship section with person_id equal to the current loop person_id
            For Each row As DataRow In Family_Table_Data("L", "person_id=" & Report_person_id(index))
                'check if the relationship id selected is not suppressed.

                If Suppress_relationship_check(Mrow(row, "relationship_id")) = 0 Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    Public Function Find_Occupation_exist() As Integer
        'loops the whole array and checks if any record is found in the particular section
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)
            ' finds if the person id is not empty
            Dim d_row As Object = DtsetMV0.Tables("G").Select("person_id=" & Report_person_id(index))
            ' Check there is something retrieved from the DB
            If d_row.Length > 0 AndAlso
                (Suppress_data_check(9) = 0) AndAlso
                ((Vrow(d_row(0).Item("Bussiness_hidden")) = False Or (Hidden_occupation = -1))) AndAlso
                Len(Vrow(d_row(0).Item("occupation"))) > 0 Then Return True
        Next
        Return False
    End Function
    Public Function Find_Birthdates_exist() As Integer
        'loops the whole array and checks if any record is found in the particular section
        'each array index is not null and less or equal to person array number or index parameter
        For index As Integer = 0 To UBound(Report_person_id)
            ' finds if the person id is not empty
            Dim d_row As Object = DtsetMV0.Tables("F").Select("person_id=" & Report_person_id(index))
            ' Check there is something retrieved from the DB
            If d_row.Length > 0 AndAlso
                (Suppress_data_check(1) = 0) AndAlso
                ((Vrow(d_row(0).Item("birthdate_hidden")) = False Or (Hidden_Birth = -1))) AndAlso
                Len(Vrow(d_row(0).Item("Birthdate"))) > 0 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' dat is always cleared first, so an empty string means nothing printable. That covers a
    ''' missing row, suppression, a hidden birthdate or a blank birthdate.
    ''' </summary>
    Public Sub Retrieve_Birthdate(ByVal p_id As Integer, ByVal p_position As Integer, ByRef dat As String)

        dat = ""

        Dim row As Object = DtsetMV0.Tables("F").Select("person_id=" & p_id)
        ' Check there is something retrieved from the DB
        If row.Length > 0 AndAlso
            (Suppress_data_check(1) = 0) AndAlso
            ((Vrow(row(0).Item("birthdate_hidden")) = False Or (Hidden_Birth = -1))) AndAlso
            Len(Vrow(row(0).Item("Birthdate"))) > 0 Then

            ' This must pass the same conditions as Find_Birthdates_exist, or a section could be
            ' headed but print nothing.
            Dim dat_temp As String = Date_Short_Time(Vrow(row(0).Item("Birthdate")))
            'If year =1800 then suppress birthdate year.
            If InStr(1, dat_temp, "1800") > 0 Then dat_temp = Left1(dat_temp, Len(dat_temp) - 4) & "XXXX"

            ' Positions 1 and 2 follow setting 2, and positions 3 and above follow setting 19. A
            ' position of 0 or below also falls under setting 2.
            If Suppress_data_check(2) = -1 And p_position < 3 Then
                'drop the year.
                dat_temp = Left(dat_temp, Len(dat_temp) - 5)

            End If

            If Suppress_data_check(19) = -1 And p_position > 2 Then
                'drop the year.
                dat_temp = Left(dat_temp, Len(dat_temp) - 5)

            End If
            dat = dat_temp
        End If


    End Sub

    Public Sub Retrieve_Occupation(ByVal p_id As Integer, ByRef dat As String)

        dat = ""

        Dim row As Object = DtsetMV0.Tables("G").Select("person_id=" & p_id)
        ' Check there is something retrieved from the DB
        If row.Length > 0 AndAlso
            (Suppress_data_check(9) = 0) AndAlso
            ((Vrow(row(0).Item("Bussiness_hidden")) = False Or (Hidden_occupation = -1))) AndAlso
            Len(Vrow(row(0).Item("occupation"))) > 0 Then

            dat = Vrow(row(0).Item("occupation"))
        End If


    End Sub

    Public Sub Retrieve_Status(ByVal p_id As Integer, ByRef dat As String)

        dat = ""
        For Each row As DataRow In Family_Table_Data("H", "person_id=" & p_id)

            ' check the section for suppression.
            If Suppress_status_check(Mrow(row, "status_id")) = 0 Then
                dat = dat & Mrow(row, "status") & ","
            End If
        Next
        ' Removes the trailing comma. For example, "Member,Visitor," becomes "Member,Visitor".
        ' When every row is suppressed, dat stays empty.
        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)
    End Sub

    Public Sub Retrieve_Family_Group(ByRef dat As String)

        dat = ""
        For Each row As DataRow In Family_Table_Data("R", "surname_id=" & Report_surname_id)

            ' check the section for suppression.
            If Suppress_family_group_check(Mrow(row, "family_group_id")) = 0 Then
                dat = dat & Mrow(row, "group1") & ","
            End If
        Next
        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)
    End Sub

    Public Sub Retrieve_Family_Memo(ByRef dat As String)

        dat = ""
        For Each row As DataRow In Family_Table_Data("X", "surname_id=" & Report_surname_id)
            ' Memo records are joined with no separator and no suppression check, matching
            ' Find_family_memo_exist.
            dat = dat & Mrow(row, "Memo_Record")
        Next
    End Sub

    Public Sub Retrieve_Sms_list(ByVal p_id As Integer, ByRef dat As String)

        dat = ""
        For Each row As DataRow In Family_Table_Data("P", "person_id=" & p_id & " AND List_type = 2")

            ' check the section for suppression.
            If Suppress_sms_list_check(Mrow(row, "list_id")) = 0 Then
                dat = dat & Mrow(row, "list_name") & ","
            End If
        Next
        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)
    End Sub

    Public Sub Retrieve_Email_list(ByVal p_id As Integer, ByRef dat As String)

        dat = ""
        For Each row As DataRow In Family_Table_Data("Q", "person_id=" & p_id & " AND List_type = 1")

            ' check the section for suppression.
            If Suppress_email_list_check(Mrow(row, "list_id")) = 0 Then
                dat = dat & Mrow(row, "list_name") & ","
            End If
        Next
        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)
    End Sub

    Public Sub Retrieve_in_group(ByVal p_id As Integer, ByRef dat As String)

        dat = ""
        For Each row As DataRow In Family_Table_Data("I", "person_id=" & p_id)

            ' check the section for suppression.
            If Suppress_in_group_check(Mrow(row, "group_id")) = 0 Then
                dat = dat & Mrow(row, "group1") & ","
            End If
        Next
        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)

    End Sub

    Public Sub Retrieve_ministry_active(ByVal p_id As Integer, ByRef dat As String)

        dat = ""
        ' ministry_type 1 is listed here and 2 in Retrieve_ministry_potential. Both share one
        ' suppression list.
        For Each row As DataRow In Family_Table_Data("J", "person_id=" & p_id & " AND ministry_type = 1")

            ' check the section for suppression.
            If Suppress_ministry_check(Mrow(row, "ministry_id")) = 0 Then
                dat = dat & Mrow(row, "ministry") & ","
            End If
        Next

        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)
    End Sub

    Public Sub Retrieve_ministry_potential(ByVal p_id As Integer, ByRef dat As String)

        dat = ""
        For Each row As DataRow In Family_Table_Data("J", "person_id=" & p_id & " AND ministry_type = 2")

            ' check the section for suppression.
            If Suppress_ministry_check(Mrow(row, "ministry_id")) = 0 Then
                dat = dat & Mrow(row, "ministry") & ","
            End If
        Next
        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)
    End Sub

    Public Sub Retrieve_medical(ByVal p_id As Integer, ByRef dat As String)

        Dim medical As String
        Dim notes As String

        dat = ""
        For Each row As DataRow In Family_Table_Data("K", "person_id=" & p_id)

            ' check the section for suppression.
            If Suppress_medical_check(Mrow(row, "medical_id")) = 0 Then
                medical = Mrow(row, "medical")
                notes = Mrow(row, "medical_notes")
                If Len(notes) > 0 Then
                    ' With notes present an entry reads "medical - notes". Without notes it reads
                    ' just "medical".
                    dat = dat & medical & " - " & notes & Carriage_R
                Else
                    dat = dat & medical & Carriage_R
                End If
            End If
        Next
        ' Drops one trailing character, the end of the last Carriage_R appended in the loop. An
        ' empty result stays empty.
        If Len(dat) > 0 Then dat = Left(dat, Len(dat) - 1)
    End Sub

    Public Sub Retrieve_Relationship(ByVal p_id As Integer, ByRef dat As String)

        Dim relationship As String
        Dim r_id As Integer
        Dim text1 As String

        Dim Text_name As String
        Dim Text_surname As String
        Dim t_person_id As Integer




        dat = ""
        For Each row As Object In Family_Table_Data("L", "person_id=" & p_id)
            If Suppress_relationship_check(Mrow(row, "relationship_id")) = 0 Then
                relationship = Mrow(row, "relationship")
                r_id = Mrow(row, "relationship_key_id")
                ' These are reset for every relationship row so that names from the previous
                ' relationship do not carry into this one.
                text1 = ""
                Text_name = ""
                Text_surname = ""
                ' When pass13 is set, only linked people with a Relationship_People_id above 0 are
                ' listed. Their surname is replaced by other_surname when that surname is not
                ' hidden, or when pass14 allows hidden ones. The jump then skips the plain listing
                ' below.
                If pass13 = True Then
                    For Each row2 As DataRow In Family_Table_Data("M", "Relationship_Key_ID=" & r_id)
                        Text_name = Mrow(row2, "Name")
                        Text_surname = Mrow(row2, "Surname")
                        t_person_id = Mrow(row2, "Relationship_People_id")


                        If t_person_id > 0 Then
                            row = DtsetMV0.Tables("C").Select("person_id=" & t_person_id)
                            If (Vrow(row(0).Item("surname_hidden")) = False Or pass14 = True) AndAlso Len(Vrow(row(0).Item("other_surname"))) > 0 Then Text_surname = Vrow(row(0).Item("other_surname"))
                            text1 = text1 & Text_surname & " " & Text_name & ", "
                        End If
                    Next

                    GoTo relationship_exit
                End If

                For Each row2 As DataRow In Family_Table_Data("M", "Relationship_Key_ID=" & r_id)
                    text1 = text1 & Mrow(row2, "Surname") & " " & Mrow(row2, "Name") & ", "
                Next
relationship_exit:
                ' Removes the trailing ", " (two characters). For example, "Smith John, Smith Ann,
                ' " becomes "Smith John, Smith Ann". A relationship with no names still prints as
                ' "relationship - ".
                If Len(text1) > 0 Then text1 = Left(text1, Len(text1) - 2)
                ' Each entry here keeps its trailing Carriage_R. Only Retrieve_medical trims its
                ' last character.
                dat = dat & relationship & " - " & text1 & Carriage_R

            End If
        Next

    End Sub


    ''' <summary>
    ''' Returns the DataRow array from Select, which is empty when nothing matches. The filter is
    ''' built by string concatenation, so the ids passed in must be numeric.
    ''' </summary>
    Public Function Family_Table_Data(ByVal Tb As String, ByVal sql As String)
        Return DtsetMV0.Tables(Tb).Select(sql)

    End Function

#End Region

End Module
