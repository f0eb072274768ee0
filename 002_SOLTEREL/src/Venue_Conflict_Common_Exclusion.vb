''' <summary>
''' Exclusion checks compare calendar days only. Both ends of each exclusion range count as
''' excluded.
''' </summary>
Module Venue_Conflict_Common_Exclusion

    'Form Name
    'Common_Conflict_Logic
    'RDL Name
    ' N/A
    'DB Tables Used
    ' Tbl_Venue_Booking_Exclusion
    'DB Views Used
    ' N/A 

    Function Check_Pattern_Window_Exclusion(ByVal Reference_Start As DateTime, ByVal Exclusion_Dates As DataGridView) As Integer
        ' ******************************************************************************************************************************
        '
        ' Purpose Function checks Exclusion date for working pattern determined by window settings.
        '
        ' Additional Dependancy
        'If you want to check for DB entries then ensure :-
        '     DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";") 
        ' method is called
        '
        ' Starts reading with row 0.
        '
        '
        ' ********************************************************************************************************************************

        Dim x As Integer
        Dim Exclusion_Start As DateTime
        Dim Exclusion_Finish As DateTime
        ' The time is dropped so that any start time on an excluded day matches. For example, 14
        ' Mar 19:30 becomes 14 Mar and falls inside a 10–14 Mar exclusion.
        Dim Ref_Date As DateTime = Reference_Start.Date

        ' Column 0 holds the range start and column 1 the range finish. An empty grid skips the
        ' loop and reports no exclusion.
        For x = 0 To Exclusion_Dates.Rows.Count - 1

            Exclusion_Start = Exclusion_Dates.Rows(x).Cells(0).Value
            Exclusion_Finish = Exclusion_Dates.Rows(x).Cells(1).Value
            If Ref_Date >= Exclusion_Start And Ref_Date <= Exclusion_Finish Then
                Return True
            End If
        Next
        Return False
    End Function

    Function Check_Pattern_DB_Exclusion(ByVal Reference_Start As DateTime, ByVal id As Integer, ByVal Bk_Venue_id As Integer, ByRef first_time_exclusion As Integer) As Integer
        ' ******************************************************************************************************************************
        '
        ' Purpose Function checks DB Exclusion date for working pattern determined by window settings.
        ' DB Table is used [Tbl_Venue_Booking_Exclusion], 
        ' the database is read for each row. If it is the first time then the table is opened otherwise the same
        '  table is used.
        ' Additional Dependancy
        ' Exclusions are linked to the booking id and also the venue
        'If you want to check for DB entries then ensure :- Suggested use of ByRef first_time_exclusion As Integer
        '     DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";") 
        ' method is called
        '
        ' Starts reading with row 0.
        '
        '
        ' ********************************************************************************************************************************

        Dim Ref_Date As DateTime = Reference_Start.Date

        ' The flag is ByRef, so the venue's exclusion table is opened once and reused on later
        ' calls. The caller must reset it when Bk_Venue_id changes, or the previous venue's rows
        ' are used.
        If first_time_exclusion = False Then
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Venue_Booking_Exclusion] WHERE [Venue_Project_id] = " & Bk_Venue_id & ";")
            first_time_exclusion = True
        End If

        Dim DBStart As DateTime
        Dim DBFinish As DateTime
        Dim shift_row As DataRow
        Dim shift_set As DataRow()

        LRow3("Booking_ID= " & id)

        ' Only exclusions stored against this booking id apply, even though the table holds the
        ' whole venue.
        shift_set = Dtset_S_V3.Tables(0).Select("Booking_ID= " & id)
        For Each shift_row In shift_set
            DBStart = Mrow(shift_row, "Start_date")
            DBFinish = Mrow(shift_row, "Finish_date")
            If Ref_Date >= DBStart And Ref_Date <= DBFinish Then
                Return True
            End If
        Next
        Return False
    End Function

End Module
