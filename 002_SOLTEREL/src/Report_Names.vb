' Decides which people and fields a section report prints, and builds the name text shown in each
' detail record. The Suppress_*_check functions compare an id with the checked items of a list on
' the page-format form and return -1 to suppress or 0 to keep. Suppress_data_check does the same
' for single fields. Retrieve_Report_Names2 and its older sibling advance a row pointer through
' Master_Table, collecting one person or one whole family per call through Get_Names_For_report,
' and fill the report's text boxes. Get_Names_For_report decorates each name in a fixed order:
' title, then surname formatting and family condition, then other surname, personal condition and
' given-name formatting. Module-level state such as Master_Table, the Report_* arrays and
' alpha_position_memory carries over between calls, so records have to be fetched in table order.
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

Module Report_Names
    ''' <summary>
    ''' Sort-options form whose Family_Add_in_Surname and Family_show_Hidden boxes are read by
    ''' Check_Given when Format_family_other_surname is -1, so it must be assigned before names are
    ''' built with that setting.
    ''' </summary>
    Friend Access_Form_Sort As Format_Sort
    ''' <summary>
    ''' Page-format form whose check boxes and checked lists drive every suppress check and
    ''' condition tag; the suppress checks return before reading it when Format_suppress is 0, but
    ''' Check_Surname and Check_Given always read it.
    ''' </summary>
    Friend Access_Form_Page As Format_Page
    ''' <summary>
    ''' The checked items of the Status list act as an exclusion list when status_suppress is
    ''' ticked, and as an inclusion list when it is not. Example: with ids 3 and 5 checked and the
    ''' box ticked, id 3 returns -1 and id 7 returns 0; with the box clear, id 3 returns 0 and id 7
    ''' returns -1. An empty checked list therefore keeps everyone when the box is ticked and
    ''' suppresses everyone when it is clear.
    ''' </summary>
    Function Suppress_status_check(ByVal id As Integer) As Integer
        ' Suppression switched off globally keeps every id, and the form is never read.
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.status_suppress.Checked = True Then
            For Each x In Access_Form_Page.Status.CheckedItems
                ' CheckedItems yields item objects, so each item's position in Items is looked up
                ' and passed to ListItemD, whose result is compared with id.
                I = Access_Form_Page.Status.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Status, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.Status.CheckedItems
                I = Access_Form_Page.Status.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Status, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Same include/exclude rule as the status check, applied to the family group list and decided
    ''' by Fm_group_suppress.
    ''' </summary>
    Function Suppress_family_group_check(ByVal id As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.Fm_group_suppress.Checked = True Then
            For Each x In Access_Form_Page.fm_Group.CheckedItems
                I = Access_Form_Page.fm_Group.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.fm_Group, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.fm_Group.CheckedItems
                I = Access_Form_Page.fm_Group.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.fm_Group, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Family-date variant; a quick-date report overrides both the global switch and the form.
    ''' </summary>
    Function Suppress_family_date_check(ByVal id As Integer) As Integer
        ' In a quick-date report only the one id in Quick_Date_dont_suppress_id is kept and every
        ' other id is suppressed, even when Format_suppress is 0.
        If Quick_Date_Active_Report = -1 Then
            If id = Quick_Date_dont_suppress_id Then Return 0
            Return -1
        End If
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.fm_date_suppress.Checked = True Then
            For Each x In Access_Form_Page.fm_date.CheckedItems
                I = Access_Form_Page.fm_date.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.fm_date, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.fm_date.CheckedItems
                I = Access_Form_Page.fm_date.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.fm_date, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Same rule over the SMS list, with sms_suppress choosing exclusion or inclusion.
    ''' </summary>
    Function Suppress_sms_list_check(ByVal id As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.sms_suppress.Checked = True Then
            For Each x In Access_Form_Page.Sms_list.CheckedItems
                I = Access_Form_Page.Sms_list.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Sms_list, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.Sms_list.CheckedItems
                I = Access_Form_Page.Sms_list.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Sms_list, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Same rule over the email list, decided by Email_suppress.
    ''' </summary>
    Function Suppress_email_list_check(ByVal id As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.Email_suppress.Checked = True Then
            For Each x In Access_Form_Page.Email_List.CheckedItems
                I = Access_Form_Page.Email_List.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Email_List, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.Email_List.CheckedItems
                I = Access_Form_Page.Email_List.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Email_List, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' In-group variant with the same quick-date override as the family-date check.
    ''' </summary>
    Function Suppress_in_group_check(ByVal id As Integer) As Integer
        If Quick_Date_Active_Report = -1 Then
            If id = Quick_Date_dont_suppress_id Then Return 0
            Return -1
        End If
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.in_group_suppress.Checked = True Then
            For Each x In Access_Form_Page.in_group.CheckedItems
                I = Access_Form_Page.in_group.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.in_group, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.in_group.CheckedItems
                I = Access_Form_Page.in_group.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.in_group, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Same rule over the ministry list.
    ''' </summary>
    Function Suppress_ministry_check(ByVal id As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.ministry_suppress.Checked = True Then
            For Each x In Access_Form_Page.Ministry.CheckedItems
                I = Access_Form_Page.Ministry.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Ministry, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.Ministry.CheckedItems
                I = Access_Form_Page.Ministry.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Ministry, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' In-date variant; quick-date reports keep only Quick_Date_dont_suppress_id here too.
    ''' </summary>
    Function Suppress_in_date_check(ByVal id As Integer) As Integer
        If Quick_Date_Active_Report = -1 Then
            If id = Quick_Date_dont_suppress_id Then Return 0
            Return -1
        End If
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.in_date_suppress.Checked = True Then
            For Each x In Access_Form_Page.in_date.CheckedItems
                I = Access_Form_Page.in_date.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.in_date, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.in_date.CheckedItems
                I = Access_Form_Page.in_date.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.in_date, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Same rule over the flexi list.
    ''' </summary>
    Function Suppress_flexi_check(ByVal id As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.Flexi_suppress.Checked = True Then
            For Each x In Access_Form_Page.Flexi.CheckedItems
                I = Access_Form_Page.Flexi.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Flexi, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.Flexi.CheckedItems
                I = Access_Form_Page.Flexi.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Flexi, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Same rule over the medical list.
    ''' </summary>
    Function Suppress_medical_check(ByVal id As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.medical_suppress.Checked = True Then
            For Each x In Access_Form_Page.medical.CheckedItems
                I = Access_Form_Page.medical.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.medical, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.medical.CheckedItems
                I = Access_Form_Page.medical.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.medical, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>
    ''' Same rule over the relationship list.
    ''' </summary>
    Function Suppress_relationship_check(ByVal id As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Dim I As Integer
        If Access_Form_Page.Relationship_suppress.Checked = True Then
            For Each x In Access_Form_Page.Relationship.CheckedItems
                I = Access_Form_Page.Relationship.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Relationship, I) Then Return -1
            Next
            Return 0
        Else
            For Each x In Access_Form_Page.Relationship.CheckedItems
                I = Access_Form_Page.Relationship.Items.IndexOf(x)
                If id = ListItemD(Access_Form_Page.Relationship, I) Then Return 0
            Next
            Return -1
        End If
    End Function
    ''' <summary>Suppress_data_check kinds by the names callers give them: 21, the preferred name shown in
    ''' place of the given name.</summary>
    Public Enum report_ptr_c
        Unavailable_Full_name = 21
    End Enum

    ''' <summary>
    ''' Unlike the list checks, each typ maps to one check box that hides a single field. A ticked
    ''' box gives -1, and an unticked box or any typ outside 1 to 21 falls through to 0. Example:
    ''' typ 13 with s_f_phone ticked returns -1, and typ 22 always returns 0.
    ''' </summary>
    Function Suppress_data_check(ByVal typ As Integer) As Integer
        If Format_suppress = 0 Then Return 0
        Select Case typ
            Case 1 ' all Birth
                If Access_Form_Page.S_All_Birth.Checked = True Then Return -1
            Case 2 ' Adult_year of birth
                If Access_Form_Page.Adult_year_birth.Checked = True Then Return -1
            Case 3 ' middle
                If Access_Form_Page.s_middle.Checked = True Then Return -1
            Case 4 ' parent mobile
                If Access_Form_Page.s_p_mobile.Checked = True Then Return -1
            Case 5 ' parent email
                If Access_Form_Page.s_p_email.Checked = True Then Return -1
            Case 6 ' parent business phone
                If Access_Form_Page.s_p_b_phone.Checked = True Then Return -1
            Case 7 ' parent business email
                If Access_Form_Page.s_b_email.Checked = True Then Return -1
            Case 8 ' parent business fax
                If Access_Form_Page.s_b_fax.Checked = True Then Return -1
            Case 9 ' parent occupation
                If Access_Form_Page.s_p_occupation.Checked = True Then Return -1
            Case 10 ' parent school year
                If Access_Form_Page.s_p_school_year.Checked = True Then Return -1
            Case 11 ' family residence
                If Access_Form_Page.s_f_res.Checked = True Then Return -1
            Case 12 ' family Postal
                If Access_Form_Page.s_f_postal.Checked = True Then Return -1
            Case 13 ' family Phone
                If Access_Form_Page.s_f_phone.Checked = True Then Return -1
            Case 14 ' family email
                If Access_Form_Page.s_f_email.Checked = True Then Return -1
            Case 15 ' family Mobile
                If Access_Form_Page.s_f_mobile.Checked = True Then Return -1
            Case 16 ' family Fax
                If Access_Form_Page.s_f_fax.Checked = True Then Return -1
            Case 17 ' Family Surname
                If Access_Form_Page.Suppress_Surname.Checked = True Then Return -1
            Case 18 ' Map
                If Access_Form_Page.s_f_map.Checked = True Then Return -1
            Case 19
                If Access_Form_Page.Child_year_birth.Checked = True Then Return -1
            Case 20
                If Access_Form_Page.s_p_Surname.Checked = True Then Return -1
            Case 21
                If Access_Form_Page.s_p_Preferred_Name.Checked = True Then Return -1
        End Select
        Return 0
    End Function
    ''' <summary>
    ''' Fetch handler that signals the end of data through eArgs.EOF rather than a return value. It
    ''' has neither the name-tag line split nor the error trap of Retrieve_Report_Names2. pos is the
    ''' caller's row pointer and is left on the last row consumed, so the next call continues from
    ''' the row after it.
    ''' </summary>
    Sub Retrieve_Report_Names_OLD_METHOD(ByRef surname_id As Integer, ByRef person_id As Integer, ByRef pos As Integer, ByVal mode As Integer, ByRef surname As SectionReportModel.TextBox, ByRef detail1 As Detail, ByRef Alpha_label As SectionReportModel.TextBox, ByRef eArgs As SectionReport.FetchEventArgs, Optional ByRef Adult_name As SectionReportModel.TextBox = Nothing, Optional ByRef Children_name As SectionReportModel.TextBox = Nothing)
        Dim year_name As String
        Dim Do_One As Integer
        Dim position As Integer
        Dim end_table As Integer
        Dim master_temp_pointer As Integer
        Dim givename As String
        Dim sur As String
        Dim end_table_flag As Integer
        Dim last_pointer As Integer
        year_name = ""
        ' pos arrives pointing one row before the record to read; after the increment it points at
        ' this record's row.
        pos = pos + 1
        progress_bar = progress_bar + 1
        ' Past the last row the report is told to stop, and no text box is touched.
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
            Alpha_label.Text = ""
            sur = ""
            givename = ""
            ' The three Report_* arrays start empty (upper bound -1) for every record, so
            ' Get_Names_For_report collects only this record's people.
            Report_Given_Name = New String() {}
            Report_Given_Position = New Integer() {}
            Report_person_id = New Integer() {}
            If mode = 1 Then Children_name.Text = ""
            If mode = 1 Or mode = 2 Or mode = 4 Or mode = 5 Then Adult_name.Text = ""
            surname.Text = ""
            ' dont worry about surname if not sortng by surname and surname not checked
            If Format_Family_Mode = 0 Or (mode = 2 Or mode = 3 Or mode = 4) Then ' to big to fit along side of record
                ' dont worry about surname if not sorting by surname
                Do_One = 0
                ' Per-person layout: one Master_Table row makes one record, with no grouping.
                Get_Names_For_report(pos, sur, givename, surname_id, person_id, position, 0)
                'all names on seperate lines one after the other
                If mode = 3 Then surname.Text = sur & " " & givename ' add surname
                ' Adult names in one field
                If mode = 1 Or mode = 2 Or mode = 4 Then
                    ' Mode 4 shows the person_id after the name, for example "Ann (42)".
                    If mode = 4 Then givename = givename & " (" & CStr(person_id) & ")"
                    Adult_name.Text = givename
                    surname.Text = sur
                End If
            Else
                Do_One = 0
                ' Family layout: column 2 holds the surname id, and consecutive rows sharing it
                ' form one family printed as one record.
                end_table = Master_Table.Rows(pos).Item(2)
                ' Walks forward until the surname id changes. Example: rows 0 to 3 have ids 7, 7,
                ' 7, 9 and pos is 0; rows 0 to 2 are joined, row 3 stops the loop, and pos becomes
                ' 2, so the next call starts at row 3.
                For master_temp_pointer = pos To Master_Table.Rows.Count - 1
                    last_pointer = master_temp_pointer
                    If Master_Table.Rows(master_temp_pointer).Item(2) = end_table Then
                        'add name, and surname, put in text boxes
                        Get_Names_For_report(master_temp_pointer, sur, givename, surname_id, person_id, position, Do_One)
                        'moved so that people with no adults can still have their names printed
                        If position < 3 Then
                            'currently in 2 fields, adult_name then children names
                            If Len(Adult_name.Text) > 0 Then
                                ' Members with position below 3 are joined on the adult line with
                                ' " & ", e.g. "John & Mary".
                                Adult_name.Text = Adult_name.Text & " & " & givename
                            Else
                                Adult_name.Text = Adult_name.Text & givename
                            End If
                        ElseIf mode = 5 Then
                            ' All names add position to increase from first name onwards
                            If Len(year_name) > 0 Then
                                ' In mode 5 the other members go into a separate comma list, which
                                ' is appended under the adults after the loop.
                                year_name = year_name & "," & givename
                            Else
                                year_name = year_name & givename
                            End If
                        Else
                            If Len(Children_name.Text) > 0 Then
                                ' Remaining members go to the children box, separated by a comma
                                ' and Add_Space_String.
                                Children_name.Text = Children_name.Text & "," & Add_Space_String & givename
                            Else
                                Children_name.Text = Children_name.Text & givename
                            End If
                        End If
                        ' Do_One marks the first member. Because it is passed into
                        ' Get_Names_For_report, only that member's surname goes through
                        ' Check_Surname, and the surname box shows that first surname.
                        If Do_One = 0 Then
                            Do_One = -1
                            surname.Text = sur
                        End If
                    Else
                        'no more adults, move to next family. reset pointers
                        end_table_flag = -1
                        ' pos is set one before the first row of the next family, because the next
                        ' call increments it before reading.
                        pos = master_temp_pointer - 1
                        Exit For
                    End If
                Next
                ' When the table ends inside a family no row differs, so pos stays on the last row
                ' and the next call reaches the end.
                If end_table_flag = 0 Then pos = last_pointer
            End If
            'All Asults
            If mode = 5 Then If Len(year_name) > 0 Then Adult_name.Text = Adult_name.Text & Carriage_R & year_name
            If Format_forced_page_break_record = True Then
                detail1.NewPage = NewPage.After
            End If
            ' Runs after the per-record break, so when both options are on this block replaces
            ' NewPage.After. A break comes before a record whose surname initial differs from the
            ' remembered one; an empty memory gives no break.
            If Format_forced_page_break_alpha = True Then
                detail1.NewPage = NewPage.None
                If alpha_position_memory <> "" Then
                    If alpha_position_memory <> Left(sur, 1).ToUpper() Then detail1.NewPage = NewPage.Before
                End If
            End If
            ' The letter heading appears when the memory is empty and wherever the initial
            ' changes; e.g. Adams, Allen, Brown gives "A", nothing, "B".
            If format_add_alphabetical = True Then
                If alpha_position_memory = "" Then
                    Alpha_label.Text = Left(sur, 1).ToUpper()
                Else
                    If alpha_position_memory <> Left(sur, 1).ToUpper() Then Alpha_label.Text = Left(sur, 1).ToUpper()
                End If
            End If
            ' Remembers this record's initial for the next fetch. sur is whatever the last
            ' Get_Names_For_report call left in it.
            If Format_forced_page_break_alpha = True Or format_add_alphabetical = True Then alpha_position_memory = Left(sur, 1).ToUpper()
        End If
    End Sub
    ''' <summary>
    ''' Returns -1 once the rows are exhausted and 0 otherwise, including after an error is reported
    ''' through err, so a failed record does not end the report. It clears the boxes before testing
    ''' for the end, unlike the older method.
    ''' </summary>
    Function Retrieve_Report_Names2(ByRef surname_id As Integer, ByRef person_id As Integer, ByRef pos As Integer, ByVal mode As Integer, ByRef surname As SectionReportModel.TextBox, ByRef detail1 As Detail, ByRef Alpha_label As SectionReportModel.TextBox, _
                                    Optional ByRef Adult_name As SectionReportModel.TextBox = Nothing, Optional ByRef Children_name As SectionReportModel.TextBox = Nothing) As Integer
        Dim year_name As String
        Dim Do_One As Integer
        Dim position As Integer
        Dim end_table As Integer
        Dim master_temp_pointer As Integer
        Dim givename As String
        Dim sur As String
        Dim end_table_flag As Integer
        Dim last_pointer As Integer
        Dim p As Integer
        Dim s As String
        Try
            year_name = ""
            Alpha_label.Text = ""
            sur = ""
            givename = ""
            Report_Given_Name = New String() {}
            Report_Given_Position = New Integer() {}
            Report_person_id = New Integer() {}
            If mode = 1 Then Children_name.Text = ""
            If mode = 1 Or mode = 2 Or mode = 4 Or mode = 5 Then Adult_name.Text = ""
            surname.Text = ""
            ' progress_bar counts fetch calls, including the last one that finds no row.
            progress_bar += 1
            ' End if pointer past document end
            pos += 1
            If pos > Master_Table.Rows.Count - 1 Then
                Return -1
            End If
            ' dont worry about surname if not sortng by surname and surname not checked
            If Format_Family_Mode = 0 Or mode = 2 Or mode = 3 Or mode = 4 Then ' to big to fit along side of record
                ' dont worry about surname if not sorting by surname
                Do_One = 0
                Get_Names_For_report(pos, sur, givename, surname_id, person_id, position, 0)
                'all names on seperate lines one after the other
                If mode = 3 Then surname.Text = sur & " " & givename ' add surname
                ' Adult names in one field
                If mode = 1 Or mode = 2 Or mode = 4 Then
                    If mode = 4 Then givename = givename & " (" & CStr(person_id) & ")"
                    Adult_name.Text = givename
                    ' With name tags on, a trailing bracketed part moves to its own line. Example:
                    ' "Ann (42)" has "(" at position 5, so p is 4; Left keeps the first 3
                    ' characters "Ann", Right keeps the last 4, "(42)", and the separator before
                    ' the bracket is dropped. InStr finds the first "(", so a name with several
                    ' bracketed parts splits at the earliest one.
                    If Name_Tag_Active = True Then
                        If Len(givename) > 0 Then
                            If Right(givename, 1) = ")" Then
                                If InStr(givename, "(") > 0 Then
                                    p = InStr(givename, "(") - 1
                                    Adult_name.Text = Left(givename, p - 1) & Carriage_R & Right(givename, Len(givename) - p)
                                End If
                            End If
                        End If
                    End If
                    surname.Text = sur
                End If
            Else
                Do_One = 0
                ' Same family grouping as the older method: consecutive rows with the same
                ' column-2 surname id are joined into this record.
                end_table = Master_Table.Rows(pos).Item(2)
                For master_temp_pointer = pos To Master_Table.Rows.Count - 1
                    last_pointer = master_temp_pointer
                    If Master_Table.Rows(master_temp_pointer).Item(2) = end_table Then
                        'add name, and surname, put in text boxes
                        Get_Names_For_report(master_temp_pointer, sur, givename, surname_id, person_id, position, Do_One)
                        'moved so that people with no adults can still have their names printed
                        If position < 3 Then
                            'currently in 2 fields, adult_name then children names
                            If Len(Adult_name.Text) > 0 Then
                                Adult_name.Text = Adult_name.Text & " & " & givename
                            Else
                                Adult_name.Text = Adult_name.Text & givename
                            End If
                        ElseIf mode = 5 Then
                            ' add all adults names to one field - used in form letters.
                            If Len(year_name) > 0 Then
                                year_name = year_name & "," & givename
                            Else
                                year_name = year_name & givename
                            End If
                        Else
                            If Len(Children_name.Text) > 0 Then
                                Children_name.Text = Children_name.Text & "," & Add_Space_String & givename
                            Else
                                Children_name.Text = Children_name.Text & givename
                            End If
                        End If
                        If Do_One = 0 Then
                            Do_One = -1
                            surname.Text = sur
                        End If
                    Else
                        'no more adults, move to next family. reset pointers
                        end_table_flag = -1
                        ' Leaves pos one before the next family's first row, since the next call
                        ' increments first.
                        pos = master_temp_pointer - 1
                        Exit For
                    End If
                Next
                ' Reaching the table end inside a family leaves pos on the last row, so the
                ' following call returns -1.
                If end_table_flag = 0 Then pos = last_pointer
            End If
            'All Asults
            If mode = 5 Then If Len(year_name) > 0 Then Adult_name.Text = Adult_name.Text & Carriage_R & year_name
            If Format_forced_page_break_record = True Then
                detail1.NewPage = NewPage.After
            End If
            If Format_forced_page_break_alpha = True Then
                detail1.NewPage = NewPage.None
                If alpha_position_memory <> "" Then
                    If alpha_position_memory <> Left(sur, 1).ToUpper() Then detail1.NewPage = NewPage.Before
                End If
            End If
            If format_add_alphabetical = True Then
                If alpha_position_memory = "" Then
                    Alpha_label.Text = Left(sur, 1).ToUpper()
                Else
                    If alpha_position_memory <> Left(sur, 1).ToUpper() Then Alpha_label.Text = Left(sur, 1).ToUpper()
                End If
            End If
            ' The stored initial is compared on the next fetch to decide page breaks and letter
            ' headings.
            If Format_forced_page_break_alpha = True Or format_add_alphabetical = True Then alpha_position_memory = Left(sur, 1).ToUpper()
            Return 0
        Catch ex As Exception
            s = ""
            ' The error is reported with an empty detail string; the function still returns 0, and
            ' the text boxes keep whatever was set before the failure.
            err("Retrieving Names for a Report", ex, s, 0)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Reads one Master_Table row by column position: 0 surname, 1 given name, 2 surname id, 3
    ''' person id, 4 family position. Results go back through the ByRef parameters and the module
    ''' arrays.
    ''' </summary>
    Sub Get_Names_For_report(ByVal pos As Integer, ByRef sur As String, ByRef gv As String, ByRef surname_id As Integer, ByRef person_id As Integer, ByRef position As Integer, Optional ByRef Do_Surname_Once As Integer = 0)
        position = Master_Table.Rows(pos).Item(4)
        surname_id = Master_Table.Rows(pos).Item(2)
        person_id = Master_Table.Rows(pos).Item(3)
        sur = Master_Table.Rows(pos).Item(0)
        gv = Master_Table.Rows(pos).Item(1)
        ' Spaces in the given name become non-breaking spaces (Chr(160)), so a multi-word name is
        ' not wrapped across lines in the text box.
        gv = gv.Replace(" ", Chr(160))
        ' Redim the array
        ReDim Preserve Report_Given_Name(UBound(Report_Given_Name) + 1)
        ReDim Preserve Report_Given_Position(UBound(Report_Given_Position) + 1)
        ReDim Preserve Report_person_id(UBound(Report_person_id) + 1)
        ' Outside family mode everyone is recorded at position 1.
        If Format_Family_Mode = 0 Then
            Report_Given_Position(Report_Given_Name.GetUpperBound(0)) = 1
        Else
            Report_Given_Position(Report_Given_Name.GetUpperBound(0)) = position
        End If

        Report_person_id(Report_Given_Name.GetUpperBound(0)) = person_id
        ' The surname fields hold only the latest row, unlike the per-person arrays.
        Report_surname_id = surname_id
        Report_Surname = sur
        ' The title is added before Check_Given, so the given-name format applied there also
        ' covers the title.
        Check_Title(gv, person_id)
        ' Family callers pass a nonzero flag after the first member, so the surname is decorated
        ' once per family.
        If Do_Surname_Once = 0 Then
            ' repeat surname before every adult
            ' get surname preference
            Check_Surname(sur, surname_id)
        End If
        ' Get preferred naaew of person
        Check_Given(gv, person_id)
        ' Stored after all decoration, so the array holds the same text that is shown.
        Report_Given_Name(Report_Given_Name.GetUpperBound(0)) = gv
    End Sub
    ''' <summary>
    ''' Applies the surname text format first. Then, when family conditions are requested, it
    ''' appends a tag looked up by surname id in table "A", after formatting, so the tag is not
    ''' passed through Format_String.
    ''' </summary>
    Sub Check_Surname(ByRef sur As String, ByVal Surname_id As Integer)
        If Text_Format_Surname > 0 Then
            sur = Format_String(sur, Text_Format_Surname)
        End If
        Dim h As String = ""
        If Access_Form_Page.Add_Family_Condition.Checked = True Then
            Dim x As Object = DtsetMV0.Tables("A").Select("surname_id=" & Surname_id)
            If x.length > 0 Then
                ' Condition codes 0 to 3 each give a tag only when their own box is ticked; any
                ' other code, or no matching row, adds nothing. Example: code 2 with F_prospect
                ' ticked turns "Smith" into "Smith (Prospect)".
                Select Case Vrow(x(0)("Condition"))
                    Case 0 'Active
                        If Access_Form_Page.f_active.Checked = True Then
                            h = " (Active)"
                        End If
                    Case 1 'Privacy
                        If Access_Form_Page.F_Privacy.Checked = True Then
                            h = " (Privacy Request)"
                        End If
                    Case 2 'Prospect
                        If Access_Form_Page.F_prospect.Checked = True Then
                            h = " (Prospect)"
                        End If
                    Case 3 'Inactive Family
                        If Access_Form_Page.F_Archive.Checked = True Then
                            h = " (Archive)"
                        End If
                End Select
            End If
            ' h stays empty when no tag applies, leaving sur unchanged.
            sur = sur & h
        End If
    End Sub
    ''' <summary>
    ''' Appends the other surname and the personal condition tag, then applies the given-name format
    ''' to the whole string.
    ''' </summary>
    Private Sub Check_Given(ByRef gv As String, ByVal person_id As Integer)
        Dim h As String = ""
        Dim y
        If Access_Form_Page.Add_individual_Condition.Checked = True Then
            y = DtsetMV0.Tables("B").Select("person_id=" & person_id)
            If y.length > 0 Then
                ' Only the first matching condition is shown, tested in the order Active, Privacy,
                ' Prospect, Archive, Contact, Decease. A person flagged both active and prospect,
                ' with both boxes ticked, gets only " (Active)".
                If Access_Form_Page.I_active.Checked = True AndAlso Vrow(y(0)("Active")) = 1 Then
                    h = " (Active)"
                ElseIf Access_Form_Page.I_privacy.Checked = True AndAlso Vrow(y(0)("Privacy")) = 1 Then
                    h = " (Privacy Request)"
                ElseIf Access_Form_Page.I_prospect.Checked = True AndAlso Vrow(y(0)("Prospect")) = 1 Then
                    h = " (Prospect)"
                ElseIf Access_Form_Page.I_Archive.Checked = True AndAlso Vrow(y(0)("Archive")) = 1 Then
                    h = " (Archive)"
                ElseIf Access_Form_Page.I_Contact.Checked = True AndAlso Vrow(y(0)("Contact")) = 1 Then
                    h = " (Contact)"
                ElseIf Access_Form_Page.I_decease.Checked = True AndAlso Vrow(y(0)("decease")) = 1 Then
                    h = " (Decease)"
                End If
            End If
        End If
        Dim k As String = ""
        ' unless suppresing surname, or using format_no_surname, retrieve any other surname
        If Format_suppress <> -1 OrElse Access_Form_Page.Suppress_Surname.Checked <> True Then
            If Format_family_other_surname = -1 Then
                If Access_Form_Sort.Family_Add_in_Surname.Checked = True Then
                    Dim x
                    x = DtsetMV0.Tables("C").Select("person_id=" & person_id)
                    If x.length > 0 Then
                        ' Without Family_show_Hidden, an other surname flagged hidden is left out.
                        If Not Access_Form_Sort.Family_show_Hidden.Checked = True Then
                            If Vrow(x(0)("surname_hidden")) = False Then
                                k = Vrow(x(0)("other_surname"))
                            End If
                        Else
                            k = Vrow(x(0)("other_surname"))
                        End If
                    End If
                End If
                If Len(k) > 0 Then k = " (" & k & ")"
            End If
        End If
        ' The other surname comes before the condition: "Ann" with other surname "Lee" and Active
        ' gives "Ann (Lee) (Active)". Text_Format_Given then applies to all of it, including any
        ' title added earlier.
        gv = gv & k & h
        If Text_Format_Given > 0 Then
            gv = Format_String(gv, Text_Format_Given)
        End If
    End Sub
    ''' <summary>
    ''' Prefixes the person's title from table "C" when titles are included; a title flagged hidden
    ''' is used only when Hidden_Title is set.
    ''' </summary>
    Sub Check_Title(ByRef gv As String, ByVal person_id As Integer)
        If Format_include_Title = True Then
            Dim x As Object = DtsetMV0.Tables("C").Select("person_id=" & person_id)
            If x.length > 0 Then
                If CInt(Vrow(x(0)("title_hidden"))) = 0 Or (Hidden_Title = True) Then
                    Dim z As String = Vrow(x(0)("title"))
                    If Len(z) > 0 Then
                        ' A non-breaking space joins title and name so they stay together, and the
                        ' title gets its own format. An empty title adds nothing, so gv is
                        ' unchanged.
                        z = z & Chr(160)
                        If Text_Format_Title > 0 Then
                            z = Format_String(z, Text_Format_Title)
                        End If
                    End If
                    gv = z & gv
                End If
            End If
        End If
    End Sub
End Module
