''' <summary>
''' Decides, for the current report record, whether a floating sub-report is shown and whether the
''' section it stands for has any data. Custom_Floating_Sub_Data_find reads the global switch
''' Objects(103) and the Custom.Subs_Section_* options. It picks one Find_*_exist check by the
''' section type number 0 to 16 and treats a result as found only when it is -1. It turns that
''' result into three outputs the caller must read together: the return value, the shared flag
''' Custom_Floating_Deactive_Sub and, in one case, the caller's alp_mem.
''' Find_Custom_family_NoteBook_exist is the check for type 16, and it looks for notebook files on
''' disk for the current family and its people.
''' </summary>
Module Custom_Floating_Data

    ''' <summary>
    ''' Returns -1 only when the section is enabled, the chosen check finds no data and
    ''' Custom.Subs_Section_Ignore_Family_record is -1. Every other path returns 0. Besides the
    ''' return value it sets SubFloating.Visible and Custom_Floating_Deactive_Sub, and on the -1
    ''' path it may overwrite alp_mem, which is passed ByRef so the caller sees the change.
    ''' </summary>
    Public Function Custom_Floating_Sub_Data_find(ByRef SubFloating As GrapeCity.ActiveReports.SectionReportModel.SubReport, ByRef Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByRef alp_mem As String) As Integer

        ' Any status other than 0 counts as enabled. On this disabled path
        ' Custom_Floating_Deactive_Sub is not reset, so it keeps whatever value an earlier call
        ' left.
        If Objects(103).status = 0 Then ' if deactivated, don't bother to find out
            SubFloating.Visible = False
            Custom_Floating_Sub_Data_find = 0
        Else
            SubFloating.Visible = True
            ' temp_total is a found flag, not a count: -1 when the chosen check found data, 0
            ' otherwise.
            Dim temp_total As Integer
            ' Each type number from 0 to 16 selects one check, and all seventeen branches then
            ' apply the same three steps. A change to those steps has to be made in every branch
            ' to keep the types consistent.
            If Custom.Subs_Section_Active = 0 Then '"Individual"
                ' Reset first so that a -1 left by an earlier record does not carry over when this
                ' record has data.
                Custom_Floating_Deactive_Sub = 0
                ' Only an exact -1 from the check counts as found; any other value is handled like
                ' no data.
                If Find_Individual_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                ' With the only-if-data option on, an empty result raises the shared deactivate
                ' flag. With it off, the flag stays 0 even when nothing is found.
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                ' Example: with Ignore_Family_record at -1, the check returning 0 and the label
                ' text "A", alp_mem becomes "A" and the result is -1. The same settings with the
                ' check returning -1 give 0 and leave alp_mem untouched.
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    ' An empty label leaves the caller's alp_mem as it was instead of blanking it.
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    ' Reached when data exists or the ignore option is off; alp_mem is never
                    ' written on this path.
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 1 Then '"Individual Status"
                Custom_Floating_Deactive_Sub = 0
                ' Type 1 repeats the type 0 steps exactly; only the existence check differs.
                If Find_status_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 2 Then '"Family In Groups"
                Custom_Floating_Deactive_Sub = 0
                If Find_in_group_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 3 Then '"Family In Ministries"
                Custom_Floating_Deactive_Sub = 0
                If Find_ministry_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 4 Then '"Individual Medical"
                Custom_Floating_Deactive_Sub = 0
                ' Example for type 4: Find_medical_exist returns 0 and Activate_only_if_data is
                ' -1, so Custom_Floating_Deactive_Sub becomes -1 while the sub-report itself stays
                ' visible.
                If Find_medical_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 5 Then '"Individual Relationships"
                Custom_Floating_Deactive_Sub = 0
                ' Visibility was already set to True before the branch, so no branch hides the
                ' sub-report. Empty sections are signalled only through the flag and the return
                ' value.
                If Find_Relationship_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 6 Then '"Individual Dates"
                Custom_Floating_Deactive_Sub = 0
                If Find_Individual_Date_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 7 Then '"Individual Additional"
                Custom_Floating_Deactive_Sub = 0
                If Find_Flexi_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If

            ElseIf Custom.Subs_Section_Active = 8 Then
                Custom_Floating_Deactive_Sub = 0
                ' Type 8 follows the same steps as the other types.
                If Find_sms_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 9 Then '"Individual Emails"
                Custom_Floating_Deactive_Sub = 0
                If Find_email_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    ' Because alp_mem is ByRef, the copied label text replaces the caller's
                    ' variable directly.
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 10 Then '"Individual Contacts"
                Custom_Floating_Deactive_Sub = 0
                If Find_Other_Contact_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 11 Then '"Family Groups"
                Custom_Floating_Deactive_Sub = 0
                If Find_family_group_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 12 Then '"Family Events"
                Custom_Floating_Deactive_Sub = 0
                If Find_Events_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 13 Then '"Family Dates"
                Custom_Floating_Deactive_Sub = 0
                If Find_Family_Date_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 14 Then '"Family Attendances"
                Custom_Floating_Deactive_Sub = 0
                If Find_Family_Visit_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 15 Then '"Family Memo"
                Custom_Floating_Deactive_Sub = 0
                If Find_family_memo_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            ElseIf Custom.Subs_Section_Active = 16 Then '"Family NoteBook"
                Custom_Floating_Deactive_Sub = 0
                ' Type 16 checks for notebook files on disk through the function below.
                If Find_Custom_family_NoteBook_exist() = -1 Then
                    temp_total = -1
                Else
                    temp_total = 0
                End If
                If Custom.Subs_Section_Activate_only_if_data = -1 Then
                    If temp_total = 0 Then
                        Custom_Floating_Deactive_Sub = -1
                    End If
                End If
                If Custom.Subs_Section_Ignore_Family_record = -1 And temp_total = 0 Then ' forced into but no values
                    If Len(Alpha_Label.Text) > 0 Then
                        alp_mem = Alpha_Label.Text
                    End If
                    Custom_Floating_Sub_Data_find = -1
                Else
                    Custom_Floating_Sub_Data_find = 0
                End If
            Else
                ' A type outside 0 to 16 returns 0 and, unlike the branches above, does not reset
                ' Custom_Floating_Deactive_Sub, so the value from the last matching call stays in
                ' force.
                Custom_Floating_Sub_Data_find = 0
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns -1 as soon as any enabled notebook source has a file, otherwise 0.
    ''' Sub_Section_Objects entries 1, 2 and 3 switch on the family, family visitor and per-person
    ''' checks. Their order only decides which check ends the search first, not the result.
    ''' </summary>
    Public Function Find_Custom_family_NoteBook_exist() As Integer
        ' Example: with Report_surname_id 42 the family file is Nbpath followed by "G42.fll".
        ' AndAlso skips the disk lookup when the option is off.
        If Sub_Section_Objects(1).status = -1 AndAlso System.IO.File.Exists(Nbpath & "G" & Report_surname_id & ".fll") Then
            Return -1 ' family exists
        ElseIf Sub_Section_Objects(2).status = -1 AndAlso System.IO.File.Exists(Nbpath & "V" & Report_surname_id & ".fll") Then
            Return -1 ' family visitors exists
        End If

        ' The person check is reached only when neither family file produced a -1 above.
        If Sub_Section_Objects(3).status = -1 Then
            ' Each id names its own file, Nbpath & id & ".fll", with no prefix letter. A
            ' zero-length array has UBound -1, so the loop body never runs.
            For k As Integer = 0 To UBound(Report_person_id)
                If System.IO.File.Exists(Nbpath & Report_person_id(k) & ".fll") Then
                    Return -1 ' individual exists
                End If
            Next
        End If
        Return 0 ' nobody exists
    End Function
End Module
