' Per-record handling of seventeen optional sub-sections of an ActiveReports section report, plus
' teardown of its subreports. Custom_Section_Sub_Data_find runs only when Objects(104) is on. It
' walks the sub-sections in fixed order 0 to 16, shows each active one, sets its
' Custom_Section_Deactive_* flag from whether data exists, and may stop early with a non-zero
' result. The arrays Custom.Subs_Active, Subs_Activate_only_if_data and Subs_Ignore_Family_record
' share one index per sub-section across both methods. Dispose_Section_Subs and
' Dispose_Floating_sub release the subreports gated by Objects(104) and Objects(103), leaving
' their fields as Nothing.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Returns 0 when every active sub-section was processed. It returns -1 (True as an Integer) as
    ''' soon as an active sub-section flagged in Subs_Ignore_Family_record has no data. alp_mem is
    ''' ByRef: it is overwritten with Alpha_Label's text only on that early return and only when the
    ''' label is non-empty. On a 0 result or an empty label, the caller's value is left unchanged.
    ''' </summary>
    Function Custom_Section_Sub_Data_find(ByRef alp_mem As String) As Integer
        ' A status of 0 means the section subreports are off, so nothing is shown or flagged and
        ' the result is 0. Any other value, not just -1, enters the walk.
        If Objects(104).status = 0 Then
            Custom_Section_Sub_Data_find = 0
        Else
            ' Holds the current sub-section's data check as -1 or 0. It is reassigned in every
            ' active block before being read, so no value carries from one sub-section into the
            ' next.
            Dim mem_chk As Integer
            ' Each block below has this shape, keyed by one index, here 0. Subs_Active must equal
            ' exactly -1, so a flag of 1 would skip the block. Visible and the Deactive flag are
            ' reset first, so a value set on an earlier call does not linger.
            If Custom.Subs_Active(0) = -1 Then
                SubSection_Personal.Visible = True
                Custom_Section_Deactive_Personal = 0
                ' Example: if Find_Section_Individual_exist returns False, mem_chk becomes 0. With
                ' Subs_Activate_only_if_data(0) = True, Personal is marked deactive (-1) but stays
                ' visible. The walk then moves on to index 1, unless Subs_Ignore_Family_record(0)
                ' is also True.
                If Find_Section_Individual_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(0) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Personal = TRUE
                ' The early return skips every later index, so sub-sections after this one keep
                ' the Visible and Deactive values from an earlier call. The order 0 to 16
                ' therefore decides which ignore flag ends the walk when several sub-sections lack
                ' data.
                If Custom.Subs_Ignore_Family_record(0) = TRUE And mem_chk = FALSE Then
                    ' Copied only when non-empty, so an empty label never blanks the caller's
                    ' value.
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            ' Index 1 pairs the Status control with Find_status_exist. Each index here must name
            ' the same sub-section as the same index in Dispose_Section_Subs.
            If Custom.Subs_Active(1) = -1 Then
                SubSection_Status.Visible = True
                Custom_Section_Deactive_Status = 0
                If Find_status_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(1) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Status = TRUE
                If Custom.Subs_Ignore_Family_record(1) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(2) = -1 Then
                SubSection_In_Group.Visible = True
                Custom_Section_Deactive_In_Group = 0
                If Find_in_group_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(2) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_In_Group = TRUE
                If Custom.Subs_Ignore_Family_record(2) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(3) = -1 Then
                SubSection_Ministry.Visible = True
                Custom_Section_Deactive_Ministry = 0
                If Find_ministry_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(3) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Ministry = TRUE
                If Custom.Subs_Ignore_Family_record(3) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(4) = -1 Then
                SubSection_Medical.Visible = True
                Custom_Section_Deactive_Medical = 0
                If Find_medical_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(4) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Medical = TRUE
                If Custom.Subs_Ignore_Family_record(4) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(5) = -1 Then
                SubSection_Relationship.Visible = True
                Custom_Section_Deactive_Relationship = 0
                If Find_Relationship_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(5) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Relationship = TRUE
                If Custom.Subs_Ignore_Family_record(5) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(6) = -1 Then
                SubSection_In_Date.Visible = True
                Custom_Section_Deactive_In_Date = 0
                If Find_Individual_Date_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(6) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_In_Date = TRUE
                If Custom.Subs_Ignore_Family_record(6) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(7) = -1 Then
                SubSection_Flexi.Visible = True
                Custom_Section_Deactive_Flexi = 0
                If Find_Flexi_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(7) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Flexi = TRUE
                If Custom.Subs_Ignore_Family_record(7) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(8) = -1 Then
                SubSection_Sms.Visible = True
                Custom_Section_Deactive_SMS = 0
                If Find_sms_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(8) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_SMS = TRUE
                If Custom.Subs_Ignore_Family_record(8) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(9) = -1 Then
                SubSection_Email.Visible = True
                Custom_Section_Deactive_Email = 0
                If Find_email_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(9) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Email = TRUE
                If Custom.Subs_Ignore_Family_record(9) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            ' Index 10 is shown as Family_Contacts, but its data check is
            ' Find_Other_Contact_exist.
            If Custom.Subs_Active(10) = -1 Then
                SubSection_Family_Contacts.Visible = True
                Custom_Section_Deactive_Family_Contacts = 0
                If Find_Other_Contact_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(10) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Family_Contacts = TRUE
                If Custom.Subs_Ignore_Family_record(10) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(11) = -1 Then
                SubSection_Family_Groups.Visible = True
                Custom_Section_Deactive_Family_Groups = 0
                If Find_family_group_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(11) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Family_Groups = TRUE
                If Custom.Subs_Ignore_Family_record(11) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(12) = -1 Then
                SubSection_Family_Events.Visible = True
                Custom_Section_Deactive_Family_Events = 0
                If Find_Events_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(12) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Family_Events = TRUE
                If Custom.Subs_Ignore_Family_record(12) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(13) = -1 Then
                SubSection_Family_Dates.Visible = True
                Custom_Section_Deactive_Family_Dates = 0
                If Find_Family_Date_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(13) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Family_Dates = TRUE
                If Custom.Subs_Ignore_Family_record(13) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(14) = -1 Then
                SubSection_Family_Visitation.Visible = True
                Custom_Section_Deactive_Family_Visitation = 0
                If Find_Family_Visit_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(14) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Family_Visitation = TRUE
                If Custom.Subs_Ignore_Family_record(14) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            If Custom.Subs_Active(15) = -1 Then
                SubSection_Family_Memo.Visible = True
                Custom_Section_Deactive_Family_Memo = 0
                If Find_family_memo_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(15) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Family_Memo = TRUE
                If Custom.Subs_Ignore_Family_record(15) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            ' Index 16 sets Custom_Section_Deactive_Family_NoteBook for the
            ' SubSection_Family_Notes control, so searching for Notes alone will not find this
            ' flag.
            If Custom.Subs_Active(16) = -1 Then
                SubSection_Family_Notes.Visible = True
                Custom_Section_Deactive_Family_NoteBook = 0
                If Find_Custom_family_NoteBook_Section_exist() = TRUE Then mem_chk = TRUE Else mem_chk = FALSE
                If Custom.Subs_Activate_only_if_data(16) = TRUE AndAlso mem_chk = FALSE Then Custom_Section_Deactive_Family_NoteBook = TRUE
                If Custom.Subs_Ignore_Family_record(16) = TRUE And mem_chk = FALSE Then
                    If Len(Me.Alpha_Label.Text) > 0 Then alp_mem = Alpha_Label.Text
                    Return TRUE
                End If
            End If
            ' Reached only when no active sub-section triggered the early return, including when
            ' none is active at all.
            Custom_Section_Sub_Data_find = 0
        End If
    End Function

    ''' <summary>
    ''' Releases the floating subreport only when Objects(103).status equals -1; any other status
    ''' leaves it in place. The subreport's Document is disposed first, then the subreport, then the
    ''' field is set to Nothing. A second call while the status is still -1 would read .Document on
    ''' Nothing and throw, so call it once per created subreport.
    ''' </summary>
    Public Sub Dispose_Floating_sub()
        If Objects(103).status = TRUE Then
            FloatingSubReport.Document.Dispose()
            FloatingSubReport.Dispose()
            FloatingSubReport = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Tears down the section subreports in the same index order as Custom_Section_Sub_Data_find.
    ''' It disposes the Section_Sub_* fields, not the SubSection_* controls that method shows. It
    ''' needs Objects(104).status to equal -1, whereas the find method treats any non-zero status as
    ''' on.
    ''' </summary>
    Public Sub Dispose_Section_Subs()
        If Objects(104).status = TRUE Then
            ' Each block frees the Document first, then the subreport, then clears the field. A
            ' block whose flag is -1 but whose field is already Nothing throws at .Document, so
            ' the flags read here must match those in force when the fields were filled.
            If Custom.Subs_Active(0) = -1 Then
                Section_Sub_Personal.Document.Dispose()
                Section_Sub_Personal.Dispose()
                Section_Sub_Personal = Nothing
            End If
            If Custom.Subs_Active(1) = -1 Then
                Section_Sub_Status.Document.Dispose()
                Section_Sub_Status.Dispose()
                Section_Sub_Status = Nothing
            End If
            If Custom.Subs_Active(2) = -1 Then
                Section_Sub_In_Group.Document.Dispose()
                Section_Sub_In_Group.Dispose()
                Section_Sub_In_Group = Nothing
            End If
            If Custom.Subs_Active(3) = -1 Then
                Section_Sub_Ministry.Document.Dispose()
                Section_Sub_Ministry.Dispose()
                Section_Sub_Ministry = Nothing
            End If
            If Custom.Subs_Active(4) = -1 Then
                Section_Sub_Medical.Document.Dispose()
                Section_Sub_Medical.Dispose()
                Section_Sub_Medical = Nothing
            End If
            If Custom.Subs_Active(5) = -1 Then
                Section_Sub_Relationship.Document.Dispose()
                Section_Sub_Relationship.Dispose()
                Section_Sub_Relationship = Nothing
            End If
            If Custom.Subs_Active(6) = -1 Then
                Section_Sub_In_Date.Document.Dispose()
                Section_Sub_In_Date.Dispose()
                Section_Sub_In_Date = Nothing
            End If
            If Custom.Subs_Active(7) = -1 Then
                Section_Sub_Flexi.Document.Dispose()
                Section_Sub_Flexi.Dispose()
                Section_Sub_Flexi = Nothing
            End If
            If Custom.Subs_Active(8) = -1 Then
                Section_Sub_Sms.Document.Dispose()
                Section_Sub_Sms.Dispose()
                Section_Sub_Sms = Nothing
            End If
            If Custom.Subs_Active(9) = -1 Then
                Section_Sub_Email.Document.Dispose()
                Section_Sub_Email.Dispose()
                Section_Sub_Email = Nothing
            End If
            If Custom.Subs_Active(10) = -1 Then
                Section_Sub_Family_Contacts.Document.Dispose()
                Section_Sub_Family_Contacts.Dispose()
                Section_Sub_Family_Contacts = Nothing
            End If
            If Custom.Subs_Active(11) = -1 Then
                Section_Sub_Family_Groups.Document.Dispose()
                Section_Sub_Family_Groups.Dispose()
                Section_Sub_Family_Groups = Nothing
            End If
            If Custom.Subs_Active(12) = -1 Then
                Section_Sub_Family_Events.Document.Dispose()
                Section_Sub_Family_Events.Dispose()
                Section_Sub_Family_Events = Nothing
            End If
            If Custom.Subs_Active(13) = -1 Then
                Section_Sub_Family_Dates.Document.Dispose()
                Section_Sub_Family_Dates.Dispose()
                Section_Sub_Family_Dates = Nothing
            End If
            If Custom.Subs_Active(14) = -1 Then
                Section_Sub_Family_Visitation.Document.Dispose()
                Section_Sub_Family_Visitation.Dispose()
                Section_Sub_Family_Visitation = Nothing
            End If
            If Custom.Subs_Active(15) = -1 Then
                Section_Sub_Family_Memo.Document.Dispose()
                Section_Sub_Family_Memo.Dispose()
                Section_Sub_Family_Memo = Nothing
            End If
            ' Index 16 is the last one read here and in the find method. Adding a sub-section
            ' means adding a block to both methods and a slot to each Custom array.
            If Custom.Subs_Active(16) = -1 Then
                Section_Sub_Family_Notes.Document.Dispose()
                Section_Sub_Family_Notes.Dispose()
                Section_Sub_Family_Notes = Nothing
            End If
        End If
    End Sub

#Region "Used for any tasks specific to the Report"
    ''' <summary>
    ''' Wired to the page header's Format event through Handles; code placed here runs each time the
    ''' page header is laid out.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' Same wiring for the report header, which ActiveReports formats once at the start of the
    ''' report.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

#End Region

End Class
