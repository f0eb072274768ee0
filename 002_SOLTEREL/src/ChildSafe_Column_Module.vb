''' <summary>
''' Builds a per-person column report. CarePlus_Column_Open_Tables reads the optional date filters
''' and the build-column selections. For each selected data group it raises entries of the shared
''' Table_Switch array and the pass6–pass8 flags, sets the event date clause, and then calls
''' Setup_Report_Data_Tables with Load_CarePlus_Data held at -1. place_flat_variables then walks
''' Global_listbox, whose rows carry a category code and an item id, and hands each row to a find_
''' lookup that fills one cell for the person in Report_person_id(0). The flag and comment lookups
''' read tables CR1–CR6 of DtsetMV0, so those tables must exist before place_flat_variables runs.
''' </summary>
Module ChildSafe_Column_Module
    Public Sub CarePlus_Column_Open_Tables()


            Dim month1 As String = ""
            Dim month1count As String = ""
            Dim day1 As String = ""
            Dim day1count As String = ""
            Dim month2 As String = ""
            Dim month2count As String = ""
            Dim day2 As String = ""
            Dim day2count As String = ""

            Dim filter1 As Integer
            Dim filter2 As Integer
            Dim filter3 As Integer
            Dim filter4 As Integer

        ' The filter flags stay 0 and the date strings stay empty unless the CarePlus date filter
        ' is active, so the event date clause below is built only when the retrieved filter4 is
        ' -1.
        If CarePlus_Date_Filter_Active = -1 Then
            Retrieve_CarePlus_Date_Filters(filter1, filter2, filter3, filter4, month1, month1count, day1, day1count, month2, month2count, day2, day2count)
        End If


        Dim ctrl As Integer

            ' ctrl is reused as the output of each Retrieve_Build_Column_ call, where -1 means
            ' that column group is selected; the address group switches on four tables at once, 0,
            ' 1, 2 and 21.
            Build_Column_Module.Retrieve_Build_Column_Address(ctrl)
            If ctrl = -1 Then
                Table_Switch(0) = -1
                Table_Switch(1) = -1
                Table_Switch(2) = -1
            table_switch(21) = -1
        End If


        Dim risk As Integer
        Dim reviews As Integer
        Dim status As Integer


            Build_Column_Module.Retrieve_Build_Column_Flags(risk, reviews, status)
            Build_Column_Module.Retrieve_Build_Column_Compliance()
            ' pass6–pass8 are cleared first so flags from an earlier run do not carry over; each
            ' one is raised together with its table switch (risk 25, reviews 26, status 27).
            pass6 = 0
            pass7 = 0
            pass8 = 0
            If risk = -1 Then
                Table_Switch(25) = -1
                pass6 = -1
            End If
            If reviews = -1 Then
                Table_Switch(26) = -1
                pass7 = -1
            End If
            If status = -1 Then
                Table_Switch(27) = -1
                pass8 = -1
            End If

            Build_Column_Module.Retrieve_Build_Column_Procedure(ctrl)
            If ctrl = -1 Then
                Table_Switch(28) = -1
            End If

            Build_Column_Module.Retrieve_Build_Column_Event(ctrl)
            ' The clause keeps event rows from day2 to day2count inclusive, using #...# date
            ' literals, and starts with AND so it can be appended to another condition.
            If filter4 = -1 Then
                CarePlus_Report_Event_date = " AND (([event_date] >=#" & day2 & "#) AND ([event_date] <= #" & day2count & "#))"

            Else
                CarePlus_Report_Event_date = ""
            End If
            If ctrl = -1 Then
                Table_Switch(29) = -1
            End If

            Build_Column_Module.Retrieve_Build_Column_Comment(ctrl)
            If ctrl = -1 Then
                Table_Switch(30) = -1
            End If

            ' Load_CarePlus_Data is -1 only while Setup_Report_Data_Tables runs and is set back to
            ' 0 afterwards.
            Load_CarePlus_Data = -1
            Setup_Report_Data_Tables()
            Load_CarePlus_Data = 0

    End Sub

    ''' <summary>
    ''' Fills column_data with one string per Global_listbox row, up to column_amount cells. Column
    ''' 2 of a row selects the category (1 personal, 2 person flag, 3 procedure, 4 event, 5 comment)
    ''' and column 1 gives the item id passed to the matching find_ routine.
    ''' </summary>
    Public Sub place_flat_variables(ByVal column_amount As Integer, ByRef column_data() As String)
        Dim id As Integer
            Dim word As String
            Dim word2 As String
            Try
                ' ReDim with upper bound column_amount gives column_amount + 1 slots, but only
                ' indices 0 to column_amount - 1 are written, and slots beyond the listbox row
                ' count stay Nothing; for example, column_amount 5 with 3 rows fills 0–2 and
                ' leaves 3–5 unset.
                ReDim column_data(column_amount)
                For loop_count = 1 To column_amount
                    If loop_count < Global_listbox.Items.Count + 1 Then
                    ' word is reset for each row so an unknown category or id gives an empty cell
                    ' rather than the previous row's value.
                    word = ""
                    If ListItemD2(Global_listbox, 2, loop_count - 1) = 1 Then 'personal
                        id = ListItemD2(Global_listbox, 1, loop_count - 1)
                        find_personal(word, id)
                        End If
                        If ListItemD2(Global_listbox, 2, loop_count - 1) = 2 Then  'person
                            id = ListItemD2(Global_listbox, 1, loop_count - 1)
                            ' For category 2 the id picks the source: 1 risk, 2 status, 3 reviews;
                            ' any other id leaves the cell empty.
                            If id = 1 Then find_risk(word)
                            If id = 2 Then find_Status(word)
                            If id = 3 Then find_Review(word)
                        End If
                        If ListItemD2(Global_listbox, 2, loop_count - 1) = 3 Then 'procedures
                            id = ListItemD2(Global_listbox, 1, loop_count - 1)
                            find_procedure(word, id)
                        End If
                        If ListItemD2(Global_listbox, 2, loop_count - 1) = 4 Then 'Event
                            id = ListItemD2(Global_listbox, 1, loop_count - 1)
                            find_events(word, id)
                        End If
                        If ListItemD2(Global_listbox, 2, loop_count - 1) = 5 Then 'Comment
                            id = ListItemD2(Global_listbox, 1, loop_count - 1)
                            find_comments(word, id)
                        End If
                    column_data(loop_count - 1) = word
                End If
            Next
        Catch ex As Exception
            ' Any failure stops the remaining rows, keeps the cells already filled and reports the
            ' error through err.
            word2 = ""
            err("CarePlus Column Report get data", ex, word2, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Ids 1–3 come from Retrieve_Address, 4–7 from Retrieve_family_contact, and every other id
    ''' from Retrieve_Personal_Details for Report_person_id(0); ids outside 1–16 leave param_Value
    ''' unchanged.
    ''' </summary>
    Public Sub find_personal(ByRef param_Value As String, ByVal id As Integer)
        If id = 1 Or id = 2 Or id = 3 Then
            Dim fullname As String = ""
            Dim lastname As String = ""
            Dim nickname As String = ""
            Dim gender As String = ""
            Dim dob As String = ""
            Dim dod As String = ""
            Dim email As String = ""
            Dim website As String = ""

                Retrieve_Address(-1, fullname, lastname, nickname, gender, dob, dod, email, website)
                Select Case id
                Case 1
                    ' Trim drops the joining space when either part is empty; for example, "" and
                    ' "X" give "X".
                    param_Value = Trim(fullname & " " & lastname)
                Case 2
                    param_Value = nickname
                Case 3
                    param_Value = gender
            End Select
            Exit Sub
        End If


        If id = 4 Or id = 5 Or id = 6 Or id = 7 Then
            Dim partner As String = ""
            Dim spouse As String = ""
            Dim parent As String = ""
            Dim relationship As String = ""
            parent = ""

            Retrieve_family_contact(-1, relationship, parent, spouse, partner)

            Select Case id
                Case 4
                    param_Value = relationship
                Case 5
                        param_Value = parent
                    Case 6
                        param_Value = spouse
                    Case 7
                        param_Value = partner
                End Select
                Exit Sub
            End If

            Dim child_gp As String = ""
            Dim mother As String = ""
            Dim father As String = ""
            Dim step_parent As String = ""
            Dim adopted_parent As String = ""
            Dim foster_parent As String = ""
            Dim spouse_affinity As String = ""
            Dim the_blended As String = ""
            Dim the_natural As String = ""

            Retrieve_Personal_Details(Report_person_id(0), Report_Given_Position(0), child_gp, mother, father, step_parent, adopted_parent, foster_parent, spouse_affinity, the_blended, the_natural)

        Select Case id
            Case 8
                param_Value = child_gp
            Case 9
                param_Value = mother
            Case 10
                param_Value = father
            Case 11
                param_Value = step_parent
            Case 12
                param_Value = adopted_parent
            Case 13
                param_Value = foster_parent
            Case 14
                param_Value = spouse_affinity
            Case 15
                param_Value = the_blended
            Case 16
                param_Value = the_natural
        End Select
            Exit Sub
    End Sub
    Public Sub find_risk(ByRef param_Value As String)
        param_Value = ""
        Dim rows1 As Object
        ' Takes the first CR1 row for the current report person and returns its risk through Vrow,
        ' or "" when no row matches; find_Status and find_Review follow the same pattern on CR2
        ' and CR3.
        rows1 = DtsetMV0.Tables("CR1").Select("person_id=" & Report_person_id(0))
        If rows1.length > 0 Then param_Value = Vrow(rows1(0)("risk"))
    End Sub
    Public Sub find_Status(ByRef param_Value As String)
        param_Value = ""
        Dim rows1 As Object
        rows1 = DtsetMV0.Tables("CR2").Select("person_id=" & Report_person_id(0))
        If rows1.length > 0 Then param_Value = Vrow(rows1(0)("status"))
    End Sub
    Public Sub find_Review(ByRef param_Value As String)
        param_Value = ""
        Dim rows1 As Object
        rows1 = DtsetMV0.Tables("CR3").Select("person_id=" & Report_person_id(0))
        If rows1.length > 0 Then param_Value = Vrow(rows1(0)("reviews"))

    End Sub
    Public Sub find_procedure(ByRef param_Value As String, ByVal id As Integer)
        param_Value = ""
        ' Reports only whether a matching CR4 row exists for this person and procedure id, as
        ' "Yes" or "No", rather than returning a field value.
        If DtsetMV0.Tables("CR4").Select("person_id=" & Report_person_id(0) & " AND Procedure_id =" & id).length > 0 Then param_Value = "Yes" Else param_Value = "No"
    End Sub
    Public Sub find_events(ByRef param_Value As String, ByVal id As Integer)
        param_Value = ""
        Dim rows1 As Object
        rows1 = DtsetMV0.Tables("CR5").Select("person_id=" & Report_person_id(0) & " AND event_id =" & id)
        ' Only the first matching event row is used, and its date is formatted by Date_Short_Time.
        If rows1.length > 0 Then param_Value = Date_Short_Time(Vrow(rows1(0)("event_date")))

    End Sub
    Public Sub find_comments(ByRef param_Value As String, ByVal id As Integer)
        param_Value = ""
        Dim rows1 As Object
        rows1 = DtsetMV0.Tables("CR6").Select("person_id=" & Report_person_id(0) & " AND comment_id =" & id)
        ' Returns the first matching comment's description, or "" when the person has no row for
        ' this comment id.
        If rows1.length > 0 Then param_Value = Vrow(rows1(0)("description"))

    End Sub


End Module
