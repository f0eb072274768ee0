''' <summary>
''' Stores and copies roster absence settings: recurring absence flags and weekday patterns on
''' tbl_roster_people rows, and dated absence ranges in tbl_roster_absence.
''' Check_Update_Roster_Absencess_Update is the entry point. It reads the shared New_Data array
''' according to a function code from 36 to 40, stores the values in module-level fields, and then
''' calls the handler for that code. The handlers read those fields instead of taking parameters, so
''' they rely on the parse step (or Get_Values_To_Copy) having filled them earlier in the same call.
''' Copy_Absence and Copy_Family load a source person's data, then overwrite or clear that data on
''' each target row a query returns. Clean_up_dates removes ranges that ended before a cutoff.
''' </summary>
Module Roster_Absences
    ''' <summary>
    ''' Target person for codes 36 and 37, and the person filter of the code 38 copy query; always
    ''' set through Get_Correct_Person_id.
    ''' </summary>
    Dim person_id As Integer
    ''' <summary>
    ''' Source person whose ranges and settings codes 38 and 39 copy to others.
    ''' </summary>
    Dim person_in As Integer
    ''' <summary>
    ''' Written to absent_1st through absent_5th. For code 36 they hold True_False results; after
    ''' Get_Values_To_Copy they hold the stored column values.
    ''' </summary>
    Dim ab1 As Integer
    Dim ab2 As Integer
    Dim ab3 As Integer
    Dim ab4 As Integer
    Dim ab5 As Integer
    ''' <summary>
    ''' Weekday flags; every_start is only kept on a row when at least one of these is set.
    ''' </summary>
    Dim every_monday As Integer
    Dim every_Tuesday As Integer
    Dim every_Wednesday As Integer
    Dim every_Thursday As Integer
    Dim every_Friday As Integer
    Dim every_Saturday As Integer
    Dim every_Sunday As Integer
    Dim avail_day As Integer
    Dim every_week As Integer
    Dim every_start As Date
    Dim every_day As Integer
    ''' <summary>
    ''' Appended verbatim after the person_id condition of the code 38 query, so it must be empty or
    ''' continue the WHERE clause, such as text starting with AND.
    ''' </summary>
    Dim Qry As String
    ''' <summary>
    ''' copy_o and Clear_o are compared with -1 to decide whether copying and clearing run.
    ''' </summary>
    Dim copy_o As Integer
    Dim Clear_o As Integer
    Dim Roster_id As Integer
    Dim Family_id As Integer
    ''' <summary>
    ''' 0 narrows the family query to one project when copying, or to one duty when clearing; any
    ''' other value uses the whole surname.
    ''' </summary>
    Dim C_Family As Integer
    Dim duty_id As Integer
    Dim Delete_Date As Date
    ''' <summary>
    ''' Scratch for code 37: Roster_2 holds the '@'-separated entries, and roster_3 holds the
    ''' '%'-split parts of the current entry.
    ''' </summary>
    Dim Roster_2() As String = {}
    Dim roster_3() As String = {}
    ''' <summary>
    ''' Parallel arrays of the code 37 ranges; index i of both forms one range. They start empty, so
    ''' UBound is -1.
    ''' </summary>
    Dim From_date() As Date = {}
    Dim To_date() As Date = {}
    ''' <summary>
    ''' Act as string lists holding the source person's ranges as Date_Short_Time text. Both lists
    ''' are filled in the same loop, so they stay index-aligned.
    ''' </summary>
    Dim A_From As New ListBox
    Dim A_to As New ListBox

    ''' <summary>
    ''' Works in two passes. The first Select Case copies New_Data into module state for the code,
    ''' and the second calls the matching handler. A code outside 36–40 does nothing.
    ''' </summary>
    Public Sub Check_Update_Roster_Absencess_Update(User_Name As String, File_Name As String, Roster_Function As Integer)
        Try
            ' Reset because these arrays are module-level and would otherwise keep ranges from an
            ' earlier code 37 call. ReDim Preserve below grows them from empty.
            Roster_2 = {}
            roster_3 = {}
            From_date = {}
            To_date = {}

            Select Case Roster_Function

                Case 36
                    ' Indices 1–17 of New_Data follow a fixed layout for this code; the id passes
                    ' through Val and Get_Correct_Person_id first.
                    person_id = Get_Correct_Person_id(Val(New_Data(1)))
                    ' Roster_Create_Absence treats -1 as a set flag and any other True_False
                    ' result as clear.
                    ab1 = X_Common_Modulevb.True_False(New_Data(2))
                    ab2 = X_Common_Modulevb.True_False(New_Data(3))
                    ab3 = X_Common_Modulevb.True_False(New_Data(4))
                    ab4 = X_Common_Modulevb.True_False(New_Data(5))
                    ab5 = X_Common_Modulevb.True_False(New_Data(6))
                    every_monday = X_Common_Modulevb.True_False(New_Data(7))
                    every_Tuesday = X_Common_Modulevb.True_False(New_Data(8))
                    every_Wednesday = X_Common_Modulevb.True_False(New_Data(9))
                    every_Thursday = X_Common_Modulevb.True_False(New_Data(10))
                    every_Friday = X_Common_Modulevb.True_False(New_Data(11))
                    every_Saturday = X_Common_Modulevb.True_False(New_Data(12))
                    every_Sunday = X_Common_Modulevb.True_False(New_Data(13))
                    ' Val reads leading digits only, so "12x" gives 12 and non-numeric text gives
                    ' 0.
                    avail_day = Val(New_Data(14))
                    every_week = Val(New_Data(15))
                    every_day = Val(New_Data(16))
                    every_start = Roster_Fix_Date(New_Data(17))

                Case 37
                    person_id = Get_Correct_Person_id(Val(New_Data(1)))

                    ' Example: "A%B@C%D@" splits into "A%B" and "C%D", and the trailing empty
                    ' entry is dropped. That gives From_date = {fix(A), fix(C)} and To_date =
                    ' {fix(B), fix(D)}. An entry without '%' has no roster_3(1); the indexing
                    ' throws, so the call is logged under 279 before any handler runs.
                    Roster_2 = New_Data(2).Split(New Char() {"@"c}, StringSplitOptions.RemoveEmptyEntries)
                    For i = 0 To UBound(Roster_2)
                        roster_3 = Roster_2(i).Split("%")
                        ' Each pass grows both arrays by one. Because UBound of an empty array is
                        ' -1, the first range lands at index 0.
                        ReDim Preserve From_date(UBound(From_date) + 1)
                        ReDim Preserve To_date(UBound(To_date) + 1)

                        From_date(UBound(From_date)) = Roster_Fix_Date(roster_3(0))
                        To_date(UBound(To_date)) = Roster_Fix_Date(roster_3(1))
                    Next

                Case 38
                    ' New_Data(1) is the source person and New_Data(2) the person_id value used to
                    ' pick targets.
                    person_in = Get_Correct_Person_id(Val(New_Data(1)))
                    person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    Qry = New_Data(3)
                    ' The flag and weekday fields are not read from New_Data here; Copy_Absence
                    ' fills them from the source row.
                    copy_o = X_Common_Modulevb.True_False(New_Data(4))

                Case 39
                    person_in = Get_Correct_Person_id(Val(New_Data(1)))
                    Roster_id = Get_Correct_Roster_Project_id(Val(New_Data(2)))
                    Family_id = Get_Correct_Surname_id(Val(New_Data(3)))
                    copy_o = X_Common_Modulevb.True_False(New_Data(4))
                    Clear_o = X_Common_Modulevb.True_False(New_Data(5))

                    ' Assigned without Val, so New_Data(6) goes through implicit conversion to
                    ' Integer; text that cannot convert throws and is logged under 279.
                    C_Family = New_Data(6)
                    duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(7)))

                Case 40
                    ' Code 40 needs only the cutoff; ranges ending before it are removed.
                    Delete_Date = Roster_Fix_Date(New_Data(1))

            End Select

            Select Case Roster_Function
                Case 36
                    Roster_Create_Absence()
                Case 37
                    Roster_Single_Absence()
                Case 38
                    Copy_Absence()
                Case 39
                    Copy_Family()
                Case 40
                    Clean_up_dates()
            End Select

        Catch ex As Exception
            ' Each handler catches and logs its own exceptions with its own number. This catch
            ' therefore sees failures from parsing and dispatch.
            Error_Record(279, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the code 36 values onto person_id's tbl_roster_people row; if no row matches, nothing
    ''' is written or saved. Each flag is stored as 1 when its field is -1 and as 0 otherwise.
    ''' </summary>
    Public Sub Roster_Create_Absence()
        Try
            OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & person_id & ";")
            If MaxRowSE > -1 Then

                If ab1 = -1 Then
                    EditSE("absent_1st", 0, 1)
                Else
                    EditSE("absent_1st", 0, 0)
                End If
                If ab2 = -1 Then
                    EditSE("absent_2nd", 0, 1)
                Else
                    EditSE("absent_2nd", 0, 0)
                End If
                If ab3 = -1 Then
                    EditSE("absent_3rd", 0, 1)
                Else
                    EditSE("absent_3rd", 0, 0)
                End If
                If ab4 = -1 Then
                    EditSE("absent_4th", 0, 1)
                Else
                    EditSE("absent_4th", 0, 0)
                End If
                If ab5 = -1 Then
                    EditSE("absent_5th", 0, 1)
                Else
                    EditSE("absent_5th", 0, 0)
                End If

                ' The numeric settings are stored as parsed, including 0 when Val found no number.
                EditSE("absent_day", 0, avail_day)
                EditSE("every_week", 0, every_week)
                EditSE("every_day", 0, every_day)

                ' Becomes -1 if any weekday flag is set, and decides whether every_start is kept.
                Dim every As Integer = 0

                If every_monday = -1 Then
                    every = -1
                    EditSE("every_monday", 0, 1)
                Else
                    EditSE("every_monday", 0, 0)
                End If
                If every_Tuesday = -1 Then
                    every = -1
                    EditSE("every_Tuesday", 0, 1)
                Else
                    EditSE("every_Tuesday", 0, 0)
                End If
                If every_Wednesday = -1 Then
                    every = -1
                    EditSE("every_Wednesday", 0, 1)
                Else
                    EditSE("every_Wednesday", 0, 0)
                End If
                If every_Thursday = -1 Then
                    every = -1
                    EditSE("every_Thursday", 0, 1)
                Else
                    EditSE("every_Thursday", 0, 0)
                End If
                If every_Friday = -1 Then
                    every = -1
                    EditSE("every_Friday", 0, 1)
                Else
                    EditSE("every_Friday", 0, 0)
                End If
                If every_Saturday = -1 Then
                    every = -1
                    EditSE("every_Saturday", 0, 1)
                Else
                    EditSE("every_Saturday", 0, 0)
                End If
                If every_Sunday = -1 Then
                    every = -1
                    EditSE("every_Sunday", 0, 1)
                Else
                    EditSE("every_Sunday", 0, 0)
                End If
                ' Example: with only every_Friday = -1, every becomes -1 and every_start is stored
                ' through Date_Short_Time. With no weekday set, the column is blanked, so this
                ' write never leaves a start date without a weekday pattern.
                If every = -1 Then
                    EditSE("every_start", 0, Date_Short_Time(every_start))
                Else
                    EditSE("every_start", 0, "")
                End If

                ' The edits reach the table at SaveSE; an exception in any EditSE skips the save
                ' and is logged under 273.
                SaveSE()
            End If

        Catch ex As Exception
            Error_Record(273, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces rather than merges. All existing ranges for person_id are deleted, one row is added
    ''' per parsed pair, and then a single SaveSE follows. If code 37 sent no entries, the loop runs
    ''' zero times and the person ends with no ranges.
    ''' </summary>
    Public Sub Roster_Single_Absence()

        Try
            OpenSE("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & person_id & ";")
            DeleteAllRowsSE()

            ' To_date is as long as From_date because both grew in the same parse loop.
            For i = 0 To UBound(From_date)
                AddRowSE()
                RowDataSE("roster_people_id", person_id)
                RowDataSE("absent_from", From_date(i))
                RowDataSE("absent_to", To_date(i))
                UpdateRowSE()
            Next

            SaveSE()

        Catch ex As Exception
            Error_Record(274, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Code 38. When copy_o is -1, it copies person_in's ranges and settings to each row that
    ''' qry_roster_availability_copy returns for person_id plus Qry. Otherwise it clears ranges and
    ''' settings on those same rows.
    ''' </summary>
    Public Sub Copy_Absence()
        Try
            Dim new_id As Integer

            ' Cleared because the lists are module-level and Copy_Family fills them too.
            A_From.Items.Clear()
            A_to.Items.Clear()

            OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & person_in & ";")

            ' The source ranges are copied into the lists here because the SV set is reopened
            ' below for the target query.
            For i = 0 To MaxRowSV
                A_From.Items.Add(Date_Short_Time(ViewSV("absent_from", i)))
                A_to.Items.Add(Date_Short_Time(ViewSV("absent_to", i)))
            Next

            ' Overwrites the module fields with person_in's stored values, replacing anything left
            ' from parsing or an earlier call.
            Get_Values_To_Copy(person_in)

            If copy_o = -1 Then

                OpenSV("SELECT * FROM [qry_roster_availability_copy] WHERE [person_id] = " & person_id & Qry & ";")

                For i = 0 To MaxRowSV

                    ' Each target is finished in full before the next: SE2 rebuilds its ranges,
                    ' then SE rewrites its people row.
                    new_id = ViewSV("roster_people_id", i)

                    OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & new_id & ";")
                    DeleteAllRowsSE2()

                    ' A_From(j) and A_to(j) form one range. With no source ranges, the loop adds
                    ' nothing and the target just loses its own ranges.
                    For j = 0 To A_From.Items.Count - 1
                        AddRowSE2()
                        RowDataSE2("roster_people_id", new_id)
                        RowDataSE2("absent_from", ListDesc(A_From, j))
                        RowDataSE2("absent_to", ListDesc(A_to, j))
                        UpdateRowSE2()
                    Next
                    SaveSE2()

                    OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & new_id & ";")

                    If MaxRowSE > -1 Then

                        ' Compared with 1, not -1, because these fields now hold stored column
                        ' values, and the edit code writes 1 for a set flag.
                        If ab1 = 1 Then
                            EditSE("absent_1st", 0, 1)
                        Else
                            EditSE("absent_1st", 0, 0)
                        End If
                        If ab2 = 1 Then
                            EditSE("absent_2nd", 0, 1)
                        Else
                            EditSE("absent_2nd", 0, 0)
                        End If
                        If ab3 = 1 Then
                            EditSE("absent_3rd", 0, 1)
                        Else
                            EditSE("absent_3rd", 0, 0)
                        End If
                        If ab4 = 1 Then
                            EditSE("absent_4th", 0, 1)
                        Else
                            EditSE("absent_4th", 0, 0)
                        End If
                        If ab5 = 1 Then
                            EditSE("absent_5th", 0, 1)
                        Else
                            EditSE("absent_5th", 0, 0)
                        End If
                        EditSE("absent_day", 0, avail_day)
                        EditSE("every_week", 0, every_week)
                        EditSE("every_day", 0, every_day)

                        Dim every As Integer = 0

                        If every_monday = 1 Then
                            every = -1
                            EditSE("every_monday", 0, 1)
                        Else
                            EditSE("every_monday", 0, 0)
                        End If
                        If every_Tuesday = 1 Then
                            every = -1
                            EditSE("every_Tuesday", 0, 1)
                        Else
                            EditSE("every_Tuesday", 0, 0)
                        End If
                        If every_Wednesday = 1 Then
                            every = -1
                            EditSE("every_Wednesday", 0, 1)
                        Else
                            EditSE("every_Wednesday", 0, 0)
                        End If
                        If every_Thursday = 1 Then
                            every = -1
                            EditSE("every_Thursday", 0, 1)
                        Else
                            EditSE("every_Thursday", 0, 0)
                        End If
                        If every_Friday = 1 Then
                            every = -1
                            EditSE("every_Friday", 0, 1)
                        Else
                            EditSE("every_Friday", 0, 0)
                        End If
                        If every_Saturday = 1 Then
                            every = -1
                            EditSE("every_Saturday", 0, 1)
                        Else
                            EditSE("every_Saturday", 0, 0)
                        End If
                        If every_Sunday = 1 Then
                            every = -1
                            EditSE("every_Sunday", 0, 1)
                        Else
                            EditSE("every_Sunday", 0, 0)
                        End If
                        If every = -1 Then
                            ' As in Roster_Create_Absence, the start is written through
                            ' Date_Short_Time only when a weekday flag is set.
                            EditSE("every_start", 0, Date_Short_Time(every_start))
                        Else
                            EditSE("every_start", 0, "")
                        End If
                        SaveSE()
                    End If
                Next
            Else

                ' Clear mode uses the same target query, but deletes ranges without replacing them
                ' and zeroes every setting.
                OpenSV("SELECT * FROM [qry_roster_availability_copy] WHERE [person_id] = " & person_id & Qry & ";")

                For i = 0 To MaxRowSV

                    new_id = ViewSV("roster_people_id", i)

                    OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & new_id & ";")
                    DeleteAllRowsSE2()
                    ' Saved before the people row is checked, so ranges are removed even for a
                    ' target without a people row.
                    SaveSE2()

                    OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & new_id & ";")
                    If MaxRowSE > -1 Then

                        EditSE("absent_1st", 0, 0)
                        EditSE("absent_2nd", 0, 0)
                        EditSE("absent_3rd", 0, 0)
                        EditSE("absent_4th", 0, 0)
                        EditSE("absent_5th", 0, 0)

                        EditSE("absent_day", 0, 0)
                        EditSE("every_week", 0, 0)
                        EditSE("every_day", 0, 0)

                        EditSE("every_monday", 0, 0)
                        EditSE("every_Tuesday", 0, 0)
                        EditSE("every_Wednesday", 0, 0)
                        EditSE("every_Thursday", 0, 0)
                        EditSE("every_Friday", 0, 0)
                        EditSE("every_Saturday", 0, 0)
                        EditSE("every_Sunday", 0, 0)

                        EditSE("every_start", 0, "")
                        SaveSE()
                    Else
                        ' With no people row, only the module fields are zeroed and every_start
                        ' set to Now; no table is written in this branch.
                        ab1 = 0
                        ab2 = 0
                        ab3 = 0
                        ab4 = 0
                        ab5 = 0

                        avail_day = 0
                        every_week = 0
                        every_day = 0

                        every_monday = 0
                        every_Tuesday = 0
                        every_Wednesday = 0
                        every_Thursday = 0
                        every_Friday = 0
                        every_Saturday = 0
                        every_Sunday = 0

                        every_start = Now
                    End If
                Next
            End If

        Catch ex As Exception
            Error_Record(275, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads person_in's stored settings into the module fields the copy methods write out; the
    ''' parameter shadows the module-level person_in. A missing row yields all zeros with
    ''' every_start = Now, so copying from such a person clears each target's flags and blanks its
    ''' start.
    ''' </summary>
    Public Sub Get_Values_To_Copy(person_in As Integer)
        Try

            OpenSV("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & person_in & ";")
            If MaxRowSV > -1 Then

                ab1 = ViewSV("absent_1st", 0)
                ab2 = ViewSV("absent_2nd", 0)
                ab3 = ViewSV("absent_3rd", 0)
                ab4 = ViewSV("absent_4th", 0)
                ab5 = ViewSV("absent_5th", 0)

                avail_day = ViewSV("absent_day", 0)
                every_week = ViewSV("every_week", 0)
                every_day = ViewSV("every_day", 0)

                every_monday = ViewSV("every_monday", 0)
                every_Tuesday = ViewSV("every_tuesday", 0)
                every_Wednesday = ViewSV("every_wednesday", 0)
                every_Thursday = ViewSV("every_thursday", 0)
                every_Friday = ViewSV("every_Friday", 0)
                every_Saturday = ViewSV("every_Saturday", 0)
                every_Sunday = ViewSV("every_Sunday", 0)

                ' A blank stored start falls back to the current time; targets only receive it
                ' when a weekday flag is set.
                If Len(ViewSV("every_start", 0)) > 0 Then
                    every_start = Date_Short_Time(ViewSV("every_start", 0))
                Else
                    every_start = Now
                End If

            Else
                ab1 = 0
                ab2 = 0
                ab3 = 0
                ab4 = 0
                ab5 = 0

                avail_day = 0
                every_week = 0
                every_day = 0

                every_monday = 0
                every_Tuesday = 0
                every_Wednesday = 0
                every_Thursday = 0
                every_Friday = 0
                every_Saturday = 0
                every_Sunday = 0

                every_start = Now
            End If

        Catch ex As Exception
            Error_Record(276, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code 39. When copy_o is -1, it copies person_in's ranges and settings to members of surname
    ''' Family_id. Then, independently, it clears members when Clear_o is -1. Both can run in one
    ''' call, and since clearing runs second, a member matched by both queries ends up cleared.
    ''' </summary>
    Public Sub Copy_Family()

        Try
            Dim new_id As Integer

            If copy_o = -1 Then
                A_From.Items.Clear()
                A_to.Items.Clear()

                OpenSV("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & person_in & ";")

                For i = 0 To MaxRowSV
                    A_From.Items.Add(Date_Short_Time(ViewSV("absent_from", i)))
                    A_to.Items.Add(Date_Short_Time(ViewSV("absent_to", i)))
                Next

                Get_Values_To_Copy(person_in)

                ' 0 limits copying to family members in project Roster_id; any other value takes
                ' every member with that surname.
                If C_Family = 0 Then
                    OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & Family_id & " AND [roster_project_id] = " & Roster_id & ";")
                Else
                    OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & Family_id & ";")
                End If

                ' Same per-target sequence as Copy_Absence: rebuild the ranges in SE2, save, then
                ' rewrite the people row in SE.
                For i = 0 To MaxRowSV

                    new_id = ViewSV("roster_people_id", i)

                    OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & new_id & ";")
                    DeleteAllRowsSE2()

                    For j = 0 To A_From.Items.Count - 1
                        AddRowSE2()
                        RowDataSE2("roster_people_id", new_id)
                        RowDataSE2("absent_from", ListDesc(A_From, j))
                        RowDataSE2("absent_to", ListDesc(A_to, j))
                        UpdateRowSE2()
                    Next
                    SaveSE2()

                    OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & new_id & ";")
                    If MaxRowSE > -1 Then
                        ' Compared with 1 because the fields hold stored values loaded by
                        ' Get_Values_To_Copy.
                        If ab1 = 1 Then
                            EditSE("absent_1st", 0, 1)
                        Else
                            EditSE("absent_1st", 0, 0)
                        End If
                        If ab2 = 1 Then
                            EditSE("absent_2nd", 0, 1)
                        Else
                            EditSE("absent_2nd", 0, 0)
                        End If
                        If ab3 = 1 Then
                            EditSE("absent_3rd", 0, 1)
                        Else
                            EditSE("absent_3rd", 0, 0)
                        End If
                        If ab4 = 1 Then
                            EditSE("absent_4th", 0, 1)
                        Else
                            EditSE("absent_4th", 0, 0)
                        End If
                        If ab5 = 1 Then
                            EditSE("absent_5th", 0, 1)
                        Else
                            EditSE("absent_5th", 0, 0)
                        End If
                        EditSE("absent_day", 0, avail_day)
                        EditSE("every_week", 0, every_week)
                        EditSE("every_day", 0, every_day)

                        Dim every As Integer = 0

                        If every_monday = 1 Then
                            every = -1
                            EditSE("every_monday", 0, 1)
                        Else
                            EditSE("every_monday", 0, 0)
                        End If
                        If every_Tuesday = 1 Then
                            every = -1
                            EditSE("every_Tuesday", 0, 1)
                        Else
                            EditSE("every_Tuesday", 0, 0)
                        End If
                        If every_Wednesday = 1 Then
                            every = -1
                            EditSE("every_Wednesday", 0, 1)
                        Else
                            EditSE("every_Wednesday", 0, 0)
                        End If
                        If every_Thursday = 1 Then
                            every = -1
                            EditSE("every_Thursday", 0, 1)
                        Else
                            EditSE("every_Thursday", 0, 0)
                        End If
                        If every_Friday = 1 Then
                            every = -1
                            EditSE("every_Friday", 0, 1)
                        Else
                            EditSE("every_Friday", 0, 0)
                        End If
                        If every_Saturday = 1 Then
                            every = -1
                            EditSE("every_Saturday", 0, 1)
                        Else
                            EditSE("every_Saturday", 0, 0)
                        End If
                        If every_Sunday = 1 Then
                            every = -1
                            EditSE("every_Sunday", 0, 1)
                        Else
                            EditSE("every_Sunday", 0, 0)
                        End If
                        If every = -1 Then
                            ' Unlike the other paths, every_start is written as the Date value
                            ' itself, without Date_Short_Time.
                            EditSE("every_start", 0, every_start)
                        Else
                            EditSE("every_start", 0, "")
                        End If
                        SaveSE()
                    End If
                Next
            End If

            ' With C_Family = 0, clearing filters on duty_id rather than Roster_id, so it can hit
            ' members the copy did not. Example: with Roster_id = 5 and duty_id = 9, copying goes
            ' to family members in project 5 and clearing to those with duty 9.
            If Clear_o = -1 Then
                If C_Family = 0 Then
                    OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & Family_id & " AND [Duty_id] = " & duty_id & ";")
                Else
                    OpenSV("SELECT * FROM [qry_roster_availability_family] WHERE [surname_id] = " & Family_id & ";")
                End If
                For i = 0 To MaxRowSV
                    new_id = ViewSV("roster_people_id", i)

                    OpenSE2("SELECT * FROM [tbl_roster_absence] WHERE [Roster_people_id] = " & new_id & ";")
                    DeleteAllRowsSE2()
                    ' Saved before the people row is checked, so ranges are cleared even for a
                    ' member without one.
                    SaveSE2()

                    OpenSE("SELECT * FROM [tbl_roster_people] WHERE [Roster_people_id] = " & new_id & ";")
                    If MaxRowSE > -1 Then

                        EditSE("absent_1st", 0, 0)
                        EditSE("absent_2nd", 0, 0)
                        EditSE("absent_3rd", 0, 0)
                        EditSE("absent_4th", 0, 0)
                        EditSE("absent_5th", 0, 0)
                        EditSE("absent_day", 0, 0)
                        EditSE("every_week", 0, 0)
                        EditSE("every_day", 0, 0)

                        EditSE("every_monday", 0, 0)
                        EditSE("every_Tuesday", 0, 0)
                        EditSE("every_Wednesday", 0, 0)
                        EditSE("every_Thursday", 0, 0)
                        EditSE("every_Friday", 0, 0)
                        EditSE("every_Saturday", 0, 0)
                        EditSE("every_Sunday", 0, 0)
                        EditSE("every_start", 0, "")

                        SaveSE()
                    End If
                Next
            End If

        Catch ex As Exception
            Error_Record(277, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Code 40: deletes every absence range, for all people, whose absent_to is earlier than
    ''' Delete_Date; tbl_roster_people settings are untouched.
    ''' </summary>
    Public Sub Clean_up_dates()
        Try
            ' Formatted month-first with InvariantCulture inside # delimiters, the Access/Jet date
            ' literal form, so the filter does not depend on regional settings. Example: 3 April
            ' at 14:05 becomes #04/03/yyyy 14:05:00#. The comparison is strict, so a range ending
            ' exactly at the cutoff stays.
            OpenSE("SELECT * FROM [tbl_roster_absence] WHERE  [absent_to] < #" & Delete_Date.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#;")
            ' Skips the delete and save when no range matches.
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                SaveSE()
            End If
        Catch ex As Exception
            Error_Record(278, ex)
        End Try
    End Sub

End Module
