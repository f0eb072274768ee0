''' <summary>
''' Applies roster date changes carried in the shared New_Data array, chosen by a function code from
''' 21 to 25. The entry routine copies the needed New_Data fields into three module-level variables,
''' then calls the matching action routine, which reads only those variables. Adding a date reuses a
''' tbl_roster_date row for the same project and date or creates one, then links it to the incoming
''' date id. Replacing edits Date1, and the removals delete rows by date id.
''' </summary>
Module Roster_Manage_Dates
    Dim Date_Start As Date
    Dim Project_id As Integer
    Dim Date_id As Integer
    ''' <summary>
    ''' A code outside 21 to 25 matches neither Select, so nothing is parsed or changed.
    ''' </summary>
    Public Sub Check_Update_Roster_Date_Update(ByVal User_Name As String, ByVal File_Name As String, ByVal Roster_Function As Integer)
        Try
            Try
                Select Case Roster_Function
                    Case 21
                        'Roster_Add_Date_Range
                        Project_id = Get_Correct_Roster_Project_id(New_Data(1))
                        Date_Start = Roster_Fix_Date(New_Data(2))
                        ' Codes 21 and 22 take the date id from New_Data(3) as given, while 23 to
                        ' 25 pass it through Get_Correct_Roster_Date_id. Val returns 0 for text
                        ' that does not begin with a number.
                        Date_id = Val(New_Data(3))
                    Case 22
                        'Roster_Add_Single_Date
                        Project_id = Get_Correct_Roster_Project_id(New_Data(1))
                        Date_Start = Roster_Fix_Date(New_Data(2))
                        Date_id = Val(New_Data(3))
                    Case 23
                        'Roster_Replace_Date_Range
                        Date_Start = Roster_Fix_Date(New_Data(1))
                        Date_id = Get_Correct_Roster_Date_id(Val(New_Data(2)))
                    Case 24
                        'Roster_Remove_All_Dates
                        Date_id = Get_Correct_Roster_Date_id(Val(New_Data(1)))
                    Case 25
                        'Roster_Remove_OnlyPeople
                        Date_id = Get_Correct_Roster_Date_id(Val(New_Data(1)))
                End Select
                ' The actions take their inputs from the module variables, so this dispatch must
                ' come after the parsing Select above.
                Select Case Roster_Function
                    Case 21
                        Roster_Add_Date_Range()
                    Case 22
                        Roster_Add_Single_Date()
                    Case 23
                        Roster_Replace_Date_Range()
                    Case 24
                        Roster_Remove_All_Dates()
                    Case 25
                        Roster_Remove_OnlyPeople()
                End Select
            Catch ex As Exception
                Error_Record(285, ex)
            End Try
        Catch ex As Exception
            Error_Record(286, ex)
        End Try
    End Sub
    Public Sub Roster_Add_Date_Range()
        Try
            Dim New_id As Integer
            DB_Family_Edit_Single.OpenSE("tbl_roster_date")
            ' The lookup compares Date1 with the short-date form of Date_Start, so an existing row
            ' for the same project on that day is reused rather than duplicated.
            Dim short_date As String = DB_Date_Format(Date_Short_Time(Date_Start))
            Dim date_extra As String = " AND (Date1 =#" & short_date & "#) "
            Dim RRow As Object = DB_Family_Edit_Single.SE_LRow("roster_project_id=" & Project_id & date_extra)
            If RRow.length = 0 Then
                ' If no unique id is issued, no row is added and no link is made.
                If get_unique_id(New_id, 25) = True Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("roster_project_id", Project_id)
                    DB_Family_Edit_Single.RowDataSE("Date1", Date_Start)
                    DB_Family_Edit_Single.RowDataSE("date_id", New_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Update_Roster_Date_two_id(New_id, Date_id)
                    DB_Family_Edit_Single.SaveSE()
                End If
            Else
                ' Links the first matching row's date_id to Date_id without adding a row.
                Update_Roster_Date_two_id(DB_Family_Edit_Single.Vrow(RRow(0)("date_id")), Date_id)
            End If
        Catch ex As Exception
            Error_Record(287, ex)
        End Try
    End Sub
    Public Sub Roster_Add_Single_Date()
        Try
            Dim short_date As String = DB_Date_Format(Date_Start)
            Dim date_extra As String = " AND ([Date1] =#" & short_date & "#) "
            Dim New_id As Integer
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_date] WHERE [roster_project_id]=" & Project_id & date_extra & ";")
            ' The insert branch runs only when MaxRowSE is -1 after the project-and-date query.
            ' Unlike the range version, the row is saved before the link is written.
            If MaxRowSE = -1 Then
                If get_unique_id(New_id, 25) = True Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("roster_project_id", Project_id)
                    DB_Family_Edit_Single.RowDataSE("Date1", Date_Start)
                    DB_Family_Edit_Single.RowDataSE("date_id", New_id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    DB_Family_Edit_Single.SaveSE()
                    Update_Roster_Date_two_id(New_id, Date_id)
                End If
            Else
                Update_Roster_Date_two_id(DB_Family_Edit_Single.ViewSE("date_id", 0), Date_id)
            End If
        Catch ex As Exception
            Error_Record(288, ex)
        End Try
    End Sub
    Public Sub Roster_Replace_Date_Range() 'Date 23
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_date] WHERE [date_id]=" & Date_id & ";")
            If MaxRowSE > -1 Then
                Dim Roster_Row As Integer
                ' Roster_Row is never assigned, so it stays 0 and only the first returned row gets
                ' the new Date1.
                DB_Family_Edit_Single.EditSE("Date1", Roster_Row, Date_Start)
            End If
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(289, ex)
        End Try
    End Sub
    Public Sub Roster_Remove_All_Dates()
        Try
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_date] WHERE [date_id]=" & Date_id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(290, ex)
        End Try
    End Sub
    Public Sub Roster_Remove_OnlyPeople()
        Try
            ' Deletes the tbl_roster_build entries for the date id but keeps the tbl_roster_date
            ' row, unlike Roster_Remove_All_Dates.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_build] WHERE [date_id]=" & Date_id & ";")
            DB_Family_Edit_Single.DeleteAllRowsSE()
            DB_Family_Edit_Single.SaveSE()
        Catch ex As Exception
            Error_Record(291, ex)
        End Try
    End Sub
End Module
