''' <summary>
''' Counts people in the member data and writes totals and percentages into grids on the owning
''' Dashboard form. All the work runs once, from Shown. Find_Church_info_records tallies adults,
''' children, gender and marital groups. Find_AGE_info_records tallies age buckets and average ages.
''' Find_Condition_records runs only when pass2 is 0 and tallies status flags per person and per
''' family. Each method loads its query through Report_DB, walks Dash_Master_Table and fetches each
''' person's detail rows with Family_Table_Data. Counters are form fields that start at zero and are
''' never cleared.
''' </summary>
Public Class Dashboard_Analysing_Records

    ''' <summary>
    ''' Row count of the latest query; each Find_ method overwrites it, so it holds a given count
    ''' only until the next method runs.
    ''' </summary>
    Dim Total_Found As Integer
    Dim adults As Integer
    Dim children As Integer

    Dim Gender_Male_Total As Integer
    Dim Gender_Female_Total As Integer
    Dim Gender_Male_Adult_total As Integer
    Dim Gender_Male_child_total As Integer
    Dim Gender_Female_Adult_total As Integer
    Dim Gender_Female_child_total As Integer
    Dim Gender_Unknown As Integer
    Dim single_adult As Integer
    Dim single_parent As Integer
    Dim married_no As Integer
    Dim married_with As Integer
    Dim widow_no As Integer
    Dim widow_with As Integer
    Dim adults_with_decease As Integer
    Dim surname_count As Integer
    Dim contact As Integer
    Dim Decease As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer
    ''' <summary>
    ''' Seventeen age buckets, indices 0 to 16, filled by Find_AGE_info_records; the last holds
    ''' everyone over 80.
    ''' </summary>
    Dim Age(16) As Integer
    Dim R_Percentage(16) As Single

    ''' <summary>
    ''' Per-person counts for Find_Condition_records; In_Total_found counts detail rows, and one row
    ''' can add to several flag counts.
    ''' </summary>
    Dim In_Total_found As Integer
    Dim In_Active_found As Integer
    Dim In_privacy_found As Integer
    Dim In_prospect_found As Integer
    Dim In_Archive_found As Integer

    Dim In_contact_found As Integer
    Dim In_decease_found As Integer
    ''' <summary>
    ''' Per-family counts; a family is counted once for each run of consecutive rows that share a
    ''' family id.
    ''' </summary>
    Dim Fm_Total_found As Integer
    Dim Fm_Active_found As Integer
    Dim Fm_privacy_found As Integer
    Dim Fm_prospect_found As Integer
    Dim Fm_Archive_found As Integer

    Private Sub Dashboard_Analysing_Records_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including the Close() that Shown issues itself, so the flag is set
        ' to -1 and the cursor freed whether or not the counting succeeded.
        Dashboard_loading_complete = -1
        Call CursorFree
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Dashboard_Analysing_Records_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Kept above other windows while it works; Shown clears TopMost again before closing.
        Me.TopMost = True

    End Sub

    Private Sub Dashboard_Analysing_Records_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' The three methods run in this order on the UI thread. An exception in one, including an
        ' Owner that is not a Dashboard, skips the rest and is reported through err, and the form
        ' still closes below.
        Try
            Call Find_Church_info_records()
            Call Find_AGE_info_records()
            ' Condition counting runs only when pass2 is 0; otherwise this form leaves the
            ' condition grids untouched.
            If pass2 = 0 Then Call Find_Condition_records()
        Catch ex As Exception
            Call err("Dashboard Analysing Records Window", ex, "", 0)
        End Try

        Me.TopMost = False
        Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown and leaves its owner disabled
    End Sub
    Public Sub Find_Condition_records()

        Dim SQL(0) As String
        Dim i As Integer
        Dim person_id As Integer
        Dim family_id As Integer

        Dim Last_Family_id As Integer

        Dim Names(0) As String

        Last_Family_id = 0

        ' Items 2 and 3 of each result row are read as family id and person id, so the query's
        ' column order matters.
        SQL(0) = "SELECT * FROM [Qry_analysis_condition] ;"
        Names(0) = "XX"

        Call Report_DB(SQL, Names)

        Total_Found = Dash_Master_Table.Rows.Count

        ' Each master row yields that person's detail rows; DoEvents lets the window repaint and
        ' handle input during the loop.
        For i = 0 To Dash_Master_Table.Rows.Count - 1

            Application.DoEvents()
            person_id = Dash_Master_Table.Rows(i).Item(3)
            family_id = Dash_Master_Table.Rows(i).Item(2)
            For Each row As DataRow In Family_Table_Data("XX", "person_id=" & person_id)
                Application.DoEvents()
                ' A family is counted when the family id differs from the last counted one, so
                ' rows of one family must arrive together: ids 5, 5, 7 give Fm_Total_found 2, but
                ' 5, 7, 5 give 3. Its Condition comes from the first detail row seen, and a member
                ' with no detail rows passes the count to the next member.
                If Last_Family_id <> family_id Then
                    Fm_Total_found += 1
                    ' A Condition outside 0 to 3 still raises Fm_Total_found but no category, so
                    ' the family percentages then sum below 100.
                    Select Case CInt(Mrow(row, "Condition"))
                        Case 0
                            Fm_Active_found += 1
                        Case 1
                            Fm_privacy_found += 1
                        Case 2
                            Fm_prospect_found += 1
                        Case 3
                            Fm_Archive_found += 1
                    End Select
                    Last_Family_id = family_id
                End If
                ' Every detail row counts once in the individual total, and the six flags are
                ' tested independently of each other.
                In_Total_found += 1
                If Mrow(row, "active") = 1 Then In_Active_found += 1
                If Mrow(row, "Privacy") = 1 Then In_privacy_found += 1
                If Mrow(row, "Prospect") = 1 Then In_prospect_found += 1
                If Mrow(row, "Archive") = 1 Then In_Archive_found += 1
                If Mrow(row, "Contact") = 1 Then In_contact_found += 1
                If Mrow(row, "Decease") = 1 Then In_decease_found += 1

            Next
        Next

        ' The owner must have rows 0 to 5 in In_Condition and 0 to 3 in Family_Condition; counts
        ' go in column 1 and percentages in column 2.
        CType(Owner, Dashboard).In_Condition.Rows(0).Cells(1).Value = In_Active_found
        CType(Owner, Dashboard).In_Condition.Rows(1).Cells(1).Value = In_privacy_found
        CType(Owner, Dashboard).In_Condition.Rows(2).Cells(1).Value = In_prospect_found
        CType(Owner, Dashboard).In_Condition.Rows(3).Cells(1).Value = In_Archive_found
        CType(Owner, Dashboard).In_Condition.Rows(4).Cells(1).Value = In_contact_found
        CType(Owner, Dashboard).In_Condition.Rows(5).Cells(1).Value = In_decease_found

        CType(Owner, Dashboard).Family_Condition.Rows(0).Cells(1).Value = Fm_Active_found
        CType(Owner, Dashboard).Family_Condition.Rows(1).Cells(1).Value = Fm_privacy_found
        CType(Owner, Dashboard).Family_Condition.Rows(2).Cells(1).Value = Fm_prospect_found
        CType(Owner, Dashboard).Family_Condition.Rows(3).Cells(1).Value = Fm_Archive_found

        ' Individual shares divide by In_Total_found and family shares by Fm_Total_found; with no
        ' rows both divisors are zero, and what is shown then rests on Percentage_Calc.
        CType(Owner, Dashboard).In_Condition.Rows(0).Cells(2).Value = Percentage_Calc(In_Active_found, In_Total_found)
        CType(Owner, Dashboard).In_Condition.Rows(1).Cells(2).Value = Percentage_Calc(In_privacy_found, In_Total_found)
        CType(Owner, Dashboard).In_Condition.Rows(2).Cells(2).Value = Percentage_Calc(In_prospect_found, In_Total_found)
        CType(Owner, Dashboard).In_Condition.Rows(3).Cells(2).Value = Percentage_Calc(In_Archive_found, In_Total_found)
        CType(Owner, Dashboard).In_Condition.Rows(4).Cells(2).Value = Percentage_Calc(In_contact_found, In_Total_found)
        CType(Owner, Dashboard).In_Condition.Rows(5).Cells(2).Value = Percentage_Calc(In_decease_found, In_Total_found)

        CType(Owner, Dashboard).Family_Condition.Rows(0).Cells(2).Value = Percentage_Calc(Fm_Active_found, Fm_Total_found)
        CType(Owner, Dashboard).Family_Condition.Rows(1).Cells(2).Value = Percentage_Calc(Fm_privacy_found, Fm_Total_found)
        CType(Owner, Dashboard).Family_Condition.Rows(2).Cells(2).Value = Percentage_Calc(Fm_prospect_found, Fm_Total_found)
        CType(Owner, Dashboard).Family_Condition.Rows(3).Cells(2).Value = Percentage_Calc(Fm_Archive_found, Fm_Total_found)

    End Sub
    Public Sub Find_AGE_info_records()

        Dim SQL(0) As String
        Dim Names(0) As String

        Dim person_id As Integer
        Dim family_id As Integer
        Dim row2 As String
        Dim age_base As Date
        Dim Last_Family_id As Integer
        Dim X As Integer
        Dim no_dob_A_found As Integer
        Dim Dispay_age As Integer
        Dim Age_in_years As Integer
        Dim Total_A_age As Integer
        Dim A_found As Integer
        Dim Total_C_age As Integer
        Dim C_found As Integer
        Dim PassD As Date
        Dim Pass3 As Integer
        Dim no_dob_C_found As Integer
        Dim Age_limit As Integer
        Dim Age_Value As Date
        Dim age_person As Integer
        Dim dob_total As Integer
        Dim no_dob_total As Integer
        dob_total = 0
        no_dob_total = 0
        age_person = 0
        Total_Found = 0
        ' Ages are worked out against PassB, copied into PassD, and a person whose age is at least
        ' pass3 is averaged as an adult.
        PassD = PassB
        Pass3 = Startup_Shutdown.pass3
        Last_Family_id = 0

        ' Item 3 of each row is read as the person id, as in the other queries.
        SQL(0) = "SELECT * FROM [tbl_personal_details] ;"
        Names(0) = "XX"

        Call Report_DB(SQL, Names)
        Total_Found = Dash_Master_Table.Rows.Count

        For age_person = 0 To Dash_Master_Table.Rows.Count - 1
            Application.DoEvents()
            person_id = Dash_Master_Table.Rows(age_person).Item(3)
            ' family_id is reused as a flag: it stays 0 until a detail row gives a date or a 1800
            ' marker, and a person still at 0 at end_of_search is added to dob_total.
            family_id = 0
            For Each row As DataRow In Family_Table_Data("XX", "person_id=" & person_id)
                Application.DoEvents()
                row2 = Date_Short_Time(DataRow_Retrieve_Data.Mrow(row, "birthdate"))
                ' An empty birthdate leaves the detail loop at once, so later detail rows for this
                ' person are not examined and the flag stays 0 unless an earlier row set it.
                If Len(row2) = 0 Then GoTo end_of_search
                ' A short date whose text contains 1800 is counted in no_dob_total and not aged,
                ' and it also ends the scan for this person.
                If InStr(row2, "1800") > 0 Then
                    family_id = -1
                    no_dob_total = no_dob_total + 1
                    GoTo end_of_search
                End If
                ' CDate parses the text with the current culture; text that is not a date throws
                ' and ends the whole Shown sequence.
                Age_Value = CDate(row2)
                family_id = -1
                ' Whole years completed, so a 17-year-old is not averaged as an adult.
                Age_in_years = Workout_Age(Age_Value, PassD)
                ' Dispay_age repeats the same Workout_Age call and drives only the bucket counts
                ' below.
                Dispay_age = Workout_Age(Age_Value, PassD)
                ' A_found and C_found sum ages while no_dob_A_found and no_dob_C_found count
                ' people; average_calc later divides one by the other. With Pass3 18, ages 30 and
                ' 40 give A_found 70 over 2 people.
                If Age_in_years >= Pass3 Then
                    A_found = A_found + Age_in_years
                    no_dob_A_found = no_dob_A_found + 1
                Else
                    C_found = C_found + Age_in_years
                    no_dob_C_found = no_dob_C_found + 1
                End If
                ' Buckets are five years wide with inclusive upper ends: 23 and 25 land in Age(4),
                ' 26 in Age(5), 80 in Age(15) and 81 onward in Age(16). Any value of 5 or less,
                ' negative included, lands in Age(0).
                If Dispay_age <= 5 Then Age(0) += 1
                If Dispay_age > 5 And Dispay_age <= 10 Then Age(1) += 1
                If Dispay_age > 10 And Dispay_age <= 15 Then Age(2) += 1
                If Dispay_age > 15 And Dispay_age <= 20 Then Age(3) += 1
                If Dispay_age > 20 And Dispay_age <= 25 Then Age(4) += 1
                If Dispay_age > 25 And Dispay_age <= 30 Then Age(5) += 1
                If Dispay_age > 30 And Dispay_age <= 35 Then Age(6) += 1
                If Dispay_age > 35 And Dispay_age <= 40 Then Age(7) += 1
                If Dispay_age > 40 And Dispay_age <= 45 Then Age(8) += 1
                If Dispay_age > 45 And Dispay_age <= 50 Then Age(9) += 1
                If Dispay_age > 50 And Dispay_age <= 55 Then Age(10) += 1
                If Dispay_age > 55 And Dispay_age <= 60 Then Age(11) += 1
                If Dispay_age > 60 And Dispay_age <= 65 Then Age(12) += 1
                If Dispay_age > 65 And Dispay_age <= 70 Then Age(13) += 1
                If Dispay_age > 70 And Dispay_age <= 75 Then Age(14) += 1
                If Dispay_age > 75 And Dispay_age <= 80 Then Age(15) += 1
                If Dispay_age > 80 Then Age(16) += 1
            Next
' Reached both after the detail loop ends normally and from the GoTo jumps above.
end_of_search:
            If family_id = 0 Then dob_total += 1
        Next
        People_without_group = Total_Found - People_with_group

        CType(Owner, Dashboard).Average_Adult.Text = average_calc(A_found, no_dob_A_found)
        CType(Owner, Dashboard).Average_Child.Text = average_calc(C_found, no_dob_C_found)
        ' The overall average pools the sums and counts of both groups rather than averaging the
        ' two averages.
        CType(Owner, Dashboard).Average_Age.Text = average_calc(A_found + C_found, no_dob_A_found + no_dob_C_found)
        ' Row 0 shows people with a 1800-marked date, row 1 people with no usable date or no
        ' detail rows.
        CType(Owner, Dashboard).dates_unknown.Rows(0).Cells(1).Value = no_dob_total
        CType(Owner, Dashboard).dates_unknown.Rows(1).Cells(1).Value = dob_total
        ' Age_info needs rows 0 to 16, one per bucket.
        For X = 0 To 16
            CType(Owner, Dashboard).Age_info.Rows(X).Cells(1).Value = Age(X)
            ' The divisor removes the people counted in dob_total and the people with a "1800"
            ' date, since they fall in no bucket.
            CType(Owner, Dashboard).Age_info.Rows(X).Cells(2).Value = Percentage_Calc(Age(X), Total_Found - dob_total - no_dob_total)

        Next


    End Sub
    Public Sub Find_Church_info_records()
        Dim persons_group_id As Integer
        Dim family_id As Integer
        Dim persons_id As Integer
        Dim children_only As Integer

        Dim adult_only As Integer
        Dim is_adult As Integer
        Dim marital_status As Integer
        Dim date_of_birth As String
        Dim group_setup_date As Date
        Dim Age_value As Integer

        Dim last_id As Integer = Nothing

        Dim Sql(0) As String
        Dim names(0) As String
        Dim person_site As Integer
        Dim row As DataRow
        Dim pass_date As Date
        Dim Pass3 As Integer

        ' Reset here, then set from this method's own query, which every percentage below divides
        ' by.
        Total_Found = 0

        pass_date = PassB
        Pass3 = Startup_Shutdown.pass3

        last_id = 0

        sql(0) = "SELECT * FROM [Qry_analysis_people] ;"

        names(0) = "XX"

        Call Report_DB(sql, names)
        Total_Found = Dash_Master_Table.Rows.Count
        Dim Row_count As Integer

        ' The bar's maximum is the number of master rows.
        ProgressBar.Maximum = Dash_Master_Table.Rows.Count
        For person_site = 0 To Dash_Master_Table.Rows.Count - 1
            ProgressBar.Value = Row_count
            Application.DoEvents()
            persons_id = Dash_Master_Table.Rows(person_site).Item(3)
            family_id = Dash_Master_Table.Rows(person_site).Item(2)
            ' Reset for each person, then set by whichever branch classifies a detail row; the
            ' gender split below reads them.
            adult_only = 0
            children_only = 0
            ' surname_count rises whenever the family id changes from the previous master row, so
            ' it counts runs of family ids rather than distinct families.
            If last_id <> family_id Then
                last_id = family_id
                surname_count += 1
            End If
            For Each row In Family_Table_Data("XX", "person_id=" & persons_id)
                Application.DoEvents()
                date_of_birth = Mrow(row, "birthdate")
                ' A birthdate giving an age of 139 or less decides by age: with pass3 18, 17 > 17
                ' fails and counts as a child while 18 counts as an adult. An empty date or an age
                ' over 139 falls through to position1.
                If Len(date_of_birth) > 0 Then
                    Age_value = Workout_Age(date_of_birth, pass_date)
                    If Age_value <= 139 Then
                        If Age_value > Startup_Shutdown.pass3 - 1 Then
                            adults = adults + 1
                            is_adult = -1
                            adult_only = -1
                            GoTo Found_a_person
                        Else
                            children = children + 1
                            is_adult = 0
                            children_only = -1
                            GoTo Found_a_person
                        End If
                    End If
                End If
                ' Without a usable age, a position1 below 3 counts as adult and any other value as
                ' child.
                If CInt(Mrow(row, "position1")) < 3 Then
                    adults = adults + 1
                    is_adult = -1
                    adult_only = -1
                Else
                    children = children + 1
                    is_adult = 0
                    children_only = -1
                End If
Found_a_person:



                ' Codes 1, 2 and 0 feed the male, female and unknown totals and any other code
                ' none of them; the adult and child subtotals follow this person's adult_only and
                ' children_only flags.
                Select Case CInt(Mrow(row, "Gender"))
                    Case 1
                        Gender_Male_Total = Gender_Male_Total + 1
                        If adult_only = -1 Then Gender_Male_Adult_total = Gender_Male_Adult_total + 1
                        If children_only = -1 Then Gender_Male_child_total = Gender_Male_child_total + 1
                    Case 2
                        Gender_Female_Total = Gender_Female_Total + 1
                        If adult_only = -1 Then Gender_Female_Adult_total = Gender_Female_Adult_total + 1
                        If children_only = -1 Then Gender_Female_child_total = Gender_Female_child_total + 1
                    Case 0
                        Gender_Unknown = Gender_Unknown + 1
                End Select

                ' Marital tallies are for adults only, and the code lists overlap: 8 adds to
                ' single_adult and widow_no, and 10 to single_adult, widow_no and
                ' adults_with_decease, so these rows can sum to more than adults.
                If is_adult = -1 Then
                    marital_status = CInt(Mrow(row, "Marital"))
                    'Single with no Children.
                    If marital_status = 1 Or marital_status = 8 Or marital_status = 9 Or marital_status = 10 Then
                        single_adult = single_adult + 1
                    End If
                    'Single Parent.
                    If marital_status = 2 Or marital_status = 11 Or marital_status = 12 Or marital_status = 13 Then
                        single_parent = single_parent + 1
                    End If
                    'Married with no Children.
                    If marital_status = 3 Or marital_status = 14 Then
                        married_no = married_no + 1
                    End If
                    'Married With Children.
                    If marital_status = 4 Or marital_status = 15 Then
                        married_with = married_with + 1
                    End If
                    'Widow/Widowers with no Children.
                    If marital_status = 5 Or marital_status = 8 Or marital_status = 10 Then
                        widow_no = widow_no + 1
                    End If
                    'Widow/Widowers with children
                    If marital_status = 6 Or marital_status = 11 Then
                        widow_with = widow_with + 1
                    End If
                    'Adults with decease.
                    If marital_status = 7 Or marital_status = 9 Or marital_status = 10 Or marital_status = 12 Or marital_status = 13 Or marital_status = 14 Or marital_status = 15 Then
                        adults_with_decease = adults_with_decease + 1
                    End If
                End If

            Next

        Next

        ' Church_Info must have rows 0 to 16; counts go in column 1, and row 0 holds the query's
        ' row count.
        CType(Owner, Dashboard).Church_Info.Rows(0).Cells(1).Value = Total_Found
        CType(Owner, Dashboard).Church_Info.Rows(1).Cells(1).Value = adults
        CType(Owner, Dashboard).Church_Info.Rows(2).Cells(1).Value = children
        CType(Owner, Dashboard).Church_Info.Rows(3).Cells(1).Value = Gender_Male_Adult_total
        CType(Owner, Dashboard).Church_Info.Rows(4).Cells(1).Value = Gender_Female_Adult_total
        CType(Owner, Dashboard).Church_Info.Rows(5).Cells(1).Value = Gender_Male_child_total
        CType(Owner, Dashboard).Church_Info.Rows(6).Cells(1).Value = Gender_Female_child_total

        CType(Owner, Dashboard).Church_Info.Rows(7).Cells(1).Value = Gender_Male_Total
        CType(Owner, Dashboard).Church_Info.Rows(8).Cells(1).Value = Gender_Female_Total
        CType(Owner, Dashboard).Church_Info.Rows(9).Cells(1).Value = Gender_Unknown
        CType(Owner, Dashboard).Church_Info.Rows(10).Cells(1).Value = single_adult
        CType(Owner, Dashboard).Church_Info.Rows(11).Cells(1).Value = single_parent
        CType(Owner, Dashboard).Church_Info.Rows(12).Cells(1).Value = married_no
        CType(Owner, Dashboard).Church_Info.Rows(13).Cells(1).Value = married_with
        CType(Owner, Dashboard).Church_Info.Rows(14).Cells(1).Value = widow_no
        CType(Owner, Dashboard).Church_Info.Rows(15).Cells(1).Value = widow_with
        CType(Owner, Dashboard).Church_Info.Rows(16).Cells(1).Value = adults_with_decease

        ' Every share divides by Total_Found, so row 0 is that count over itself and the gender
        ' and marital rows are shares of all rows, not of adults or children.
        CType(Owner, Dashboard).Church_Info.Rows(0).Cells(2).Value = Percentage_Calc(Total_Found, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(1).Cells(2).Value = Percentage_Calc(adults, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(2).Cells(2).Value = Percentage_Calc(children, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(3).Cells(2).Value = Percentage_Calc(Gender_Male_Adult_total, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(4).Cells(2).Value = Percentage_Calc(Gender_Female_Adult_total, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(5).Cells(2).Value = Percentage_Calc(Gender_Male_child_total, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(6).Cells(2).Value = Percentage_Calc(Gender_Female_child_total, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(7).Cells(2).Value = Percentage_Calc(Gender_Male_Total, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(8).Cells(2).Value = Percentage_Calc(Gender_Female_Total, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(9).Cells(2).Value = Percentage_Calc(Gender_Unknown, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(10).Cells(2).Value = Percentage_Calc(single_adult, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(11).Cells(2).Value = Percentage_Calc(single_parent, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(12).Cells(2).Value = Percentage_Calc(married_no, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(13).Cells(2).Value = Percentage_Calc(married_with, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(14).Cells(2).Value = Percentage_Calc(widow_no, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(15).Cells(2).Value = Percentage_Calc(widow_with, Total_Found)
        CType(Owner, Dashboard).Church_Info.Rows(16).Cells(2).Value = Percentage_Calc(adults_with_decease, Total_Found)

    End Sub

End Class
