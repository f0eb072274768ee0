''' <summary>
''' Applies roster association rules between two people from rows sent by the roster update
''' dispatcher. Code 41 works on tbl_roster_to_connected and code 42 on tbl_roster_not_connected. In
''' both, an option of 1 makes sure the pair is stored in each direction, and any other option
''' deletes it in each direction. The handler parses the row into module fields that the worker subs
''' then read, so those fields must be set first.
''' </summary>
Module Roster_Associations
    ''' <summary>
    ''' Shared with the worker subs below; they hold the pair and option of the row last parsed.
    ''' </summary>
    Dim person_id As Integer
    Dim Connected_person_id As Integer
    Dim A_Option As Integer
    Public Sub Check_Update_Roster_Associations_Update(User_Name As String, File_Name As String, Roster_Function As Integer)
        Try
            Select Case Roster_Function
                Case 41
                    person_id = Get_Correct_Person_id(Val(New_Data(1)))
                    Connected_person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    ' A non-numeric option gives 0 from Val, which the workers treat as removal.
                    A_Option = Val(New_Data(3))
                Case 42
                    person_id = Get_Correct_Person_id(Val(New_Data(1)))
                    Connected_person_id = Get_Correct_Person_id(Val(New_Data(2)))
                    A_Option = Val(New_Data(3))
            End Select
            ' Parsing is identical for both codes; this second Select only picks which table the
            ' pair is written to.
            Select Case Roster_Function
                Case 41
                    Associate_Where_Possible()
                Case 42
                    Never_Associate()
            End Select
        Catch ex As Exception
            Error_Record(280, ex)
        End Try
    End Sub
    Public Sub Associate_Where_Possible()
        Try
            '                   can associate 
            '              from person - where possible to connected
            OpenSE("SELECT * FROM [tbl_roster_to_connected] WHERE [roster_people_id] = " & person_id & " AND [to_be_connected] = " & Connected_person_id & ";")
            ' Set to -1 only when a row was added or deleted, so SaveSE runs only when something
            ' changed.
            Dim save As Integer = 0
            If A_Option = 1 Then
                ' MaxRowSE of -1 is treated as no matching row, so a pair already present is not
                ' added a second time.
                If MaxRowSE = -1 Then
                    save = -1
                    AddRowSE()
                    RowDataSE("roster_people_id", person_id)
                    RowDataSE("to_be_connected", Connected_person_id)
                    UpdateRowSE()
                End If
            Else
                If MaxRowSE > -1 Then
                    save = -1
                    ' Removes every row matching the pair, including any duplicates.
                    DeleteAllRowsSE()
                End If
            End If
            If save = -1 Then SaveSE()
            '               to connected - where possible from person
            OpenSE("SELECT * FROM [tbl_roster_to_connected] WHERE  [to_be_connected]= " & person_id & " AND [roster_people_id] = " & Connected_person_id & ";")
            ' Reset so the second save depends only on this direction.
            save = 0
            If A_Option = 1 Then
                If MaxRowSE = -1 Then
                    save = -1
                    AddRowSE()
                    RowDataSE("roster_people_id", Connected_person_id)
                    RowDataSE("to_be_connected", person_id)
                    UpdateRowSE()
                End If
            Else
                If MaxRowSE > -1 Then
                    save = -1
                    DeleteAllRowsSE()
                End If
            End If
            If save = -1 Then SaveSE()
        Catch ex As Exception
            Error_Record(281, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors Associate_Where_Possible on the not-connected table, so a never-associate rule is
    ''' kept or removed for both orderings of the pair.
    ''' </summary>
    Public Sub Never_Associate()
        Try
            '               what is not to be associated
            OpenSE("SELECT * FROM [tbl_roster_not_connected] WHERE [roster_people_id] = " & person_id & " AND [not_to_be_connected] = " & Connected_person_id & ";")
            Dim save As Integer = 0
            If A_Option = 1 Then
                If MaxRowSE = -1 Then
                    save = -1
                    AddRowSE()
                    RowDataSE("roster_people_id", person_id)
                    RowDataSE("not_to_be_connected", Connected_person_id)
                    UpdateRowSE()
                End If
            Else
                If MaxRowSE > -1 Then
                    save = -1
                    DeleteAllRowsSE()
                End If
            End If
            If save = -1 Then SaveSE()
            '               what is not to be associated
            OpenSE("SELECT * FROM [tbl_roster_not_connected] WHERE  [not_to_be_connected]= " & person_id & " AND [roster_people_id] = " & Connected_person_id & ";")
            save = 0
            If A_Option = 1 Then
                If MaxRowSE = -1 Then
                    save = -1
                    AddRowSE()
                    RowDataSE("roster_people_id", Connected_person_id)
                    RowDataSE("not_to_be_connected", person_id)
                    UpdateRowSE()
                End If
            Else
                If MaxRowSE > -1 Then
                    save = -1
                    DeleteAllRowsSE()
                End If
            End If
            If save = -1 Then SaveSE()
        Catch ex As Exception
            Error_Record(282, ex)
        End Try
    End Sub
End Module
