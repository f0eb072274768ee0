''' <summary>
''' Applies one change to the roster-people table. The action comes from a function code, its values
''' come from the shared New_Data array, and all database work goes through the shared
''' DB_Family_Edit_Single editor. Every branch follows the same order: map the incoming ids, open
''' the matching tbl_roster_people rows, test MaxRowSE to see whether any row was found, then add,
''' edit or delete and save. Adds also get a fresh id and link it through
''' Update_Roster_People_two_id. Removals also clear rows in the two roster connection tables.
''' </summary>
Module Roster_Manage_People
    ''' <summary>
    ''' Applies one roster-people change from a client. Roster_Function picks the action (1 to 12),
    ''' New_Data holds its fields, and any other value does nothing. Any exception is logged as 304,
    ''' so a failed change is recorded rather than passed back to the caller.
    ''' </summary>
    Public Sub Check_Update_Roster_People_Update(ByVal User_Name As String, ByVal File_Name As String, ByVal Roster_Function As Integer)
        Try
            ' Two_id holds different kinds of value. In cases 1 and 8 it is a raw incoming id
            ' passed on for linking. In cases 3 to 7 it is a mapped roster id used to find the
            ' row.
            Dim Two_id As Integer
            Dim Person_id As Integer
            Dim Duty_id As Integer
            ' New_id is passed to get_unique_id and then stored as the roster_people_id of the
            ' added row.
            Dim New_id As Integer
            ' The branches read New_Data from index 1 upward, and index 0 is not read in this
            ' method.
            Select Case Roster_Function
                Case 1
                    'Roster_Add_Person
                    Two_id = Val(New_Data(1))
                    ' Val turns text that isn't a number into 0, and a leading number keeps only
                    ' its digits, so Val("7x") is 7 before mapping.
                    Person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(3)))
                    ' Opening this query makes its rows the current set that MaxRowSE, AddRowSE
                    ' and SaveSE then act on.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [person_id]= " & Person_id & ";")
                    ' Only adds when this duty has no row for the person, so a repeated add
                    ' changes nothing and records no new id link.
                    If MaxRowSE = -1 Then
                        ' If no unique id can be had, nothing is added or linked.
                        If get_unique_id(New_id, 26) = True Then
                            ' The add runs in a fixed order: AddRowSE starts the row, RowDataSE
                            ' fills each field, and UpdateRowSE then SaveSE commit it.
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("roster_people_id", New_id)
                            DB_Family_Edit_Single.RowDataSE("person_id", Person_id)
                            DB_Family_Edit_Single.RowDataSE("duty_id", Duty_id)
                            DB_Family_Edit_Single.UpdateRowSE()
                            DB_Family_Edit_Single.SaveSE()
                            ' The link is written only after the row is saved, so it always points
                            ' at a stored host row.
                            Update_Roster_People_two_id(New_id, Two_id)
                        End If
                    End If
                Case 2
                    'Roster_remove_person
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    ' The lookup uses the mapped duty and person ids, the same pair that case 1
                    ' uses when it adds.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [person_id]= " & Person_id & ";")
                    ' When no row matches, the whole removal is skipped, including the clean-up of
                    ' connection rows.
                    If MaxRowSE > -1 Then
                        ' The id must be read before the delete, because the delete empties the
                        ' opened rows. Only the first matching row's id is used to clear links.
                        Dim row As Integer = DB_Family_Edit_Single.ViewSE("roster_people_id", 0)
                        ' This deletes every row that matches this duty and person, not only the
                        ' first one whose id was read above.
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                        ' Connection rows that name the removed person are deleted too, so none
                        ' point at a roster person that no longer exists.
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & row & ";")
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                        ' The second connection table gets the same clean-up, and each table needs
                        ' its own open, delete and save.
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & row & ";")
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 3
                    'Roster_Change_Display
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Two_id = Get_Correct_Roster_Person_id(Val(New_Data(2)))
                    Dim New_Display As String = New_Data(3)
                    ' Rows are found by roster_people_id here rather than by person_id, so the
                    ' second field must be a roster id, which is then mapped.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [roster_people_id]= " & Two_id & ";")
                    ' The new text is written to row 0, the first row of the opened set.
                    DB_Family_Edit_Single.EditSE("Display", 0, New_Display)
                    DB_Family_Edit_Single.SaveSE()
                Case 4
                    'Roster_Person_add_Family
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Two_id = Get_Correct_Roster_Person_id(Val(New_Data(2)))
                    ' Val turns text that is not a number into 0, so such input ends up storing 0
                    ' below.
                    Dim New_add_family As Integer = Val(New_Data(3))
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [roster_people_id]= " & Two_id & ";")
                    If MaxRowSE > -1 Then
                        ' Any value other than 1 stores 0, so add_family only ever holds 0 or 1.
                        If New_add_family = 1 Then
                            DB_Family_Edit_Single.EditSE("add_family", 0, 1)
                        Else
                            DB_Family_Edit_Single.EditSE("add_family", 0, 0)
                        End If
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 5
                    'Roster_Person_priority_frequency
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Two_id = Get_Correct_Roster_Person_id(Val(New_Data(2)))
                    ' Val returns a Double and the assignment rounds it to an Integer, so "2.5"
                    ' becomes 2 and "3.5" becomes 4.
                    Dim New_people_priority_frequency As Integer = Val(New_Data(3))
                    ' Like case 3, this finds the row by duty and mapped roster id.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [roster_people_id]= " & Two_id & ";")
                    If MaxRowSE > -1 Then
                        ' The rounded value is stored as given, with no range check, so zero or
                        ' negative numbers are written as they are.
                        DB_Family_Edit_Single.EditSE("people_priority_frequency", 0, New_people_priority_frequency)
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 6
                    'Roster_Person_max
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Two_id = Get_Correct_Roster_Person_id(Val(New_Data(2)))
                    ' New_Data(3) is converted to Integer directly, not through Val. Text such as
                    ' "abc" therefore throws before the row is opened, and the Catch below logs it
                    ' with nothing saved.
                    Dim New_people_max As Integer = New_Data(3)
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [roster_people_id]= " & Two_id & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.EditSE("people_max", 0, New_people_max)
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 7
                    'Roster_Move_Person
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Two_id = Get_Correct_Roster_Person_id(Val(New_Data(2)))
                    ' A text such as "4.5" becomes 4, because Val gives 4.5 and the Integer
                    ' assignment rounds to the even value.
                    Dim position As Integer = Val(New_Data(3))
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [roster_people_id]= " & Two_id & ";")
                    If MaxRowSE > -1 Then
                        ' Only this row's position1 is written, and the other rows of the duty are
                        ' not renumbered here.
                        DB_Family_Edit_Single.EditSE("position1", 0, position)
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 8
                    'Roster_add_existing_person
                    Two_id = Val(New_Data(1))
                    ' As in case 1, the person and duty ids are mapped, while the second id from
                    ' the client (Two_id) is kept unmapped for linking.
                    Person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(3)))
                    Dim position As Integer = Val(New_Data(4))
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [person_id]= " & Person_id & ";")
                    ' A person who is already on this duty is left untouched, so the given
                    ' position is not applied to the existing row.
                    If MaxRowSE = -1 Then
                        If get_unique_id(New_id, 26) = True Then
                            DB_Family_Edit_Single.AddRowSE()
                            DB_Family_Edit_Single.RowDataSE("roster_people_id", New_id)
                            DB_Family_Edit_Single.RowDataSE("person_id", Person_id)
                            DB_Family_Edit_Single.RowDataSE("duty_id", Duty_id)
                            ' Unlike case 1, the new row also gets its position1 from the fourth
                            ' field, so it is added at a chosen place.
                            DB_Family_Edit_Single.RowDataSE("position1", position)
                            DB_Family_Edit_Single.UpdateRowSE()
                            DB_Family_Edit_Single.SaveSE()
                            Update_Roster_People_two_id(New_id, Two_id)
                        End If
                    End If
                ' Cases 9 to 12 repeat cases 3 to 6 in the same order. The difference is that they
                ' find the row by the mapped person id instead of the roster id.
                Case 9
                    'Roster_Change_Display_client
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    Dim New_Display As String = New_Data(3)
                    ' If the person has more than one row for this duty, only row 0 of the opened
                    ' set is changed.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [person_id]= " & Person_id & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.EditSE("Display", 0, New_Display)
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 10
                    'Roster_Person_add_Family_client
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    Dim New_add_family As Integer = Val(New_Data(3))
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [person_id]= " & Person_id & ";")
                    If MaxRowSE > -1 Then
                        ' Any value other than 1 stores 0, as in case 4. For example, "2" clears
                        ' the flag instead of setting it.
                        If New_add_family = 1 Then
                            DB_Family_Edit_Single.EditSE("add_family", 0, 1)
                        Else
                            DB_Family_Edit_Single.EditSE("add_family", 0, 0)
                        End If
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 11
                    'Roster_Person_priority_frequency_client
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    ' The rounding matches case 5, so "3.5" is stored as 4.
                    Dim New_people_priority_frequency As Integer = Val(New_Data(3))
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [person_id]= " & Person_id & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.EditSE("people_priority_frequency", 0, New_people_priority_frequency)
                        DB_Family_Edit_Single.SaveSE()
                    End If
                Case 12
                    'Roster_Person_max_client
                    Duty_id = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    Person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    ' As in case 6, text that is not a number throws here, and the error is logged
                    ' instead of saved.
                    Dim new_people_max As Integer = New_Data(3)
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_roster_people] WHERE [duty_id] = " & Duty_id & " AND [person_id]= " & Person_id & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.EditSE("people_max", 0, new_people_max)
                        DB_Family_Edit_Single.SaveSE()
                    End If
            End Select
        Catch ex As Exception
            ' The exception is handled here, so saves that already finished in the same branch
            ' stay in place. For example, if a removal fails after its first SaveSE, the person
            ' stays deleted while some connection rows may remain.
            Error_Record(304, ex)
        End Try
    End Sub
End Module
