''' <summary>
''' Applies update records that add or remove a pairing between two roster duties, in either the
''' "do" table (code 26) or the "don't do" table (code 27). The dispatcher reads the shared New_Data
''' fields 1 to 3, maps the duty ids, stores them in module fields and then calls the matching
''' worker, which reads only those fields. Each pairing is stored both ways as two rows, so (A, B)
''' also has (B, A). D_Function 1 adds a missing pair and 0 removes an existing one.
''' </summary>
Module Roster_Rules
    ''' <summary>
    ''' These fields carry the ids from the dispatcher to the worker, so they must be set before
    ''' either worker runs.
    ''' </summary>
    Private do_attend_d As Integer
    Private do_duty_d As Integer
    Private D_Function As Integer
    Private not_attend_d As Integer
    Private select_duty_d As Integer
    Sub Check_Update_Roster_Rules_Update(User_Name As String, File_Name As String, Roster_Function As Integer)
        Try
            ' Any other function code does nothing.
            Select Case Roster_Function
                Case 26
                    do_attend_d = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    do_duty_d = Get_Correct_Roster_Duty_id(Val(New_Data(2)))
                    D_Function = Val(New_Data(3))
                    Call Duty_Attendance_Do()
                Case 27
                    not_attend_d = Get_Correct_Roster_Duty_id(Val(New_Data(1)))
                    select_duty_d = Get_Correct_Roster_Duty_id(Val(New_Data(2)))
                    D_Function = Val(New_Data(3))
                    Call Duty_Attendance_NOT_Do()
            End Select
        Catch ERR_Obj As Exception
            Error_Record(325, ERR_Obj)
        End Try
    End Sub

    Sub Duty_Attendance_Do()
        Try
            ' Only one direction of the pair is checked, to decide whether it already exists.
            OpenSE("SELECT * FROM [tbl_roster_duty_do] WHERE [duty_id]=" & do_duty_d & " AND [duty_do]= " & do_attend_d & ";")
            If MaxRowSE > -1 Then
                If D_Function = 0 Then
                    DeleteAllRowsSE()
                    SaveSE()
                    ' The reverse row is opened through the second recordset and removed, so both
                    ' directions go.
                    OpenSE2("SELECT * FROM [tbl_roster_duty_do] WHERE [duty_id]=" & do_attend_d & " AND [duty_do]= " & do_duty_d & ";")
                    If MaxRowSE2 > -1 Then
                        DeleteAllRowsSE2()
                        SaveSE()
                    End If
                Else
                    EditSE("duty_do", 0, do_attend_d)
                    SaveSE()
                End If
            Else
                ' For do_attend_d 5 and do_duty_d 9 this inserts (duty_id 9, duty_do 5) and
                ' (duty_id 5, duty_do 9). A missing pair with D_Function 0 is left alone.
                If D_Function = 1 Then
                    AddRowSE()
                    RowDataSE("duty_do", do_attend_d)
                    RowDataSE("duty_id", do_duty_d)
                    UpdateRowSE()
                    AddRowSE()
                    RowDataSE("duty_do", do_duty_d)
                    RowDataSE("duty_id", do_attend_d)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
        Catch ERR_Obj As Exception
            Error_Record(326, ERR_Obj)
        End Try
    End Sub
    Sub Duty_Attendance_NOT_Do()
        Try
            ' This mirrors Duty_Attendance_Do, using the don't-do table and its fields.
            OpenSE("SELECT * FROM [tbl_roster_duty_dont_do] WHERE [duty_id]=" & select_duty_d & " AND [duty_dont_do]= " & not_attend_d & ";")
            If MaxRowSE > -1 Then
                If D_Function = 0 Then
                    DeleteAllRowsSE()
                    SaveSE()
                    ' The reverse direction is deleted as well, keeping the table symmetric.
                    OpenSE2("SELECT * FROM [tbl_roster_duty_dont_do] WHERE [duty_id]=" & not_attend_d & " AND [duty_dont_do]= " & select_duty_d & ";")
                    If MaxRowSE2 > -1 Then
                        DeleteAllRowsSE2()
                        SaveSE()
                    End If
                Else
                    EditSE("duty_dont_do", 0, not_attend_d)
                    SaveSE()
                End If
            Else
                ' Both directions are inserted before one save.
                If D_Function = 1 Then
                    AddRowSE()
                    RowDataSE("duty_dont_do", not_attend_d)
                    RowDataSE("duty_id", select_duty_d)
                    UpdateRowSE()
                    AddRowSE()
                    RowDataSE("duty_dont_do", select_duty_d)
                    RowDataSE("duty_id", not_attend_d)
                    UpdateRowSE()
                    SaveSE()
                End If
            End If
        Catch ERR_Obj As Exception
            Error_Record(327, ERR_Obj)
        End Try
    End Sub
End Module
